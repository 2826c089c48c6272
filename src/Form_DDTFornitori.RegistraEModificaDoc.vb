Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

#Region "Procedure Mie"

    ''' <summary>
    ''' Saves a supplier delivery note from this form, either as a new document or over an existing
    ''' one. Both save paths check the detail grid, the document number, the year change and lot
    ''' expiry dates, read the form controls into values (an empty box becomes 0 or ""), and write
    ''' the header. They then write the lines from dgDettagli, optionally update supplier price
    ''' lists, write the linked-document rows from dgDocInclusi, and refresh the archive window. The
    ''' inclusion helpers at the end fill those two grids, and the save methods later store what
    ''' they hold. The shared fields intTipoDocumento, intIDBollaAcq, Registra and
    ''' _dataRegistrazioneOriginale carry state between these steps.
    ''' </summary>
    Public Sub RegistraNuovoDoc()
        Dim intIDFornitore As Integer
        Dim intCodicePagamento As Integer
        Dim intIDTipologiaSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim strControlloCodice2 As String
        Dim strNumDocAlfa As String
        Dim DatDataRegDocBP As Date
        Dim DatDataDDT As Date
        Dim datInizioTrasporto As Date
        Dim strNumDDT As String
        Dim strDataBollaDDT As String
        Dim strInizioTrasporto As String
        Dim intNumCopie As Integer
        Dim bitIncassato As Boolean
        Dim decTotImponibile As Decimal
        Dim decTotIva As Decimal
        Dim decTotIvato As Decimal
        Dim dblScontoTot As Single
        Dim decImportoSpese As Decimal
        Dim decAliquotaIvaSpese As Decimal
        Dim decDaSaldare As Decimal
        Dim dblSpeseTrasportoImponibile As Single
        Dim dblSpeseTrasportoIvato As Single
        Dim decTotaleScorporo As Decimal
        Dim bitVerDataScadLotto As Boolean
        Dim strNumColli As String
        Dim strDimensioni As String
        Dim intAcconto As Integer
        Dim strIdentificativoCassa As String
        Dim strOraTrasporto As String
        Dim intIDTipoPagamento As Integer
        Dim bitPagatoFattura As Boolean = False
        Dim intIdCategoria As Integer
        Dim bitStato As Boolean = False
        Dim intIDCentrodiCosto As Integer
        Dim strRiferimOrd As String = ""
        Dim strCodCig As String = ""
        Dim strCodCup As String = ""
        Dim strIdRicAcquisto As String = ""
        Dim strIdOrdAcquisto As String = ""
        Dim strIdDelibAcquisto As String = ""
        Dim strStatoRichiesta As String = ""
        Dim decIDSpesa As Integer = 0
        Dim strCodMotivoDetrazione As String = ""
        Dim strInfoAggiuntiveDetrazione As String = ""
        Dim bitFornIntraDefActReverseCharge As Boolean = False
        Dim strRifAmmCessioneBene As String = ""
        Dim strRifNormativoNoBollo As String = ""
        Dim strLibero1 As String
        Dim strLibero2 As String
        Dim strLibero3 As String
        Dim strNumCopieDocRegistrato As String = ""

        ' An empty detail grid ends the save before the number check and before any header is
        ' written, so a document with no lines is never stored.
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
            Exit Sub
        End If

        ' When VerificaEsistNumDoc returns True the save stops here, before any value is read from
        ' the form or written.
        If VerificaEsistNumDoc() = True Then
            Exit Sub
        End If

        ' An empty suffix becomes Nothing, and VB's Trim turns Nothing into an empty string. So
        ' number "125" with suffix "B" gives "125B", and with no suffix gives "125". The insert
        ' still receives Nothing as the suffix argument.
        If Len2(cmbNr2.Text) = 0 Then
            strControlloCodice2 = Nothing
        Else
            strControlloCodice2 = Trim(cmbNr2.Text)
        End If

        'numero documento
        strNumDocAlfa = Trim(txtNumDoc.Text) & Trim(strControlloCodice2)
        'data di registrazione documento di primanota
        DatDataRegDocBP = dteDataRegDoc.Value.Date
        ' The registration date goes to the insert as a short date string in the current culture,
        ' not as a Date value.
        Dim strDataDocBP As String = DatDataRegDocBP.ToShortDateString

        'controlla se inserita la data del documento di acquisto
        If Not intTipoDocumento = 17 Then

            'numero DDT Proprio fornitore
            strNumDDT = Trim(txtNumDDT.Text)

            ' The supplier's own note date is read only when the document type is not 17. For type
            ' 17 the strings are empty, and the insert turns an empty string into a null date.
            DatDataDDT = dteDataDDT.Value.Date
            strDataBollaDDT = DatDataDDT.ToShortDateString

            ' dteInizioTrasporto.Value can carry a time of day, but ToShortDateString keeps only
            ' the date. The transport time is stored separately from txtOraTrasporto.
            datInizioTrasporto = dteInizioTrasporto.Value
            strInizioTrasporto = datInizioTrasporto.ToShortDateString
        Else
            strNumDDT = ""
            strDataBollaDDT = ""
            strInizioTrasporto = ""
        End If

        'anno documento
        intAnnoDocumento = DbInteger(DatDataRegDocBP.Year)

        'controlla conferma cambio di anno di registrazione del documento
        If ConfermaCambioAnnoRegistrazione(DatDataRegDocBP) = True Then
        Else
            ' Declining the year change ends the save, so the insert and every later write are
            ' skipped.
            Exit Sub
        End If

        intIDFornitore = DbInteger(txtIDFornitore.Text)

        If Len2(txtNumDDT.Text) = 0 Then
            strNumDDT = ""
        Else
            strNumDDT = Trim(txtNumDDT.Text)
        End If

        ' An empty payment box gives code 0. Otherwise the bound SelectedValue becomes the code,
        ' while the box's text is passed separately to the insert as the payment description.
        If Len2(cmbPagamento.Text) = 0 Then
            intCodicePagamento = 0
        Else
            intCodicePagamento = DbInteger(cmbPagamento.SelectedValue)
        End If

        ' The total discount is held as a Single, so the Decimal returned by DbDecimal is narrowed
        ' on assignment.
        If Len2(txtScontoTot.Text) = 0 Then
            dblScontoTot = 0
        Else
            dblScontoTot = DbDecimal(txtScontoTot.Text)
        End If

        If Len2(txtAliqIvaSpesa.Text) = 0 Then
            decAliquotaIvaSpese = 0
        Else
            decAliquotaIvaSpese = DbDecimal(txtAliqIvaSpesa.Text)
        End If

        If Len2(txtImportoSpese.Text) = 0 Then
            decImportoSpese = 0
        Else
            decImportoSpese = DbDecimal(txtImportoSpese.Text)
        End If

        If Len2(txtDaSaldare.Text) = 0 Then
            decDaSaldare = 0
        Else
            decDaSaldare = DbDecimal(txtDaSaldare.Text)
        End If

        ' The note counts as settled when nothing is left to pay. A balance of 0 or -3.00 gives
        ' True, and 12.50 gives False. An empty box also gives 0, so it counts as settled.
        If decDaSaldare <= 0 Then
            bitIncassato = True
        Else
            bitIncassato = False
        End If

        decTotImponibile = DbDecimal(txtTotImponibile.Text)
        decTotIva = DbDecimal(txtTotIVA.Text)
        decTotIvato = DbDecimal(txtTotIvato.Text)
        ' The split-out total is set equal to the VAT-inclusive total, so both arguments carry the
        ' same amount.
        decTotaleScorporo = decTotIvato

        If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            intIDTipologiaSoggetto = 0
        Else
            intIDTipologiaSoggetto = DbInteger(txtIDTipologiaSoggetto.Text)
        End If

        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = DbInteger(txtTipoContatto.Text)
        End If

        strDescrizioneDocumento = strNomeDocumento & " N° " & strNumDDT & " (" & Trim(txtNomInModifica.Text) & ")  - del " & strDataBollaDDT
        strNumColli = Trim(txtNumColli.Text)
        strDimensioni = Trim(txtPeso.Text)
        strOraTrasporto = Trim(txtOraTrasporto.Text)

        intAcconto = 0

        Dim decAbbuono As Decimal = 0
        Dim decContributiPrevid As Decimal = 0
        Dim decRitAcconto As Decimal = 0
        Dim decSaldatoreinserito As Decimal = DbDecimal(txtSaldato.Text)
        Dim decAspesebanca As Decimal = 0
        Dim decSpeseChiusura As Decimal = 0
        ' The parts are zero-padded ("09:05:03"): Mono's DateTimePicker parses the text exactly. That
        ' text is shown in dteOra and stored as the registration time.
        Dim dteOraRegistrazione As Date = Now
        Dim strOra As String = dteOraRegistrazione.Hour.ToString("00")
        Dim strMinuti As String = dteOraRegistrazione.Minute.ToString("00")
        Dim strSecondi As String = dteOraRegistrazione.Second.ToString("00")
        dteOra.Text = strOra & ":" & strMinuti & ":" & strSecondi
        Dim strOraRegistrazione As String = dteOra.Text

        'verifica inserimento della data di scadenza del lotto dell'articolo
        bitVerDataScadLotto = verificaInsDataScadenzaLotto()

        ' The lot-date check runs before the demo limit and before the wait cursor, so a failure
        ' here leaves the form's cursor and the wait window untouched.
        If bitVerDataScadLotto = False Then
            Exit Sub
        End If

        ' In the demo edition the save is refused once the entry limit for this document type is
        ' reached. Any error from opening the browser is swallowed, so the method always exits
        ' cleanly after the warning.
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine & "Per acquistare la versione completa contattare EvralixSoftware " & vbNewLine & "email: info@gestionale-demo.example" & "sito web: http://www.gestionale-demo.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                System.Diagnostics.Process.Start("http://www.gestionale-demo.example")
            Catch ex As Exception
                ' Se è già visualizzata la pagina non ritorna eccezione
            End Try
            Exit Sub
        End If

        ' The wait cursor and the Attendere window stay up through every database write and are
        ' only restored after the archive refresh below.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Attendere.Show()

        ' The same cash identifier is passed to the insert and then used to look up the ID of the
        ' row just inserted.
        strIdentificativoCassa = Trim(_IdentificativoCASSA())

        'recupera dalla anagrafica il solo campo del tipo ditta se di sistema icittgen
        intIdCategoria = SQL_RecuperaIDCategoriaCliente(intIDFornitore)

        ' A new note is always stored with status and paid-invoice flags off. The order, CIG/CUP,
        ' deduction and reverse-charge fields below are likewise always sent empty or False,
        ' because the form has no inputs for them.
        bitStato = False
        bitPagatoFattura = False

        If Len2(cmbCentriDiCosto.Text) = 0 Then
            intIDCentrodiCosto = 0
        Else
            intIDCentrodiCosto = DbInteger(cmbCentriDiCosto.SelectedValue)
        End If

        strRiferimOrd = ""
        strCodCig = ""
        strCodCup = ""
        strIdRicAcquisto = ""
        strIdOrdAcquisto = ""
        strIdDelibAcquisto = ""
        intIDTipoPagamento = 0
        strStatoRichiesta = ""
        strCodMotivoDetrazione = ""
        strInfoAggiuntiveDetrazione = ""
        strRifAmmCessioneBene = ""
        strRifNormativoNoBollo = ""
        bitFornIntraDefActReverseCharge = False

        strLibero1 = Trim(txtLibero1.Text)
        strLibero2 = Trim(txtLibero2.Text)
        strLibero3 = Trim(txtLibero3.Text)

        decIDSpesa = 0
        ' decIDSpesa is an Integer, so the Decimal from DbDecimal is converted with VB's
        ' round-half-to-even: 3.5 becomes 4 and 2.5 becomes 2.
        If Len2(txtIdSpesa.Text) = 0 Then
            decIDSpesa = 0
        Else
            decIDSpesa = DbDecimal(txtIdSpesa.Text)
        End If

        'registrazione dei dati delle bolle/DDT registrate
        SQL_RegistraNuovoDoc(intTipoDocumento, strNumCopieDocRegistrato, intIDFornitore, intTipoContatto, intIDTipologiaSoggetto,
                                Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text),
                                Trim(cmbNazione_D.Text), Trim(txtPIVA_D.Text), Trim(txtCF_D.Text), Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text),
                                Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text), Trim(cmbNazione_D.Text), intNumCopie, Convert.ToInt32(Trim(txtNumDoc.Text)),
                                strControlloCodice2, strNumDocAlfa, intAnnoDocumento, strDataDocBP, cmbPagamento.Text, Trim(cmbAMezzo.Text), Trim(cmbCausale.Text),
                                Trim(cmbPorto.Text), Trim(cmbVettore.Text), Trim(cmbAspetto.Text), strNumColli, dblScontoTot, decTotImponibile,
                                decTotIva, decTotIvato, decTotaleScorporo, strDimensioni, Trim(txtNoteGeneriche.Text),
                                If(strInizioTrasporto = "", New Date?(), CDate(strInizioTrasporto)), strOraTrasporto, intCodicePagamento, intIDUtenteConnesso, intAcconto,
                                Trim(txtSpesa.Text), decAliquotaIvaSpese, decImportoSpese, Trim(cmbNotePieDiPagina.Text), decAbbuono, decContributiPrevid,
                                dblSpeseTrasportoImponibile, dblSpeseTrasportoIvato, decRitAcconto, decAspesebanca, decSpeseChiusura, decSaldatoreinserito,
                                decDaSaldare, 0, bitIncassato, "", Nothing, strNumDDT, If(strDataBollaDDT = "", New Date?(), CDate(strDataBollaDDT)), strIdentificativoCassa,
                                strOraRegistrazione, False, intIdCategoria, bitStato, bitPagatoFattura, intIDCentrodiCosto,
                                strRiferimOrd, strCodCig, strCodCup, strIdRicAcquisto, strIdOrdAcquisto,
                                strIdDelibAcquisto, intIDTipoPagamento, strStatoRichiesta, strCodMotivoDetrazione, strInfoAggiuntiveDetrazione,
                                strRifAmmCessioneBene, strRifNormativoNoBollo, 0, Nothing,
                                Nothing, bitFornIntraDefActReverseCharge, 0, 0, opzInsPrzIvato.Checked, "", "", "", "",
                                "", strLibero1, strLibero2, strLibero3, decIDSpesa, "")


        ' The insert above sends the same party fields twice and turns empty date strings into
        ' null dates. Its new ID is fetched here by type and cash identifier. The ID must be known
        ' before the lines, linked references and attachments are written, since all of them use
        ' it. txtIDBolla keeps it for InserisciRifDocIncluso.
        intIDBollaAcq = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentificativoCassa)
        txtIDBolla.Text = intIDBollaAcq

        ' The document number text is converted with Convert.ToInt32 for this call as well, so it
        ' must hold a whole number here too.
        If bitModalitàWeb = True Then
            'Aggiunta di un nuovo record nella tabella di sincronizzazione
            'della numerazione dei documenti emessi da registrare nel pc client
            'quando deve chiudere l'utilizzo del numero di documento in locale
            'siccome non è ac conoscenza dell'id del pc e dell'utente
            'tale azione viene svolta quando il pc client rileva l'incremento della colonna ID della tabella
            myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Trim(txtNumDoc.Text)), strControlloCodice2, strNumDocAlfa,
                                                              strDataDocBP, strNumCopieDocRegistrato, Nothing,
                                                              intIDFornitore, strNumDDT, strDataBollaDDT, intTipoDocumento, intAnnoDocumento)

        End If

        ' Writes the grid lines, including any header rows added by InsIntestazInDettagli, under
        ' the new document ID.
        ScriviNeiDettagli(intIDBollaAcq)

        ' The price-list update runs only after the lines are stored, and only when the option is
        ' ticked.
        If opzAggPrzForn.Checked = True Then
            'aggiornamento assiduo del listino del fornitore
            AggiornaListiniMOdificati()
        End If


        ' Linked-document rows are written from dgDocInclusi, followed by the attachments listed
        ' in the form, both keyed on the ID just obtained.
        ScriviRifDocIncluso(intIDBollaAcq, intTipoDocumento)
        LeggiFileAllegatiInDgERegistra()

        ' If the owner window is not an ArchivioDocumenti, the cast throws. The exception is
        ' swallowed, so the save still completes and the cursor is restored.
        Try
            If VerificaFormAperto("ArchivioDocumenti") = True Then
                DirectCast(Me.Owner, ArchivioDocumenti).FiltraRecord() 'aggiorna il tablelayoutpanel
            End If
        Catch ex As Exception
            'Fa Niente
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Attendere.Close()

        ' The user name shown is read back from the stored document rather than taken from the
        ' session.
        lblUtente.Text = RecuperaNomeUtenteDoc(intIDBollaAcq)

        MessageBoxAutoClose.Show("Il documento " & strNumDDT & " è stato registrato con il numero: " & strNumDocAlfa, "info")

        ' The party name box becomes visible and is filled, and it feeds the description on the
        ' next save.
        txtNomInModifica.Visible = True
        txtNomInModifica.Text = Trim(txtRagSoc_D.Text)

        ' Clearing Registra and relabelling the button leave the form showing the saved note ready
        ' for changes.
        Registra = False
        btnRegistra.Text = "Modifica"

        'Salvo la data di registrazione originale che potrebbe variare in caso di modifica
        _dataRegistrazioneOriginale = DatDataRegDocBP.Date

    End Sub
    ''' <summary>
    ''' Overwrites the stored document intIDDoc with the form's current contents. The header row is
    ''' updated in place, keeping its ID, while its lines, movements and linked-document references
    ''' are deleted and written again from the grids.
    ''' </summary>
    Public Sub ModificaDoc(ByVal intIDDoc As Integer)
        Dim intIDFornitore As Integer
        Dim strNumDocAlfa As String
        Dim datDataDDT As Date?
        Dim datInizioTrasporto As Date?
        Dim strControlloCodice2 As String
        Dim intCodicePagamento As Integer
        Dim intNumCopie As Integer
        Dim dblScontoTot As Single
        Dim decImportoBanca As Decimal
        Dim dblSpeseTrasportoImponibile As Single
        Dim dblSpeseTrasportoIvato As Single
        Dim decAliquotaIvaSpese As Decimal
        Dim decImportoSpese As Decimal
        Dim decDaSaldare As Decimal
        Dim intIDTipologiaSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim strNumDDT As String
        Dim strDataDDT As String
        Dim decSaldato As Decimal
        Dim strNumColli As String
        Dim strDimensioni As String
        Dim strOraTrasporto As String
        Dim intAcconto As Integer
        Dim strCodCas As String
        Dim bitIncassato As Boolean
        Dim dteOraRegistrazione As Date
        Dim strOra As String
        Dim strMinuti As String
        Dim strSecondi As String
        Dim strOraRegistrazione As String
        Dim decAbbuono As Decimal
        Dim decContributiPrevid As Decimal
        Dim decRitAcconto As Decimal
        Dim decAspesebanca As Decimal
        Dim decSpeseChiusura As Decimal
        Dim decTotaleScorporo As Decimal
        Dim bitPagatoFattura As Boolean
        Dim bitConfermato As Boolean
        Dim intIDTipoPagamento As Integer
        Dim intCategoria As Integer = 0
        Dim bitStato As Boolean = False
        Dim intIDCentrodiCosto As Integer
        Dim strRiferimOrd As String = ""
        Dim strCodCig As String = ""
        Dim strCodCup As String = ""
        Dim strIdRicAcquisto As String = ""
        Dim strIdOrdAcquisto As String = ""
        Dim strIdDelibAcquisto As String = ""
        Dim strStatoRichiesta As String = ""
        Dim strCodMotivoDetrazione As String = ""
        Dim strInfoAggiuntiveDetrazione As String = ""
        Dim bitFornIntraDefActReverseCharge As Boolean = False
        Dim strRifAmmCessioneBene As String = ""
        Dim strRifNormativoNoBollo As String = ""
        Dim strLibero1 As String
        Dim strLibero2 As String
        Dim strLibero3 As String
        Dim decIDSpesa As Integer
        Dim datOraSpedDaSito As Date? = Nothing
        Dim strOraSpedDaSito As String = ""
        Dim decTotImponibileIva1 As Decimal = 0.0
        Dim decTotIvaContr1 As Decimal = 0.0
        Dim decTotImportoContr1 As Decimal = 0.0
        Dim strVersioneFlusso As String = ""

        ' As with a new note, an empty detail grid stops the save before confirmation is even
        ' asked.
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "attenzione")
            Exit Sub
        End If

        'chiede conferma della modifica del documento
        If _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True OrElse
            MessageBox.Show("Salvare eventuali modifiche apportate al documento?", My.Application.Info.Title,
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' The Yes/No question is skipped when _bitSalvaMOdificheDocNoConfirmAllaChiusura
            ' returns True for this document type. Either way, the number check still runs next.
            If VerificaEsistNumDoc() = True Then
                Exit Sub
            End If

            If Len2(cmbNr2.Text) = 0 Then
                strControlloCodice2 = Nothing
            Else
                strControlloCodice2 = Trim(cmbNr2.Text)
            End If

            'numero documento
            strNumDocAlfa = Trim(txtNumDoc.Text) & Trim(strControlloCodice2)

            'data registrazione documento
            DataDocumento = dteDataRegDoc.Value.Date
            ' This first date-only value is replaced with the full control value for types other
            ' than 17, and with Nothing for type 17. Unlike the new-note path, it then reaches the
            ' update as a Date? without passing through a string.
            datInizioTrasporto = dteInizioTrasporto.Value.Date
            DataPerDescrizione(DataDocumento)
            'controlla se inserita la data del documento di acquisto
            If Not intTipoDocumento = 17 Then

                'numero DDT Proprio fornitore
                strNumDDT = Trim(txtNumDDT.Text)

                ' The supplier note date stays a nullable Date. Type 17 sends Nothing and an empty
                ' description date.
                datDataDDT = dteDataDDT.Value.Date
                datInizioTrasporto = dteInizioTrasporto.Value

                strDataDDT = DataPerDescrizione(datDataDDT)
            Else
                strNumDDT = ""
                datDataDDT = Nothing
                datInizioTrasporto = Nothing
                strDataDDT = ""
            End If

            'anno documento
            intAnnoDocumento = DbInteger(DataDocumento.Year)

            'controlla conferma cambio di anno di registrazione del documento
            If ConfermaCambioAnnoRegistrazione(DataDocumento) = True Then
            Else
                Exit Sub
            End If

            intIDFornitore = DbInteger(txtIDFornitore.Text)

            If Len2(txtNumDDT.Text) = 0 Then
                strNumDDT = ""
            Else
                strNumDDT = Trim(txtNumDDT.Text)
            End If

            If Len2(cmbPagamento.Text) = 0 Then
                intCodicePagamento = 0
            Else
                intCodicePagamento = DbInteger(cmbPagamento.SelectedValue)
            End If

            If Len2(txtScontoTot.Text) = 0 Then
                dblScontoTot = 0
            Else
                dblScontoTot = DbDecimal(txtScontoTot.Text)
            End If

            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                decAliquotaIvaSpese = 0
            Else
                decAliquotaIvaSpese = DbDecimal(txtAliqIvaSpesa.Text)
            End If

            If Len2(txtImportoSpese.Text) = 0 Then
                decImportoSpese = 0
            Else
                decImportoSpese = DbDecimal(txtImportoSpese.Text)
            End If

            If Len2(txtDaSaldare.Text) = 0 Then
                decDaSaldare = 0
            Else
                decDaSaldare = DbDecimal(txtDaSaldare.Text)
            End If

            If decDaSaldare <= 0 Then
                bitIncassato = True
            Else
                bitIncassato = False
            End If

            ' The settled amount is read from txtSaldato, and an empty box gives 0.
            If Len2(txtSaldato.Text) = 0 Then
                decSaldato = DbDecimal(0)
            Else
                decSaldato = DbDecimal(txtSaldato.Text)
            End If


            ' The three totals are read as shown on the form, and the split-out total again equals
            ' the VAT-inclusive total.
            decTotImponibileIva1 = DbDecimal(txtTotImponibile.Text)
            decTotIvaContr1 = DbDecimal(txtTotIVA.Text)
            decTotImportoContr1 = DbDecimal(txtTotIvato.Text)
            decTotaleScorporo = decTotImportoContr1

            If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intIDTipologiaSoggetto = 0
            Else
                intIDTipologiaSoggetto = DbInteger(txtIDTipologiaSoggetto.Text)
            End If

            If Len2(txtTipoContatto.Text) = 0 Then
                intTipoContatto = 0
            Else
                intTipoContatto = DbInteger(txtTipoContatto.Text)
            End If

            strDescrizioneDocumento = strNomeDocumento & " N° " & strNumDDT & " (" & Trim(txtNomInModifica.Text) & ")  - del " & strDataDDT

            decAbbuono = 0
            decContributiPrevid = 0
            decRitAcconto = 0
            decAspesebanca = 0
            decSpeseChiusura = 0
            ' The registration time is rebuilt at every edit in the same HH:MM:SS form, so the
            ' stored time reflects the last change.
            dteOraRegistrazione = Now
            strOra = dteOraRegistrazione.Hour.ToString("00")
            strMinuti = dteOraRegistrazione.Minute.ToString("00")
            strSecondi = dteOraRegistrazione.Second.ToString("00")
            dteOra.Text = strOra & ":" & strMinuti & ":" & strSecondi
            strOraRegistrazione = dteOra.Text

            'verifica inserimento della data di scadenza del lotto dell'articolo
            If verificaInsDataScadenzaLotto() = False Then
                Exit Sub
            End If

            ' No demo-limit check is made on edits, only on new notes.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Attendere.Show()

            strCodCas = Trim(_IdentificativoCASSA())

            'recupera dalla anagrafica il solo campo del tipo cli o for e tipo ditta se di sistema icittgen
            intCategoria = SQL_RecuperaIDCategoriaCliente(intIDFornitore)

            bitStato = False
            bitPagatoFattura = False

            If Len2(cmbCentriDiCosto.Text) = 0 Then
                intIDCentrodiCosto = 0
            Else
                intIDCentrodiCosto = DbInteger(cmbCentriDiCosto.SelectedValue)
            End If

            ' The flow version is always sent empty from this form.
            strVersioneFlusso = ""
            strNumColli = Trim(txtNumColli.Text)
            strDimensioni = Trim(txtPeso.Text)
            strOraTrasporto = Trim(txtOraTrasporto.Text)
            intAcconto = 0
            bitConfermato = False
            strRiferimOrd = ""
            strCodCig = ""
            strCodCup = ""
            strIdRicAcquisto = ""
            strIdOrdAcquisto = ""
            strIdDelibAcquisto = ""
            intIDTipoPagamento = 0
            strStatoRichiesta = ""
            strCodMotivoDetrazione = ""
            strInfoAggiuntiveDetrazione = ""
            strRifAmmCessioneBene = ""
            strRifNormativoNoBollo = ""
            bitFornIntraDefActReverseCharge = False
            strLibero1 = Trim(txtLibero1.Text)
            strLibero2 = Trim(txtLibero2.Text)
            strLibero3 = Trim(txtLibero3.Text)
            decIDSpesa = 0
            If Len2(txtIdSpesa.Text) = 0 Then
                decIDSpesa = 0
            Else
                decIDSpesa = DbDecimal(txtIdSpesa.Text)
            End If

            datOraSpedDaSito = Nothing
            strOraSpedDaSito = ""

            ' Updates the header by intIDDoc. The registration date goes as a Date, not a short
            ' date string, and the party fields are again sent twice.
            SQL_ModificaDoc(intIDDoc, intTipoDocumento, strVersioneFlusso, intIDFornitore, intTipoContatto,
                                intIDTipologiaSoggetto, Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text),
                                Trim(txtProvincia_D.Text), Trim(txtCap_D.Text), Trim(cmbNazione_D.Text), Trim(txtPIVA_D.Text), Trim(txtCF_D.Text),
                                Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text),
                                Trim(cmbNazione_D.Text), intNumCopie, Convert.ToInt32(Trim(txtNumDoc.Text)), strControlloCodice2,
                                strNumDocAlfa, intAnnoDocumento, DataDocumento, Trim(cmbPagamento.Text), Trim(cmbAMezzo.Text),
                                Trim(cmbCausale.Text), Trim(cmbPorto.Text), Trim(cmbVettore.Text), Trim(cmbAspetto.Text), Trim(txtNumColli.Text),
                                dblScontoTot, decTotImponibileIva1, decTotIvaContr1, decTotImportoContr1, decTotaleScorporo,
                                strDimensioni, Trim(txtNoteGeneriche.Text), datInizioTrasporto, strOraTrasporto, intCodicePagamento,
                                intIDUtenteConnesso, intAcconto, Trim(txtSpesa.Text), decAliquotaIvaSpese, decImportoSpese, Trim(cmbNotePieDiPagina.Text),
                                decAbbuono, decContributiPrevid, dblSpeseTrasportoImponibile, dblSpeseTrasportoIvato,
                                decRitAcconto, decAspesebanca, decSpeseChiusura, decSaldato, decDaSaldare, decImportoBanca, bitIncassato,
                                strOraSpedDaSito, datOraSpedDaSito, strNumDDT, datDataDDT, strCodCas, strOraRegistrazione, bitConfermato, intCategoria,
                                bitStato, bitPagatoFattura, intIDCentrodiCosto, strRiferimOrd, strCodCig, strCodCup,
                                strIdRicAcquisto, strIdOrdAcquisto, strIdDelibAcquisto, intIDTipoPagamento, strStatoRichiesta,
                                strCodMotivoDetrazione, strInfoAggiuntiveDetrazione, strRifAmmCessioneBene, strRifNormativoNoBollo, 0, Nothing,
                                Nothing, bitFornIntraDefActReverseCharge, 0, 0, opzInsPrzIvato.Checked, "", "", "", "",
                                "", strLibero1, strLibero2, strLibero3, decIDSpesa, "")

            'rimuove eventuali rif agli ordini inclusi
            AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(intIDDoc, intTipoDocumento)

            ' The old lines are deleted before the rewrite below. Writing the grid first would
            ' have its fresh rows removed by this delete.
            SQL_DeleteDettagliDocumento(intIDDoc, intTipoDocumento)

            ' Movements recorded for this document and type are removed before the lines are
            ' written again.
            SQL_EliminaMovimento(intIDDoc, intTipoDocumento, Nothing)

            ' The lines are written again under the unchanged intIDDoc, so the grid contents
            ' become the document's only stored lines.
            ScriviNeiDettagli(intIDDoc)

            ' As on insert, supplier price lists are updated only after the lines are written and
            ' only when the option is ticked.
            If opzAggPrzForn.Checked = True Then
                'aggiornamento assiduo del listino del fornitore
                AggiornaListiniMOdificati()
            End If


            'annulla i riferimenti al documento originale creato x i doc generati modificati o cancellati dopo la loro creazione
            SQL_AnnullaRiferimentoDocGenerati(intIDDoc, intTipoDocumento)

            'ReInserisci i rif docuementi inclusi
            ScriviRifDocIncluso(intIDDoc, intTipoDocumento)

            ' Only the edited row of the archive is refreshed. A failed cast or refresh is
            ' swallowed just as on insert.
            Try
                If VerificaFormAperto("ArchivioDocumenti") = True Then
                    DirectCast(Me.Owner, ArchivioDocumenti).AggiornaRigaModificata() 'aggiorna il tablelayoutpanel
                End If
            Catch ex As Exception
                'Fa Niente
            End Try

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Attendere.Close()

            lblUtente.Text = RecuperaNomeUtenteDoc(intIDBollaAcq)

            MessageBoxAutoClose.Show("Il documento N° " & strNumDDT & " è stato modificato correttamente!", "attenzione")

            ' The form stays in edit state, and the stored registration date is updated to the one
            ' just saved.
            Registra = False

            txtNomInModifica.Text = Trim(txtRagSoc_D.Text)

            btnRegistra.Text = "Modifica"

            _dataRegistrazioneOriginale = DataDocumento.Date

        End If

    End Sub

    ''' <summary>
    ''' With no supplier ID on the form the menu does nothing. Otherwise the list of documents that
    ''' can be included opens for this supplier and document type.
    ''' </summary>
    Private Sub MnuIncludiDDT_Click(sender As Object, e As EventArgs)

        If Len2(txtIDFornitore.Text) = 0 Then
            'TXT_IDFornitore nn è valorizzata
        Else
            ApriElencoDocDaIncludere(Me, txtIDFornitore.Text, intTipoDocumento, 1)
        End If

    End Sub

    ''' <summary>
    ''' Reports whether a document is already linked, so the same one is not included twice.
    ''' </summary>
    Public Function VerificaInsDocInDoc(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer)

        Dim var As Object = Nothing
        Dim r As Integer

        For r = 0 To dgDocInclusi.RowCount - 1

            ' Column 1 holds the linked document ID and column 2 its type, as written by
            ' InserisciRifDocIncluso. With And, both comparisons are evaluated on every row.
            If dgDocInclusi(1, r).Value = intIDDocIncluso And dgDocInclusi(2, r).Value = intIDTipoDocIncluso Then
                var = True
                Exit For
            End If

        Next

        ' Returns True on the first match and Nothing when no row matches or the grid is empty.
        ' For rows (5,3) and (7,3), asking for (7,3) returns True at the second row.
        Return var

    End Function
    ''' <summary>
    ''' Adds one linked-document row to dgDocInclusi, and ScriviRifDocIncluso stores these rows on
    ''' save. The column order here must match what VerificaInsDocInDoc reads.
    ''' </summary>
    Public Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                                          ByVal strNominativo As String, ByVal strDescrDocIncluso As String,
                                          ByVal strNumDocIncluso As String, ByVal strDataDocIncluso As String, ByVal intIDAnagrafica As Integer,
                                          ByVal ImpIvatoDOc As Decimal, ByVal valAcconto As Decimal)

        ' The current document's ID comes from txtIDBolla, which RegistraNuovoDoc fills after the
        ' insert. The current type goes in column 9.
        Dim RifDocRegistrato As Integer = DbInteger(txtIDBolla.Text)
        Dim tipodoc As Integer = intTipoDocumento
        Dim riga As Integer

        ' The row count taken before Rows.Add is the index of the row being added: with 2 rows,
        ' the new one is row 2.
        riga = dgDocInclusi.RowCount

        dgDocInclusi.Rows.Add()
        dgDocInclusi(0, riga).Value = intIDRifDoc
        dgDocInclusi(1, riga).Value = intIDDocIncluso
        dgDocInclusi(2, riga).Value = intIDTipoDocIncluso
        dgDocInclusi(3, riga).Value = strNominativo
        dgDocInclusi(4, riga).Value = strDescrDocIncluso
        dgDocInclusi(5, riga).Value = strNumDocIncluso
        dgDocInclusi(6, riga).Value = strDataDocIncluso
        dgDocInclusi(7, riga).Value = intIDAnagrafica
        dgDocInclusi(8, riga).Value = RifDocRegistrato
        dgDocInclusi(9, riga).Value = tipodoc
        ' The advance total is shown with the "N" format of the current culture, so 1234.5 appears
        ' with two decimals and group separators, such as 1,234.50.
        dgDocInclusi(10, riga).Value = ImpIvatoDOc
        'visualizza il totale dell'accont
        txtAcconto.Text = String.Format("{0:N}", valAcconto)

    End Sub
    ''' <summary>
    ''' Adds a descriptive row to dgDettagli that introduces the lines of an included document. The
    ''' row is saved with the other lines by ScriviNeiDettagli.
    ''' </summary>
    Public Sub InsIntestazInDettagli(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)

        Dim r As Integer

        ' RowCount before adding is the index of the new row.
        r = dgDettagli.RowCount

        dgDettagli.Rows.Add()
        dgDettagli("IDFattura", r).Value = 0

        ' The number column gets the same number-plus-suffix text that the save methods build as
        ' strNumDocAlfa.
        dgDettagli(nCol_NumDoc, r).Value = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)

        dgDettagli(nCol_CodArticolo, r).Value = "---"
        dgDettagli(nCol_Descrizione, r).Value = strDescrizioneDocIncluso
        dgDettagli(nCol_UnitàM, r).Value = "---"
        dgDettagli(nCol_AliquotaIVA, r).Value = ""
        ' Quantity, price, discounts and amounts are all zero, and the code and unit are "---", so
        ' the row adds no value to the lines.
        dgDettagli(nCol_Quantità, r).Value = 0
        dgDettagli(nCol_PrzUnit4dec, r).Value = 0
        dgDettagli(nCol_Sconto1, r).Value = 0
        dgDettagli(nCol_Sconto2, r).Value = 0
        dgDettagli(nCol_Sconto3, r).Value = 0
        dgDettagli(nCol_TotImponibile, r).Value = 0
        dgDettagli(nCol_TotImposta, r).Value = 0
        dgDettagli("ImportoIvato", r).Value = 0
        dgDettagli(nCol_IDarticolo, r).Value = 0
        dgDettagli(nCol_IDCodIva, r).Value = 0
        dgDettagli(nCol_IDCategorie, r).Value = 0
        dgDettagli("colIDMagazzino", r).Value = 0
        dgDettagli(nCol_IDTipoConto, r).Value = 0
        ' These two columns tie the row to the included document, and the type column is set to
        ' 99.
        dgDettagli(nCol_IDDocIncluso, r).Value = intIDDocIncluso
        dgDettagli(nCol_IDTipoDocIncluso, r).Value = intIDTipoDocIncluso
        dgDettagli(nCol_IDTipologiaArt, r).Value = 99


    End Sub
#End Region


End Class
