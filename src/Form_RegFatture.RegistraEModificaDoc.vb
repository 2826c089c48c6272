Imports System.IO

Imports Zen.Barcode


Partial Public Class Form_RegFatture
    Inherits Form


    ''' <summary>
    ''' Saves the form as a new purchase invoice, or stops with a message if the invoice has no
    ''' detail rows, its date or settlement checks fail, or its number already exists. Empty numeric
    ''' fields count as 0. The steps after the insert depend on the new row's ID, so they run in a
    ''' fixed order: insert the header, read back its ID, write the details, write the payments,
    ''' write the attachments, then set the settlement date. Finally the form switches into edit
    ''' mode.
    ''' </summary>
    Public Sub RegistraNuovoDoc()
        Dim dteDataDocumento As Date
        Dim dteDataFattContabile As Date?
        Dim intIDFornitore As Integer
        Dim strNr2DocAcc As String
        Dim strNumDocumento As String
        Dim intTipoSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim intCodPagamento As Integer
        Dim intIDCentroCosto As Integer
        Dim bitPagato As Boolean
        Dim dblTotIvato As Decimal
        Dim dblTotImponibile As Decimal
        Dim dblTotIva As Decimal
        Dim decAcconto As Decimal
        Dim imponibile As Decimal
        Dim dblPercRitAcc As Single
        Dim dblPercRitAccSuImp As Single
        Dim strNumFattura As String
        Dim decDaSaldare As Decimal
        Dim strDescrDocum As String
        Dim strDescrTotaleProvvigioni As String
        Dim strCommento As String
        Dim strCodiceEsenzione As String
        Dim strIDDatratt As String
        Dim intCodAspettoEsteriore As Integer
        Dim dblTotProvvigAccreditate As Decimal
        Dim dblTotProvvigioniDaAccreditare As Decimal
        Dim dblAliquotaIVA As Decimal
        Dim decSaldato As Decimal
        Dim dblAliquotaIVA2 As Decimal
        Dim dblAliquotaIVA3 As Decimal
        Dim strDescrDettaglio1 As String
        Dim strNumDocAccompagnatorio As String
        Dim strNota As String
        Dim strIntestaz As String
        Dim decPercentuale As Decimal
        Dim dblFatturatoSottoConto As Decimal
        Dim dblTotProvvigioniDaPagare As Decimal
        Dim intIDStatoUltimoDoc As Integer
        Dim dteDataRegContabile As Date?
        Dim dteDataSaldoTot As Date?
        Dim strIdentificativo As String
        Dim intIDCategCliente As Integer
        Dim bitFatturaDiferita As Boolean
        Dim bitRitAccontoSuTot As Boolean
        Dim strDatrattata As String
        Dim strNumLavorazione As String
        Dim strMacchinaCli As String
        Dim strTargaCli As String
        Dim strNumLibrettoCli As String
        Dim strTelCli As String
        Dim intIDAppuntamento As Integer
        Dim strCellCli As String
        Dim strRifCli As String
        Dim strNumFatturaRCM As String
        Dim strDatAnnoNumFatt As String
        Dim strCarburante As String
        Dim bitAggStoricoAnag As Boolean
        Dim intLibero1 As String
        Dim intLibero2 As String
        Dim intLibero3 As String
        Dim intDurataVal As Integer
        Dim strTotDocumento As String
        Dim dteDataSaldoDoc As Date?
        Dim strNumDoc As String

        'verifico se ci sono i dettagli prima di registrare..
        If dgDettagli.RowCount = 0 Then
            ' Without at least one detail row nothing is written: no header, no numbering and no
            ' payments.
            MessageBox.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Both dates are cut to the day. The registration date, not the supplier's invoice date,
        ' drives the document year. For example, an invoice dated in December but registered in
        ' January is numbered in the new year.
        dteDataDocumento = dteDataRegDoc.Value.Date
        dteDataFattContabile = CDate(dteDataFattura.Value.Date)

        ' ' variabili inserite anche per la contabilità
        intAnnoDocumento = dteDataDocumento.Year

        ' The save runs only when ConfermaCambioAnnoRegistrazione returns True for the
        ' registration date. Otherwise the sub ends without writing anything.
        If ConfermaCambioAnnoRegistrazione(dteDataDocumento) Then
            If DataSaldoValida() = False Then
                Exit Sub
            End If

            ' txtIDFornitore is converted without the empty check used for the fields below, so a
            ' supplier must already be chosen.
            intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

            ' Runs before the withholding fields are read, so the percentages below come from the
            ' state this call leaves.
            ImpostaRitAccTrue_False()

            If VerificaLunghezzaNulla.Len2(txtPercRitAcconto.Text) = 0 Then
                dblPercRitAcc = 0
            Else
                dblPercRitAcc = Convert.ToSingle(txtPercRitAcconto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtPercRitAccSuImp.Text) = 0 Then
                ' An empty field here defaults to 100, unlike every other empty field in this
                ' block, which defaults to 0.
                dblPercRitAccSuImp = 100
            Else
                dblPercRitAccSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtNettoAPagare.Text) = 0 Then
                imponibile = 0
            Else
                imponibile = Convert.ToDecimal(txtNettoAPagare.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotIvato.Text) = 0 Then
                dblTotIvato = 0
            Else
                dblTotIvato = Convert.ToDecimal(txtTotIvato.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotImponibile.Text) = 0 Then
                dblTotImponibile = 0
            Else
                dblTotImponibile = Convert.ToDecimal(txtTotImponibile.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotIVA.Text) = 0 Then
                dblTotIva = 0
            Else
                dblTotIva = Convert.ToDecimal(txtTotIVA.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
                decAcconto = Convert.ToDecimal(0)
            Else
                decAcconto = Convert.ToDecimal(txtAcconto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intTipoSoggetto = 0
            Else
                intTipoSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
                intTipoContatto = 0
            Else
                intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                intCodPagamento = 0
            Else
                ' The stored code comes from SelectedValue, while the empty test looks at the
                ' displayed text.
                intCodPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
            End If

            If VerificaLunghezzaNulla.Len2(cmbCentriDiCosto.Text) = 0 Then
                intIDCentroCosto = 0
            Else
                intIDCentroCosto = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
            End If

            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                ' With no suffix chosen the suffix stays Nothing. Trim of Nothing gives "", so
                ' strNumDocumento below is just the number.
                strNr2DocAcc = Nothing
            Else
                strNr2DocAcc = Trim(cmbNr2.Text)
            End If

            ' The composite number is the number followed by the suffix, e.g. "45" and "B" give
            ' "45B". It is rebuilt after renumbering further down.
            strNumDocumento = Trim(txtNumDoc.Text) & Trim(strNr2DocAcc)
            strNumFattura = Trim(txtNumFatt.Text)
            ' txtDaSaldare and txtSaldato are converted without an empty check, so both must hold
            ' a number.
            decDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
            ' Any amount still due that is zero or negative marks the invoice paid. For example,
            ' 0.00 and -5.00 both set bitPagato to True.
            If (decDaSaldare <= 0.0) Then
                bitPagato = True
            Else
                bitPagato = False
            End If
            ' Keeps the checkbox in step with the paid flag that is about to be saved.
            opzPagato.Checked = bitPagato

            strDescrDocum = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
            ' Builds the description handed to ScriviNeiPagamenti. Its shape is "<type> N°
            ' <supplier invoice no.> (<name>)  del <invoice date> - Reg. Doc. N. <reg. no.>
            ' effettuato il <reg. date>".
            strDescrTotaleProvvigioni = strDescrDocum & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")  del " & dteDataFattura.Text & " - " &
            "Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text

            'VERIFICO SE NUM. DOCUMENTO GIA' ESISTENTE
            If VerificaEsistNumDoc() = True Then
                ' A duplicate number stops the save before any confirmation or write.
                Exit Sub
            End If

            strCommento = ""
            strCodiceEsenzione = ""
            strIDDatratt = ""
            intCodAspettoEsteriore = 0
            dblTotProvvigAccreditate = 0
            dblTotProvvigioniDaAccreditare = 0
            dblAliquotaIVA = 0
            decSaldato = System.Convert.ToDecimal(txtSaldato.Text)
            dblAliquotaIVA2 = 0
            dblAliquotaIVA3 = 0
            strDescrDettaglio1 = ""
            strNumDocAccompagnatorio = ""
            strNota = Trim(txtNotaDescrizione.Text)
            strIntestaz = Trim(txtNomInModifica.Text)
            decPercentuale = 0
            dblFatturatoSottoConto = 0
            dblTotProvvigioniDaPagare = 0
            intIDStatoUltimoDoc = 0

            ' Replaces the value read from txtNettoAPagare with the total including VAT minus the
            ' withholding amount. For example, 1220.00 - 200.00 gives 1020.00. The sum goes
            ' through Double and back to Decimal, and txtRitAccontoSuImp must parse as a number.
            ' This figure is saved as imponibile and is also passed to
            ' SQL_AggiornaDataSaldoTotNeiDoc.
            imponibile = CDec(System.Convert.ToDouble(dblTotIvato) - CDbl(txtRitAccontoSuImp.Text))

            ' When the insertion limit for this document type is reached, the user is told and
            ' nothing is saved.
            If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
                MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                            "Per acquistare la versione completa contattare NovaTech Solutions " & vbNewLine &
                            "email: info@novatech.example" & vbNewLine &
                            "sito web: http://www.novatech.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try
                    ' Any error while opening the browser is ignored, so a missing browser causes
                    ' no error message.
                    Process.Start("http://www.novatech.example")

                Catch ex As Exception

                End Try

            Else
                'registro nuovo doc
                If MessageBox.Show("Confermi la registrazione della Fattura?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' The wait cursor and the Attendere window stay up until the success message
                    ' below.
                    Me.Cursor = Cursors.WaitCursor
                    Attendere.Show()

                    'prima di registrare, aggiorno il numDoc
                    txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNr2DocAcc, intTipoDocumento) 'NUMERAZIONE GENERALE ANNUALE CONDIVISA)

                    ' The number is taken fresh from the database just before the insert, not kept
                    ' from when the form opened. The composite number has to be rebuilt from the
                    ' new value.
                    strNumDocumento = Trim(txtNumDoc.Text) & Trim(strNr2DocAcc)

                    'assegno variabili e registro documento
                    strIdentificativo = Trim(_IdentificativoCASSA())

                    ' The category is looked up from the supplier ID and stored with the document.
                    intIDCategCliente = SQL_RecuperaIDCategoriaCliente(intIDFornitore)

                    bitFatturaDiferita = False
                    bitRitAccontoSuTot = False

                    strDatrattata = ""
                    strNumLavorazione = ""
                    strMacchinaCli = ""
                    strTargaCli = ""
                    strNumLibrettoCli = ""
                    strTelCli = ""
                    intIDAppuntamento = 0
                    strCellCli = ""
                    strRifCli = ""
                    strNumFatturaRCM = ""
                    strDatAnnoNumFatt = ""
                    strCarburante = ""
                    bitAggStoricoAnag = False
                    intLibero1 = Trim(txtLibero1.Text)
                    intLibero2 = Trim(txtLibero2.Text)
                    intLibero3 = Trim(txtLibero3.Text)
                    intDurataVal = 0
                    strTotDocumento = ""

                    ' Inserts the header row. Many columns are fixed blanks or zeros here.
                    ' dteDataSaldoTot and dteDataRegContabile are never assigned in this sub, so
                    ' both go in as Nothing. The settlement date is written separately later by
                    ' SQL_AggiornaDataSaldoTotNeiDoc.
                    SQL_RegistraNuovoDoc(intTipoDocumento, "", intIDFornitore, intTipoContatto, intTipoSoggetto, strIntestaz, strIndirizzo, strCitta, strProvincia, strCAP, strNazione,
                                         Trim(strPiva), Trim(strCF), strRagSoc2, strIndirizzo2, strCitta2, strProvincia2, strCAP2, strNazione2,
                                         intIDStatoUltimoDoc, Convert.ToInt32(Trim(txtNumDoc.Text)), strNr2DocAcc, strNumDocumento, intAnnoDocumento, dteDataDocumento,
                                         cmbPagamento.Text, "", "", "", "", "", strCommento, CSng(decPercentuale),
                                         dblTotImponibile, dblTotIva, dblTotIvato, imponibile, strCodiceEsenzione, strNota, dteDataSaldoTot, strIDDatratt,
                                         intCodPagamento, intIDUtenteConnesso, intCodAspettoEsteriore, strDescrDettaglio1, dblFatturatoSottoConto, dblTotProvvigioniDaPagare, strNumDocAccompagnatorio,
                                         dblTotProvvigAccreditate, dblTotProvvigioniDaAccreditare, dblPercRitAcc, dblPercRitAccSuImp,
                                         CSng(dblAliquotaIVA), CSng(dblAliquotaIVA2), CSng(dblAliquotaIVA3),
                                         decSaldato, decDaSaldare, decAcconto, bitPagato, strNumFattura, dteDataFattContabile, strTotDocumento,
                                         dteDataRegContabile, strIdentificativo, "", False, intIDCategCliente, bitFatturaDiferita, bitRitAccontoSuTot, intIDCentroCosto,
                                         strDatrattata, strNumLavorazione, strMacchinaCli, strTargaCli, strNumLibrettoCli, strTelCli, intIDAppuntamento,
                                         strCellCli, strRifCli, strNumFatturaRCM, strDatAnnoNumFatt, strCarburante,
                                         0, Nothing, Nothing, bitAggStoricoAnag, 0D, 0D, opzInsPrzIvato.Checked,
                                         "", "", "", "", "", intLibero1, intLibero2, intLibero3, intDurataVal, "")

                    'aggiorno id documento registrato 
                    intIDFattura = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentificativo)
                    ' The new ID is read back by type and by the strIdentificativo sent with the
                    ' insert. It is kept in both the field and the text box because the later
                    ' writes and linkModDataSaldoDoc need it.
                    txtIDFattura.Text = intIDFattura

                    'inserisci nuovo numero doc a numerazione condivisa
                    If VariabiliGlobali.bitModalitàWeb = True Then
                        ' In web mode the number is also recorded in the shared numbering table.
                        ' dteDataFattContabile has a value here because it was set from the date
                        ' picker at the start.
                        myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Trim(txtNumDoc.Text)), strNr2DocAcc, strNumDocumento, CStr(dteDataDocumento), strNumFattura, CStr(dteDataFattContabile.Value), intIDFornitore, "", Nothing, intTipoDocumento, intAnnoDocumento)
                    End If

                    ' Details and payments can be written only after the header exists, because
                    ' both are keyed by intIDFattura.
                    ScriviNeiDettagli(intIDFattura)

                    ' Payment rows receive the description built earlier so each row can be traced
                    ' back to this invoice.
                    ScriviNeiPagamenti(intIDFattura, strDescrTotaleProvvigioni)

                    'Aggiorno i file allegati
                    LeggiFileAllegatiInDgERegistra()

                    'prima di salvare verifico il campo data saldo:
                    dteDataSaldoDoc = Nothing
                    ' The masked box's empty forms mean no settlement date. "  /  /" trims to "/
                    ' /", which is why that form is listed. A date that parses is kept without its
                    ' time part.
                    Select Case txtDataSaldoDoc.Text.Trim
                        Case "", "/  /", "__/__/____"
                        Case Else
                            Dim d As Date
                            If DateTime.TryParse(txtDataSaldoDoc.Text.Trim, d) Then
                                dteDataSaldoDoc = d.Date
                            Else
                                ' This check runs after the header, details, payments and
                                ' attachments have been written. Exiting here skips only the steps
                                ' that follow.
                                MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End If
                    End Select

                    ' Writes the settlement date, or Nothing when the box is empty, along with the
                    ' recomputed imponibile.
                    SQL_AggiornaDataSaldoTotNeiDoc(intIDFattura, imponibile, dteDataSaldoDoc)

                    ' When this form's Owner is the open settlement summary, its list is
                    ' refreshed so it shows the new invoice.
                    If VerificaFormAperto("Form_RiepilogoSaldo") = True AndAlso TypeOf Owner Is Form_RiepilogoSaldo Then
                        CType(Owner, Form_RiepilogoSaldo).filtra()
                    End If

                    'number document before clear var
                    strNumDoc = Trim(txtNumDoc.Text)
                    ' Any error while refreshing the archive list is ignored, so it cannot block
                    ' the success message.
                    Try
                        'real time ArchivioDocumenti
                        If VerificaFormAperto("ArchivioDocumenti") = True Then
                            CType(Owner, ArchivioDocumenti).FiltraRecord()
                        End If
                    Catch ex As Exception

                    End Try

                    Me.Cursor = Cursors.Default
                    Attendere.Close()

                    ' Shows strNumDoc, which was taken after renumbering, so the user sees the
                    ' number actually saved, not the one shown when the form opened.
                    MessageBox.Show("Il documento è stato registrato con il numero: " & strNumDoc)

                    ' Clearing Registra marks the form as holding a saved document.
                    ' dteDataRegDoc_Validated reads this flag, so from now on changing the date no
                    ' longer renumbers or rebuilds installments. The saved registration date also
                    ' becomes the new original date.
                    Registra = False
                    btnRegistra.Text = "Modifica"

                    'aggiorno data originale di registrazione
                    _dataRegistrazioneOriginale = dteDataDocumento.Date

                End If

            End If

        End If


    End Sub


    ''' <summary>
    ''' Updates the existing document intIDDoc from the form. It keeps the current number, then
    ''' replaces the details, payments and accounting entries by deleting them and writing them
    ''' again. It first asks, through frmMsgAggRate or a plain confirmation, whether to rebuild the
    ''' installments or whether to save at all.
    ''' </summary>
    Public Sub ModificaDoc(intIDDoc As Integer)
        Dim dteDataRegContabile As Date?
        Dim dteDataModifica As Date?
        Dim dteDataDocumento As Date
        Dim dteDataFattContabile As Date?
        Dim intIDFornitore As Integer
        Dim strNr2DocAcc As String
        Dim strNumDocumento As String
        Dim intTipoSoggetto As Integer
        Dim intTipoContatto As Integer
        Dim intCodPagamento As Integer
        Dim intIDCentroCosto As Integer
        Dim bitPagato As Boolean
        Dim dblTotIvato As Decimal
        Dim dblTotImponibile As Decimal
        Dim dblTotIva As Decimal
        Dim decAcconto As Decimal
        Dim imponibile As Decimal
        Dim dblPercRitAcc As Single
        Dim dblPercRitAccSuImp As Single
        Dim decSaldato As Decimal
        Dim decDaSaldare As Decimal
        Dim strNumFattura As String
        Dim strIntestaz As String
        Dim strIDDatratt As String
        Dim dblTotProvvigAccreditate As Decimal
        Dim dblTotProvvigioniDaAccreditare As Decimal
        Dim strDescrDettaglio1 As String
        Dim decPercentuale As Decimal
        Dim dblFatturatoSottoConto As Decimal
        Dim dblTotProvvigioniDaPagare As Decimal
        Dim intIDStatoUltimoDoc As Integer
        Dim strNumDocAccompagnatorio As String
        Dim strNota As String
        Dim dblAliquotaIVA As Decimal
        Dim dblAliquotaIVA2 As Decimal
        Dim dblAliquotaIVA3 As Decimal
        Dim strIdentificativo As String
        Dim intIDCategCliente As Integer
        Dim bitFatturaDiferita As Boolean
        Dim bitRitAccontoSuTot As Boolean
        Dim strDatrattata As String
        Dim strNumLavorazione As String
        Dim strMacchinaCli As String
        Dim strTargaCli As String
        Dim strNumLibrettoCli As String
        Dim strTelCli As String
        Dim intIDAppuntamento As Integer
        Dim strCellCli As String
        Dim strRifCli As String
        Dim strNumFatturaRCM As String
        Dim strDatAnnoNumFatt As String
        Dim strCarburante As String
        Dim intLibero1 As String
        Dim intLibero2 As String
        Dim intLibero3 As String
        Dim bitAggStoricoAnag As Boolean
        Dim intDurataVal As Integer
        Dim strTotDocumento As String
        Dim strDescrDocum As String
        Dim strDescrTotaleProvvigioni As String
        Dim dteDataSaldoDoc As Date?


        'verifico se ci sono i dettagli prima di salvare..
        If dgDettagli.RowCount = 0 Then
            ' The same empty-details guard as for a new document: nothing is changed.
            MessageBox.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Cleared before the dialog so a choice from an earlier save is not reused. frmMsgAggRate
        ' is expected to set it through its Owner.
        _ChooseAggRate = Nothing

        ' VB treats Nothing as "" in string comparison, so the dialog opens whenever the label
        ' holds any text.
        If lblNotaRate.Text <> Nothing Then
            Dim frmAggRate As New frmMsgAggRate With {.Owner = Me, .frmName = Me.Name}
            frmAggRate.ShowDialog()

        End If

        If _ChooseAggRate = "AggRateSalvaDoc" Then
            ' "AggRateSalvaDoc" rebuilds the installment collection before saving.
            ' "NoAggRateSalvaDoc" saves the existing installments as they are.
            InserisciRateInCollectionDaPulsante(True)

        ElseIf _ChooseAggRate = "NoAggRateSalvaDoc" Then

        Else


            Select Case _ChooseAggRate

                ' Case Nothing also matches "". Any other unexpected value falls through and saves
                ' without asking.
                Case Nothing
                    ' A per-type configuration flag can skip the save confirmation. If the user
                    ' answers No, nothing is written.
                    If Mod_CreaFileConfig._bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = False Then
                        If MessageBox.Show("Salvare eventuali modifiche apportate al documento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                            Exit Sub
                        End If
                    End If
            End Select

        End If

        dteDataDocumento = dteDataRegDoc.Value.Date
        dteDataFattContabile = CDate(dteDataFattura.Value.Date)

        ' ' variabili inserite anche per la contabilità
        intAnnoDocumento = dteDataDocumento.Year

        ' As with a new document, everything below depends on ConfermaCambioAnnoRegistrazione
        ' accepting the registration date.
        If ConfermaCambioAnnoRegistrazione(dteDataDocumento) Then
            If DataSaldoValida() = False Then
                Exit Sub
            End If

            intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)

            ImpostaRitAccTrue_False()

            If VerificaLunghezzaNulla.Len2(txtPercRitAcconto.Text) = 0 Then
                dblPercRitAcc = 0
            Else
                dblPercRitAcc = Convert.ToSingle(txtPercRitAcconto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtPercRitAccSuImp.Text) = 0 Then
                dblPercRitAccSuImp = 100
            Else
                dblPercRitAccSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtNettoAPagare.Text) = 0 Then
                imponibile = 0
            Else
                imponibile = Convert.ToDecimal(txtNettoAPagare.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotIvato.Text) = 0 Then
                dblTotIvato = 0
            Else
                dblTotIvato = Convert.ToDecimal(txtTotIvato.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotImponibile.Text) = 0 Then
                dblTotImponibile = 0
            Else
                dblTotImponibile = Convert.ToDecimal(txtTotImponibile.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTotIVA.Text) = 0 Then
                dblTotIva = 0
            Else
                dblTotIva = Convert.ToDecimal(txtTotIVA.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
                decAcconto = Convert.ToDecimal(0)
            Else
                decAcconto = Convert.ToDecimal(txtAcconto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intTipoSoggetto = 0
            Else
                intTipoSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
                intTipoContatto = 0
            Else
                intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
            End If


            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                intCodPagamento = 0
            Else
                intCodPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
            End If

            If VerificaLunghezzaNulla.Len2(cmbCentriDiCosto.Text) = 0 Then
                intIDCentroCosto = 0
            Else
                intIDCentroCosto = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
            End If

            ' Unlike the new-document path, an empty amount-paid field is treated as 0 here
            ' instead of failing to convert.
            If VerificaLunghezzaNulla.Len2(txtSaldato.Text) = 0 Then
                decSaldato = System.Convert.ToDecimal(0)
            Else
                decSaldato = System.Convert.ToDecimal(txtSaldato.Text)
            End If

            ' txtDaSaldare still has no empty check. A value of zero or less marks the document
            ' paid.
            decDaSaldare = System.Convert.ToDecimal(txtDaSaldare.Text)
            If (decDaSaldare <= 0.0) Then
                bitPagato = True
            Else
                bitPagato = False
            End If
            opzPagato.Checked = bitPagato


            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                strNr2DocAcc = Nothing
            Else
                strNr2DocAcc = Trim(cmbNr2.Text)
            End If

            ' The number is not regenerated and not checked for duplicates when editing, so the
            ' current number and suffix are saved as they stand.
            strNumDocumento = Trim(txtNumDoc.Text) & Trim(strNr2DocAcc)
            strNumFattura = Trim(txtNumFatt.Text)
            strIntestaz = Trim(txtNomInModifica.Text)

            strIDDatratt = ""
            dblTotProvvigAccreditate = 0
            dblTotProvvigioniDaAccreditare = 0
            strDescrDettaglio1 = ""
            decPercentuale = 0
            dblFatturatoSottoConto = 0
            dblTotProvvigioniDaPagare = 0
            intIDStatoUltimoDoc = 0
            strNumDocAccompagnatorio = ""
            strNota = Trim(txtNotaDescrizione.Text)
            dblAliquotaIVA = 0
            dblAliquotaIVA2 = 0
            dblAliquotaIVA3 = 0

            ' Same formula as for a new document. For example, a total with VAT of 500.00 and a
            ' withholding of 0 gives 500.00.
            imponibile = CDec(System.Convert.ToDouble(dblTotIvato) - CDbl(txtRitAccontoSuImp.Text))

            ' The wait cursor and the Attendere window are cleared after the owner refresh below.
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            strIdentificativo = Trim(_IdentificativoCASSA())

            intIDCategCliente = SQL_RecuperaIDCategoriaCliente(intIDFornitore)

            bitFatturaDiferita = False
            bitRitAccontoSuTot = False

            strDatrattata = ""
            strNumLavorazione = ""
            strMacchinaCli = ""
            strTargaCli = ""
            strNumLibrettoCli = ""
            strTelCli = ""
            intIDAppuntamento = 0
            strCellCli = ""
            strRifCli = ""
            strNumFatturaRCM = ""
            strDatAnnoNumFatt = ""
            strCarburante = ""
            intLibero1 = Trim(txtLibero1.Text)
            intLibero2 = Trim(txtLibero2.Text)
            intLibero3 = Trim(txtLibero3.Text)
            bitAggStoricoAnag = False
            intDurataVal = 0
            strTotDocumento = ""

            ' Updates the header row keyed by intIDDoc. dteDataModifica and dteDataRegContabile
            ' are never assigned in this sub, so both go in as Nothing.
            SQL_ModificaDoc(intIDDoc, intTipoDocumento, "", intIDFornitore, intTipoContatto, intTipoSoggetto,
                            strIntestaz, strIndirizzo, strCitta, strProvincia, strCAP, strNazione,
                            strPiva, strCF, strRagSoc2, strIndirizzo2, strCitta2, strProvincia2, strCAP2, strNazione2,
                            intIDStatoUltimoDoc, Convert.ToInt32(Trim(txtNumDoc.Text)), strNr2DocAcc, strNumDocumento, intAnnoDocumento, dteDataDocumento,
                            cmbPagamento.Text, "", "", "", "", "", "", CSng(decPercentuale),
                            dblTotImponibile, dblTotIva, dblTotIvato, imponibile, "", strNota, dteDataModifica, strIDDatratt,
                            intCodPagamento, intIDUtenteConnesso, 0, strDescrDettaglio1, dblFatturatoSottoConto, dblTotProvvigioniDaPagare, strNumDocAccompagnatorio,
                            dblTotProvvigAccreditate, dblTotProvvigioniDaAccreditare, dblPercRitAcc, dblPercRitAccSuImp,
                            CSng(dblAliquotaIVA), CSng(dblAliquotaIVA2), CSng(dblAliquotaIVA3),
                            decSaldato, decDaSaldare, decAcconto, bitPagato, strNumFattura, dteDataFattContabile, strTotDocumento,
                            dteDataRegContabile, strIdentificativo, "", False, intIDCategCliente, bitFatturaDiferita, bitRitAccontoSuTot, intIDCentroCosto,
                            strDatrattata, strNumLavorazione, strMacchinaCli, strTargaCli, strNumLibrettoCli, strTelCli, intIDAppuntamento,
                            strCellCli, strRifCli, strNumFatturaRCM, strDatAnnoNumFatt, strCarburante,
                            0, Nothing, Nothing, bitAggStoricoAnag, 0D, 0D, opzInsPrzIvato.Checked,
                            "", "", "", "", "", intLibero1, intLibero2, intLibero3, intDurataVal, "")

            strDescrDocum = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
            ' Built after the header update, with the same format used for new documents, and
            ' passed to the payments rewrite.
            strDescrTotaleProvvigioni = strDescrDocum & " N° " & Trim(txtNumFatt.Text) & " (" & Trim(txtNomInModifica.Text) & ")  del " & dteDataFattura.Text & " - " &
           "Reg. Doc. N. " & txtNumDoc.Text & " effettuato il " & dteDataRegDoc.Text

            '3-Elimino i dettagli e i pagamenti collegati per re inserirli.
            SQL_DeleteDettagliFattFornitore(intIDDoc)
            ' Details are replaced as a whole: the old rows are deleted first and then written
            ' again from the grid. Reversing the order would leave both sets in place.
            ScriviNeiDettagli(intIDDoc)

            ' Removes every payment of this document and type, then its accounting entries, before
            ' ScriviNeiPagamenti writes the payments again from the form.
            SQL_EliminaPagamento("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDocumento & "'")
            ModSQL_AggDocumenti.SQL_EliminaInPrimaNotaContabile(intIDDoc, intTipoDocumento)
            ScriviNeiPagamenti(intIDDoc, strDescrTotaleProvvigioni)

            'prima di salvare verifico il campo data saldo:    'SOLO MODIFICA FATTURA
            dteDataSaldoDoc = Nothing
            Select Case txtDataSaldoDoc.Text.Trim
                Case "", "/  /", "__/__/____"
                Case Else
                    Dim d As Date
                    If DateTime.TryParse(txtDataSaldoDoc.Text.Trim, d) Then
                        dteDataSaldoDoc = d.Date
                    Else
                        ' The header, details and payments have already been rewritten at this
                        ' point. Only the settlement update and the refresh steps below are
                        ' skipped.
                        MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
            End Select

            SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, imponibile, dteDataSaldoDoc)


            ' The calling list is refreshed by checking Owner's name, so each known owner form
            ' reloads with the edited figures.
            If Owner.Name = "SituazionePagamenti" Then
                CType(Owner, SituazionePagamenti).Filtra()
            ElseIf Owner.Name = "Form_RiepilogoSaldo" Then
                CType(Owner, Form_RiepilogoSaldo).filtra()

            End If

            Try
                'real time ArchivioDocumenti
                If VerificaFormAperto("ArchivioDocumenti") = True Then
                    ' Refreshes only the edited row in the archive list. Errors are ignored so
                    ' they cannot block the confirmation.
                    CType(Owner, ArchivioDocumenti).AggiornaRigaModificata()
                End If
            Catch ex As Exception

            End Try

            Me.Cursor = Cursors.Default
            Attendere.Close()

            MessageBox.Show("Il documento è stato modificato correttamente! ")
            ' Keeps the form in edit mode. Saving the registration date as the original means the
            ' next edit compares against this date.
            Registra = False
            btnRegistra.Text = "Modifica"

            'aggiorno data originale di registrazione
            _dataRegistrazioneOriginale = dteDataDocumento.Date

        End If

    End Sub

    ''' <summary>
    ''' Opens quick supplier registration. If a supplier comes back, it loads that supplier's data
    ''' and its default payments. Otherwise it keeps whatever name was already typed.
    ''' </summary>
    Private Sub lblRegNuovo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblRegNuovo.LinkClicked
        Try
            ' intElementoSel is shared with the quick registration form and is set by it, so it is
            ' reset to 0 first so that a stale selection is not mistaken for a new one.
            intElementoSel = 0

            AperturaForm.ApriRegRapidaNOminativo(Me, intTipoDocumento, 2, True, 0)

            Dim strIntestazione As String = Trim(txtNomInModifica.Text)

            ' For an Integer, Nothing equals 0, so both tests match the same case: nothing was
            ' selected.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strIntestazione) = 0 Then
                    ' A name made only of spaces is cleared instead of being kept.
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = strIntestazione
                End If
            Else
                ' The selected ID is stored in the form field and in the text box that
                ' RegistraNuovoDoc and ModificaDoc later convert.
                intIDFornitore = intElementoSel
                txtIDFornitore.Text = intIDFornitore

                ' The supplier's data is loaded before its default payments are added.
                Call FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()


            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Panel6_Paint(sender As Object, e As PaintEventArgs) Handles Panel6.Paint

    End Sub

    Private Sub lnkCancellaDataSaldo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        ' An empty box makes the next save store no settlement date.
        txtDataSaldoDoc.Text = ""
    End Sub

    Private Sub linkModDataSaldoDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked
        ' Opens the dialog that edits the settlement date of the saved document, passing the
        ' current date or Nothing.
        Dim frmChooseRif As New FrmAggDataSaldoDoc
        Dim DataSaldo As String
        ' Requires txtIDFattura to hold a number, which means the document must already be saved.
        Dim IDDoc As Integer = CInt(Me.txtIDFattura.Text)

        frmChooseRif.Owner = Me
        ' The masked box's empty text is compared untrimmed here, and is passed as Nothing.
        If txtDataSaldoDoc.Text = "  /  /" Then
            DataSaldo = Nothing
        Else
            DataSaldo = Trim(txtDataSaldoDoc.Text)
        End If

        ' Inizializza receives this form, the document ID and the current date before the dialog
        ' is shown modally.
        frmChooseRif.Inizializza(Me, IDDoc, DataSaldo)
        frmChooseRif.ShowDialog()


    End Sub


#Region "'DATE FATTURAZIONI MANUALI RATEALI"

    ''' <summary>
    ''' When the registration date changes on a new document, it takes a fresh number for that year
    ''' and suffix and rebuilds the installment dates. For a saved document it only updates
    ''' intAnnoDocumento.
    ''' </summary>
    Private Sub dteDataRegDoc_Validated(sender As Object, e As EventArgs) Handles dteDataRegDoc.Validated
        Dim dteDataRegistrazione As Date = dteDataRegDoc.Value
        Dim strNr2DocAcc As String

        ' The shared document year is updated even in edit mode, before Registra is checked.
        intAnnoDocumento = dteDataRegistrazione.Year

        ' registrazione cambiata o non (modifica)
        If Registra = True Then

            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                ' An empty suffix is passed as "" here, while the save paths use Nothing. Trim
                ' treats both as "" when building the number.
                strNr2DocAcc = ""
            Else
                strNr2DocAcc = Trim(cmbNr2.Text)
            End If

            ' Numbering is yearly and shared, so moving the date into another year gives a number
            ' from that year's sequence.
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNr2DocAcc, intTipoDocumento) 'NUMERAZIONE GENERALE ANNUALE CONDIVISA)
        End If

        'data registrazione cambiata ..aggiorno data scadenze pagamenti
        If Registra = True Then
            ' Installment due dates depend on the registration date, so they are recomputed after
            ' every change to a new document's date.
            Call InserisciRateInCollection()

        End If


    End Sub

    Private Sub btnAggiungiPagamento_Click(sender As Object, e As EventArgs) Handles btnAggiungiPagamento.Click
        ' Adds a due-date entry, then recomputes the paid and due totals so the amounts include
        ' it.
        AggiungiAccontoEScadenza("Scadenza")
        RicalcolaSaldoPagamenti()

    End Sub

    Private Sub btnAcconto_Click(sender As Object, e As EventArgs) Handles btnAcconto.Click
        ' Adds a deposit, then recomputes the unpaid installments so that the deposit lowers what
        ' is still due.
        AggiungiAccontoEScadenza("Acconto")
        RIcalcolaRAteNonSaldate()

    End Sub

#End Region

End Class
