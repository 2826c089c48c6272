Imports System.Data.SqlClient


Partial Public Class Form_FattCaricoMagazzino
    Inherits Form

#Region "Metodi"

    ''' <summary>
    ''' Saves a new purchase document in a fixed order. It first validates the lines and the number,
    ''' then reads form fields into locals and inserts the header. It reads back the new ID, and
    ''' only then writes the detail lines, price lists, payments, the settlement date, links to
    ''' included documents and attachments, because each of those needs the header ID. At the end it
    ''' refreshes any open archive and switches the form into edit mode.
    ''' </summary>
    Sub RegistraNuovoDoc()

        ' An empty detail grid stops the save before any check or database write runs, so a header
        ' without lines is never inserted.
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
            Exit Sub
        End If


        '*** verifica che non ci sia un altro documento con stesso num e anno
        If VerificaEsistNumDoc() Then Exit Sub

        Dim intIDFornitore As Integer
        Dim strCodDoc2 As String
        Dim strCodDoc3 As String
        Dim intIDAgente As Integer
        Dim intScadenzaPagam As Integer
        Dim sngSconto As Single
        Dim curTotImponibile As Decimal
        Dim curTotImposta As Decimal
        Dim curTotDoc As Decimal
        Dim strIVAEsente As String
        Dim intCodIva2 As Decimal
        Dim curSpeseTrasp As Decimal
        Dim intIDSpedizione As Integer
        Dim intIDTitolo As Integer
        Dim intIDPreferito As Integer
        Dim sngScontoViaPreventivaz As Single
        Dim sngArrotondamento As Single
        Dim curAddebiti As Decimal
        Dim curAddebitiSconto As Decimal
        Dim curAddebitiNonScont As Decimal
        Dim curSpeseEsposteInFattura As Decimal
        Dim intIDTipologiaSoggetto As Integer
        Dim intIDTipoContatto As Integer
        Dim strMotivoScontoTotale As String
        Dim curTotImposteAccessorie As Decimal
        Dim curTotIvato As Decimal
        Dim curSaldato As Decimal
        Dim curDaSaldare As Decimal
        Dim curAccontoPrecedente As Decimal
        Dim strModalTraspDesc As String
        Dim strASpettoEsteriore As String
        Dim strTipoPorto As String
        Dim strConsegnaEntro As String
        Dim strDurataGaranzia As String
        Dim chkSaldato As Boolean
        Dim strNumFatturaCompleto As String
        Dim datDataFatturaFornitore As Date
        Dim datDataScadenzaRata As Nullable(Of Date)
        Dim datDataEvasioneDoc As Nullable(Of Date)
        Dim strOra As String
        Dim bitFattCorrAcqIntracomunit As Boolean
        Dim bitRegistrato_in_PN As Boolean
        Dim intIDCentroCosto As Integer
        Dim strStampatoDDT As String
        Dim strScontoContr As String
        Dim strTitoloProgetto As String
        Dim strNoteProgetto As String
        Dim strDescrGruppo As String
        Dim strDescrSottogruppo As String
        Dim strLibero1 As String
        Dim strLibero2 As String
        Dim strLibero3 As String
        Dim strProvenienzaOFF As String
        Dim intIDBancaNs As Integer
        Dim bitRegistraSpeseTras As Boolean

        ' An empty Nr2 suffix is stored as Nothing. The document code joins the number and the
        ' suffix: number "125" with suffix "B" gives "125B", and with no suffix Trim(Nothing)
        ' yields "" so the code is just "125".
        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            strCodDoc2 = Nothing 'Valore memorizzato 
        Else
            strCodDoc2 = Trim(cmbNr2.Text)
        End If
        strCodDoc3 = Trim(txtNumDoc.Text) & Trim(strCodDoc2)

        ' For ordinary purchase documents the full number is the supplier's invoice number; for
        ' types 15 and 21 it is replaced by the internal registration number just below.
        strNumFatturaCompleto = Trim(txtNumFatt.Text)
        DataDocumento = dteDataRegDoc.Value.Date
        ' Two dates are kept apart: DataDocumento is the internal registration date,
        ' datDataFatturaFornitore is the date printed on the supplier's invoice.
        datDataFatturaFornitore = dteDataFattura.Value.Date

        If intTipoDocumento = 15 Or intTipoDocumento = 21 Then 'se documento è "Carico Magazz" o Buono carico
            strNumFatturaCompleto = Trim(txtNumDoc.Text)
        End If

        Dim strSQLDataRegDoc As String = Mod_SqlDataHelper.DataPerDescrizione(DataDocumento)
        ' The formatted supplier invoice date is only used inside the human-readable description
        ' built further down.
        Dim strDataFatturaForn As String = Mod_SqlDataHelper.DataPerDescrizione(datDataFatturaFornitore)

        ' If the user does not confirm a change of registration year, the save stops here with
        ' nothing written.
        If Not ConfermaCambioAnnoRegistrazione(DataDocumento) Then Exit Sub

        Dim datDataSaldoDocumento As Nullable(Of Date) = Nothing

        ' Recupera la data saldo documento se il tipo di documento non è 15 o 21
        If intTipoDocumento <> 15 AndAlso intTipoDocumento <> 21 Then
            ' Only document types other than 15 and 21 have a settlement date; if it cannot be
            ' read the save is abandoned. The value obtained here is written later by
            ' SQL_AggiornaDataSaldoTotNeiDoc.
            If Not TryLeggiDataSaldoDocumento(datDataSaldoDocumento) Then
                Exit Sub
            End If
        End If


        ' The supplier ID has no empty check, so a supplier must already be selected;
        ' Convert.ToInt32 throws FormatException on empty or non-integer text.
        intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

        ' Optional fields follow one rule: empty text becomes 0, otherwise the text is converted
        ' with the current culture, so under an Italian culture "12,50" reads as 12.5.
        If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
            intScadenzaPagam = 0
        Else
            intScadenzaPagam = Convert.ToInt32(cmbPagamento.SelectedValue)
        End If
        If VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
            curAccontoPrecedente = Convert.ToDecimal(0)
        Else
            curAccontoPrecedente = Convert.ToDecimal(txtAcconto.Text)
        End If
        If VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0 Then
            sngSconto = 0
        Else
            sngSconto = Convert.ToSingle(txtScontoTot.Text)
        End If

        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
            intCodIva2 = 0
        Else
            intCodIva2 = Convert.ToDecimal(txtAliqIvaSpesa.Text)
        End If

        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
            curSpeseTrasp = 0
        Else
            curSpeseTrasp = Convert.ToDecimal(txtImportoSpese.Text)
        End If

        If VerificaLunghezzaNulla.Len2(txtDaSaldare.Text) = 0 Then
            curDaSaldare = 0
        Else
            curDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)

        End If
        ' A remaining balance of zero or less marks the document as paid. For example, 0,00 still
        ' to pay gives True, and 15,00 gives False.
        If curDaSaldare <= 0 Then chkSaldato = True Else chkSaldato = False

        ' The three totals have no empty check and must always hold a number, otherwise the
        ' conversion throws before anything is saved.
        curTotImponibile = Convert.ToDecimal(txtTotImponibile.Text) 'convertito con punto
        curTotImposta = Convert.ToDecimal(txtTotIVA.Text) 'convertito con punto
        curTotDoc = Convert.ToDecimal(txtTotIvato.Text) 'convertito con punto
        curTotIvato = curTotDoc

        If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            intIDTipologiaSoggetto = 0
        Else
            intIDTipologiaSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
        End If

        If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
            intIDTipoContatto = 0
        Else
            intIDTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
        End If

        ' This description is reused as the text of the payment rows and in the confirmation
        ' message, so changing its format changes what appears in the payment records.
        strDescrizioneDocumento = strNomeDocumento & " N° " & strNumFatturaCompleto & " (" & Strings.Trim(txtNomInModifica.Text) & ")  del " & strDataFatturaForn & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text '****possibile coll. con F.do Cassa

        strScontoContr = ""
        strIVAEsente = ""
        strMotivoScontoTotale = ""
        intIDTitolo = 0
        curTotImposteAccessorie = 0
        curAddebiti = 0
        curAddebitiSconto = 0
        ' The paid amount is converted without an empty check, so txtSaldato must contain a number
        ' at this point.
        curSaldato = Convert.ToDecimal(txtSaldato.Text)
        curAddebitiNonScont = 0
        curSpeseEsposteInFattura = 0

        Dim datDataOdierna As Date = Now
        ' Hour, minute and second are zero-padded ("09:05:03": Mono's DateTimePicker parses the
        ' text exactly); strOra takes this exact text.
        dteOra.Text = datDataOdierna.ToString("HH:mm:ss")
        strOra = dteOra.Text

        ' Everything after this runs only when the lot expiry check passes; otherwise the method
        ' ends without writing anything.
        If verificaInsDataScadenzaLotto() Then

            ' The demo insertion limit is checked per document type before any insert. When it is
            ' exceeded the method shows the message, tries to open the web page and exits.
            If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then

                MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                    "Per acquistare la versione completa contattare EvralixSoftware " & vbNewLine & "email: info@evralixsoftware.example" & vbNewLine &
                    "sito web: http://www.evralixsoftware.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                ' A failure to launch the browser is swallowed so the method still exits normally
                ' after the limit message.
                Try
                    System.Diagnostics.Process.Start("http://www.evralixsoftware.example")
                Catch ex As Exception
                End Try

                Exit Sub
            End If

            ' The wait cursor and the Attendere window are reset only at the end of the success
            ' path below.
            Me.Cursor = Cursors.WaitCursor

            Attendere.Show()

            ' The same till identifier is passed to the insert and to SQL_UltimoIDDocRegistrato,
            ' which pairs the header just written with the ID read back.
            Dim strIdentCassa As String = Strings.Trim(_IdentificativoCASSA())
            ' The category is looked up from the supplier ID, since the supplier plays the role of
            ' the counterparty on this document.
            Dim intIDCatCliente As Integer = SQL_RecuperaIDCategoriaCliente(intIDFornitore)
            bitFattCorrAcqIntracomunit = False
            bitRegistrato_in_PN = False

            If VerificaLunghezzaNulla.Len2(cmbCentriDiCosto.Text) = 0 Then
                intIDCentroCosto = 0
            Else
                intIDCentroCosto = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
            End If

            strStampatoDDT = ""
            strModalTraspDesc = ""
            strASpettoEsteriore = ""
            strTipoPorto = ""
            strConsegnaEntro = ""
            strDurataGaranzia = ""
            intIDPreferito = 0
            strTitoloProgetto = ""
            strNoteProgetto = ""
            strProvenienzaOFF = ""
            strDescrGruppo = ""
            strDescrSottogruppo = ""

            If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) = 0 Then
                intIDBancaNs = 0
            Else
                intIDBancaNs = Convert.ToInt32(txtIDBancaNs.Text)
            End If

            bitRegistraSpeseTras = False

            strLibero1 = Strings.Trim(txtLibero1.Text)
            strLibero2 = Strings.Trim(txtLibero2.Text)
            strLibero3 = Strings.Trim(txtLibero3.Text)
            intIDSpedizione = 0
            If VerificaLunghezzaNulla.Len2(txtIdSpesa.Text) = 0 Then
                intIDSpedizione = 0
            Else
                ' The value passes through Decimal before Int32, so text with decimals such as
                ' "3,00" becomes 3 instead of failing a direct integer conversion.
                intIDSpedizione = Convert.ToInt32(Convert.ToDecimal(txtIdSpesa.Text))
            End If


            Dim strMotivoModificaOAutoriz As String = ""

            ' Inserts the header. The registered-office and destination address both take the same
            ' supplier fields, and many sales-only values are fixed to "", 0 or False.
            ' intIDAgente, sngArrotondamento, sngScontoViaPreventivaz, datDataEvasioneDoc and
            ' datDataScadenzaRata are never assigned, so they go in as 0 or Nothing.
            SQL_RegistraNuovoDoc(intTipoDocumento, "", intIDFornitore, intIDTipoContatto, intIDTipologiaSoggetto, Strings.Trim(txtRagSoc_D.Text), Strings.Trim(txtIndirizzo_D.Text), Strings.Trim(txtCittà_D.Text),
                  Strings.Trim(txtProvincia_D.Text), Strings.Trim(txtCap_D.Text), Strings.Trim(cmbNazione_D.Text), Strings.Trim(txtPIVA_D.Text), Strings.Trim(txtCF_D.Text), Strings.Trim(txtRagSoc_D.Text), Strings.Trim(txtIndirizzo_D.Text), Strings.Trim(txtCittà_D.Text), Strings.Trim(txtProvincia_D.Text), Strings.Trim(txtCap_D.Text), Strings.Trim(cmbNazione_D.Text),
                  intIDAgente, Convert.ToInt32(Strings.Trim(txtNumDoc.Text)), strCodDoc2, strCodDoc3, intAnnoDocumento, DataDocumento, cmbPagamento.Text, "", "", "", "", "", strScontoContr,
                  sngSconto, curTotImponibile, curTotImposta, curTotDoc, curTotIvato, strIVAEsente, Strings.Trim(txtNoteGeneriche.Text), datDataEvasioneDoc, strMotivoScontoTotale, intScadenzaPagam, intIDUtenteConnesso, intIDTitolo, Strings.Trim(txtSpesa.Text),
                  intCodIva2, curSpeseTrasp, Strings.Trim(cmbNotePieDiPagina.Text), curTotImposteAccessorie, curAddebiti, sngArrotondamento, sngScontoViaPreventivaz, curAddebitiSconto, curAddebitiNonScont, curSpeseEsposteInFattura, curSaldato, curDaSaldare, curAccontoPrecedente, chkSaldato, strNumFatturaCompleto, datDataFatturaFornitore,
                  strMotivoModificaOAutoriz, datDataScadenzaRata, strIdentCassa, strOra, False, intIDCatCliente, bitFattCorrAcqIntracomunit, bitRegistrato_in_PN, intIDCentroCosto,
                  strStampatoDDT, strModalTraspDesc, strASpettoEsteriore, strTipoPorto, strConsegnaEntro, strDurataGaranzia, intIDPreferito, strTitoloProgetto, strNoteProgetto, strProvenienzaOFF, strDescrGruppo, strDescrSottogruppo,
                  intIDBancaNs, Nothing, Nothing, bitRegistraSpeseTras, CDec(0), CDec(0), opzInsPrzIvato.Checked,
                  "", "", "", "", "", strLibero1, strLibero2, strLibero3, intIDSpedizione, "")

            ' The new document's ID is recovered by type and till identifier right after the
            ' insert; every later write depends on it, so nothing may be inserted for that type
            ' and till in between.
            intIDFattura = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentCassa)
            txtIDFattura.Text = intIDFattura

            ' In web mode a numbering record is also sent to the remote service, with both dates
            ' passed as text.
            If bitModalitàWeb = True Then
                ' "DATA_FATTURA_FOR", "COD_FATTURA_FOR_ANNOFOR,DATA_REG,NUMDOC,ID_TIPO_DOC,ANNO
                datDataFatturaFornitore = dteDataFattura.Text
                ' The year sent is taken from the supplier invoice date, not the registration
                ' date, so an invoice dated in the previous year but registered in the new one
                ' carries the earlier year.
                Dim intAnnoDoc As Integer = datDataFatturaFornitore.Year
                myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Strings.Trim(txtNumDoc.Text)), strCodDoc2, strCodDoc3, CStr(DataDocumento), strNumFatturaCompleto, CStr(datDataFatturaFornitore), intIDFornitore, "", Nothing, intTipoDocumento, intAnnoDoc)
            End If

            '**** inserimento nel dett doc.
            ScriviNeiDettagli(intIDFattura)

            ' Supplier price lists are updated only when the option is checked, after the detail
            ' lines have been written.
            If opzAggPrzForn.Checked = True Then
                AggiornaListiniMOdificati()
            End If

            If intTipoDocumento <> 15 And intTipoDocumento <> 21 Then 'se documento è "Carico Magazz".
                '**** inserimento nella tabella pagamenti.
                ScriviNeiPagamenti(intIDFattura, strDescrizioneDocumento)
                '*** scrive la data saldo nel nuovo doc inserito
                SQL_AggiornaDataSaldoTotNeiDoc(intIDFattura, curTotIvato, datDataSaldoDocumento)
                'scrive rif dei doc. inclusi
                ScriviRifDocIncluso(intIDFattura, intTipoDocumento)

                ' Attachments listed in the grid are registered only for document types that also
                ' receive payments.
                LeggiFileAllegatiInDgERegistra()
            End If

#Disable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
#Disable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
            ' A failure while refreshing the archive is swallowed, so the save feedback below
            ' still appears. The owner is cast to ArchivioDocumenti whenever a form with that name
            ' is open.
            Try
                If VerificaFormAperto("ArchivioDocumenti") = True Then
                    CType(Owner, ArchivioDocumenti).FiltraRecord()
                End If
            Catch ex As Exception
            End Try
#Enable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
#Enable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline

            Me.Cursor = Cursors.Default
            Attendere.Close()
            ' The user name shown is read back from the database for the newly created ID.
            lblUtente.Text = RecuperaNomeUtenteDoc(intIDFattura) 'filtra
            MessageBoxAutoClose.Show("Il documento: " & vbNewLine & strDescrizioneDocumento & vbNewLine & "è stato registrato.", "info")
            txtNomInModifica.Text = Strings.Trim(txtRagSoc_D.Text)
            ' From here on the form is in edit mode: the next click on the button goes through the
            ' modify path instead of inserting again.
            Registra = False
            btnRegistra.Text = "Modifica"
            ' The saved dates are kept in the _Originale fields as the reference values for this
            ' document from now on.
            _dataRegistrazioneOriginale = DataDocumento
            _dataDocumentoFornitoreOriginale = datDataFatturaFornitore

        End If

    End Sub

    ''' <summary>
    ''' Updates an existing document by replacement rather than by difference. The header is updated
    ''' in place, while detail lines, stock movements, payments and accounting entries are deleted
    ''' and rebuilt from the current grids. The field-reading rules match RegistraNuovoDoc, but
    ''' there is no demo-limit check and the registration year is recomputed from the date.
    ''' </summary>
    Sub SQL_ModificaDocumento(ByVal intIDDoc As Integer)

        ' The same rule as for new documents applies: with no detail lines nothing is deleted or
        ' rewritten.
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "attenzione")
            Exit Sub
        End If

        If VerificaEsistNumDoc() Then Exit Sub

        '** verifica se ci sono già delle rate nel documento
        '*///////// aggiunta 02-05-2022 ////////
        _ChooseAggRate = Nothing
        ' The installment prompt appears only when the installment note label has text.
        ' _ChooseAggRate is cleared just before, so a choice left from an earlier save cannot
        ' trigger rebuilding.
        If Not lblNotaRate.Text = Nothing Then
            Dim frmAggRate As New frmMsgAggRate
            frmAggRate.Owner = Me 'permette di non visualizzare la sgnalibro nella barra di 
            frmAggRate.frmName = Me.Name
            frmAggRate.ShowDialog()
        End If

        ' Only the choice "AggRateSalvaDoc" rebuilds the installments. This happens before
        ' payments are rewritten further down, so the new installments are the ones saved.
        If _ChooseAggRate = "AggRateSalvaDoc" Then
            InserisciRateInCollectionDaPulsante(True)
        End If
        '*//////////////////////////////////////

        Dim datDataFatturaForn As Nullable(Of Date) = dteDataFattura.Value.Date

        ' Ottieni il valore del "Nr2" (potenzialmente numerato)
        Dim strProgressivoN As String = If(VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0, Nothing, Strings.Trim(cmbNr2.Text))

        ' The document code is built the same way as on insert, e.g. "125" plus suffix "B" gives
        ' "125B".
        Dim strCodDoc3 As String = Strings.Trim(txtNumDoc.Text) & Strings.Trim(strProgressivoN)
        DataDocumento = dteDataRegDoc.Value.Date

        ' Declining the year change aborts the edit before any header or detail is touched.
        If Not ConfermaCambioAnnoRegistrazione(DataDocumento) Then Exit Sub

        '**** ver controllo per i doc non consegna e non carico giacenza
        Dim datDataSaldoDocumento As Nullable(Of Date) = Nothing
        ' Recupera la data saldo documento se il tipo di documento non è 15 o 21
        If intTipoDocumento <> 15 AndAlso intTipoDocumento <> 21 Then
            ' The settlement date is read only for types other than 15 and 21; failing to read it
            ' aborts the edit.
            If Not TryLeggiDataSaldoDocumento(datDataSaldoDocumento) Then
                Exit Sub
            End If
        End If


        Dim strNumFatturaCompleto As String = Strings.Trim(txtNumFatt.Text)
        datDataFatturaForn = dteDataFattura.Value.Date

        ' Types 15 and 21 use the internal number as their full number, as on insert.
        If intTipoDocumento = 15 Or intTipoDocumento = 21 Then 'se documento è "Carico Magazz".
            '****almeno per il carico senza fatt, andrà lo stesso del carico magazz
            strNumFatturaCompleto = Strings.Trim(txtNumDoc.Text)
        End If

        Dim strSQLDataRegDoc As String = Mod_SqlDataHelper.DataPerDescrizione(DataDocumento)
        Dim strDataFatturaForn As String = Mod_SqlDataHelper.DataPerDescrizione(datDataFatturaForn)
        ' Recupera l'ID Fornitore e Anno Documento
        Dim intIDFornitore As Integer = Convert.ToInt32(txtIDFornitore.Text)
        ' The document year is recomputed from the registration date on every edit.
        intAnnoDocumento = DataDocumento.Year
        intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

        ' Recupera scadenza pagamento
        Dim intScadenzaPagam As Integer = If(VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0, 0, Convert.ToInt32(cmbPagamento.SelectedValue))

        ' Recupera acconto precedente
        Dim curAccontoPrecedente As Decimal = If(VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0, Convert.ToDecimal(0), Convert.ToDecimal(txtAcconto.Text))

        ' Recupera sconto
        Dim sngSconto As Single = If(VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0, 0, Convert.ToSingle(txtScontoTot.Text))

        ' Recupera aliquota iva spesa
        Dim intCodIva2 As Decimal = If(VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0, 0, Convert.ToDecimal(txtAliqIvaSpesa.Text))

        ' Recupera importo spese
        Dim curSpeseTrasp As Decimal = If(VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0, 0, Convert.ToDecimal(txtImportoSpese.Text))

        ' Recupera importo da saldare
        Dim curDaSaldare As Decimal = If(VerificaLunghezzaNulla.Len2(txtDaSaldare.Text) = 0, 0, Convert.ToDecimal(txtDaSaldare.Text))

        ' Verifica se Saldato
        Dim chkSaldato As Boolean = If(curDaSaldare <= 0, True, False)

        ' Recupera ID Tipologia Soggetto
        Dim intIDTipologiaSoggetto As Integer = If(VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0, 0, Convert.ToInt32(txtIDTipologiaSoggetto.Text))

        ' Recupera Tipo Contatto
        Dim intIDTipoContatto As Integer = If(VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0, 0, Convert.ToInt32(txtTipoContatto.Text))

        ' Recupera importi
        Dim curTotImponibile As Decimal = Convert.ToDecimal(txtTotImponibile.Text)
        ' VAT and the total with VAT have no empty check, so both fields must hold numbers.
        Dim curTotImposta As Decimal = Convert.ToDecimal(txtTotIVA.Text)
        Dim curTotDoc As Decimal = Convert.ToDecimal(txtTotIvato.Text)

        ' Costruisci descrizione documento
        strDescrizioneDocumento = Mod_FunzioniSQL.Apici(strNomeDocumento & " N° " & strNumFatturaCompleto & " (" & Strings.Trim(txtNomInModifica.Text) & ")  del " & strDataFatturaForn & " - Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text)

        ' Apri connessione
        Using objCnAPERtaAQUERY As New SqlConnection(DB_connessione.strConnServer())
            objCnAPERtaAQUERY.Open()
        End Using

        ' Converte le variabili 
        Dim curAccontoContanti As String = Convert.ToString(curAccontoPrecedente).Replace(",", ".")
        Dim curImponibile As String = Convert.ToString(curTotImponibile).Replace(",", ".")
        Dim curTot_Imposta As String = Convert.ToString(curTotImposta).Replace(",", ".")
        Dim curTotDocumento As String = Convert.ToString(curTotDoc).Replace(",", ".")

        ' Gestione variabili curSaldato e curport_imposta
        Dim curSaldoIva As Decimal = If(VerificaLunghezzaNulla.Len2(txtSaldato.Text) = 0, Convert.ToDecimal(0), Convert.ToDecimal(txtSaldato.Text))
        Dim curSaldato As String = Convert.ToString(curSaldoIva).Replace(",", ".")
        Dim curDaSaldar As String = Convert.ToString(curDaSaldare).Replace(",", ".")
        ' The total with VAT equals the document total; this value goes into the header as the
        ' total with VAT and is used for the settlement update.
        Dim curImportoIvato As Decimal = curTotDoc
        Dim curImportoIvat As String = Convert.ToString(curImportoIvato).Replace(",", ".")
        Dim sngScontoTot As String = Convert.ToString(sngSconto).Replace(",", ".")
        Dim dblAliq2 As String = Convert.ToString(intCodIva2).Replace(",", ".")
        Dim curport_Imposta As String = Convert.ToString(curSpeseTrasp).Replace(",", ".")

        Dim curTotImposteAccessorie As Decimal = 0
        Dim curAddebiti As Decimal = 0
        Dim curAddebitiSconto As Decimal = 0
        Dim curAddebitiNonScont As Decimal = 0
        Dim curSpeseEsposteInFattura As Decimal = 0
        Dim strArrayBolli As String = ""

        ' Recupera data e ora
        Dim datDataOdierna As Date = Now
        ' The time is stored zero-padded, e.g. "14:07:09".
        dteOra.Text = datDataOdierna.ToString("HH:mm:ss")
        Dim strOra As String = dteOra.Text

        ' Edits are gated only by the lot expiry check; the demo insertion limit applies to new
        ' documents only.
        If verificaInsDataScadenzaLotto() Then

            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            ' The till identifier and the supplier category are read again on every edit, not kept
            ' from the insert.
            Dim strIdentCassa As String = Strings.Trim(_IdentificativoCASSA())
            Dim intIDCatCliente As Integer = SQL_RecuperaIDCategoriaCliente(intIDFornitore)

            Dim bitFattCorrAcqIntracomunit As Boolean = False
            Dim bitRegistrato_in_PN As Boolean = False

            Dim intIDCentroCosto As Integer = If(VerificaLunghezzaNulla.Len2(cmbCentriDiCosto.Text) = 0, 0, Convert.ToInt32(cmbCentriDiCosto.SelectedValue))

            Dim strStampatoDDT As String = ""
            Dim strModalTraspDesc As String = ""
            Dim strASpettoEsteriore As String = ""
            Dim strTipoPorto As String = ""
            Dim strConsegnaEntro As String = ""
            Dim strDurataGaranzia As String = ""
            Dim intIDPreferito As Integer = 0
            Dim strTitoloProgetto As String = ""
            Dim strNoteProgetto As String = ""
            Dim strProvenienzaOFF As String = ""
            Dim strDescrGruppo As String = ""
            Dim strDescrSottogruppo As String = ""
            ' An empty bank field becomes 0; otherwise the text must be an integer.
            Dim intIDBancaNs As Integer = If(VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) = 0, 0, Convert.ToInt32(txtIDBancaNs.Text))
            Dim bitRegistraSpeseTras As Boolean = False
            Dim strLibero1 As String = Strings.Trim(txtLibero1.Text)
            Dim strLibero2 As String = Strings.Trim(txtLibero2.Text)
            Dim strLibero3 As String = Strings.Trim(txtLibero3.Text)
            ' The shipping ID is converted through Decimal, as on insert, so "3,00" becomes 3.
            Dim intIDSpedizione As Integer = If(VerificaLunghezzaNulla.Len2(txtIdSpesa.Text) = 0, 0, Convert.ToInt32(Convert.ToDecimal(txtIdSpesa.Text)))
            Dim datDataScadenzaRata As Nullable(Of Date) = Nothing
            Dim strMotivoModificaOAutoriz As String = ""
            ' These four locals are declared without a value, so the update passes 0 or Nothing
            ' for them.
            Dim intIDAgente As Integer
            Dim datDataEvasioneDoc As Nullable(Of Date)
            Dim sngArrotondamento As Single
            Dim sngScontoViaPreventivaz As Single

            '*** ver 1.54
            SQL_ModificaDoc(intIDDoc, intTipoDocumento, "", intIDFornitore, intIDTipoContatto, intIDTipologiaSoggetto,
                            Strings.Trim(txtRagSoc_D.Text), Strings.Trim(txtIndirizzo_D.Text), Strings.Trim(txtCittà_D.Text), Strings.Trim(txtProvincia_D.Text), Strings.Trim(txtCap_D.Text), Strings.Trim(cmbNazione_D.Text), Strings.Trim(txtPIVA_D.Text), Strings.Trim(txtCF_D.Text),
                            Strings.Trim(txtRagSoc_D.Text), Strings.Trim(txtIndirizzo_D.Text), Strings.Trim(txtCittà_D.Text), Strings.Trim(txtProvincia_D.Text), Strings.Trim(txtCap_D.Text), Strings.Trim(cmbNazione_D.Text),
                            intIDAgente, Convert.ToInt32(Strings.Trim(txtNumDoc.Text)), strProgressivoN, strCodDoc3, intAnnoDocumento, DataDocumento, cmbPagamento.Text, "", "", "", "", "", "",
                            sngSconto, curTotImponibile, curTotImposta, curTotDoc, curImportoIvato, "", Strings.Trim(txtNoteGeneriche.Text), datDataEvasioneDoc, strArrayBolli, intScadenzaPagam,
                            VariabiliGlobali.intIDUtenteConnesso, 0, Strings.Trim(txtSpesa.Text), intCodIva2, curSpeseTrasp, Strings.Trim(cmbNotePieDiPagina.Text), curTotImposteAccessorie, curAddebiti, sngArrotondamento,
                            sngScontoViaPreventivaz, curAddebitiSconto, curAddebitiNonScont, curSpeseEsposteInFattura, curSaldoIva, curDaSaldare, curAccontoPrecedente, chkSaldato, strNumFatturaCompleto, datDataFatturaForn,
                            strMotivoModificaOAutoriz, datDataScadenzaRata, strIdentCassa, strOra, False, intIDCatCliente, bitFattCorrAcqIntracomunit, bitRegistrato_in_PN, intIDCentroCosto,
                            strStampatoDDT, strModalTraspDesc, strASpettoEsteriore, strTipoPorto, strConsegnaEntro, strDurataGaranzia, intIDPreferito, strTitoloProgetto, strNoteProgetto, strProvenienzaOFF, strDescrGruppo, strDescrSottogruppo,
                            intIDBancaNs, Nothing, Nothing, bitRegistraSpeseTras, CDec(0), CDec(0), opzInsPrzIvato.Checked,
                            "", "", "", "", "", strLibero1, strLibero2, strLibero3, intIDSpedizione, "")

            ' For types other than 15 and 21, references in previously included orders are updated
            ' before the details are deleted.
            If Not intTipoDocumento = 15 And Not intTipoDocumento = 21 Then  'se documento è "Carico Magazz".
                AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(intIDDoc, intTipoDocumento)
            End If

            ' Old detail lines and stock movements are deleted before ScriviNeiDettagli rewrites
            ' them from the grid; reversing the order would leave duplicates of every line.
            SQL_DeleteDettagliDocumento(intIDDoc, intTipoDocumento)
            SQL_EliminaMovimento(intIDDoc, intTipoDocumento, Nothing)

            '**** inserimento nel dett doc.
            ScriviNeiDettagli(intIDDoc)
            ' Price lists are updated from the rewritten lines only when the option is checked.
            If opzAggPrzForn.Checked = True Then
                AggiornaListiniMOdificati()
            End If
            If Not intTipoDocumento = 15 And Not intTipoDocumento = 21 Then  'se documento è "Carico Magazz".
                ' Payments are selected for deletion by a filter on document ID and type. The
                ' filter starts with AND, so it is appended to an existing condition.
                SQL_EliminaPagamento("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDocumento & "'")

                ' Accounting entries are removed together with the payments, so the rewrite below
                ' leaves no leftover entries from the old amounts.
                SQL_EliminaInPrimaNotaContabile(intIDDoc, intTipoDocumento)

                '**** inserimento nella tabella pagamenti.
                ScriviNeiPagamenti(intIDDoc, strDescrizioneDocumento)
                ' The settlement date is rewritten with the total with VAT after the payments have
                ' been recreated.
                SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, curImportoIvato, datDataSaldoDocumento)
                ' References to generated documents are cleared before ScriviRifDocIncluso writes
                ' the current included-document links, so links to documents removed from the grid
                ' go away.
                SQL_AnnullaRiferimentoDocGenerati(intIDDoc, intTipoDocumento)
                'scrive rif dei doc. inclusi
                ScriviRifDocIncluso(intIDDoc, intTipoDocumento)

            End If


#Disable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
#Disable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
            ' The archive updates only the edited row; any exception here is swallowed so the edit
            ' is still reported as done.
            Try
                If VerificaFormAperto("ArchivioDocumenti") = True Then
                    CType(Owner, ArchivioDocumenti).AggiornaRigaModificata()
                End If
            Catch ex As Exception
            End Try
#Enable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline
#Enable Warning BC42016 ' Conversione da "Object" a "Integer" . Se disattivata, disattiva tutti i parametri inline

            ' Owner.Name is read directly, so this form must be opened with an owner on the edit
            ' path; only these two owner forms are refreshed.
            If Owner.Name = "SituazionePagamenti" Then
                CType(Owner, SituazionePagamenti).Filtra()
            ElseIf Owner.Name = "Form_RiepilogoSaldo" Then
                CType(Owner, Form_RiepilogoSaldo).filtra()
            End If

            Me.Cursor = Cursors.Default
            Attendere.Close()
            ' The user name shown is read from the ID held in intIDFattura.
            lblUtente.Text = RecuperaNomeUtenteDoc(intIDFattura)
            MessageBoxAutoClose.Show("Il documento N° " & strCodDoc3 & " è stato modificato correttamente!", "attenzione")
            ' After a successful edit the form stays in edit mode and stores the new dates as the
            ' reference values.
            Registra = False
            txtNomInModifica.Text = Strings.Trim(txtRagSoc_D.Text)
            btnRegistra.Text = "Modifica"
            _dataRegistrazioneOriginale = DataDocumento
            _dataDocumentoFornitoreOriginale = datDataFatturaForn

        End If

    End Sub


#End Region


#Region "Menu DDT"

    ''' <summary>
    ''' Opens the list of documents that can be included only when a supplier is selected; with an
    ''' empty supplier field the click does nothing. The supplier ID, document type and 1 are passed
    ''' to AperturaForm.ApriElencoDocDaIncludere.
    ''' </summary>
    Private Sub MnuIncludiDDT_Click(sender As Object, e As EventArgs)
        If VerificaLunghezzaNulla.Len2(txtIDFornitore.Text) = 0 Then
        Else
            AperturaForm.ApriElencoDocDaIncludere(Me, txtIDFornitore.Text, intTipoDocumento, 1)
        End If
    End Sub

