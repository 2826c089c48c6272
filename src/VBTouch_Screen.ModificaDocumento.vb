Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

#Region "Funzioni e Procedure"

    ''' <summary>
    ''' Saves the header, rows, stock movements and payments of the document already open on the
    ''' form. It runs only when VerificaEsistNumDoc(intTipoDocumento) returns False, and otherwise
    ''' returns without writing anything. Header values are read from the controls, with blank
    ''' fields turned into 0 or Nothing, and sent to SQL_ModificaDoc. The rows, stock movements,
    ''' payments and first-note entries are then deleted and written again from the form.
    ''' </summary>
    Public Sub ModificaDoc()

        Update_nPos_inRow()

        Dim intIDDoc As Integer
        Dim strNumeroDoc As String, strNumSecondario As String, strNumerazioneCompleta As String, dataDocum As Date
        Dim intIDModPagam, intNumRate As Integer
        Dim singScontoIva As Single
        Dim intIDCategoriaCliente, intMagazzDefault As Integer
        Dim intIDTipContatto, intIDTipoSogg As Integer
        Dim sglContante, sglResto As Single
        Dim totalePagamento As Decimal
        Dim totImponibile As Decimal, totIva As Decimal, totImpIvato As Decimal, totSaldato As Decimal, totDaSaldare As Decimal, percRicavoTot As Decimal

        If VerificaEsistNumDoc(intTipoDocumento) = False Then
            ' The ID of the open document comes from txtIDFattura. When it is blank, the user is
            ' asked to click Modifica and nothing is written to the database.
            If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) <> 0 Then
                intIDDoc = Convert.ToInt32(txtIDFattura.Text)
            Else
                intIDDoc = 0
                MessageBoxAutoClose.Show("Fare clic su Modifica", "attenzione")
                Exit Sub
            End If

            Dim totaleALasciare As Boolean
            Dim dataScAlAtt As Nullable(Of Date) = Nothing

            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) <> 0 Then
                strNumSecondario = Trim(cmbNr2.Text)
            Else
                strNumSecondario = Nothing
            End If

            strNumeroDoc = Trim(txtNumDoc.Text)
            strNumerazioneCompleta = Trim(txtNumerazAnno.Text)
            ' The full number is the document number, then the year suffix, then the secondary
            ' series. For example, "15" followed by "/" plus the year and then "A" gives
            ' "15/<year>A". Trim(Nothing) yields an empty string, so with no series the number
            ' ends at the year.
            strNumerazioneCompleta = strNumeroDoc & strNumerazioneCompleta & Trim(strNumSecondario)

            dataDocum = DataDoc.Value.Date
            ' The date passed as dataScAlAtt is always the same day as the document date.
            dataScAlAtt = DataDoc.Value.Date
            Dim CheckDataCassaUguale As String
            ' This formatted date text is used later only in the payment description built for
            ' ScriviNeiPagamenti.
            CheckDataCassaUguale = Mod_SqlDataHelper.DataPerDescrizione(dataDocum)
            Dim CheckDataCassaParametro As String
            CheckDataCassaParametro = Mod_SqlDataHelper.DataPerDescrizione(dataScAlAtt)

            Dim oraChiusuraCassaDetails As Date
            Dim ora As String, minuti As String, secondi As String, oraCompYEST As String
            ' The time is built from Now zero-padded (Mono parses the picker text exactly): "09:05:03". That
            ' text is shown in dteOra and sent to SQL_ModificaDoc as oraCompYEST.
            oraChiusuraCassaDetails = Now
            ora = oraChiusuraCassaDetails.Hour.ToString("00")
            minuti = oraChiusuraCassaDetails.Minute.ToString("00")
            secondi = oraChiusuraCassaDetails.Second.ToString("00")
            dteOra.Text = ora & ":" & minuti & ":" & secondi
            oraCompYEST = dteOra.Text

            intAnnoDocumento = dataDocum.Year
            ' Unlike the neighbouring fields, txtIDCliente gets no blank check, so it must hold an
            ' integer. ImpostaXClienteGenerico writes "0" into it for the generic customer so that
            ' this conversion succeeds.
            intIDCliente = Convert.ToInt32(txtIDCliente.Text)

            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) <> 0 Then
                intIDModPagam = Convert.ToInt32(cmbPagamento.SelectedValue)
            Else
                intIDModPagam = 0
            End If

            ' The total discount shown in lblScontoTot is read as a Single and passed on as
            ' singScontoIva. A blank label gives 0.
            If VerificaLunghezzaNulla.Len2(lblScontoTot.Text) <> 0 Then
                singScontoIva = Convert.ToSingle(lblScontoTot.Text)
            Else
                singScontoIva = 0
            End If

            Dim singSaldatoNew As Decimal
            singSaldatoNew = 0
            Dim singDaSaldareNew As Decimal
            singDaSaldareNew = 0

            ' Both balance fields are parsed with the current culture, and a blank field counts as
            ' 0.
            If VerificaLunghezzaNulla.Len2(txtDaSaldare.Text) = 0 Then
                totDaSaldare = 0
            Else
                totDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtSaldato.Text) = 0 Then
                totSaldato = 0
            Else
                totSaldato = Convert.ToDecimal(txtSaldato.Text)
            End If

            ' The flag is True when nothing is left to pay. For example, "0" or "-1,00" gives
            ' True, while "12,50" gives False.
            If totDaSaldare <= 0 Then
                totaleALasciare = True
            Else
                totaleALasciare = False
            End If

            ' These three totals have no blank check and must hold numbers. The VAT-inclusive
            ' total is also the amount recorded as the payment total.
            totImponibile = Convert.ToDecimal(txtTotImponibile.Text)
            totIva = Convert.ToDecimal(txtTotIVA.Text)
            totImpIvato = Convert.ToDecimal(lblTotIvato.Text)

            totalePagamento = totImpIvato

            If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intIDTipoSogg = 0
            Else
                intIDTipoSogg = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
                intIDTipContatto = 0
            Else
                intIDTipContatto = Convert.ToInt32(txtTipoContatto.Text)
            End If

            ' The typology saved is the one looked up for intIDCliente, which replaces whatever
            ' txtIDTipologiaSoggetto held.
            intIDTipoSogg = SQL_RicavaIDTipologia(intIDCliente)

            Dim strRagSocDESTINATARIO As String

            ' When the free-customer box is ticked, the recipient name is taken from the manual
            ' text box instead of the customer field.
            If checkClienteLibero.Checked = True Then
                strRagSocDESTINATARIO = Trim(txtClienteManuale.Text)
            Else
                strRagSocDESTINATARIO = Trim(txtCliente.Text)
            End If

            Dim strIndirizzoDEST As String = Trim(txtIndirizzo_D.Text)
            Dim strCittàDEST As String = Trim(txtCittà_D.Text)
            Dim strProvinciaDEST As String = Trim(txtProvincia_D.Text)
            Dim strCapDEST As String = Trim(txtCap_D.Text)
            Dim strNazioneDEST As String = Trim(cmbNazione_D.Text)
            Dim strPivaDEST As String = Trim(txtPIVA_D.Text)
            Dim strCodiceFiscaleDEST As String = Trim(txtCF_D.Text)

            ' Delivery address, destination warehouse and transport fields are always sent as
            ' empty strings or 0 from this screen.
            Dim strRagSocCONSEGNA As String = ""
            Dim strIndirizzoCONS As String = ""
            Dim strCittàCONS As String = ""
            Dim strProvinciaCONS As String = ""
            Dim strCapCONS As String = ""
            Dim strNazioneCONS As String = ""
            Dim intIDMagazzinoDestinazione As Integer = 0

            Dim strCausRilAspettBene As String = Trim(cmbPagamento.Text)
            Dim numeroSpedizioni As String = ""
            Dim strPeso1 As String = ""
            Dim strPeso2 As String = ""
            Dim strVettori As String = ""
            Dim AnnotazioneTrasp1 As String = ""
            Dim AnnotazioneTrasp2 As String = ""
            Dim dataSpedizione As String = ""

            intNumRate = 0

            Dim cstTot As Decimal
            Dim ricTot As Decimal
            Dim impvendTot As Decimal
            Dim percRicTot As Decimal
            cstTot = 0
            ricTot = 0
            impvendTot = 0
            percRicTot = 0

            ' Cost, margin and sold totals each fall back to 0 when blank. The margin percentage
            ' has its "%" removed before parsing, so "25%" becomes 25.
            If VerificaLunghezzaNulla.Len2(txtTotCosto.Text) = 0 Then
                cstTot = 0
            Else
                cstTot = Convert.ToDecimal(txtTotCosto.Text)
            End If
            If VerificaLunghezzaNulla.Len2(txtTotRicavo.Text) = 0 Then
                ricTot = 0
            Else
                ricTot = Convert.ToDecimal(txtTotRicavo.Text)
            End If
            If VerificaLunghezzaNulla.Len2(txtTotVenduto.Text) = 0 Then
                impvendTot = 0
            Else
                impvendTot = Convert.ToDecimal(txtTotVenduto.Text)
            End If
            If VerificaLunghezzaNulla.Len2(txtTotPercRIcavo.Text) = 0 Then
                percRicavoTot = 0
            Else
                percRicavoTot = Convert.ToDecimal(txtTotPercRIcavo.Text.Replace("%", ""))
            End If

            Dim strNoteAggiuntive As String = Trim(txtNoteGeneriche.Text)
            Dim singNP1, singNP2 As Single
            Dim dataNP1, DataNp2 As Nullable(Of Date)
            dataNP1 = Nothing
            DataNp2 = Nothing

            ' The cash tendered and the change are stored as Single, and a blank field gives 0.
            If VerificaLunghezzaNulla.Len2(txtContante.Text) = 0 Then
                sglContante = 0
            Else
                sglContante = Convert.ToSingle(txtContante.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtResto.Text) = 0 Then
                sglResto = 0
            Else
                sglResto = Convert.ToSingle(txtResto.Text)
            End If

            ' The customer category is looked up from the database for the current customer
            ' instead of being read from the form.
            intIDCategoriaCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)

            Dim ivaEsigibDocA As Boolean = False
            Dim ivaEsigibDocP As Boolean = False

            intMagazzDefault = 0
            Dim intMagazzinoSel As Integer

            If VerificaLunghezzaNulla.Len2(cmbMagazzino.Text) <> 0 Then
                intMagazzinoSel = Convert.ToInt32(cmbMagazzino.SelectedValue)
            End If

            Dim nMagazzinoDestinazione As String = "" ' Doc. Trasporto perchè passaggio fra magazzini
            Dim statoOrdine As String = "" ' Ordine
            Dim statoPreventivoSospeso As String = "" ' Preventivo
            Dim fornitoreOrdine As String = "" ' ordine acquisto/carico
            Dim Note_Al_Fattorino As String = "" ' note
            Dim nProtocolloTrasp As String = "" ' ddt

            Dim IDVeicoloCliente As Integer

            ' A blank vehicle ID is sent as 0. The make, model, plate, km and chassis fields that
            ' follow are copied as trimmed text.
            If VerificaLunghezzaNulla.Len2(txtIDVeicoloCliente.Text) = 0 Then
                IDVeicoloCliente = 0
            Else
                IDVeicoloCliente = Convert.ToInt32(txtIDVeicoloCliente.Text)
            End If

            Dim DocMarcaAuto As String = Trim(cmbMarca.Text)
            Dim DocModelloAuto As String = Trim(txtModelloAuto.Text)
            Dim DocTargAuto As String = Trim(txtTarga.Text)
            Dim DocKmAuto As String = Trim(txtKMPercorsi.Text)
            Dim DocTelaioAuto As String = Trim(txtTelaio.Text)
            Dim IdBancaNSNew As Integer

            ' The bank ID follows the same rule: blank becomes 0, otherwise the text must be an
            ' integer.
            If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) = 0 Then IdBancaNSNew = 0 Else IdBancaNSNew = Convert.ToInt32(txtIDBancaNs.Text)
            Dim ScontoRiga As Boolean = False

            Dim ecomm_Sync_Token_Parziale As String = ""
            Dim ecomm_Sync_esitoInterfaccia As String = ""
            Dim ecomm_Sync_ErroriDescrizione As String = ""
            Dim ecomm_Sync_IDFromAPI As Integer = 0

            Dim dataSaldoDoc As Date? = Nothing
            Dim dataSaldoDocTxt As String = txtDataSaldoDoc.Text.Trim
            ' A blank field, or one holding either of the two listed mask placeholders, leaves the
            ' settlement date as Nothing. Any other text must parse with Date.TryParse under the
            ' current culture. If parsing fails, an error is shown and the method returns before
            ' anything is written.
            If dataSaldoDocTxt <> "" AndAlso dataSaldoDocTxt <> "/  /" AndAlso dataSaldoDocTxt <> "__/__/____" Then
                Dim tmpDataSaldo As Date
                If Date.TryParse(dataSaldoDocTxt, tmpDataSaldo) Then
                    dataSaldoDoc = tmpDataSaldo.Date
                Else
                    MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' All arguments are positional and must follow the parameter order of SQL_ModificaDoc
            ' exactly, so any new argument has to be added in the matching slot. The cash-register
            ' identifier comes from the configuration, and the receipt and VAT-inclusive options
            ' are passed as their checkbox states.
            Call SQL_ModificaDoc(
            intIDDoc, intTipoDocumento, "", intIDCliente, intIDTipContatto, intIDTipoSogg,
                    strRagSocDESTINATARIO, strIndirizzoDEST, strCittàDEST, strProvinciaDEST, strCapDEST, strNazioneDEST,
                    strPivaDEST, strCodiceFiscaleDEST, strRagSocCONSEGNA, strIndirizzoCONS, strCittàCONS, strProvinciaCONS, strCapCONS, strNazioneCONS, intIDMagazzinoDestinazione,
                    Convert.ToInt32(Trim(txtNumDoc.Text)), strNumSecondario, strNumerazioneCompleta, intAnnoDocumento, dataDocum, cmbPagamento.Text, numeroSpedizioni, strPeso1, "", "",
                    strPeso2, strVettori, singScontoIva, totImponibile, totIva, totImpIvato, totalePagamento, AnnotazioneTrasp1, Trim(txtNoteGeneriche.Text), dataScAlAtt,
                    AnnotazioneTrasp2, intIDModPagam, VariabiliGlobali.intIDUtenteConnesso, intNumRate, dataSpedizione, singSaldatoNew, singDaSaldareNew,
                    Trim(cmbNotePieDiPagina.Text), cstTot, ricTot, singNP1, singNP2, percRicTot, sglContante, sglResto, totSaldato, totDaSaldare, 0, totaleALasciare, "", DataNp2, "", dataNP1,
                    Trim(Mod_CreaFileConfig._IdentificativoCASSA()),
                    oraCompYEST,
                    opzScontrinoOK.Checked,
                    intIDCategoriaCliente,
                    ivaEsigibDocA, ivaEsigibDocP, intMagazzDefault, nMagazzinoDestinazione, statoOrdine, statoPreventivoSospeso,
                    fornitoreOrdine, Note_Al_Fattorino, nProtocolloTrasp, IDVeicoloCliente,
                    DocMarcaAuto, DocModelloAuto, DocTargAuto, DocKmAuto, DocTelaioAuto, IdBancaNSNew, Nothing, Nothing, ScontoRiga, impvendTot, percRicavoTot,
                    opzInsPrzIvato.Checked,
                    "", "", "", "", "", ecomm_Sync_Token_Parziale, ecomm_Sync_esitoInterfaccia, ecomm_Sync_ErroriDescrizione, ecomm_Sync_IDFromAPI, "")

            'elimino prima tutto il dettaglio precedente
            SQL_DeleteDettagliDocumento(intIDDoc, intTipoDocumento)
            ' The old detail rows and stock movements for this ID and type are removed first.
            ' ScriviNeiDettagli therefore writes the grid onto an empty set instead of adding to
            ' the previous rows.
            SQL_EliminaMovimento(intIDDoc, intTipoDocumento, Nothing)

            ' Rewrites the document rows from the current grid under the same ID and type.
            ScriviNeiDettagli(intIDDoc, intTipoDocumento)

            'ottengo i pagamenti da inserire dai campi txt della form
            'qualora siano già presenti, li tolgo 
            Dim descrTipoDoc As String = DSFiltraDescrDocumento(intTipoDocumento)

            ' The text reads "<type description> N° <full number> (<customer>)  - del <date
            ' text>", and it is passed to ScriviNeiPagamenti. The customer part always comes from
            ' txtCliente.
            Dim docDescription As String = descrTipoDoc & " N° " & strNumerazioneCompleta & " (" & Trim(txtCliente.Text) & ")  - del " & CheckDataCassaUguale

            ' With ID 42 and type 3, the filter becomes "AND IDDocumento = '42' AND TipoDocumento
            ' = '3'". Payments and first-note entries are both cleared before ScriviNeiPagamenti
            ' writes the ones currently on the form.
            SQL_EliminaPagamento("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDocumento & "'")
            SQL_DeleteInTabPrimaNotaCont(0, Nothing, intIDDoc, intTipoDocumento)
            ScriviNeiPagamenti(intIDDoc, intTipoDocumento, docDescription)

            ' Stores the VAT-inclusive total and the optional settlement date on the document
            ' header.
            SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, totalePagamento, dataSaldoDoc)

            ScriviRifDocIncluso(intIDFattura, intTipoDocumento)

            Try

                ' When the archive window is open, the owner is cast to ArchivioDocumenti and its
                ' edited row is refreshed. Any exception from the cast or the refresh is ignored,
                ' so the save steps above stay as they are.
                If VerificaFormAperto("ArchivioDocumenti") Then

                    Dim FormPare As ArchivioDocumenti = Me.Owner
                    FormPare.AggiornaRigaModificata()

                End If

            Catch ex As Exception

            End Try

            ' Leaves the form in edit mode, so the next press of the main button saves changes
            ' instead of creating a new document.
            Registra = False
            btnRegistra.Text = "Modifica"

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Needs a non-zero ID in txtIDFattura, and a non-numeric value makes Convert.ToInt32 throw. In
    ''' edit mode the saved document is printed straight away. In new mode it is first saved with
    ''' RegistraNuovoDoc, then printed, and then the form is reset with NuovoDocumento. In both
    ''' modes the grid must hold at least one row.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        Dim intIDFatt As Integer = Convert.ToInt32(txtIDFattura.Text)

        If intIDFatt = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento e richiamarlo tramite il tasto" & vbCrLf &
                 " 'Ultima Vendita'. ", "attenzione")

            Exit Sub
        End If

        ' The VAT-inclusive entry option is handed unchanged to Stampa_VB.
        Dim visPrzIvato As Boolean = opzInsPrzIvato.Checked

        If Registra = False Then

            'se è un documento già salvato posso stamparlo subito

            If dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                Exit Sub
            End If


            ' The print window is modal, so the method continues only after the user closes it.
            Dim FormStampa As New StampaVB
            FormStampa.Stampa_VB(intIDFatt, visPrzIvato, 0)
            FormStampa.ShowDialog()
            FormStampa.Dispose()

        Else
            'se il documento è nuovo ed è in forma di "registrazione"...
            'mi accerto che esista almeno un articolo inserito altrimenti
            '..continuo a mostrare il messaggio
            If dgDettagli.RowCount = 0 Then

                ' A new document with no rows is neither saved nor printed.
                MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                Exit Sub
            Else
                'trovato un articolo inserito, verifico ora l'opzione di barra se consente lo stesso di
                'stampare il documento se nel documento sono presenti articoli con giacenza inferiore
                ' a zero
                If CBool(cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI")) = True Then
                    'parametro attivo

                    If ConsentiInserimento_ArticoliConGIacenzaInferiore() = True Then
                        'se nonostante ci siano articoli senza giacenza l'utente conferma 
                        ' la stampa allora stampo e registro il doc

                        RegistraNuovoDoc(intTipoDocumento, 0)
                        intIDFatt = Convert.ToInt32(txtIDFattura.Text)

                        ' Reached only when the below-zero-stock parameter is on and the user
                        ' accepts saving anyway. The order is save, print, reset. If the user
                        ' declines, nothing is saved or printed.
                        Dim FormStampa As New StampaVB
                        FormStampa.Stampa_VB(intIDFatt, visPrzIvato, 0)
                        FormStampa.ShowDialog()
                        FormStampa.Dispose()

                        NuovoDocumento()

                    End If

                Else
                    'parametro non attivo
                    'quindi posso stampare tranquillamente

                    RegistraNuovoDoc(intTipoDocumento, 0)
                    intIDFatt = Convert.ToInt32(txtIDFattura.Text)

                    ' With the stock-warning parameter off, the document is saved, printed and
                    ' reset without any stock check.
                    Dim FormStampa As New StampaVB
                    FormStampa.Stampa_VB(intIDFatt, visPrzIvato, 0)
                    FormStampa.ShowDialog()
                    FormStampa.Dispose()

                    NuovoDocumento()

                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Toggles the menu item's tick, then toggles the visibility of the grid column matched by the
    ''' item's text. Tick and visibility are flipped separately, so they match only if they matched
    ''' before the click. An item whose text fits no Case changes only its tick.
    ''' </summary>
    Private Sub ContextMenuVisColonne_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
        If CType(e.ClickedItem, ToolStripMenuItem).Checked = True Then
            CType(e.ClickedItem, ToolStripMenuItem).Checked = False
        Else
            CType(e.ClickedItem, ToolStripMenuItem).Checked = True
        End If

        Select Case e.ClickedItem.ToString
            Case "Listini"

                If dgDettagli.Columns("ModListino").Visible Then
                    dgDettagli.Columns("ModListino").Visible = False
                Else
                    dgDettagli.Columns("ModListino").Visible = True
                End If

            Case "Sconto 1"

                If dgDettagli.Columns("Sconto1").Visible Then
                    dgDettagli.Columns("Sconto1").Visible = False
                Else
                    dgDettagli.Columns("Sconto1").Visible = True
                End If

            Case "Sconto 2"

                If dgDettagli.Columns("Sconto2").Visible Then
                    dgDettagli.Columns("Sconto2").Visible = False
                Else
                    dgDettagli.Columns("Sconto2").Visible = True
                End If

            Case "Sconto 3"
                If dgDettagli.Columns("Sconto3").Visible Then
                    dgDettagli.Columns("Sconto3").Visible = False
                Else
                    dgDettagli.Columns("Sconto3").Visible = True
                End If

            Case "Prz Acquisto"

                If dgDettagli.Columns("prezzoAcquisto").Visible Then
                    dgDettagli.Columns("prezzoAcquisto").Visible = False
                Else
                    dgDettagli.Columns("prezzoAcquisto").Visible = True
                End If


            Case "Seleziona Magazzino"

                If dgDettagli.Columns("Magazzino").Visible Then
                    dgDettagli.Columns("Magazzino").Visible = False
                Else
                    dgDettagli.Columns("Magazzino").Visible = True
                End If


            Case "Movimenta Magazzino"

                If dgDettagli.Columns("ScaricaMagazzino").Visible Then
                    dgDettagli.Columns("ScaricaMagazzino").Visible = False
                Else
                    dgDettagli.Columns("ScaricaMagazzino").Visible = True
                End If

            Case "Importo Riga"

                ' "Importo Riga" targets the VAT-inclusive amount column when prices are entered
                ' VAT-inclusive, and the net amount column otherwise.
                If opzInsPrzIvato.Checked = True Then

                    If dgDettagli.Columns("ImportoIvato").Visible Then
                        dgDettagli.Columns("ImportoIvato").Visible = False
                    Else
                        dgDettagli.Columns("ImportoIvato").Visible = True
                    End If
                Else

                    If dgDettagli.Columns("Importo").Visible Then
                        dgDettagli.Columns("Importo").Visible = False
                    Else
                        dgDettagli.Columns("Importo").Visible = True
                    End If
                End If

            Case "Tot. Imponibile"

                If dgDettagli.Columns("TotaleImponibile").Visible Then
                    dgDettagli.Columns("TotaleImponibile").Visible = False
                Else
                    dgDettagli.Columns("TotaleImponibile").Visible = True
                End If

            Case "Tot. Imposta"

                If dgDettagli.Columns("TotaleImposta").Visible Then
                    dgDettagli.Columns("TotaleImposta").Visible = False
                Else
                    dgDettagli.Columns("TotaleImposta").Visible = True
                End If

            Case "Taglie e Colori"

                ' The visibility of the Taglia column is set from the state of Colore, so both
                ' columns always end up with the same visibility.
                If dgDettagli.Columns("Colore").Visible Then
                    dgDettagli.Columns("Colore").Visible = False
                    dgDettagli.Columns("Taglia").Visible = False
                Else
                    dgDettagli.Columns("Colore").Visible = True
                    dgDettagli.Columns("Taglia").Visible = True
                End If


        End Select

    End Sub


    ''' <summary>
    ''' Runs only for a new document with a payment method chosen and at least one grid row. It
    ''' rebuilds the installments before recalculating the balance, so the balance is computed on
    ''' the new installments.
    ''' </summary>
    Public Sub InserisciPagamentiPredefinitiAutom()
        'verificato l'esistenza di un id pagamento
        If Registra = True Then
            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                Exit Sub
            Else
                If dgDettagli.RowCount = 0 Then
                    Exit Sub
                Else
                    Call InserisciRateInCollection()
                    Call RicalcolaSaldoPagamenti()
                End If



            End If
        End If

    End Sub

    Private Sub btnVisColonne_Click(sender As Object, e As EventArgs)
        ' The dialog receives this form's name and the document type. After it closes, focus
        ' returns to the barcode field so scanning can continue.
        Dim Form As New FrmImpostaCol With {.Owner = Me, .FormChiamante = Me.Name, .intIDTipoDOc = intTipoDocumento}
        Form.ShowDialog()

        txtBarcode.Focus()
    End Sub


    ''' <summary>
    ''' Acts only when Len2 reports zero length for the passed object. It then switches to the
    ''' generic customer and selects the default payment method. The filter string becomes "AND
    ''' Predefinito = 'True'" because the Boolean is concatenated as text.
    ''' </summary>
    Public Sub VerificaInserimentoCliente(ByVal objTextBox As Object)
        Dim dataDS As DataSet
        Dim isPredefinito As Boolean = True
        Dim strSQL As String
        Dim i As Integer
        Dim NumRighe As Integer
        Dim IDModPag As Integer
        If VerificaLunghezzaNulla.Len2(objTextBox) = 0 Then
            intIDCliente = 0
            txtIDCliente.Text = CStr(0)
            txtCliente.Text = "CLIENTE GENERICO"

            strSQL = "AND Predefinito = '" & isPredefinito & "'"
            'ottengo il pagamento predef
            dataDS = SQL_DSTabPagamenti(strSQL, Nothing)
            ' The loop keeps the ID from the last returned row. With no rows the ID stays 0, and a
            ' DBNull in the last row also gives 0.
            NumRighe = dataDS.Tables(0).Rows.Count - 1
            For i = 0 To NumRighe
                If dataDS.Tables(0).Rows(i).Item("IDModPagamento") Is System.DBNull.Value Then
                    IDModPag = 0
                Else
                    IDModPag = CInt(dataDS.Tables(0).Rows(i).Item("IDModPagamento"))
                End If
            Next

            cmbPagamento.SelectedValue = IDModPag
        End If
    End Sub

    ''' <summary>
    ''' Resets the customer and recipient fields to the generic customer and writes "0" into
    ''' txtIDCliente, which ModificaDoc later converts. The price list comes from the configuration
    ''' value _ListinoPredefCasseVBanco.
    ''' </summary>
    Public Sub ImpostaXClienteGenerico()

        intIDCliente = 0
        txtCliente.Text = "CLIENTE GENERICO"
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtRagSoc_D.Text = "CLIENTE GENERICO"

        txtIndirizzo_D.Text = ""
        txtCittà_D.Text = ""
        txtProvincia_D.Text = ""
        txtCap_D.Text = ""
        cmbNazione_D.Text = ""
        txtPIVA_D.Text = ""
        txtCF_D.Text = ""

        txtIDCliente.Text = CStr(0)

        Dim IDlist As Integer

        IDlist = Mod_creaFileCfgVB._ListinoPredefCasseVBanco
        cmbListino.SelectedValue = IDlist

        Dim IDL As Integer

        ' The payment method comes from the configuration when set. A blank value or "0" falls
        ' back to SQL_intIDModPagPredefiniti. For example, "" gives the database default, "0"
        ' gives the database default, and "3" gives 3.
        If VerificaLunghezzaNulla.Len2(Mod_creaFileCfgVB._PagamentoPredefVB) = 0 Then
            IDL = SQL_intIDModPagPredefiniti()
        Else
            IDL = CInt(Mod_creaFileCfgVB._PagamentoPredefVB)
            If IDL = 0 Then IDL = SQL_intIDModPagPredefiniti()

        End If

        cmbPagamento.SelectedValue = IDL


    End Sub

    Private Sub btnNumerazione_Click(sender As Object, e As EventArgs) Handles btnNumerazione.Click

        Try
            ' intElementoSel is reset before the selection window opens. A value of 0 afterwards
            ' therefore means nothing was picked, and the previous series text is put back.
            intElementoSel = 0
            Dim valCorrente As String = cmbNr2.Text

            AperturaForm.visNumSec()

            ' For an Integer, Nothing equals 0, so both tests check the same condition.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(valCorrente) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = valCorrente
                End If

            Else
                ' The chosen series ID is turned into its description. The next number is then
                ' computed for the document date's year and that series, and the year suffix is
                ' left unchanged. Any exception in this handler is ignored.
                cmbNr2.Text = Trim(cl.sqlScalar_str("select Descrizione from TabNumerazioneSec where IDNumSec = '" & intElementoSel & "'").ToString)
                Dim datadocLocale As Date

                datadocLocale = DataDoc.Value
                intAnnoDocumento = datadocLocale.Year

                Dim NumerazSecondaria As String

                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                    NumerazSecondaria = ""
                Else
                    NumerazSecondaria = Trim(cmbNr2.Text)

                End If

                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, NumerazSecondaria, intTipoDocumento)

            End If

            txtBarcode.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the number and year suffix only while a new document is being entered, so an
    ''' existing document keeps its number. For example, changing the series to "B" fetches the next
    ''' number for the document year and series "B". Errors are shown to the user instead of being
    ''' raised.
    ''' </summary>
    Public Sub cmbNr2_Validating()
        Try

            Dim dataLocale As Date
            dataLocale = DataDoc.Value.Date
            intAnnoDocumento = dataLocale.Year

            If Registra = True Then
                Dim numSec As String = ""

                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                    numSec = ""
                Else
                    numSec = Trim(cmbNr2.Text)

                End If

                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, numSec, intTipoDocumento)
                txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
            End If


        Catch ex As Exception

            MessageBox.Show("Errore durante il ricalcolo della numerazione documento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore numerazione", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Recalculates the number and year suffix from the new date only for a new document, so an
    ''' existing document keeps its number.
    ''' After that it rebuilds the installments for a new document, or recalculates the balance for
    ''' an existing one.
    ''' </summary>
    Private Sub DataDoc_Validated(sender As Object, e As EventArgs) Handles DataDoc.Validated
        Dim datadocLocale As Date

        datadocLocale = DataDoc.Value
        intAnnoDocumento = datadocLocale.Year

        Dim NumerazSecondaria As String

        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            NumerazSecondaria = ""
        Else
            NumerazSecondaria = Trim(cmbNr2.Text)

        End If

        If Registra = True Then
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, NumerazSecondaria, intTipoDocumento)
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
        End If

        If Registra = True Then
            InserisciRateInCollection()
        Else
            Call RicalcolaSaldoPagamenti()
        End If

        txtBarcode.Focus()
    End Sub


    ''' <summary>
    ''' Puts the form into new-document mode. PulisciCampi runs before ImpostaXClienteGenerico so
    ''' the generic-customer values are not wiped. The default series is set before
    ''' SQL_NuovoNumeroDoc runs, because the number depends on the year and series.
    ''' </summary>
    Public Sub NuovoDocumento()
        Registra = True
        btnRegistra.Text = "Registra"
        CollectionArtInDoc.Clear()

        PulisciCampi()

        DataDocumento = DataNow().Date
        DataDoc.Text = DataDocumento
        intAnnoDocumento = DataDocumento.Year
        Dim numSec As String

        cmbNr2.Text = ModSQL_NumSecondariaDoc.SQL_NumerazionePredef(intTipoDocumento)

        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            numSec = ""
        Else
            numSec = Trim(cmbNr2.Text)
        End If

        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, numSec, intTipoDocumento)
        txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))

        ImpostaXClienteGenerico()

        txtBarcode.Focus()
        checkClienteLibero.Checked = False
        txtCliente.Visible = True
        txtClienteManuale.Visible = False
    End Sub

    ''' <summary>
    ''' Same numbering steps as NuovoDocumento, but PulisciCampi and ImpostaXClienteGenerico are not
    ''' called. The customer and other fields on screen are kept under a fresh number and today's
    ''' date, and the installments are rebuilt for that date.
    ''' </summary>
    Public Sub NuovoDocumentoDuplicato()
        Registra = True
        btnRegistra.Text = "Registra"
        CollectionArtInDoc.Clear()

        DataDocumento = DataNow().Date
        DataDoc.Text = DataDocumento
        intAnnoDocumento = DataDocumento.Year
        Dim numSec As String

        cmbNr2.Text = ModSQL_NumSecondariaDoc.SQL_NumerazionePredef(intTipoDocumento)

        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            numSec = ""
        Else
            numSec = Trim(cmbNr2.Text)

        End If


        Dim numdoc As String = SQL_NuovoNumeroDoc(intAnnoDocumento, numSec, intTipoDocumento)
        txtNumDoc.Text = numdoc
        txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))

        InserisciRateInCollection()

        txtBarcode.Focus()
        checkClienteLibero.Checked = False
        txtCliente.Visible = True
        txtClienteManuale.Visible = False
    End Sub

    Private Sub btnCalc_CancellaRiga_Click(sender As Object, e As EventArgs) Handles btnCalc_CancellaRiga.Click
        ' After the row is removed, the calculator display is reset to an empty description and
        ' "0", and focus returns to the barcode field.
        Call EliminaRiga()
        txtDisplayDescr.Text = ""
        txtDisplay.Text = "0"
        txtBarcode.Focus()
    End Sub

    Private Sub btnUltimaVendita_Click(sender As Object, e As EventArgs) Handles btnUltimaVendita.Click
        ' The form is reset first, so if no earlier sale is found a blank new document is left on
        ' screen.
        NuovoDocumento()

        Dim iDDocEsistente As Integer
        Dim CassaAttiva As String


        CassaAttiva = Trim(Mod_CreaFileConfig._IdentificativoCASSA())

        ' Looks up the last counter sale of this document type saved from this cash register,
        ' matched by the identifier in the configuration. A result of 0 means none was found.
        iDDocEsistente = SQL_UltimaVBancoRegistrata(intTipoDocumento, CassaAttiva)
        If iDDocEsistente = 0 Then Exit Sub

        intIDFattura = iDDocEsistente

        SQLVIsualizzaDocumento(intIDFattura)

    End Sub


    ''' <summary>
    ''' Returns True when "€" appears anywhere in the trimmed display text, not only at its start.
    ''' With no declared return type, the caller receives an Object holding the Boolean.
    ''' </summary>
    Public Function VerificaCarattereInizialeEuroInserito()

        If Trim(txtDisplay.Text).Contains("€") = True Then
            VerificaCarattereInizialeEuroInserito = True
        Else
            VerificaCarattereInizialeEuroInserito = False
        End If

    End Function

    ''' <summary>
    ''' Returns True when the text is empty, when it is exactly two characters starting with "0" and
    ''' has no comma, or when it has more than one comma. For example, "" gives True, "05" gives
    ''' True, "1,2,3" gives True, while "0,5", "5" and "50" give False. A Nothing argument throws at
    ''' the first Length call.
    ''' </summary>
    Public Function VerificaCaratteriErratiInCellaNumerica(ByVal valoreCella As String) As Boolean

        Dim VerificaCella As Integer

        If valoreCella.Length = 0 Then
            VerificaCella += 1
        End If

        If Not valoreCella.Contains(",") Then
            If valoreCella.Length = 2 And valoreCella.ToString.StartsWith("0") Then
                VerificaCella += 1
            End If
        End If

        If valoreCella.Length > 0 Then
            If ContaCarattereInStringa(valoreCella, ",") > 1 Then
                VerificaCella += 1
            End If
        End If


        If VerificaCella > 0 Then
            VerificaCaratteriErratiInCellaNumerica = True
        Else
            VerificaCaratteriErratiInCellaNumerica = False
        End If

    End Function
End Class
