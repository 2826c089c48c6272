Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgRatePagamenti from the database for one document. Each DataRow becomes one grid
    ''' row. Dates are cut to the day, empty dates become blank cells, and the document ID and type
    ''' in every row come from the parameters rather than from the row.
    ''' </summary>
    Public Sub FiltraPagamentiFornitore(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)
        Try

            ' The grid is cleared before the ID check, so a call with 0 or a negative ID still
            ' leaves the grid empty instead of keeping the rows of the previously shown document.
            dgRatePagamenti.Rows.Clear()

            ' A non-positive ID returns with the grid empty and no query run.
            If intIDDoc <= 0 Then Return


            ' The filter is an SQL fragment starting with AND, with both integers interpolated.
            ' For example, intIDDoc 125 and intTipoDoc 2 give "AND IDDocumento = 125 AND
            ' TipoDocumento = 2".
            Dim ds As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti($"AND IDDocumento = {intIDDoc} AND TipoDocumento = {intTipoDoc}", Nothing)
            ' Nothing, a DataSet with no tables, and zero rows all return quietly with the grid
            ' already emptied; no message is shown.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                Return
            End If

            Dim dt As DataTable = ds.Tables(0)

            For Each row As DataRow In dt.Rows

                ' Every column is read into a local before Rows.Add. A missing column name throws
                ' here, before a grid row is created for this record, although rows added for
                ' earlier records stay in the grid.
                Dim intIDPagamento As Integer = Mod_SqlDataHelper.DbInteger(row("IDPagamento"))
                Dim intIDmodPagamento As Integer = Mod_SqlDataHelper.DbInteger(row("IDModPagamento"))
                ' Dates are kept as Nullable so that an empty date can later be written as a blank
                ' cell instead of a default date.
                Dim dataRata As DateTime? = Mod_SqlDataHelper.ToNullableDate(row("DataScadenzaRata"))
                Dim dataPagamento As DateTime? = Mod_SqlDataHelper.ToNullableDate(row("DataPagamento"))
                Dim dataDoc As DateTime? = Mod_SqlDataHelper.ToNullableDate(row("DataFattura"))
                Dim dtVersAssegni As DateTime? = Mod_SqlDataHelper.ToNullableDate(row("DataVersamentoAssegno"))

                Dim valImportoRata As Decimal = Mod_SqlDataHelper.DbDecimal(row("ImportoRata"))
                Dim valImportoDoc As Decimal = Mod_SqlDataHelper.DbDecimal(row("ImportoDocumento"))
                Dim valImportoSaldato As Decimal = Mod_SqlDataHelper.DbDecimal(row("ImportoSaldato"))
                Dim valImportoResiduo As Decimal = Mod_SqlDataHelper.DbDecimal(row("ImportoResiduo"))

                Dim strDescrizionePagamento As String = Mod_SqlDataHelper.SafeText(row("DescrizionePagamento")).Trim()
                Dim strDescrizioneDoc As String = Mod_SqlDataHelper.SafeText(row("DescrizioneDoc")).Trim()
                Dim strNumeroDoc As String = Mod_SqlDataHelper.SafeText(row("NumeroDocumento")).Trim()
                Dim strRagSociale As String = Mod_SqlDataHelper.SafeText(row("RagSociale_Nominativo")).Trim()
                Dim strAccreditoInConto As String = Mod_SqlDataHelper.SafeText(row("AccreditoIn")).Trim()

                Dim bitSaldato As Boolean = Mod_SqlDataHelper.DbBoolean(row("Saldato"))
                Dim bitEntrata As Boolean = Mod_SqlDataHelper.DbBoolean(row("Entrata"))
                Dim bitUscita As Boolean = Mod_SqlDataHelper.DbBoolean(row("Uscita"))
                Dim bitBloccato As Boolean = Mod_SqlDataHelper.DbBoolean(row("Bloccato"))
                Dim bitAcconto As Boolean = Mod_SqlDataHelper.DbBoolean(row("Acconto"))

                Dim intIDTipoConto As Integer = Mod_SqlDataHelper.DbInteger(row("IDTipoConto"))
                Dim intIDAnagrafica As Integer = Mod_SqlDataHelper.DbInteger(row("IDAnagrafica"))

                Dim intIDFornitore As Integer = 0

                ' IDFornitore is the only optional column. When the result set lacks it, the
                ' supplier ID typed in txtIDFornitore is used for every row. All other columns are
                ' read directly and must exist.
                If dt.Columns.Contains("IDFornitore") Then
                    intIDFornitore = Mod_SqlDataHelper.DbInteger(row("IDFornitore"))
                Else
                    intIDFornitore = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
                End If

                Dim intIDBancaNominativo As Integer = Mod_SqlDataHelper.DbInteger(row("IDBancaNominativo"))
                Dim intIDBancaAzienda As Integer = Mod_SqlDataHelper.DbInteger(row("IDBancaAzienda"))

                Dim strDescrBancaAzienda As String = Mod_SqlDataHelper.SafeText(row("DescrBancaAzienda")).Trim()
                Dim strDescrBancaNominativo As String = Mod_SqlDataHelper.SafeText(row("DescrbancaNominativo")).Trim()
                Dim strNote As String = Mod_SqlDataHelper.SafeText(row("Note")).Trim()
                Dim strTipoPagamento As String = Mod_SqlDataHelper.SafeText(row("TipoPagamento")).Trim()
                Dim bitAssegnoIncassato As Boolean = Mod_SqlDataHelper.DbBoolean(row("AssegnoIncassato"))

                ' RowCount is read before Add so that intRow is the index of the appended row.
                ' This holds while the grid has no user new-row at the end, because Add inserts
                ' before that placeholder.
                Dim intRow As Integer = dgRatePagamenti.RowCount
                dgRatePagamenti.Rows.Add()

                dgRatePagamenti("dgIDPagamento", intRow).Value = intIDPagamento
                dgRatePagamenti("dgIDDocumento", intRow).Value = intIDDoc
                dgRatePagamenti("dgIDModPagamento", intRow).Value = intIDmodPagamento
                ' CObj(Nothing) makes both branches of If() Object. With a bare Nothing the result
                ' type would be Date, and an empty date would appear as the minimum Date value
                ' instead of a blank cell.
                dgRatePagamenti("dgDataRata", intRow).Value = If(dataRata.HasValue, dataRata.Value.Date, CObj(Nothing))
                dgRatePagamenti("dgImportoRata", intRow).Value = valImportoRata
                dgRatePagamenti("dgDescrizionePagamento", intRow).Value = strDescrizionePagamento
                dgRatePagamenti("dgSaldato", intRow).Value = bitSaldato
                dgRatePagamenti("dgEntrata", intRow).Value = bitEntrata
                dgRatePagamenti("dgUscita", intRow).Value = bitUscita
                dgRatePagamenti("dgAcconto", intRow).Value = bitAcconto
                dgRatePagamenti("dgTipoDocumento", intRow).Value = intTipoDoc
                dgRatePagamenti("dgDescrizioneDoc", intRow).Value = strDescrizioneDoc
                dgRatePagamenti("dgNumeroDocumento", intRow).Value = strNumeroDoc
                dgRatePagamenti("dgImportoDocumento", intRow).Value = valImportoDoc
                dgRatePagamenti("dgIDAnagrafica", intRow).Value = intIDAnagrafica
                dgRatePagamenti("dgIDFornitore", intRow).Value = intIDFornitore
                dgRatePagamenti("dgRagSociale", intRow).Value = strRagSociale
                dgRatePagamenti("dgDataFattura", intRow).Value = If(dataDoc.HasValue, dataDoc.Value.Date, CObj(Nothing))
                dgRatePagamenti("dgAccreditoInConto", intRow).Value = strAccreditoInConto
                dgRatePagamenti("dgDataPagamento", intRow).Value = If(dataPagamento.HasValue, dataPagamento.Value.Date, CObj(Nothing))
                dgRatePagamenti("dgTipoConto", intRow).Value = intIDTipoConto
                dgRatePagamenti("dgBloccato", intRow).Value = bitBloccato
                dgRatePagamenti("dgImportoSaldato", intRow).Value = valImportoSaldato
                dgRatePagamenti("dgImportoResiduo", intRow).Value = valImportoResiduo
                dgRatePagamenti("dgIDBancaNominativo", intRow).Value = intIDBancaNominativo
                dgRatePagamenti("dgIDBancaAzienda", intRow).Value = intIDBancaAzienda
                dgRatePagamenti("dgDescrBancaAzienda", intRow).Value = strDescrBancaAzienda
                dgRatePagamenti("dgDescrbancaNominativo", intRow).Value = strDescrBancaNominativo
                dgRatePagamenti("dgNote", intRow).Value = strNote
                dgRatePagamenti("dgTipoPagamento", intRow).Value = strTipoPagamento
                ' These two column names use the Col prefix instead of dg. ApriFormGestPagamento
                ' reads them back by the same names, so both places must change together.
                dgRatePagamenti("ColAssegnoIncassato", intRow).Value = bitAssegnoIncassato
                dgRatePagamenti("ColDataVersAssegni", intRow).Value = If(dtVersAssegni.HasValue, dtVersAssegni.Value.Date, CObj(Nothing))

            Next

        Catch ex As Exception
            ' Any exception ends the loop and is only reported in a message box, so the grid keeps
            ' whatever rows were added before the failure.
            MessageBox.Show(
            "Errore durante il caricamento dei pagamenti del fornitore." & vbCrLf &
            "Dettaglio errore: " & ex.Message,
            "Errore pagamenti fornitore",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form_Pagamento modally to insert a new payment for the current invoice. A tipoPag of
    ''' exactly "Scadenza" sets it up as a due date; any other value sets it up as a deposit. Three
    ''' guards must pass first: the supplier check, at least one detail row, and a non-zero amount
    ''' to settle. This method never touches dgRatePagamenti itself and ends once the dialog closes.
    ''' </summary>
    Public Sub AggiungiAccontoEScadenza(ByVal tipoPag As String)
        Try
            ' When VerificaInserimentoFornitore returns False, the method stops here without any
            ' message of its own.
            If Not VerificaInserimentoFornitore() Then Exit Sub

            If dgDettagli.RowCount = 0 Then
                MessageBox.Show("Non sono presenti articoli!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Only a remainder of exactly zero blocks the insert; a negative remainder passes this
            ' guard.
            If Mod_SqlDataHelper.DbDecimal(txtDaSaldare.Text) = 0 Then
                MessageBox.Show(
                "Il documento risulta già saldato!" & vbCrLf &
                "Non è possibile aggiungere acconti o pagamenti" & vbCrLf & vbCrLf &
                "Per ulteriori modifiche è necessario modificare" & vbCrLf &
                "lo stato saldato dei pagamenti già inseriti.",
                "Attenzione",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                Exit Sub
            End If

            ' This local mirrors the flag set on the dialog and is passed again to VisualizzaDati,
            ' so both must agree.
            Dim bitAcconto As Boolean

            Dim objISert As New Form_Pagamento
            objISert.Owner = Me

            ' Text is cleared after the list is filled, so the payment type combo opens with no
            ' entry chosen.
            objISert.PopolaTipoPagamentoFattPA()
            objISert.cmbTipoPagamento.Text = ""

            ' The comparison is exact and case-sensitive, so "scadenza" takes the deposit branch.
            ' Only deposits leave the payment type combo enabled.
            If tipoPag = "Scadenza" Then
                objISert.lblTipoPagamento.Text = "Scadenza"
                objISert.bitAcconto = False
                objISert.cmbTipoPagamento.Enabled = False
                bitAcconto = False
            Else
                objISert.lblTipoPagamento.Text = "Acconto"
                objISert.bitAcconto = True
                objISert.cmbTipoPagamento.Enabled = True
                bitAcconto = True
            End If

            Dim intIDFattura As Integer = Mod_SqlDataHelper.DbInteger(txtIDFattura.Text)
            ' A payment ID of 0, together with the "INSERIMENTO" mode string, marks the record as
            ' new for the dialog.
            Dim intIDPagamento As Integer = 0
            Dim intIDAzienda As Integer = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
            Dim strRagSociale As String = txtNomInModifica.Text.Trim()
            Dim strAccreditoInConto As String = ""
            Dim valIDmodPagamento As Integer = 0
            Dim lngTipoConto As Integer = 0
            Dim intIDDocumento As Integer = 0

            ' The payment method is read only when cmbPagamento shows text. A SelectedValue of 0
            ' skips the lookup, so strAccreditoInConto stays an empty string.
            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) > 0 Then
                valIDmodPagamento = Mod_SqlDataHelper.DbInteger(cmbPagamento.SelectedValue)
                If valIDmodPagamento > 0 Then
                    strAccreditoInConto = ModSQL_TabModalitaPagamento.SQL_AccreditoIn_InTabModalitaPagamento(valIDmodPagamento)
                End If
            End If

            ' The account type is derived from the chosen payment method. intIDDocumento is still
            ' 0 at this point, so it is passed as the string "0".
            lngTipoConto = cl.IDContoPerModalitàPag(valIDmodPagamento, CStr(intIDDocumento))

            'GESTIONE NUMERO DOCUMENTO PER VISUALIZZAZIONE IN DETTAGLI
            Dim cmbDaSelezionare As String = ""
            ' The display number is the two parts joined and then trimmed at the ends only. For
            ' example, txtNumDoc "125" and cmbNr2 "/A" give "125/A".
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) > 0 Then cmbDaSelezionare = cmbNr2.Text.Trim
            Dim strNumeroDoc As String = txtNumDoc.Text & cmbDaSelezionare
            strNumeroDoc = strNumeroDoc.Trim

            ' In the "dd/MM/yyyy" pattern, "/" is the culture's date separator, so the printed
            ' separator depends on the current culture.
            Dim strDescrDoc As String = "Fattura Fornitore N° " & txtNumFatt.Text.Trim & " - " & dteDataFattura.Value.ToString("dd/MM/yyyy")

            Dim dataRegDoc As Date = dteDataRegDoc.Value.Date
            ' An empty or unparseable balance date stays Nothing in an Object, so the dialog
            ' receives no date instead of a default Date value.
            Dim dataSaldo As DateTime? = Mod_SqlDataHelper.ToNullableDate(txtDataSaldoDoc.Text)
            Dim dataSaldoDB As Object = Nothing
            If dataSaldo.HasValue Then
                dataSaldoDB = dataSaldo.Value.Date
            End If

            ' For a new payment, the instalment date, payment date and cheque deposit date start
            ' empty and the amounts start at zero. The dialog's own
            ' CalcolaRataInizialePerInserimento fills in the starting amount afterwards.
            Dim dataScadenzaRata As Object = Nothing
            Dim dataPagam As Object = Nothing
            Dim dtVersAssegni As Object = Nothing
            Dim valImportoRata As Decimal = 0
            Dim valImportoSaldato As Decimal = 0
            Dim blnImmediato As Boolean = False
            Dim bitUscita As Boolean = True
            Dim bitAssegnoIncassato As Boolean = False

            ' CDec converts the three total text boxes using the current culture and throws on
            ' empty or non-numeric text. That exception is caught below and the dialog never
            ' opens.
            objISert.VisualizzaDati(intIDPagamento, intIDFattura, intTipoDocumento, strRagSociale, strDescrDoc, dataRegDoc, strNumeroDoc, dataScadenzaRata, valImportoRata, valIDmodPagamento, lngTipoConto, dataPagam, strAccreditoInConto, bitAcconto, CDec(txtTotImportoPagamento.Text), "INSERIMENTO", CDec(txtSaldato.Text), CDec(txtDaSaldare.Text), intIDAzienda, valImportoSaldato, blnImmediato, bitUscita, dataSaldoDB, intIDDocumento, "", Nothing, dtVersAssegni, bitAssegnoIncassato)

            ' These settings and the initial instalment calculation come after VisualizzaDati, so
            ' they act on the values that call has just loaded.
            objISert.txtImportoRata.ReadOnly = False
            objISert.btnConfermaPagato.Text = "Inserisci"
            objISert.CalcolaRataInizialePerInserimento()

            objISert.ShowDialog()
            objISert.Dispose()

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante l'aggiunta dell'acconto/scadenza." & vbCrLf &
            "Dettaglio errore: " & ex.Message,
            "Errore pagamento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try
    End Sub

    ''' <summary>
    ''' Opens Form_Pagamento in "MODIFICA" mode for the grid row that holds the current cell,
    ''' copying that row's values into the dialog. After the modal dialog closes, the payment
    ''' balance is recalculated.
    ''' </summary>
    Public Sub ApriFormGestPagamento()
        Try
            ' With an empty grid or no current cell there is nothing to edit, so the method
            ' returns silently.
            If dgRatePagamenti.RowCount = 0 OrElse dgRatePagamenti.CurrentCell Is Nothing Then Exit Sub

            Dim intRowNum As Integer = dgRatePagamenti.CurrentCell.RowIndex
            ' The row index is bounds-checked, and the grid's new-row placeholder is rejected,
            ' because it carries no payment data.
            If intRowNum < 0 OrElse intRowNum >= dgRatePagamenti.RowCount Then Exit Sub

            Dim rowPag As DataGridViewRow = dgRatePagamenti.Rows(intRowNum)
            If rowPag Is Nothing OrElse rowPag.IsNewRow Then Exit Sub

            Dim ObjFPag As New Form_Pagamento
            ObjFPag.Owner = Me
            ObjFPag.PopolaTipoPagamentoFattPA()

            ObjFPag.cmbTipoPagamento.Text = ""
            ' The row index is given to the dialog as text. It is the same kind of index that
            ' InserisciRateInDataGrid takes as numRiga and writes to.
            ObjFPag.txtNumRiga.Text = intRowNum.ToString()

            ' The payment ID passed to the dialog stays 0 even in edit mode; the row's
            ' dgIDPagamento cell is not read.
            Dim intIDpagamento As Integer = 0
            Dim intIDFornitore As Integer = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
            Dim strRagSociale As String = txtNomInModifica.Text.Trim()
            Dim intIDdocumento As Integer = Mod_SqlDataHelper.DbInteger(txtIDFattura.Text)
            ' Cells are read by column name through GetGridCellValue, using the same names that
            ' FiltraPagamentiFornitore and InserisciRateInDataGrid write. Renaming a grid column
            ' means updating all three methods.
            Dim intTipoConto As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgTipoConto"))
            Dim dtDataRegDoc As Date = dteDataRegDoc.Value.Date
            ' The description given to the dialog comes from the dgTipoPagamento column, not from
            ' dgDescrizionePagamento.
            Dim strDescrizionePagamento As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgTipoPagamento")).Trim()
            Dim dtDataRata As DateTime? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgDataRata"))
            Dim dtDataPagam As DateTime? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgDataPagamento"))
            Dim dtVersAssegni As DateTime? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(rowPag, "ColDataVersAssegni"))
            ' Object holders keep a missing date as Nothing, so the dialog sees no date instead of
            ' a default Date value.
            Dim dataRata As Object = Nothing

            If dtDataRata.HasValue Then dataRata = dtDataRata.Value.Date

            Dim dataPagam As Object = Nothing
            If dtDataPagam.HasValue Then dataPagam = dtDataPagam.Value.Date

            Dim dataVersAssegni As Object = Nothing
            If dtVersAssegni.HasValue Then dataVersAssegni = dtVersAssegni.Value.Date

            Dim valImportoRata As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgImportoRata"))
            Dim valIDmodPagamento As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgIDModPagamento"))
            Dim strAccreditoIn As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgAccreditoInConto")).Trim()
            ' dgSaldato is read as the immediate flag, matching InserisciRateInDataGrid, which
            ' stores the immediate-payment result in that column.
            Dim bitImmediato As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgSaldato"))
            Dim bitEntrata As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgEntrata"))
            Dim bitUscita As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgUscita"))
            Dim valImportoSaldato As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgImportoSaldato"))
            Dim bitAssegnoIncassato As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(rowPag, "ColAssegnoIncassato"))
            Dim strNote As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgNote"))
            ' The row's deposit flag decides the dialog's label, so an existing row opens labelled
            ' the same way it was created.
            Dim bitAcconto As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgAcconto"))
            ObjFPag.bitAcconto = bitAcconto
            If bitAcconto Then
                ObjFPag.lblTipoPagamento.Text = "Acconto"
            Else
                ObjFPag.lblTipoPagamento.Text = "Scadenza"
            End If

            'GESTIONE NUMERO DOCUMENTO PER VISUALIZZAZIONE IN DETTAGLI
            Dim cmbDaSelezionare As String = ""
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) > 0 Then
                cmbDaSelezionare = cmbNr2.Text.Trim()
            End If

            ' The document number is built the same way as in AggiungiAccontoEScadenza, so both
            ' dialogs show the same number.
            Dim strNumeroDoc As String = (txtNumDoc.Text & cmbDaSelezionare).Trim()

            Dim strDescrDoc As String = "Fattura Fornitore N° " & txtNumFatt.Text.Trim() & " - " & dteDataFattura.Value.ToString("dd/MM/yyyy")

            Dim dataSaldo As DateTime? = Mod_SqlDataHelper.ToNullableDate(txtDataSaldoDoc.Text)
            Dim dataSaldoDB As Object = Nothing
            If dataSaldo.HasValue Then dataSaldoDB = dataSaldo.Value.Date

            ' A bank ID is passed only when AccreditoIn is exactly "Banca". In that case the
            ' company bank from dgIDBancaAzienda is used; otherwise 0 is passed.
            Dim intIDBanca As Integer = 0

            If strAccreditoIn = "Banca" Then
                intIDBanca = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(rowPag, "dgIDBancaAzienda"))
            End If

            ' As in the insert path, CDec on the total text boxes throws on empty or non-numeric
            ' text, and the dialog is not shown.
            ObjFPag.VisualizzaDati(intIDpagamento, intIDdocumento, intTipoDocumento, strRagSociale, strDescrDoc, dtDataRegDoc, strNumeroDoc, dataRata, valImportoRata, valIDmodPagamento, intTipoConto, dataPagam, strAccreditoIn, bitImmediato, CDec(txtTotImportoPagamento.Text), _
                "MODIFICA", CDec(txtSaldato.Text), CDec(txtDaSaldare.Text), intIDFornitore, valImportoSaldato, bitEntrata, bitUscita, dataSaldoDB, intIDBanca, strNote, strDescrizionePagamento, dataVersAssegni, bitAssegnoIncassato)

            ObjFPag.btnConfermaPagato.Text = "Modifica"
            ' The yellow background and "Modifica" caption set the edit dialog apart from the
            ' insert dialog, which keeps the default look.
            ObjFPag.BackColor = Color.LightYellow
            ObjFPag.ShowDialog()
            ObjFPag.Dispose()

            ' This runs once the modal dialog closes, whichever way it was closed and whether or
            ' not anything was changed.
            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'apertura della gestione pagamento." & vbCrLf &
            "Dettaglio errore: " & ex.Message,
            "Errore pagamento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the existing grid row numRiga with a new instalment; it never adds rows, so the
    ''' caller must create the row first. The method works out the immediate flag, the settled and
    ''' remaining amounts, the payment type text and both bank descriptions, and then recalculates
    ''' the balance. Rows written here are always outgoing: Uscita is True and Entrata is False.
    ''' </summary>
    Public Sub InserisciRateInDataGrid(ByVal numRiga As Integer, ByVal intIDmodPagamento As Integer, ByVal dataRata As Date,
        ByVal valImportoRata As Decimal, ByVal strDescrPagamento As String, ByVal strDescrizioneDocumento As String,
        ByVal valTotImportoDoc As Decimal, ByVal strAccreditoIn As String, ByVal intIDTipoConto As Integer)

        Try
            ' An index outside the grid exits without a message and without changing anything.
            If numRiga < 0 OrElse numRiga >= dgRatePagamenti.RowCount Then Exit Sub

            Dim intIDFornitore As Integer = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
            Dim intIDFattura As Integer = Mod_SqlDataHelper.DbInteger(txtIDFattura.Text)
            Dim blnImmediato As Boolean = False
            Dim valImportoSaldato As Decimal = 0
            Dim valImportoResiduo As Decimal = 0

            'DEFINISCO SE E' UN PAGAMENTO IMMEDIATO
            If intIDmodPagamento > 0 Then
                ' Whether a payment is immediate is looked up only for a positive payment method
                ' ID; otherwise it stays False.
                blnImmediato = ModSQL_TabModalitaPagamento.SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)
            End If

            ' An immediate payment is fully settled on the instalment date. For example, an
            ' instalment of 500 gives 500 settled and 0 remaining; a non-immediate one gives 0
            ' settled and 500 remaining.
            If blnImmediato = True Then
                dgRatePagamenti("dgDataPagamento", numRiga).Value = dataRata.Date
                valImportoSaldato = valImportoRata
            Else
                ' Writing Nothing clears any payment date the overwritten row had before.
                dgRatePagamenti("dgDataPagamento", numRiga).Value = Nothing
                valImportoSaldato = 0
            End If

            valImportoResiduo = valImportoRata - valImportoSaldato
            'FINE

            Dim strTipoPagamento As String = ""
            If intIDmodPagamento > 0 Then
                ' The payment type label is looked up only for a positive method ID; otherwise the
                ' cell is set to an empty string.
                strTipoPagamento = cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento " &
                        "WHERE IDModPagamento = " & intIDmodPagamento).Trim()
            End If

            dgRatePagamenti("dgIDDocumento", numRiga).Value = intIDFattura
            dgRatePagamenti("dgIDModPagamento", numRiga).Value = intIDmodPagamento
            dgRatePagamenti("dgDataRata", numRiga).Value = dataRata.Date
            dgRatePagamenti("dgImportoRata", numRiga).Value = valImportoRata
            dgRatePagamenti("dgDescrizionePagamento", numRiga).Value = strDescrPagamento
            dgRatePagamenti("dgSaldato", numRiga).Value = blnImmediato

            ' These two flags are fixed rather than read from anywhere.
            dgRatePagamenti("dgEntrata", numRiga).Value = False
            dgRatePagamenti("dgUscita", numRiga).Value = True

            dgRatePagamenti("dgTipoDocumento", numRiga).Value = intTipoDocumento
            dgRatePagamenti("dgDescrizioneDoc", numRiga).Value = strDescrizioneDocumento
            ' Here the number cell takes txtNumFatt alone, unlike the dialogs, which show
            ' txtNumDoc joined with cmbNr2.
            dgRatePagamenti("dgNumeroDocumento", numRiga).Value = txtNumFatt.Text.Trim()
            dgRatePagamenti("dgImportoDocumento", numRiga).Value = valTotImportoDoc
            ' dgIDAnagrafica is always 0 on these rows; the supplier is identified by
            ' dgIDFornitore instead.
            dgRatePagamenti("dgIDAnagrafica", numRiga).Value = 0
            dgRatePagamenti("dgIDFornitore", numRiga).Value = intIDFornitore
            dgRatePagamenti("dgRagSociale", numRiga).Value = txtNomInModifica.Text
            ' The invoice date comes from the form's DataDocumento, not from a parameter.
            dgRatePagamenti("dgDataFattura", numRiga).Value = DataDocumento.Date
            dgRatePagamenti("dgAccreditoInConto", numRiga).Value = strAccreditoIn
            dgRatePagamenti("dgTipoConto", numRiga).Value = intIDTipoConto
            dgRatePagamenti("dgBloccato", numRiga).Value = False
            dgRatePagamenti("dgImportoSaldato", numRiga).Value = valImportoSaldato
            dgRatePagamenti("dgImportoResiduo", numRiga).Value = valImportoResiduo
            dgRatePagamenti("dgTipoPagamento", numRiga).Value = strTipoPagamento

            'INSERIMENTO DELLA BANCA AZIENDA E DELLA BANCA NOMINATIVO IN GRID
            Dim intIDBancaAzienda As Integer = 0
            Dim intIDBancaNominativo As Integer = 0
            Dim strDescrBancaAzienda As String = ""
            Dim strDescrBancaNOminativo As String = ""

            ' A company bank is resolved only for "Banca" with a positive method ID. The method's
            ' own bank is tried first. If that gives 0, the code falls back to the bank marked
            ' Predefinito = 1 whose IDAnagrafica equals the local intIDAziendaCorrrente, which is
            ' 0.
            If strAccreditoIn = "Banca" AndAlso intIDmodPagamento > 0 Then
                intIDBancaAzienda = cl._sqlScalar_int("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDmodPagamento, Nothing)
                If intIDBancaAzienda = 0 Then
                    Dim intIDAziendaCorrrente As Integer = 0
                    intIDBancaAzienda = cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = " & intIDAziendaCorrrente & " AND Predefinito = 1", Nothing)
                End If
                If intIDBancaAzienda > 0 Then
                    Dim strBancaAzienda As String = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda).Trim()
                    Dim strIbanBancaAzienda As String = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda).Trim()
                    If VerificaLunghezzaNulla.Len2(strIbanBancaAzienda) > 0 Then strIbanBancaAzienda = " iban : " & strIbanBancaAzienda
                    strDescrBancaAzienda = strBancaAzienda & strIbanBancaAzienda
                End If
            End If

            ' The supplier's default bank for the current company is looked up whatever the
            ' AccreditoIn value is. When several rows match, the first one by NomeBanca is used.
            Dim dsBancaNominativo As DataSet = MosSQL_tabelle.SQL_DSTabBanche("WHERE IDAnagrafica = " & intIDFornitore & " AND IDAzienda = " & intIDAziendaCorrente & " AND Predefinito = 1", "Order by NomeBanca")
            If dsBancaNominativo IsNot Nothing AndAlso dsBancaNominativo.Tables.Count > 0 AndAlso dsBancaNominativo.Tables(0).Rows.Count > 0 Then
                With dsBancaNominativo.Tables(0).Rows(0)
                    intIDBancaNominativo = Mod_SqlDataHelper.DbInteger(.Item("IDBanca"))
                    Dim strBancaNominativo As String = Mod_SqlDataHelper.SafeText(.Item("NomeBanca")).Trim()
                    Dim strIbanBancaNominativo As String = Mod_SqlDataHelper.SafeText(.Item("IBAN")).Trim()
                    If VerificaLunghezzaNulla.Len2(strIbanBancaNominativo) > 0 Then strIbanBancaNominativo = " iban : " & strIbanBancaNominativo
                    strDescrBancaNOminativo = strBancaNominativo & strIbanBancaNominativo
                End With
            End If
            ' All four bank cells are written every time, as zeros and empty strings when nothing
            ' is found, so stale bank data from an overwritten row does not survive.
            dgRatePagamenti("dgIDBancaNominativo", numRiga).Value = intIDBancaNominativo
            dgRatePagamenti("dgIDBancaAzienda", numRiga).Value = intIDBancaAzienda
            dgRatePagamenti("dgDescrBancaAzienda", numRiga).Value = strDescrBancaAzienda
            dgRatePagamenti("dgDescrbancaNominativo", numRiga).Value = strDescrBancaNOminativo
            'FINE

            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            ' An exception partway through leaves the row with some cells already overwritten, and
            ' in that case the balance is not recalculated.
            MessageBox.Show("Errore durante l'inserimento della rata nella griglia." & vbCrLf &
            "Dettaglio errore: " & ex.Message,
            "Errore rate pagamento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try
    End Sub

End Class
