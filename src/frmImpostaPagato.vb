Imports System.Data
Imports System.Windows.Forms

Partial Public Class frmImpostaPagato
    Inherits System.Windows.Forms.Form

    Dim strRagSociale As String
    Dim strNumDoc As String
    Dim strTipoDoc As String
    ''' <summary>
    ''' ID of the document the current payment belongs to. It is set when the single-payment form
    ''' loads and overwritten by every Modificapagamento call, so all the document-level updates in
    ''' that call target the last payment row read.
    ''' </summary>
    Dim intIDDoc As Integer
    ''' <summary>
    ''' Year passed to the ledger registration. btnConfermaPagato_Click sets it first, but
    ''' Modificapagamento recomputes it from the effective payment date before using it.
    ''' </summary>
    Dim intAnnoDocumento As Integer

    ''' <summary>
    ''' Payment ID for single mode. It is public so a caller can set it and then call the
    ''' parameterless ImpostaPerSingoloPagamento overload.
    ''' </summary>
    Public _intIDpag As Integer
    ''' <summary>
    ''' Acts as the mode switch: an empty collection means single-payment mode, and any items mean
    ''' batch mode. btnConfermaPagato_Click and Modificapagamento both branch on its Count.
    ''' </summary>
    Public CollectionPagSelect As New Collection
    ''' <summary>
    ''' Set by Modificapagamento when it stops on an invalid field without writing anything.
    ''' </summary>
    Private bitDatiPagamentoNonValidi As Boolean = False

    ''' <summary>
    ''' Repaints the status panel to match the checkbox, using the same colours and captions as
    ''' ImpostaSaldatoNonSaldato.
    ''' </summary>
    Private Sub frmImpostaPagato_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()

        If opzRataSaldata.Checked = True Then
            panInfoStatoPagamRata.BackColor = Color.LightGreen
            opzRataSaldata.Text = "Saldata"
        Else
            panInfoStatoPagamRata.BackColor = Color.Salmon
            opzRataSaldata.Text = "Non Saldata"
        End If

    End Sub

    ''' <summary>
    ''' Returns True with Nothing when the masked field is empty, so the deposit date is optional.
    ''' Returns True with the date part when the text parses. Returns False after showing a message
    ''' and focusing the field when the text cannot be read as a date. Modificapagamento skips the
    ''' whole payment when it gets False.
    ''' </summary>
    Private Function TryRicavaDataVersamentoAssegno(ByRef dataVersamento As Date?) As Boolean
        Try
            ' Cleared first so the empty-field path hands back Nothing and no value from an
            ' earlier call survives.
            dataVersamento = Nothing

            If MaskedDateIsEmpty(txtDataVersAssegno) Then
                Return True
            End If

            dataVersamento = ToNullableDate(txtDataVersAssegno.Text)
            If Not dataVersamento.HasValue Then
                MessageBox.Show("Data versamento assegni errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataVersAssegno.Focus()
                Return False
            End If

            ' Drops any time part so only the calendar date is stored.
            dataVersamento = dataVersamento.Value.Date
            Return True

        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica della data di versamento dell'assegno." & vbCrLf & ex.Message,
                            "Imposta pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the payment-method codes whose TipoCodifica is 'MP' and binds them to the combo. The
    ''' description is shown and IDCodifica is the value.
    ''' </summary>
    Sub PopolaTipoPagamentoFattPA()

        Dim DSTipoPagamento As New DataSet
        Dim GRFatturaElettronica As New NM_FattPA.ClDatiDocumento

        GRFatturaElettronica.DSTabCodificaFattPA("WHERE TipoCodifica = 'MP'")
        DSTipoPagamento = GRFatturaElettronica.DS_TabCodificaFattPA

        cmbTipoPagamento.DataSource = DSTipoPagamento.Tables("TabCodificaFattPA")
        cmbTipoPagamento.DisplayMember = "Descrizione"
        cmbTipoPagamento.ValueMember = "IDCodifica"
    End Sub

    ''' <summary>
    ''' Relies on _intIDpag having been set before the call.
    ''' </summary>
    Sub ImpostaPerSingoloPagamento()

        ImpostaPerSingoloPagamento(_intIDpag)

    End Sub

    ''' <summary>
    ''' Prepares single-payment mode. Clearing the collection makes Conferma take the single path.
    ''' The method then fills status, account, method and date from the payment row, shows the
    ''' document's paid flag, and enables the cheque panel only for the two cheque methods.
    ''' </summary>
    Public Sub ImpostaPerSingoloPagamento(intIDPag As Integer)
        Try
            CollectionPagSelect.Clear()
            _intIDpag = intIDPag
            txtIDPagamento.Text = intIDPag.ToString()

            ' Checking the override box in code does not raise its Click handler. As a result,
            ' Modificapagamento always takes the date, account and method from the controls in
            ' this mode.
            opzDataPagMultipli.Visible = True
            opzDataPagMultipli.Checked = True

            Dim bitsaldato As Boolean = False
            Dim bitAssegnoIncassato As Boolean = False
            Dim dteTest As Date?
            dteTest = Nothing
            Dim dteDataVersamentoAssegno As Date?
            dteDataVersamentoAssegno = Nothing

            Dim DS As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti($"AND IDPagamento = {intIDPag}", Nothing)

            ' When no row is found, only txtIDPagamento has been filled and the other fields keep
            ' their defaults.
            If DS Is Nothing OrElse DS.Tables.Count = 0 OrElse DS.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Pagamento non trovato oppure non più disponibile.", "Imposta pagamento",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' One row is expected per ID. If there were several, the values of the last one would
            ' remain.
            For I As Integer = 0 To DS.Tables(0).Rows.Count - 1
                With DS.Tables(0).Rows(I)
                    intIDDoc = DbInteger(.Item("IDDocumento"))

                    bitsaldato = DbBoolean(.Item("Saldato"))
                    opzRataSaldata.Checked = bitsaldato

                    cmbAccreditoIn.Text = Mod_SqlDataHelper.SafeText(.Item("AccreditoIn"))
                    cmbTipoPagamento.Text = Mod_SqlDataHelper.SafeText(.Item("TipoPagamento"))

                    ' An unpaid instalment proposes today's date. A paid one shows its stored
                    ' date, falls back to today when that date is missing, and relabels the button
                    ' "Modifica".
                    If bitsaldato = False Then
                        lblMsg.Text = "Impostare e confermare lo stato di pagamento "
                        dteTest = Date.Today
                    Else
                        lblMsg.Text = "Il pagamento è stato saldato nella data indicata"
                        btnConfermaPagato.Text = "Modifica"

                        dteTest = ToNullableDate(.Item("DataPagamento"))
                        If Not dteTest.HasValue Then
                            dteTest = Date.Today
                        End If
                    End If

                    ImpostaDateTimePickerSicura(dteDataPagamento, dteTest)

                    ' Kept in locals so they are applied only if the method turns out to be a
                    ' cheque type, below.
                    bitAssegnoIncassato = DbBoolean(.Item("AssegnoIncassato"))
                    dteDataVersamentoAssegno = ToNullableDate(.Item("DataVersamentoAssegno"))

                End With
            Next

            ' Read only for display: opzDocSaldato is disabled in the designer. With several rows,
            ' the last one decides.
            Dim dsDocumento As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(CStr(intIDDoc))
            If dsDocumento IsNot Nothing AndAlso dsDocumento.Tables.Count > 0 Then
                For I As Integer = 0 To dsDocumento.Tables(0).Rows.Count - 1
                    opzDocSaldato.Checked = DbBoolean(dsDocumento.Tables(0).Rows(I).Item("Pagato"))
                Next
            End If

            ' Cheque types are recognised by display text. The same two strings are tested in
            ' Modificapagamento and cmbTipoPagamento_SelectionChangeCommitted, so all three places
            ' must change together.
            If cmbTipoPagamento.Text = "Assegno" OrElse cmbTipoPagamento.Text = "Assegno circolare" Then
                panStatoAssegni.Enabled = True
                panStatoAssegni.BackColor = Color.LightGreen
                chkAssegnoIncassato.Checked = bitAssegnoIncassato
                ImpostaMaskedDateSicura(txtDataVersAssegno, dteDataVersamentoAssegno)
            Else
                ' Clears the cheque controls so values from another payment or selection do not
                ' carry over.
                panStatoAssegni.Enabled = False
                panStatoAssegni.BackColor = Color.Transparent
                chkAssegnoIncassato.Checked = False
                txtDataVersAssegno.Clear()
            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dello stato pagamento." & vbCrLf & ex.Message,
                            "Imposta pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Prepares batch mode. The paid box is forced on and locked, so a batch can only mark payments
    ''' as paid. Date, account and method stay disabled until the user ticks opzDataPagMultipli. The
    ''' collection reference is stored as given, and Nothing becomes an empty collection, which
    ''' sends Conferma down the single path.
    ''' </summary>
    Public Sub ImpostaPerSelezioneMUltipla(_collPag As Collection)
        Try
            opzRataSaldata.Checked = True
            opzRataSaldata.Enabled = False

            opzDataPagMultipli.Visible = True
            dteDataPagamento.Enabled = False
            cmbAccreditoIn.Enabled = False
            cmbTipoPagamento.Enabled = False

            ' Needed because setting Checked in code does not raise the Click handler that
            ' repaints the panel.
            ImpostaSaldatoNonSaldato()

            lblInfoMsgSelMultipla.Visible = True
            opzDocSaldato.Visible = False

            If _collPag Is Nothing Then
                CollectionPagSelect = New Collection
            Else
                CollectionPagSelect = _collPag
            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante la preparazione della selezione multipla dei pagamenti." & vbCrLf & ex.Message,
                            "Imposta pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Validates the inputs, then calls Modificapagamento once for the single payment or once per
    ''' selected ID. The dialog closes only after the calls complete. Every early Exit Sub leaves it
    ''' open so the user can correct the input.
    ''' </summary>
    Private Sub btnConfermaPagato_Click(sender As Object, e As EventArgs) Handles btnConfermaPagato.Click
        Try
            Dim intIDPag As Integer
            intIDPag = 0

            Dim bitStatoPagamento As Boolean = opzRataSaldata.Checked
            Dim strAccreditoIn As String = ""
            Dim strTipoPagamento As String = "Non definito"
            Dim DataPagamento As Date? = Nothing

            ' A paid status needs a readable picker date. The year set here is later replaced
            ' inside Modificapagamento.
            If bitStatoPagamento Then
                DataPagamento = DataDaDateTimePicker(dteDataPagamento)
                If Not DataPagamento.HasValue Then
                    MessageBox.Show("La data di pagamento non è valida.", "Conferma pagamento",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                intAnnoDocumento = DataPagamento.Value.Year
            Else
                intAnnoDocumento = Date.Now.Year
            End If

            ' Single mode: the account is mandatory, while an empty method keeps the default "Non
            ' definito".
            If CollectionPagSelect.Count = 0 Then
                intIDPag = DbInteger(txtIDPagamento.Text)

                If Len2(cmbAccreditoIn.Text) <> 0 Then
                    strAccreditoIn = Trim(cmbAccreditoIn.Text)
                Else
                    MessageBox.Show("Selezionare l'Accredito in conto", "Campo obbligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                If Len2(cmbTipoPagamento.Text) <> 0 Then
                    strTipoPagamento = Trim(cmbTipoPagamento.Text)
                End If

                Modificapagamento(intIDPag, bitStatoPagamento, strAccreditoIn, DataPagamento, strTipoPagamento)
                If bitDatiPagamentoNonValidi Then
                    Exit Sub
                End If

            Else
                ' Batch with override: the same checks apply to the shared values. Without the
                ' override, strAccreditoIn stays empty and Modificapagamento reads each payment's
                ' own account, method and due date.
                If opzDataPagMultipli.Checked = True Then
                    If Len2(cmbAccreditoIn.Text) <> 0 Then
                        strAccreditoIn = Trim(cmbAccreditoIn.Text)
                    Else
                        MessageBox.Show("Selezionare l'Accredito in conto", "Campo obbligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    If Len2(cmbTipoPagamento.Text) <> 0 Then
                        strTipoPagamento = Trim(cmbTipoPagamento.Text)
                    End If

                    If bitStatoPagamento Then
                        DataPagamento = DataDaDateTimePicker(dteDataPagamento)
                        If Not DataPagamento.HasValue Then
                            MessageBox.Show("La data di pagamento non è valida.", "Conferma pagamento",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    Else
                        DataPagamento = Nothing
                    End If
                End If

                ' One step per collection item, including skipped zero IDs. With 5 items, Value
                ' goes 1, 2, 3, 4, 5 and ends at Maximum.
                ProgressBar1.Visible = True
                ProgressBar1.Minimum = 0
                ProgressBar1.Value = ProgressBar1.Minimum
                ProgressBar1.Maximum = CollectionPagSelect.Count

                Dim itemCont As Integer = 0

                For Each item In CollectionPagSelect
                    intIDPag = DbInteger(item)

                    ' Items that convert to 0 are skipped.
                    If intIDPag <> 0 Then
                        Modificapagamento(intIDPag, bitStatoPagamento, strAccreditoIn, DataPagamento, strTipoPagamento)
                    End If

                    itemCont += 1
                    ProgressBar1.Value = itemCont
                Next

                ' Modificapagamento catches its own exceptions, so a failing item shows its own
                ' message and the loop continues. This summary appears after the loop in every
                ' case.
                MessageBox.Show("Aggiornamento eseguito!", "Pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Me.Close()

        Catch ex As Exception
            MessageBox.Show("Errore durante la conferma dello stato pagamento." & vbCrLf & ex.Message,
                            "Imposta pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Core update for one payment. It reads the payment row and chooses where the date, account
    ''' and method come from. It validates the cheque date and the paid date, then writes the
    ''' payment and updates or removes its ledger entry. It recalculates the document's totals and
    ''' settlement date, flags the document and its articles for web resend, and refreshes the
    ''' owner's list. An Exit Sub before the payment write leaves nothing changed.
    ''' </summary>
    Sub Modificapagamento(intIDPag As Integer, bitStatoPagamento As Boolean, strAccreditoIn As String, DataPagamento As Date?, strTipoPagamento As String)

        Try
            bitDatiPagamentoNonValidi = False

            Dim bitEntrata As Boolean = False
            Dim bitAssegnoIncassatoSalvato As Boolean = False
            Dim DataVersamentoSalvata As Date? = Nothing
            Dim decImportoRata As Decimal = 0
            Dim decImportoDoc As Decimal = 0
            Dim intIdTipoConto As Integer = 0
            Dim intTipoDoc As Integer = 0
            Dim intIDAnaDoc As Integer = 0
            Dim intIDBancaAzienda As Integer = 0
            Dim strDescrTipoDoc As String = ""
            Dim strDescrizione As String = ""
            Dim strRagSocialeDoc As String = ""
            Dim strDescrizionePagamento As String = ""
            Dim strDescrBancaAzienda As String = ""
            Dim strNote As String = ""
            Dim strDataFattura As String = ""
            Dim strDescrBreve As String = ""

            Dim DataScadenzaRata As Date? = Nothing

            ' Starts as the date passed in and may be replaced further down by the due date or the
            ' picker date.
            Dim DataVisualizza As Date? = DataPagamento
            Dim bitReverseCharge As Boolean = False

            Dim ds As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti($"AND IDPagamento = {intIDPag}", Nothing)

            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If

            ' Also overwrites the shared fields intIDDoc and strNumDoc, which the later document
            ' updates and description use.
            For I As Integer = 0 To ds.Tables(0).Rows.Count - 1
                With ds.Tables(0).Rows(I)
                    intIDDoc = DbInteger(.Item("IDDocumento"))
                    strNumDoc = Mod_SqlDataHelper.SafeText(.Item("NumeroDocumento"))
                    strDataFattura = DataPerDescrizione(.Item("DataFattura"))
                    strRagSocialeDoc = Mod_SqlDataHelper.SafeText(.Item("RagSociale_Nominativo"))
                    decImportoDoc = DbDecimal(.Item("ImportoDocumento"))
                    decImportoRata = DbDecimal(.Item("ImportoRata"))
                    bitEntrata = DbBoolean(.Item("Entrata"))
                    intIdTipoConto = DbInteger(.Item("IDTipoConto"))
                    strDescrizionePagamento = Mod_SqlDataHelper.SafeText(.Item("DescrizionePagamento"))
                    strDescrizione = Mod_SqlDataHelper.SafeText(.Item("DescrizioneDoc"))
                    intTipoDoc = DbInteger(.Item("TipoDocumento"))
                    intIDAnaDoc = DbInteger(.Item("IDAnagrafica"))
                    intIDBancaAzienda = DbInteger(.Item("IDBancaAzienda"))
                    strDescrBancaAzienda = Mod_SqlDataHelper.SafeText(.Item("DescrBancaAzienda"))
                    strNote = Mod_SqlDataHelper.SafeText(.Item("Note"))
                    DataScadenzaRata = ToNullableDate(.Item("DataScadenzaRata"))

                    ' Override unticked (batch only): the due date becomes the payment date, and
                    ' the account and method stay as stored. For example, an instalment due on the
                    ' 31st is recorded as paid on the 31st.
                    If opzDataPagMultipli.Checked = False Then
                        DataVisualizza = DataScadenzaRata
                        strAccreditoIn = Mod_SqlDataHelper.SafeText(.Item("AccreditoIn"))
                        strTipoPagamento = Mod_SqlDataHelper.SafeText(.Item("TipoPagamento"))
                        bitAssegnoIncassatoSalvato = DbBoolean(.Item("AssegnoIncassato"))
                        DataVersamentoSalvata = ToNullableDate(.Item("DataVersamentoAssegno"))
                    End If

                End With
            Next

            If bitEntrata Then
                strDescrBreve = "Entrata"
            Else
                strDescrBreve = "Uscita"
            End If

            ' Single mode: the combo values replace whatever was passed in or read from the row.
            If CollectionPagSelect.Count = 0 Then
                strAccreditoIn = Trim(cmbAccreditoIn.Text)
                strTipoPagamento = Trim(cmbTipoPagamento.Text)
            End If

            ' Override ticked, which is always the case in single mode: a paid payment takes the
            ' picker date and an unpaid one gets no date. The combos give the account and method.
            If opzDataPagMultipli.Checked = True Then
                If bitStatoPagamento Then
                    DataVisualizza = DataDaDateTimePicker(dteDataPagamento)
                Else
                    DataVisualizza = Nothing
                End If

                strAccreditoIn = Trim(cmbAccreditoIn.Text)
                strTipoPagamento = Trim(cmbTipoPagamento.Text)
            End If

            ' An empty method is stored as "Non definito", never as an empty string.
            If Len2(strTipoPagamento) = 0 Then
                strTipoPagamento = "Non definito"
            End If

            Dim dataVersamentoAssegno As Date? = Nothing
            Dim assegnoIncassato As Boolean = False

            ' The effective method decides the cheque handling. Without the override the stored
            ' cheque values are kept.
            If strTipoPagamento = "Assegno" OrElse strTipoPagamento = "Assegno circolare" Then
                If opzDataPagMultipli.Checked = False Then
                    dataVersamentoAssegno = DataVersamentoSalvata
                    assegnoIncassato = bitAssegnoIncassatoSalvato
                Else
                    ' An unreadable deposit date skips this payment before anything is written.
                    If Not TryRicavaDataVersamentoAssegno(dataVersamentoAssegno) Then
                        bitDatiPagamentoNonValidi = True
                        Exit Sub
                    End If

                    assegnoIncassato = chkAssegnoIncassato.Checked
                End If
            Else
                dataVersamentoAssegno = Nothing
                assegnoIncassato = False
            End If

            ' A paid status needs a date. This guard also makes the DataVisualizza.Value calls
            ' below reachable only with a value, while an unpaid status may carry Nothing.
            If bitStatoPagamento AndAlso Not DataVisualizza.HasValue Then
                MessageBox.Show("Non è possibile impostare il pagamento come saldato senza una data di pagamento valida.",
                                "Modifica pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                bitDatiPagamentoNonValidi = True
                Exit Sub
            End If

            ' Writes the payment fields before any ledger or document update.
            ModSQL_TabPagamenti.SQL_AggiornaPagato(intIDPag, bitStatoPagamento, DataVisualizza, decImportoRata, strAccreditoIn, strTipoPagamento, assegnoIncassato, dataVersamentoAssegno)

            Dim strDescrizioneDoc As String = ""
            Dim strDescrBreveDoc As String = ""
            Dim strDescrCompletaDoc As String = ""

            strDescrizioneDoc = ""
            strDescrBreveDoc = ""
            strDescrCompletaDoc = ""

            ' Picks the description prefix by document type. Type 2 maps four document codes to
            ' fixed names and looks up the others. In the Case Else branch the prefix follows the
            ' payment's direction.
            Select Case intTipoDoc

                Case 2 'Fatture
                    strDescrTipoDoc = VariabiliGlobali.cl.sqlScalar_str($"SELECT CodDocumento FROM TabDocumenti WHERE IDDocumento = {intIDDoc}").ToString()
                    strDescrBreveDoc = "Incasso - "
                    If strDescrTipoDoc = "FIMM" Then
                        strDescrizioneDoc = "Fattura Immediata"
                    ElseIf strDescrTipoDoc = "FACC" Then
                        strDescrizioneDoc = "Fattura Accompagnatoria"
                    ElseIf strDescrTipoDoc = "FPRO" Then
                        strDescrizioneDoc = "Fattura Proforma"
                    ElseIf strDescrTipoDoc = "FNDA" Then
                        strDescrizioneDoc = "Fattura Nota di Addebito"
                    Else
                        strDescrizioneDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDoc)
                    End If

                Case 7, 8, 9
                    strDescrBreveDoc = "Incasso - "
                    strDescrizioneDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDoc)

                Case 3, 10, 12, 13
                    strDescrBreveDoc = "Pagamento - "
                    strDescrizioneDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDoc)

                Case Else
                    If bitEntrata Then
                        strDescrBreveDoc = "Incasso - "
                    Else
                        strDescrBreveDoc = "Pagamento - "
                    End If
                    strDescrizioneDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDoc)
            End Select

            ' For example, it gives "Incasso - Fattura Immediata N° 15 del " followed by the
            ' formatted invoice date.
            strDescrCompletaDoc = strDescrBreveDoc & strDescrizioneDoc & " N° " & strNumDoc & " del " & strDataFattura

            Dim intNumAllegato As Integer = 0
            Dim dblImponibileAllegato As Decimal = 0
            Dim dblIvaAllegato As Decimal = 0

            ' The year of the effective payment date, or the current year when the payment is
            ' unpaid. It is passed to the ledger registration.
            If DataVisualizza.HasValue Then
                intAnnoDocumento = DataVisualizza.Value.Year
            Else
                intAnnoDocumento = Date.Now.Year
            End If

            ' Ledger entries are looked up by payment ID. Existing and paid means update. Existing
            ' and unpaid means delete. Missing and paid means register. Missing and unpaid means
            ' nothing happens.
            If ModSQL_TabPrimaNotaContabile.SQL_verEsistRecordInPrimaNotaC(CStr(intIDPag)) Then

                If bitStatoPagamento = True Then
                    ModSQL_TabPrimaNotaContabile.Sql_ModificaStatoPagamentoInPrimaNOtaContabile(strAccreditoIn, DataVisualizza.Value, decImportoRata, strDescrBreve,
                                                                                                intIDDoc, intIDPag)
                Else
                    ModSQL_TabPrimaNotaContabile.SQL_DeleteInTabPrimaNotaCont(0, CStr(intIDPag), Nothing, Nothing)
                End If

            Else
                If bitStatoPagamento = True Then
                    ' Both the document total and the instalment amount are passed, and the
                    ' attachment figures are passed as zero.
                    ModSQL_TabPrimaNotaContabile.SQL_RegistraPrimaNOtaContabile(strDescrBreve, DataVisualizza.Value, Trim(strDescrCompletaDoc), decImportoDoc,
                                                                                strDescrizionePagamento, VariabiliGlobali.intIDUtenteConnesso, intIDBancaAzienda, strDescrBancaAzienda, intAnnoDocumento,
                                                                                intIDDoc, strAccreditoIn, intIDPag, intTipoDoc, intIDAnaDoc, Trim(strRagSocialeDoc),
                                                                                intIdTipoConto, decImportoRata, strTipoPagamento, strNote,
                                                                                intNumAllegato, dblImponibileAllegato, dblIvaAllegato, bitReverseCharge)
                End If

            End If

            ' Recalculates the document's paid totals after the payment change, before its Pagato
            ' flag is read below.
            Modulo_AggiornaSaldoTotali.SQL_AggiornaTotaleSaldatoNeiDoc(intTipoDoc, intIDDoc, decImportoDoc)

            ' Sicurezza aggiuntiva: il DataSaldo viene aggiornato solo se il documento risulta saldato.
            If VariabiliGlobali.cl.sqlScalar_bit($"SELECT Pagato FROM TabDocumenti WHERE IDDocumento = {intIDDoc}") Then
                ' Without a payment date, the existing DataSaldoDoc of a paid document is left
                ' unchanged.
                If DataVisualizza.HasValue Then
                    Modulo_AggiornaSaldoTotali.SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, decImportoDoc, DataVisualizza.Value.Date)
                End If
            Else
                ' A document that is no longer fully paid loses its settlement date.
                VariabiliGlobali.cl.UpdateQuery($"UPDATE TabDocumenti SET DataSaldoDoc = NULL WHERE IDDocumento = {intIDDoc}")
            End If

            ' Marks the document as modified and not yet sent to the web.
            VariabiliGlobali.cl.UpdateQuery($"UPDATE TabDocumenti SET [StatoInvioSuWeb] = 0, TipoOperazione = 'MOD' WHERE IDDocumento = {intIDDoc}")

            ' Only detail lines with a non-null, non-zero article ID are fetched. Each of those
            ' articles gets the same resend flag.
            Dim DSArticoli As DataSet = VariabiliGlobali.cl._DataSet($"SELECT IDarticolo FROM TabDocumenti_Dettaglio WHERE IDDocumento = {intIDDoc} And (IDarticolo IS NOT NULL) AND (IDarticolo <> 0)", "TabDocumenti")

            If DSArticoli IsNot Nothing Then
                If DSArticoli.Tables.Count > 0 Then
                    For i As Integer = 0 To DSArticoli.Tables(0).Rows.Count - 1
                        Dim idArticolo As Integer = Mod_SqlDataHelper.DbInteger(DSArticoli.Tables(0).Rows(i).Item("IDarticolo"))
                        If idArticolo <> 0 Then
                            VariabiliGlobali.cl.UpdateQuery($"UPDATE ARTICOLI SET [StatoInvioSuWeb] = 0, TipoOperazione = 'MOD' WHERE IDarticolo = {idArticolo}")
                        End If
                    Next
                End If
            End If

            ' The owner is recognised by its form Name, and only these two lists are refreshed. In
            ' batch mode this runs once for every payment.
            If Me.Owner IsNot Nothing Then
                If Me.Owner.Name = "SituazionePagamenti" Then
                    CType(Me.Owner, SituazionePagamenti).Filtra()
                ElseIf Me.Owner.Name = "FrmSituazioneAssegni" Then
                    CType(Me.Owner, FrmSituazioneAssegni).Filtra()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dello stato pagamento." & vbCrLf & ex.Message,
                            "Modifica pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A user click changes Checked first, so the repaint shows the new state.
    ''' </summary>
    Private Sub opzRataSaldata_Click(sender As Object, e As EventArgs) Handles opzRataSaldata.Click
        ImpostaSaldatoNonSaldato()
    End Sub

    ''' <summary>
    ''' Green with "Saldata" for paid, salmon with "Non Saldata" for unpaid.
    ''' </summary>
    Sub ImpostaSaldatoNonSaldato()
        If opzRataSaldata.Checked = True Then
            panInfoStatoPagamRata.BackColor = Color.LightGreen
            opzRataSaldata.Text = "Saldata"
        Else
            panInfoStatoPagamRata.BackColor = Color.Salmon
            opzRataSaldata.Text = "Non Saldata"
        End If
    End Sub

    ''' <summary>
    ''' Ticking applies one shared date, account and method to every payment. Unticking leaves each
    ''' payment's stored values and due date in use. An empty method is preset to "Non definito".
    ''' </summary>
    Private Sub opzDataPagMultipli_Click(sender As Object, e As EventArgs) Handles opzDataPagMultipli.Click
        If opzDataPagMultipli.Checked = True Then
            dteDataPagamento.Enabled = True
            cmbAccreditoIn.Enabled = True
            cmbTipoPagamento.Enabled = True
            If Len2(cmbTipoPagamento.Text) = 0 Then
                cmbTipoPagamento.Text = "Non definito"
            End If
        Else
            dteDataPagamento.Enabled = False
            cmbAccreditoIn.Enabled = False
            cmbTipoPagamento.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unlike the load path, this leaves the typed deposit date in place when a non-cheque method
    ''' is chosen. Modificapagamento ignores that date for non-cheque methods.
    ''' </summary>
    Private Sub cmbTipoPagamento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoPagamento.SelectionChangeCommitted
        If cmbTipoPagamento.Text = "Assegno" Or cmbTipoPagamento.Text = "Assegno circolare" Then
            panStatoAssegni.Enabled = True
            panStatoAssegni.BackColor = Color.LightGreen
        Else
            panStatoAssegni.Enabled = False
            panStatoAssegni.BackColor = Color.Transparent
            chkAssegnoIncassato.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The narrow picker beside the masked box works as a calendar button. Its date is copied into
    ''' the text, which TryRicavaDataVersamentoAssegno parses later.
    ''' </summary>
    Private Sub dteDataversAssegni_ValueChanged(sender As Object, e As EventArgs) Handles dteDataversAssegni.ValueChanged
        Try
            ImpostaMaskedDateSicura(txtDataVersAssegno, dteDataversAssegni.Value.Date)
        Catch ex As Exception
            MessageBox.Show("Errore durante la selezione della data di versamento dell'assegno." & vbCrLf & ex.Message,
                            "Imposta pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub btnAnnulla_Click_1(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