#End Region


#Region "arrivo docum"

    ''' <summary>
    ''' Checks whether a document is already in the included grid by matching the ID in column 1 and
    ''' the type in column 2. It returns True on the first match; with no match blnPresente is never
    ''' assigned, so the result is Nothing, which reads as False when converted to Boolean.
    ''' </summary>
    Function VerificaInsDocInDoc(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer)
        Dim intx As Integer
        Dim blnPresente As Object

        ' With an empty grid the loop does not run and the result is Nothing.
        For intx = 0 To dgDocInclusi.RowCount - 1
            If dgDocInclusi.Item(1, intx).Value = intIDDocIncluso And
            dgDocInclusi.Item(2, intx).Value = intIDTipoDocIncluso Then
                blnPresente = True
                Exit For
            End If
        Next
        Return blnPresente
    End Function

    ''' <summary>
    ''' Appends one included-document row to dgDocInclusi with a fixed column layout, 0 to 10.
    ''' Column 8 receives the current document's ID from txtIDFattura and column 9 the current
    ''' document type. The deposit box is then overwritten with this document's deposit rather than
    ''' added to it.
    ''' </summary>
    Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                               ByVal strNominativo As String, ByVal strDescrDocIncluso As String, ByVal strNumDocIncluso As String, ByVal strDataDocIncluso As String,
                               ByVal intIDAnagrafica As Integer, ImpIvatoDOc As Decimal, valAcconto As Decimal)
        Dim intAnno As Integer
        Dim intTipoDoc As Integer
        ' txtIDFattura must hold an integer or the conversion throws; on a form not yet saved this
        ' field has to be filled.
        intAnno = Convert.ToInt32(txtIDFattura.Text)
        intTipoDoc = intTipoDocumento

        ' RowCount taken before Add is the index of the added row when the grid has no new-row
        ' placeholder; for example, with 2 existing rows the new row is index 2.
        Dim intRiga As Integer = dgDocInclusi.RowCount
        dgDocInclusi.Rows.Add()
        dgDocInclusi.Item(0, intRiga).Value = intIDRifDoc
        dgDocInclusi.Item(1, intRiga).Value = intIDDocIncluso
        dgDocInclusi.Item(2, intRiga).Value = intIDTipoDocIncluso
        dgDocInclusi.Item(3, intRiga).Value = strNominativo
        dgDocInclusi.Item(4, intRiga).Value = strDescrDocIncluso
        dgDocInclusi.Item(5, intRiga).Value = strNumDocIncluso
        dgDocInclusi.Item(6, intRiga).Value = strDataDocIncluso
        dgDocInclusi.Item(7, intRiga).Value = intIDAnagrafica
        dgDocInclusi.Item(8, intRiga).Value = intAnno
        dgDocInclusi.Item(9, intRiga).Value = intTipoDoc
        dgDocInclusi.Item(10, intRiga).Value = ImpIvatoDOc
        ' The "N" format uses the current culture with two decimals, so 1234.5 is shown as
        ' "1.234,50" under an Italian culture.
        txtAcconto.Text = String.Format("{0:N}", valAcconto)
    End Sub

#End Region

End Class
