Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form as a new document. Validations that can stop the save come first, then the
    ''' form fields are parsed. Then it writes the header, checks that the header was stored, and
    ''' writes rows, payments, commissions, references and attachments in that order. Everything
    ''' runs inside one Try: any exception restores the cursor, closes the wait window and shows the
    ''' message.
    ''' </summary>
    Public Sub RegistraNuovoDoc()
        Try

            ' Rows are renumbered first so each row's Col_nPos matches its current grid order
            ' before any check or write.
            Update_nPos_inRow()

            ' An empty grid stops the save before any validation or write.
            If dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                Exit Sub

            End If

            ' GESTIONE DATA SALDO

            Dim DataSaldoDocumento As Nullable(Of Date) = Nothing

            ' DataSaldoDocumento is handed to the helper. A False result ends the save before
            ' anything is stored, and the value is used again only when the balance date is
            ' written for the payment types.
            If Not Me.TryLeggiDataSaldoDocumento(DataSaldoDocumento) Then

                Exit Sub

            End If

            ' Payment instalment dates are checked before saving; False stops here with nothing
            ' written.
            If ValidaDateRatePagamentoPrimaDelSalvataggio() = False Then

                Exit Sub

            End If

            '*************************

            ' CONTROLLO ARTICOLI SOTTO SCORTA
            If Mod_CreaFileConfig._VisStatoCheckBox("chkGenOrdineArtSottoscorta", intTipoDocumento) Then
                ' When the configuration option for this document type is on, under-stock articles
                ' go through order generation. The grid is counted again afterwards because a save
                ' with zero rows is refused.
                GeneraOrdineDaArtSottoscorta(False)

                ' Same empty-grid rule as at the start, applied after order generation.
                If dgDettagli.RowCount = 0 Then

                    MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                    Exit Sub

                End If

            Else
                ' Here only the under-stock check runs; it returns nothing that could stop the
                ' save.
                VerificaSottoscorta()
            End If

            '--------------------------------------------

            If SalvaDocConPrezziIvati() = False Then

                ' The VAT-inclusive price check failed, so the save stops before numbering is
                ' read.
                Exit Sub

            End If

            '*******************************************************

            Dim strSufAnno As String
            Dim NuovoNumero As Integer
            ' Optional year suffix. An empty box leaves it Nothing, and Trim(Nothing) gives ""
            ' when the composite number is built.
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                strSufAnno = Nothing
            Else
                strSufAnno = Trim(cmbNr2.Text)
            End If

            'RICAVA IL NUMERO COMPOSTO DEL DOCUMENTO

            Dim strSuff As String
            Dim strComposto As String

            strSuff = Trim(txtNumerazAnno.Text)
            ' Composite number is number, then numbering text, then suffix, each trimmed, e.g.
            ' "15", "/B" and "X" give "15/BX"; with no suffix it is "15/B".
            strComposto = Trim(txtNumDoc.Text) & strSuff & Trim(strSufAnno)

            ' VARIABILI PER AGGIORNARE RIF DOC CLIENTE
            Dim RifDocOrdine As String = Trim(txtRifOrdineCliente.Text).ToString

            ' Runs before the withholding fields below are read into local values.
            ImpostaRitAccTrue_False()

            Dim dteDataDocumento As Date
            Dim StrDataDoc As String

            ' Only the date part is kept; the insertion time is taken separately from Now further
            ' down.
            dteDataDocumento = DataDoc.Value.Date
            ' Also truncated to the date; wrapped as nullable but it always has a value here.
            Dim dteInizioTrasp As Nullable(Of Date) = dteInizioTrasporto.Value.Date
            StrDataDoc = DataPerDescrizione(dteDataDocumento)

            Dim strDataInizioTrasporto As String = DataPerDescrizione(dteInizioTrasp)

            ' The year comes from the chosen document date, not from today, so a document dated in
            ' another year is numbered in that year.
            intAnnoDocumento = Convert.ToInt32(dteDataDocumento.Year)
            ' TEMPIDCLI
            VariabiliGlobali.intIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
            ' An empty payment box gives 0. Non-empty text with no SelectedValue also gives 0,
            ' because Convert.ToInt32 of Nothing returns 0.
            Dim intIDPagamento As Integer

            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                intIDPagamento = 0
            Else
                intIDPagamento = Convert.ToInt32(cmbPagamento.SelectedValue)
            End If

            '*******************************************************

            Dim dAcconto As Decimal

            ' Optional numeric boxes follow one pattern: empty becomes 0, otherwise Convert is
            ' used. Non-numeric text throws FormatException, which the outer Catch reports, and
            ' the save stops.
            If VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
                dAcconto = Convert.ToDecimal(0)

            Else
                dAcconto = Convert.ToDecimal(txtAcconto.Text)

            End If

            ' Overall discount is kept as Single, as the header insert expects.
            Dim sScontoTot As Single

            If VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0 Then
                sScontoTot = 0

            Else
                sScontoTot = Convert.ToSingle(txtScontoTot.Text)

            End If

            ' Agent 0 means no agent; the commission branch later tests the text box again rather
            ' than this value.
            Dim intIDAgente As Integer

            If VerificaLunghezzaNulla.Len2(txtIDAgente.Text) = 0 Then
                intIDAgente = 0

            Else
                intIDAgente = Convert.ToInt32(txtIDAgente.Text)

            End If

            Dim dblAliquotaIVASpese As Decimal

            Dim dblCostoINimballo As Decimal

            ' *************** VISIBILI ************************

            If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then
                dblAliquotaIVASpese = 0

            Else
                dblAliquotaIVASpese = Convert.ToDecimal(txtAliqIvaSpesa.Text)

            End If
            ' ************
            If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then
                dblCostoINimballo = 0
            Else
                dblCostoINimballo = Convert.ToDecimal(txtImportoSpese.Text)
            End If

            '************
            Dim sRit As Single
            Dim sRitImp As Single

            ' Withholding percentage; empty gives 0.
            If VerificaLunghezzaNulla.Len2(txtPercRitAcconto.Text) = 0 Then
                sRit = 0
            Else
                sRit = Convert.ToSingle(txtPercRitAcconto.Text)
            End If

            ' Unlike the other fields, an empty value here becomes 100, not 0.
            If VerificaLunghezzaNulla.Len2(txtPercRitAccSuImp.Text) = 0 Then
                sRitImp = 100
            Else
                sRitImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
            End If

            Dim dNettoAPagare As Decimal

            If VerificaLunghezzaNulla.Len2(txtNettoAPagare.Text) = 0 Then
                dNettoAPagare = 0
            Else
                dNettoAPagare = Convert.ToDecimal(txtNettoAPagare.Text)
            End If

            Dim dDaSaldare As Decimal

            ' Remaining amount due decides the settled flag just below.
            If VerificaLunghezzaNulla.Len2(txtDaSaldare.Text) = 0 Then
                dDaSaldare = 0
            Else
                dDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
            End If
            '------
            Dim dSaldato As Decimal
            If VerificaLunghezzaNulla.Len2(txtSaldato.Text) = 0 Then

                dSaldato = Convert.ToDecimal(0)
            Else
                dSaldato = Convert.ToDecimal(txtSaldato.Text)
            End If
            '-----
            Dim sRitImpGen As Single
            If VerificaLunghezzaNulla.Len2(txtRitAccontoSuImp.Text) = 0 Then
                sRitImpGen = 0
            Else
                sRitImpGen = Convert.ToSingle(txtRitAccontoSuImp.Text)

            End If

            Dim blnDocSaldato As Boolean

            ' '************************************
            If dDaSaldare <= 0 Then
                blnDocSaldato = True
            Else
                blnDocSaldato = False
            End If

            '***********************

            ' QUI CI SONO GLI IMPORTI IVATI
            Dim dImponibile As Decimal
            Dim dIVA As Decimal
            Dim dScontato As Decimal

            Dim intIDTipoSogg As Integer
            Dim intTipoContatto As Integer

            ' These three totals have no empty check: an empty box throws FormatException and the
            ' Catch ends the save.
            dImponibile = Convert.ToDecimal(txtTotImponibile.Text)
            dIVA = Convert.ToDecimal(txtTotIVA.Text)
            dScontato = Convert.ToDecimal(txtTotIvato.Text)

            '******************
            'modifiche 03/02/08
            ' ****** ***** *****

            If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intIDTipoSogg = 0

            Else
                intIDTipoSogg = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
                intTipoContatto = 0
            Else
                intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
            End If

            'uso ragione sociale al posto del cognome per la descrizione
            strDescrizioneDocumento = strNomeDocumento & " N° " & strComposto & " (" & Trim(txtNomInModifica.Text) & ")  - " & "del " & StrDataDoc

            ' strDescrizioneDocumento, built just above, uses the display name in txtNomInModifica
            ' and the date text, e.g. "<name> N° 15/B (<customer>)  - del <date>".
            Dim dTotCosto As Decimal

            If VerificaLunghezzaNulla.Len2(txtTotCosto.Text) = 0 Then
                dTotCosto = 0
            Else
                dTotCosto = Convert.ToDecimal(txtTotCosto.Text)
            End If

            Dim dTotRIcavo As Decimal

            If VerificaLunghezzaNulla.Len2(txtTotRicavo.Text) = 0 Then
                dTotRIcavo = 0
            Else
                dTotRIcavo = Convert.ToDecimal(txtTotRicavo.Text)
            End If

            Dim dTotVenduto As Decimal

            If VerificaLunghezzaNulla.Len2(txtTotVenduto.Text) = 0 Then
                dTotVenduto = 0
            Else
                dTotVenduto = Convert.ToDecimal(txtTotVenduto.Text)
            End If

            Dim intIDSpesa As Integer = 0

            If VerificaLunghezzaNulla.Len2(txtIdSpesa.Text) = 0 Then
                intIDSpesa = 0
            Else
                ' Parsed through Decimal so decimal text is accepted. Convert.ToInt32(Decimal)
                ' rounds half to even, e.g. 2.5 gives 2 and 3.5 gives 4.
                intIDSpesa = Convert.ToInt32(Convert.ToDecimal(txtIdSpesa.Text))
            End If

            Dim sCCP As Single

            ' aggiunto il 05/01/2021

            Dim sBolliSpeseIncassato As Single

            ' Both values are always 0 for a new document saved from here.
            sCCP = 0

            sBolliSpeseIncassato = 0

            Dim dPercRicavoTot As Decimal

            If VerificaLunghezzaNulla.Len2(txtTotPercRIcavo.Text) = 0 Then
                dPercRicavoTot = 0

            Else
                ' The percent sign is stripped before conversion, e.g. "25%" gives 25.
                dPercRicavoTot = Convert.ToDecimal(txtTotPercRIcavo.Text.Replace("%", ""))

            End If

            ' Lot expiry dates must pass before anything is written.
            If Not verificaInsDataScadenzaLotto() Then Exit Sub

            ' ******************************************

            If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(intTipoDocumento) Then
                ' When the insertion limit for this document type is reached, the user is told and
                ' a web page is opened if possible. The save stops before any write.
                MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                                "Per acquistare la versione completa contattare NovaLab " & vbNewLine &
                                "email: info@novalab.examplesito web: http://www.novalab.example",
                                "Attenzione",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation)

                Try

                    ' Any failure to launch the browser is ignored, so the exit below is always
                    ' reached.
                    Process.Start("http://www.novalab.example")

                Catch ex As Exception

                End Try

                Exit Sub
            End If

            ' From here on the wait cursor and wait window are shown; the success path and the
            ' Catch restore them.
            Me.Cursor = Cursors.WaitCursor

            Attendere.Show()

            ' Insertion time is taken once from Now.
            Dim NuovoOra As Date = Now

            Dim strHH, strMM, strSS As String
            strHH = NuovoOra.Hour.ToString("00")
            strMM = NuovoOra.Minute.ToString("00")
            strSS = NuovoOra.Second.ToString("00")

            ' Parts are zero-padded ("09:05:03"): Mono's DateTimePicker parses the text exactly.
            ' DatInserimento then receives the picker's own formatted Text.
            dteOra.Text = strHH & ":" & strMM & ":" & strSS
            Dim DatInserimento As String = dteOra.Text
            ' Throws if the number box is not a whole number; the Catch handles it.
            NuovoNumero = Convert.ToInt32(txtNumDoc.Text)

            ' If the composite number already exists for this type and year, a fresh number is
            ' fetched and shown, and the composite is rebuilt. For example, "15/B" taken and 16
            ' returned gives "16/B". Otherwise the typed number is kept.
            If _VerificaNumerazioneEsistente(strComposto, 0, intTipoDocumento, True, intAnnoDocumento) = 1 Then
                NuovoNumero = SQL_NuovoNumeroDoc(intAnnoDocumento, strSufAnno, intTipoDocumento)

                txtNumDoc.Text = NuovoNumero

                strComposto = Trim(txtNumDoc.Text) & _
                              Trim(txtNumerazAnno.Text) & _
                              Trim(strSufAnno)

            End If
            ' Cash identifier is written into the header and later used to find the new document's
            ' ID.
            Dim strIDCassa As String = Trim(_IdentificativoCASSA)
            Dim intCatCliente As Integer = SQL_RecuperaIDCategoriaCliente(intIDCliente)
            Dim blnIvaSospesa As Boolean = Me.opzIvaSospesa.Checked
            Dim blnIvaPerCassa As Boolean = Me.opzIvaPerCassa.Checked

            Dim intCentroDiCosto As Integer
            ' Cost centre follows the payment rule: empty text gives 0, else SelectedValue.
            If VerificaLunghezzaNulla.Len2(Me.cmbCentriDiCosto.Text) = 0 Then
                intCentroDiCosto = 0
            Else
                intCentroDiCosto = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)

            End If

            ' ***** Parte Aggiunta per marca prototipale
            ' ***** 05/09/2016

            Dim AnnoCommessa As String = ""
            ' Order fields and lot stay empty for a document saved from this form.
            Dim MeseCommessa As String = ""
            Dim tempQIVI As String = ""
            Dim strNumCommessa As String = ""

            Dim strLotto As String = ""

            Dim IntIdVeicoloCliente As Integer

            Dim strMarca, strModello, strTarga, strKMPercorsi, strTelaio As String
            ' *****************
            ' *** LEGGIAMO VARIABILI VEICOLO INSERITE
            If VerificaLunghezzaNulla.Len2(txtIDVeicoloCliente.Text) = 0 Then
                IntIdVeicoloCliente = 0
            Else
                IntIdVeicoloCliente = Convert.ToInt32(txtIDVeicoloCliente.Text)
            End If
            strMarca = Trim(Me.cmbMarca.Text)
            strModello = Trim(Me.txtModelloAuto.Text)
            strTarga = Trim(Me.txtTarga.Text)
            strKMPercorsi = Trim(Me.txtKMPercorsi.Text)
            strTelaio = Trim(Me.txtTelaio.Text)

            Dim intIDBancaNs As Integer

            ' Own bank ID; empty gives 0.
            If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) = 0 Then
                intIDBancaNs = 0
            Else
                intIDBancaNs = Convert.ToInt32(txtIDBancaNs.Text)
            End If

            ' LEGGIAMO IL NUMERO DI COLLI
            CalcNumColli()

            ' CalcNumColli, called just above, updates the parcel count before the header reads
            ' txtNumColli.
            Dim Art_imballo As Boolean = False
            Dim Libero1 As String = Trim(Me.txtLibero1.Text)
            Dim Libero2 As String = Trim(Me.txtLibero2.Text)
            Dim Libero3 As String = Trim(Me.txtLibero3.Text)

            ' Withholding text, balance date, action type and due date go into the header empty or
            ' Nothing; the balance date is written later only for the payment types.
            Dim strRitAcconto As String = ""
            Dim stDataSaldo As Nullable(Of Date) = Nothing
            Dim sTipoAzione As String = ""
            Dim stDataScadenza As Nullable(Of Date) = Nothing

            ' AGGIUNTO 28/05/2021 PERCHE' NON LO PRENDEVA BENE
            If Not AggiornaAnnoNelleRigheDettaglio(intAnnoDocumento) Then
                Me.Cursor = Cursors.Default
                If Not Attendere.IsDisposed Then
                    Attendere.Close()
                End If
                Exit Sub
            End If

            ' Never assigned, so the header receives 0.
            Dim intTipoRevisione As Integer

            ' Arguments are positional. Adding or moving one shifts every later column, so the
            ' order must stay in step with SQL_RegistraNuovoDoc's parameter list, including the
            ' literal "", Nothing and False placeholders.
            SQL_RegistraNuovoDoc(intTipoDocumento,
                             strTipoFatt,
                             intIDCliente,
                             intTipoContatto,
                             intIDTipoSogg,
                             Trim(txtRagSoc_D.Text),
                             Trim(txtIndirizzo_D.Text),
                             Trim(txtCittà_D.Text),
                             Trim(txtProvincia_D.Text),
                             Trim(txtCap_D.Text),
                             Trim(cmbNazione_D.Text),
                             Trim(txtPIVA_D.Text),
                             Trim(txtCF_D.Text),
                             Trim(txtRagSociale_D2.Text),
                             Trim(txtIndirizzo_D2.Text),
                             Trim(txtCittà_D2.Text),
                             Trim(txtProvincia_D2.Text),
                             Trim(txtCap_D2.Text),
                             Trim(cmbNazione_D2.Text),
                             intTipoRevisione,
                             Convert.ToInt32(Trim(txtNumDoc.Text)),
                             strSufAnno,
                             strComposto,
                             intAnnoDocumento,
                             dteDataDocumento,
                             cmbPagamento.Text,
                             Trim(cmbAMezzo.Text),
                             Trim(cmbCausale.Text),
                             Trim(cmbPorto.Text),
                             Trim(txtVettore.Text),
                             Trim(cmbAspetto.Text),
                             Trim(txtNumColli.Text),
                             sScontoTot,
                             dImponibile,
                             dIVA,
                             dScontato,
                             dNettoAPagare,
                             Trim(txtPeso.Text),
                             Trim(txtNoteGeneriche.Text),
                             dteInizioTrasp,
                             Trim(txtOraTrasporto.Text),
                             intIDPagamento,
                             VariabiliGlobali.intIDUtenteConnesso,
                             intIDAgente,
                             Trim(txtSpesa.Text),
                             dblAliquotaIVASpese,
                             dblCostoINimballo,
                             Trim(cmbNotePieDiPagina.Text),
                             dTotCosto,
                             dTotRIcavo,
                             sRit,
                             sRitImp,
                             sRitImpGen,
                             sCCP,
                             sBolliSpeseIncassato,
                             dSaldato,
                             dDaSaldare,
                             dAcconto,
                             blnDocSaldato,
                             strRitAcconto,
                             stDataSaldo,
                             sTipoAzione,
                             stDataScadenza,
                             strIDCassa,
                             DatInserimento,
                             False,
                             intCatCliente,
                             blnIvaSospesa,
                             blnIvaPerCassa,
                             intCentroDiCosto,
                             RifDocOrdine,
                             AnnoCommessa,
                             MeseCommessa,
                             tempQIVI,
                             strNumCommessa,
                             strLotto,
                             IntIdVeicoloCliente,
                             strMarca,
                             strModello,
                             strTarga,
                             strKMPercorsi,
                             strTelaio,
                             intIDBancaNs,
                             Nothing,
                             Nothing,
                             Art_imballo,
                             dTotVenduto,
                             dPercRicavoTot,
                             opzInsPrzIvato.Checked,
                             "",
                             "",
                             "",
                             "",
                             "",
                             Libero1,
                             Libero2,
                             Libero3,
                             intIDSpesa,
                             "")
            ' ***********************************
            intIDDocumento = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIDCassa)

            ' The new ID is read back as the last document registered for this type and cash
            ' identifier, not returned by the insert. It is shown in txtIDDoc.
            txtIDDoc.Text = intIDDocumento

            ' VERIFICA CHE LA TESTATA SIA STATA REGISTRATA CON LA DATA CORRETTA
            ' PRIMA DI SCRIVERE DETTAGLI, MOVIMENTI E PAGAMENTI
            If intIDDocumento <= 0 OrElse Not VerificaDataDocumentoSalvata(
                intIDDocumento,
                dteDataDocumento) Then
                ' With no ID, or a stored date different from dteDataDocumento, the save stops
                ' before rows, payments and movements are written. The cursor and wait window are
                ' restored here because this exit bypasses the normal end.
                Me.Cursor = Cursors.Default
                If Not Attendere.IsDisposed Then
                    Attendere.Close()
                End If
                MessageBox.Show("La registrazione della testata documento non è stata confermata dal database." & vbNewLine &
                                "Dettagli, movimenti e pagamenti non sono stati scritti.",
                                "Registrazione documento non completata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            End If


            ' In web mode the number is also recorded through the service, with the date passed as
            ' the text StrDataDoc.
            If bitModalitàWeb Then
                myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(Convert.ToInt32(Trim(Me.txtNumDoc.Text)),
                                                                strSufAnno,
                                                                strComposto,
                                                                StrDataDoc,
                                                                "",
                                                                Nothing,
                                                                VariabiliGlobali.intIDCliente,
                                                                "",
                                                                Nothing,
                                                                intTipoDocumento,
                                                                intAnnoDocumento)
            End If


            ' Detail rows are written under the new ID, after the renumbering and the row year
            ' update done earlier.
            ScriviNeiDettagli(intIDDocumento)


            ' Only type codes 2, 8, 9 and 12 get payments and the balance date. Among them, only 2
            ' and 9 can get agent commissions.
            Select Case intTipoDocumento
                Case 2, 8, 9, 12
                    ScriviNeiPagamenti(intIDDocumento, strDescrizioneDocumento)

                    If (intTipoDocumento = 2) Or (intTipoDocumento = 9) Then
                        ' Both an empty box and a numeric zero such as "0" skip commissions.
                        If (VerificaLunghezzaNulla.Len2(txtIDAgente.Text) <> 0) Then
                            If (CDbl(txtIDAgente.Text) <> 0) Then

                                ' Commissions are computed two ways: a per-article percentage
                                ' total, and a total from the agent's own percentage applied to
                                ' the taxable amount.
                                CalcolaProvvigioniinScheda(intIDAgente)
                                Dim dblTotProvvAgentePerc As Decimal = CalcoloProvvigioniPercArticoli()

                                ' 05/06/2023
                                Dim dblTotProvv As Decimal
                                Dim dblPercProvv = SQL_RicavapercProvvAgente(
                                    intIDAgente)

                                ' Reads txtTotImponibile again; it is the same text already parsed
                                ' into dImponibile.
                                dblTotProvv = CalcTotProvvigione(
                                    Convert.ToDecimal(txtTotImponibile.Text),
                                    dblPercProvv)

                                ' CORRETTO ERRORE SCRITTURA (non veniva passata
                                ' la data del documento per le provvigioni)
                                ' 17/02/2020

                                Dim dtmDataDocProvv As Nullable(Of Date)

                                ' Header, rows and payments are already stored here, so without a
                                ' date the commissions are skipped and the save goes on.
                                dtmDataDocProvv = RicavaDataDocumentoProvvigione()
                                If dtmDataDocProvv.HasValue = False Then
                                    MessageBox.Show("Data documento non valida. Impossibile registrare le provvigioni.",
                                                    "Provvigioni documento",
                                                    MessageBoxButtons.OK,
                                                    MessageBoxIcon.Error)
                                Else

                                ' Settlement date may be Nothing and is passed through as
                                ' nullable.
                                Dim dtmDataLiquidazione As Nullable(Of Date) = RicavaDataLiquidazioneProvvigione()

                                ' One commission record links document, agent and customer, with
                                ' the document date, totals, the percentage-based total and the
                                ' per-article total.
                                SQL_Ins_Provvigioni(
                                   intIDDocumento,
                                   intIDAgente,
                                   intIDCliente,
                                   txtAgenteInModifica.Text,
                                   Trim(txtNomInModifica.Text),
                                   intTipoDocumento,
                                   strDescrizioneDocumento,
                                   dtmDataDocProvv.Value.Date,
                                   dScontato,
                                   dIVA,
                                   dImponibile,
                                   dblTotProvv,
                                   opzLiquidata.Checked,
                                   dtmDataLiquidazione,
                                   dblTotProvvAgentePerc)
                                End If
                            End If
                        End If
                    End If
                    ' Net amount and balance date are written only for these four types.
                    SQL_AggiornaDataSaldoTotNeiDoc(intIDDocumento, dNettoAPagare, DataSaldoDocumento)

            End Select


            ' 21/08/2022

            ScriviRifDocIncluso(intIDDocumento, intTipoDocumento)


            ' ****************************
            '    LEGGIAMO LE DIVERSE 
            ' IMMAGINI ALLEGATE AL DOCUMENTO
            ' ****************************
            LeggiFileAllegatiInDgERegistra()
            '************

            ' ===============

            VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()

            ' Reached after attachments and the transport update; the wait state ends here on the
            ' success path.
            Me.Cursor = Cursors.Default

            Attendere.Close()

            ' Shows the user name read back from the stored document.
            lblUtente.Text = RecuperaNomeUtenteDoc(intIDDocumento)

            ' The message shows the final composite number, which differs from the typed one if
            ' renumbering happened.
            MessageBoxAutoClose.Show("Il documento è stato registrato con il numero: " & strComposto, "info")

            ' The open archive or balance summary is refreshed through Me.Owner. If the owner is
            ' not that form type, the cast throws and the Catch skips the refresh silently.
            Try
                If VerificaFormAperto("ArchivioDocumenti") Then

                    Dim Form As ArchivioDocumenti = Me.Owner

                    Form.FiltraRecord()
                Else

                    If VerificaFormAperto("Form_RiepilogoSaldo") Then

                        Dim Form As Form_RiepilogoSaldo = Me.Owner

                        Form.filtra()
                    End If

                End If

            Catch ex As Exception

            End Try

            '********************************************************
            'REGISTRAZIONE NELLA TABELLA ELENCO FATTURE PA
            '********************************************************
            RegistraInTabElencoFatturePA()

            ' The form switches to edit mode, so the same button now modifies this document
            ' instead of creating another.
            Registra = False

            btnRegistra.Text = "Modifica"

            ' The display name now comes from the destination company name box.
            Me.txtNomInModifica.Text = Trim(txtRagSoc_D.Text)
            Me.txtNomInModifica.Visible = True

            Me.lblFatturaEmessa.Visible = True
            Me.BtnFatturaEmessa.Visible = True

            ' Runs after the issued-invoice label and button are made visible.
            FatturaEmessa()

            ' *** AGGIUNTO 08/07/2011
            DataDocumento = dteDataDocumento.Date

            ' Both date fields now hold the saved date, truncated to the day.
            _DataDocumentoOriginale = dteDataDocumento.Date

        Catch ex As Exception

            ' The Catch restores the UI first. The window close has its own Try so that a second
            ' failure cannot hide the error message.
            Me.Cursor = Cursors.Default

            Try

                If Not Attendere.IsDisposed Then
                    Attendere.Close()
                End If

            Catch
            End Try

            MessageBox.Show("Errore durante la registrazione del documento." & vbNewLine &
                            ex.Message,
                            "Registrazione documento",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' Writes 0, 1, 2 … into Col_nPos in grid order. The loop bound is RowCount, and the check
    ''' below exits when it is reached, so only indexes 0 to RowCount-1 are touched. An empty grid
    ''' exits at once. RowCount includes the uncommitted new row when the grid allows adding, so
    ''' that row is numbered too.
    ''' </summary>
    Private Sub Update_nPos_inRow()
        Dim intIndDett As Integer
        Dim i As Integer = 0

        For intIndDett = 0 To dgDettagli.RowCount

            If intIndDett = dgDettagli.RowCount Then
                Exit For
            End If

            ' CAMBIO POSIZIONE DI INSERIMENTO
            dgDettagli.Item("Col_nPos", intIndDett).Value = i

            ' i always equals the row index, so positions start at 0 with no gaps.
            i = i + 1

        Next

    End Sub

End Class
