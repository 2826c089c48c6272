Imports System.Data.SqlClient

Imports ClosedXML

Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form
    '
    '---------------------------------------------------------------------------------------------------------------
    '   SEZIONE RELATIVA ALLE RATE
    '---------------------------------------------------------------------------------------------------------------
    '
    Public Sub FiltraPagamentiFornitore(intIDDoc As Integer, intTipoDoc As Integer)

        Try
            ' The grid is emptied before any check, so a non-positive document id, an empty result
            ' or an exception all leave it with no rows rather than with instalments from a
            ' previous document.
            dgRatePagamenti.Rows.Clear()

            If intIDDoc <= 0 Then Return

            ' Reads every payment row whose IDDocumento and TipoDocumento match the two arguments;
            ' both values are formatted straight into the filter text.
            Dim dsPag As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti(
                String.Format("AND IDDocumento = {0} AND TipoDocumento = {1}", intIDDoc, intTipoDoc),
                Nothing
            )

            If dsPag Is Nothing OrElse
           dsPag.Tables.Count = 0 OrElse
           dsPag.Tables(0).Rows.Count = 0 Then

                Return
            End If

            Dim tabPag As DataTable = dsPag.Tables(0)

            For Each riga As DataRow In tabPag.Rows

                ' The four date columns are read as nullable dates, so an empty database value
                ' stays empty instead of becoming a default date.
                Dim dtScadenza As Date? = ToNullableDate(riga("DataScadenzaRata"))
                Dim dtPagamento As Date? = ToNullableDate(riga("DataPagamento"))
                Dim dtFattura As Date? = ToNullableDate(riga("DataFattura"))
                Dim dtDtVersAssegni As Date? = ToNullableDate(riga("DataVersamentoAssegno"))

                Dim intIDFornitoreDaPagamento As Integer

                ' When the result set has no IDFornitore column, every row takes the supplier id
                ' currently shown in txtIDFornitore.
                If tabPag.Columns.Contains("IDFornitore") Then
                    intIDFornitoreDaPagamento = DbInteger(riga("IDFornitore"))
                Else
                    intIDFornitoreDaPagamento = DbInteger(txtIDFornitore.Text)
                End If

                ' RowCount is read before Rows.Add, so intRiga addresses the row that Add is about
                ' to append.
                Dim intRiga As Integer = dgRatePagamenti.RowCount

                dgRatePagamenti.Rows.Add()

                dgRatePagamenti("dgIDPagamento", intRiga).Value = DbInteger(riga("IDPagamento"))
                ' The document id and type are written from the arguments rather than from the
                ' data row, so every row carries the pair that was filtered on.
                dgRatePagamenti("dgIDDocumento", intRiga).Value = intIDDoc
                dgRatePagamenti("dgIDModPagamento", intRiga).Value = DbInteger(riga("IDModPagamento"))
                ' CType to Object makes both branches of If share the type Object, so Nothing
                ' leaves the cell empty; with a Date branch, Nothing would become the default Date
                ' value.
                dgRatePagamenti("dgDataRata", intRiga).Value = If(dtScadenza.HasValue, CType(dtScadenza.Value.Date, Object), Nothing)
                dgRatePagamenti("dgImportoRata", intRiga).Value = DbDecimal(riga("ImportoRata"))
                dgRatePagamenti("dgDescrizionePagamento", intRiga).Value = SafeText(riga("DescrizionePagamento")).Trim()
                dgRatePagamenti("dgSaldato", intRiga).Value = DbBoolean(riga("Saldato"))
                dgRatePagamenti("dgEntrata", intRiga).Value = DbBoolean(riga("Entrata"))
                dgRatePagamenti("dgUscita", intRiga).Value = DbBoolean(riga("Uscita"))
                dgRatePagamenti("dgAcconto", intRiga).Value = DbBoolean(riga("Acconto"))
                dgRatePagamenti("dgTipoDocumento", intRiga).Value = intTipoDoc
                dgRatePagamenti("dgDescrizioneDoc", intRiga).Value = SafeText(riga("DescrizioneDoc")).Trim()
                dgRatePagamenti("dgNumeroDocumento", intRiga).Value = SafeText(riga("NumeroDocumento")).Trim()
                dgRatePagamenti("dgImportoDocumento", intRiga).Value = DbDecimal(riga("ImportoDocumento"))
                dgRatePagamenti("dgIDAnagrafica", intRiga).Value = DbInteger(riga("IDAnagrafica"))
                dgRatePagamenti("dgIDFornitore", intRiga).Value = intIDFornitoreDaPagamento
                dgRatePagamenti("dgRagSociale", intRiga).Value = SafeText(riga("RagSociale_Nominativo")).Trim()
                dgRatePagamenti("dgDataFattura", intRiga).Value = If(dtFattura.HasValue, CType(dtFattura.Value.Date, Object), Nothing)
                dgRatePagamenti("dgAccreditoInConto", intRiga).Value = SafeText(riga("AccreditoIn")).Trim()
                dgRatePagamenti("dgDataPagamento", intRiga).Value = If(dtPagamento.HasValue, CType(dtPagamento.Value.Date, Object), Nothing)
                dgRatePagamenti("dgTipoConto", intRiga).Value = DbInteger(riga("IDTipoConto"))
                dgRatePagamenti("dgBloccato", intRiga).Value = DbBoolean(riga("Bloccato"))
                dgRatePagamenti("dgImportoSaldato", intRiga).Value = DbDecimal(riga("ImportoSaldato"))
                dgRatePagamenti("dgImportoResiduo", intRiga).Value = DbDecimal(riga("ImportoResiduo"))
                dgRatePagamenti("dgIDBancaNominativo", intRiga).Value = DbInteger(riga("IDBancaNominativo"))
                dgRatePagamenti("dgIDBancaAzienda", intRiga).Value = DbInteger(riga("IDBancaAzienda"))
                dgRatePagamenti("dgDescrBancaAzienda", intRiga).Value = SafeText(riga("DescrBancaAzienda")).Trim()
                dgRatePagamenti("dgDescrbancaNominativo", intRiga).Value = SafeText(riga("DescrbancaNominativo")).Trim()
                dgRatePagamenti("dgNote", intRiga).Value = SafeText(riga("Note")).Trim()
                dgRatePagamenti("dgTipoPagamento", intRiga).Value = SafeText(riga("TipoPagamento")).Trim()
                dgRatePagamenti("ColAssegnoIncassato", intRiga).Value = DbBoolean(riga("AssegnoIncassato"))
                dgRatePagamenti("ColDataVersAssegni", intRiga).Value = If(dtDtVersAssegni.HasValue, CType(dtDtVersAssegni.Value.Date, Object), Nothing)
            Next

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante il caricamento dei pagamenti fornitore." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore pagamenti",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub
    Public Sub ApriFormGestPagamento()

        Try
            ' Nothing happens when there are no rows, no current cell, an out-of-range index or
            ' the placeholder new row, so VisualizzaDati is only reached for a real instalment
            ' row.
            If dgRatePagamenti.RowCount = 0 Then Exit Sub
            If dgRatePagamenti.CurrentCell Is Nothing Then Exit Sub

            Dim intRigaCorrente As Integer = dgRatePagamenti.CurrentCell.RowIndex
            If intRigaCorrente < 0 OrElse intRigaCorrente >= dgRatePagamenti.RowCount Then Exit Sub

            Dim riga As DataGridViewRow = dgRatePagamenti.Rows(intRigaCorrente)
            If riga Is Nothing OrElse riga.IsNewRow Then Exit Sub

            ' Form_Pagamento is prepared before it is shown: it is owned by this form, its
            ' payment-type list is filled, the type text is cleared and it receives the index of
            ' the grid row being edited.
            Dim FPagamento As New Form_Pagamento
            FPagamento.Owner = Me
            FPagamento.PopolaTipoPagamentoFattPA()
            FPagamento.cmbTipoPagamento.Text = ""
            FPagamento.txtNumRiga.Text = intRigaCorrente.ToString()

            Dim valIDPagamento As Integer = 0
            Dim valIDFornitore As Integer = DbInteger(txtIDFornitore.Text)
            Dim strNomInModifica As String = SafeText(txtNomInModifica.Text).Trim()
            Dim valIDFattura As Integer = DbInteger(txtIDFattura.Text)
            ' The document type sent to the payment form is the fixed value 13, not the
            ' intTipoDocumento used when instalments are generated.
            Dim valTipoDoc As Integer = 13
            ' Instalment-specific values come from the selected grid row; document totals,
            ' supplier, dates and numbers come from the form's own controls.
            Dim valIDTipoConto As Integer = DbInteger(GetGridCellValue(riga, "dgTipoConto"))
            Dim dtDataRegDoc As Date = dteDataRegDoc.Value.Date
            Dim dteDataScadenzaPagamento As Date? = ToNullableDate(GetGridCellValue(riga, "dgDataRata"))

            ' The due date falls back to the invoice date when the row's rate date is empty. For
            ' example, an empty dgDataRata with an invoice dated on the 10th gives the 10th as the
            ' due date.
            Dim valDtScadRata As Date = If(dteDataScadenzaPagamento.HasValue, CType(dteDataScadenzaPagamento.Value.Date, Date), CType(dteDataFattura.Value.Date, Date))
            Dim dtDatPagamento As Date? = ToNullableDate(GetGridCellValue(riga, "dgDataPagamento"))
            Dim dtDtVersAssegni As Date? = ToNullableDate(GetGridCellValue(riga, "ColDataVersAssegni"))
            ' The settlement document date is parsed from the text box and stays empty when the
            ' text cannot be read as a date.
            Dim dteDataDocumentoSaldo As Date? = ToNullableDate(txtDataSaldoDoc.Text)
            Dim strTipoPagamento As String = SafeText(GetGridCellValue(riga, "dgTipoPagamento")).Trim()
            Dim valImpRata As Decimal = DbDecimal(GetGridCellValue(riga, "dgImportoRata"))
            Dim intIDmodPagamento As Integer = DbInteger(GetGridCellValue(riga, "dgIDModPagamento"))
            Dim accreditoIn As String = SafeText(GetGridCellValue(riga, "dgAccreditoInConto")).Trim()
            Dim ySaldato As Boolean = DbBoolean(GetGridCellValue(riga, "dgSaldato"))
            Dim boolEntrata As Boolean = DbBoolean(GetGridCellValue(riga, "dgEntrata"))
            Dim boolUscita As Boolean = DbBoolean(GetGridCellValue(riga, "dgUscita"))
            Dim valImpSaldSingoloMov As Decimal = DbDecimal(GetGridCellValue(riga, "dgImportoSaldato"))
            Dim colIncas As Boolean = DbBoolean(GetGridCellValue(riga, "ColAssegnoIncassato"))
            Dim dgNote As String = SafeText(GetGridCellValue(riga, "dgNote")).Trim()
            Dim strNumDocum As String = SafeText(txtNumDoc.Text).Trim()
            ' The description passed to the payment form is built from the invoice number and the
            ' invoice date formatted as dd/MM/yyyy.
            Dim strdescrdoc As String = "Nota Credito Fornitore N° " & SafeText(txtNumFatt.Text).Trim() & " - " & dteDataFattura.Value.ToString("dd/MM/yyyy")
            Dim intIDBancaAzienda As Integer = DbInteger(GetGridCellValue(riga, "dgIDBancaAzienda"))

            ' The arguments are positional and their order must match the VisualizzaDati signature
            ' exactly. "MODIFICA" puts the payment form in edit mode, and the document totals are
            ' passed alongside the single instalment's values.
            FPagamento.VisualizzaDati(
                valIDPagamento,
                valIDFattura,
                valTipoDoc,
                strNomInModifica,
                strdescrdoc,
                dtDataRegDoc,
                strNumDocum,
                valDtScadRata,
                valImpRata,
                intIDmodPagamento,
                valIDTipoConto,
                dtDatPagamento,
                accreditoIn,
                ySaldato,
                DbDecimal(txtTotImportoPagamento.Text),
                "MODIFICA",
                DbDecimal(txtSaldato.Text),
                DbDecimal(txtDaSaldare.Text),
                valIDFornitore,
                valImpSaldSingoloMov,
                boolEntrata,
                boolUscita,
                dteDataDocumentoSaldo,
                intIDBancaAzienda,
                dgNote,
                strTipoPagamento,
                dtDtVersAssegni,
                colIncas
            )

            ' The button caption and yellow background are set after VisualizzaDati, so they are
            ' what the user sees whatever that call configured.
            FPagamento.btnConfermaPagato.Text = "Modifica"
            FPagamento.BackColor = Color.LightYellow

            ' ShowDialog blocks until the payment form closes. RicalcolaSaldoPagamenti then
            ' recomputes the totals whether the edit was confirmed or abandoned.
            FPagamento.ShowDialog()
            FPagamento.Dispose()

            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'apertura della gestione pagamento." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore pagamento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub
    Public Sub InserisciRateInDataGrid(
    numRiga As Integer,
    intIDmodPagamento As Integer,
    dataRataValore As Object,
    valImportoRata As Decimal,
    strDescrPagamento As String,
    strDescrizioneDocumento As String,
    valTotImportoDoc As Decimal,
    strAccreditoIn As String,
    intIDTipoConto As Integer)

        ' Fills an existing grid row in place. The caller must already have added row numRiga,
        ' because every assignment indexes it directly.
        Try
            Dim intIDFornitore As Integer = DbInteger(txtIDFornitore.Text)
            Dim intIDFattura As Integer = DbInteger(txtIDFattura.Text)
            Dim dtScadenzaRata As Date? = ToNullableDate(dataRataValore)

            ' A missing or unreadable due date falls back to the invoice date, so dtScadenzaRata
            ' always has a value from here on.
            If Not dtScadenzaRata.HasValue Then
                dtScadenzaRata = dteDataFattura.Value.Date
            End If

            ' Whether the payment method is immediate decides both the payment date and the
            ' settled amount of the row.
            Dim bolModPagImmediato As Boolean = ModSQL_TabModalitaPagamento.SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)

            Dim impSal As Decimal = 0
            ' Example: a 500 instalment on an immediate method gets payment date equal to its due
            ' date, ImportoSaldato 500 and ImportoResiduo 0. On any other method it gets no
            ' payment date, ImportoSaldato 0 and ImportoResiduo 500.
            If bolModPagImmediato Then
                dgRatePagamenti("dgDataPagamento", numRiga).Value = dtScadenzaRata.Value.Date
                impSal = valImportoRata
            Else
                dgRatePagamenti("dgDataPagamento", numRiga).Value = Nothing
            End If

            Dim intImpResiduo As Decimal = valImportoRata - impSal
            Dim strTipoPagamento As String = cl.sqlScalar_str(
            String.Format("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = {0}",
            intIDmodPagamento)).Trim()

            dgRatePagamenti("dgIDDocumento", numRiga).Value = intIDFattura
            dgRatePagamenti("dgIDModPagamento", numRiga).Value = intIDmodPagamento
            dgRatePagamenti("dgDataRata", numRiga).Value = dtScadenzaRata.Value.Date
            dgRatePagamenti("dgImportoRata", numRiga).Value = valImportoRata
            dgRatePagamenti("dgDescrizionePagamento", numRiga).Value = SafeText(strDescrPagamento).Trim()
            ' Saldato mirrors the immediate-payment flag. New rows are always marked as incoming,
            ' not as advances, and not blocked.
            dgRatePagamenti("dgSaldato", numRiga).Value = bolModPagImmediato
            dgRatePagamenti("dgEntrata", numRiga).Value = True
            dgRatePagamenti("dgUscita", numRiga).Value = False
            dgRatePagamenti("dgAcconto", numRiga).Value = False
            dgRatePagamenti("dgTipoDocumento", numRiga).Value = intTipoDocumento
            dgRatePagamenti("dgDescrizioneDoc", numRiga).Value = SafeText(strDescrizioneDocumento).Trim()
            dgRatePagamenti("dgNumeroDocumento", numRiga).Value = SafeText(txtNumFatt.Text).Trim()
            dgRatePagamenti("dgImportoDocumento", numRiga).Value = valTotImportoDoc
            ' Generated rows carry IDAnagrafica 0 and take the supplier id and name from the
            ' form's text boxes.
            dgRatePagamenti("dgIDAnagrafica", numRiga).Value = 0
            dgRatePagamenti("dgIDFornitore", numRiga).Value = intIDFornitore
            dgRatePagamenti("dgRagSociale", numRiga).Value = SafeText(txtNomInModifica.Text).Trim()
            dgRatePagamenti("dgDataFattura", numRiga).Value = dteDataFattura.Value.Date
            dgRatePagamenti("dgAccreditoInConto", numRiga).Value = SafeText(strAccreditoIn).Trim()
            dgRatePagamenti("dgTipoConto", numRiga).Value = intIDTipoConto

            dgRatePagamenti("dgBloccato", numRiga).Value = False
            dgRatePagamenti("dgImportoSaldato", numRiga).Value = impSal
            dgRatePagamenti("dgImportoResiduo", numRiga).Value = intImpResiduo
            dgRatePagamenti("dgTipoPagamento", numRiga).Value = strTipoPagamento
            dgRatePagamenti("ColAssegnoIncassato", numRiga).Value = False
            dgRatePagamenti("ColDataVersAssegni", numRiga).Value = Nothing

            ' --- imposta banche: prendiamo la banca associata alla modalità di pagamento se presente, poi la banca predefinita del fornitore ---
            Dim intBancaAziendaDaModPag As Integer = 0
            Dim intBancaNominativo As Integer = 0
            Dim descrBancaAzienda As String = ""
            Dim descrBancaNominativo As String = ""

            ' A company bank is looked up only when the method credits to "Banca". In every other
            ' case dgIDBancaAzienda stays 0 and its description stays empty.
            If SafeText(strAccreditoIn).Trim() = "Banca" Then
                intBancaAziendaDaModPag = cl._sqlScalar_int(
                    String.Format("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento = {0}",
                    intIDmodPagamento),
                    Nothing
                )
                ' When the payment method has no bank, the default bank with IDAnagrafica = 0 is
                ' used instead. If that also returns 0, no company bank is set.
                If intBancaAziendaDaModPag = 0 Then
                    ' Se non c'è sulla modalità di pagamento, prendi la banca predefinita dell'azienda
                    intBancaAziendaDaModPag = cl._sqlScalar_int(
                    "SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = 0 AND Predefinito = 1",
                    Nothing
                )
                End If
                ' The description is the bank name, followed by " iban : " and the IBAN only when
                ' the IBAN is not empty. Example: a name with an empty IBAN gives just the name.
                If intBancaAziendaDaModPag <> 0 Then
                    Dim strNomeBancaAz As String = cl.sqlScalar_str(
                        String.Format("SELECT NomeBanca FROM TabBanche WHERE IDBanca = {0}", intBancaAziendaDaModPag)).Trim()
                    Dim strIbanAz As String = cl.sqlScalar_str(
                        String.Format("SELECT IBAN FROM TabBanche WHERE IDBanca = {0}", intBancaAziendaDaModPag)).Trim()
                    descrBancaAzienda = strNomeBancaAz & If(strIbanAz <> "", " iban : " & strIbanAz, "")
                End If
            End If

            ' --- cerca la banca predefinita del fornitore (se presente) ---
            Dim dsBanchepred As DataSet = MosSQL_tabelle.SQL_DSTabBanche(
            String.Format("WHERE IDAnagrafica = {0} AND IDAzienda = {1} AND Predefinito = 1", intIDFornitore, intIDAziendaCorrente),
            "ORDER BY NomeBanca"
        )
            ' The supplier's default bank for the current company is looked up regardless of the
            ' credit type. If several are marked as default, the first in NomeBanca order wins; if
            ' none exists, the id is 0 and the description is empty.
            If Not dsBanchepred Is Nothing AndAlso dsBanchepred.Tables.Count > 0 AndAlso dsBanchepred.Tables(0).Rows.Count > 0 Then
                Dim rBan As DataRow = dsBanchepred.Tables(0).Rows(0)
                intBancaNominativo = DbInteger(rBan("IDBanca"))
                Dim strNomeBanca As String = SafeText(rBan("NomeBanca")).Trim()
                Dim strIban As String = SafeText(rBan("IBAN")).Trim()
                descrBancaNominativo = strNomeBanca & If(strIban <> "", " iban : " & strIban, "")
            End If

            dgRatePagamenti("dgIDBancaNominativo", numRiga).Value = intBancaNominativo
            dgRatePagamenti("dgIDBancaAzienda", numRiga).Value = intBancaAziendaDaModPag
            dgRatePagamenti("dgDescrBancaAzienda", numRiga).Value = descrBancaAzienda
            dgRatePagamenti("dgDescrbancaNominativo", numRiga).Value = descrBancaNominativo

            ' Totals are recomputed after every single row, so generating n instalments
            ' recalculates the balance n times.
            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'inserimento della rata nella griglia." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore rate",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub
    Public Sub InserisciRateInCollection()

        Try
            ' Nothing is regenerated unless Registra is true.
            If Not Registra Then Exit Sub

            ' The loop runs backwards so that removing a row does not shift the indexes of rows
            ' not yet visited. Only rows flagged as advances (dgAcconto) survive; new instalments
            ' are appended after them.
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If Not DbBoolean(dgRatePagamenti("dgAcconto", i).Value) Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                End If
            Next

            ScadenzePagamenti.Clear()

            ' The amount to split is the payment total minus the advance. Example: a total of 1000
            ' with an advance of 200 leaves decNuovoSaldo = 800.
            Dim decAcconto As Decimal = DbDecimal(txtAcconto.Text)
            Dim decNuovoSaldo As Decimal = DbDecimal(txtTotImportoPagamento.Text) - decAcconto

            ' SelectedValue must be a scalar key. An empty value, DBNull or a whole DataRowView is
            ' rejected with a warning before DbInteger is applied.
            If cmbPagamento.SelectedValue Is Nothing OrElse
           cmbPagamento.SelectedValue Is DBNull.Value OrElse
           TypeOf cmbPagamento.SelectedValue Is DataRowView Then

                MessageBox.Show("Selezionare una modalità di pagamento valida.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' A key that converts to 0 stops generation silently, after the old non-advance rows
            ' have already been removed.
            Dim intIDModPagamento As Integer = DbInteger(cmbPagamento.SelectedValue)

            If intIDModPagamento = 0 Then Exit Sub

            Dim strAccreditoIn As String = ""
            Dim strDescrizionePagamento As String = ""
            Dim pag_fine_mese As Boolean = False
            Dim nGiorniAdd As Integer = 0

            Dim dsModalita As DataSet = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento(
            String.Format("WHERE IDModPagamento = {0}", intIDModPagamento))

            ' When the method is not found, the credit type and description stay empty and no
            ' end-of-month extra days apply.
            If dsModalita IsNot Nothing AndAlso dsModalita.Tables.Count > 0 AndAlso dsModalita.Tables(0).Rows.Count > 0 Then
                Dim r As DataRow = dsModalita.Tables(0).Rows(0)
                strAccreditoIn = SafeText(r("AccreditoIn")).Trim()
                strDescrizionePagamento = SafeText(r("descrizione")).Trim()
                pag_fine_mese = DbBoolean(r("opzGiorniAdd"))
                nGiorniAdd = DbInteger(r("nGiorniAdd"))
            End If

            ' DataDocumento is set to the invoice date and is the base from which every due date
            ' below is computed.
            DataDocumento = dteDataFattura.Value.Date
            Dim valIDTipoConto As Integer = IDContoPerModalitàPag(intIDModPagamento)
            Dim strPredescr As String = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
            Dim strDescrizioneDocumento As String = strPredescr & " N° " & SafeText(txtNumFatt.Text).Trim() & " " &
                                                    "(" & SafeText(txtNomInModifica.Text).Trim() & ")" & " " &
                                                    "del " & dteDataFattura.Value.ToString("dd/MM/yyyy") & " - " &
                                                    "Reg. Doc. N. " & SafeText(txtNumDoc.Text).Trim() & " " &
                                                    "effettuato il " & dteDataRegDoc.Value.ToString("dd/MM/yyyy")

            ' The number of rows in TabRatePagamenti for the method decides how many instalments
            ' are generated.
            Dim intNumRate As Integer = cl._sqlScalar_int(
                String.Format("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = {0}", intIDModPagamento),
                Nothing
            )

            ' With no instalment terms, one row receives the whole balance, due on the invoice
            ' date.
            If intNumRate = 0 Then

                Dim numRiga As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                InserisciRateInDataGrid(numRiga, intIDModPagamento, DataDocumento, decNuovoSaldo, strDescrizionePagamento,
                strDescrizioneDocumento, decNuovoSaldo, strAccreditoIn, valIDTipoConto)

            Else

                Dim intCounterRata As Integer = intNumRate
                ' intNumRate is at least 1 in this branch, so the division is safe. Example: 800
                ' over 3 gives 266.666…, and each row's actual amount is then obtained from
                ' CalcolaUltimaRata.
                Dim decImportoRata As Decimal = decNuovoSaldo / Convert.ToDecimal(intCounterRata)
                Dim numeroDelleRata As Integer = 0

                Dim strRate As String = String.Format("SELECT * FROM TabRatePagamenti WHERE IDModPagamento = {0}", intIDModPagamento)

                ' CommandBehavior.CloseConnection ties the connection to the reader, so disposing
                ' the reader at End Using also closes the connection.
                Using dr As SqlDataReader = cl._command_for_SqlDataReader(strRate).ExecuteReader(CommandBehavior.CloseConnection)
                    While dr.Read()

                        ' numeroDelleRata counts rows as they are read, from 1 to intCounterRata,
                        ' giving each instalment its position in the order the reader returns
                        ' them.
                        numeroDelleRata += 1

                        Dim pagFineMese As Boolean = DbBoolean(ReaderValue(dr, "PagFineMese"))
                        Dim nGiorniScad As Integer = DbInteger(ReaderValue(dr, "nGiorniScad"))

                        ' The term in days is divided by 30 as a Decimal. Example: 60 gives 2 and
                        ' 45 gives 1.5.
                        Dim dblValoreGiorni As Decimal = Convert.ToDecimal(nGiorniScad) / Convert.ToDecimal(30)

                        Dim DataScadenzaRata As Date

                        ' When Intero accepts the quotient, the due date moves by whole calendar
                        ' months; otherwise it moves by the exact number of days. Example: 60 days
                        ' becomes AddMonths(2), while 45 days becomes AddDays(45).
                        If Intero(dblValoreGiorni) Then
                            DataScadenzaRata = DataDocumento.AddMonths(DbInteger(dblValoreGiorni))
                        Else
                            DataScadenzaRata = DataDocumento.AddDays(nGiorniScad)
                        End If

                        ' An end-of-month term moves the due date to the last day of its month.
                        ' Only after that are the method's extra days nGiorniAdd added. Example: a
                        ' date in a 30-day month becomes day 30, and nGiorniAdd = 10 then carries
                        ' it 10 days into the next month.
                        If pagFineMese Then
                            DataScadenzaRata = New Date(DataScadenzaRata.Year, DataScadenzaRata.Month, Date.DaysInMonth(DataScadenzaRata.Year, DataScadenzaRata.Month))
                            If pag_fine_mese Then
                                DataScadenzaRata = DataScadenzaRata.AddDays(nGiorniAdd)
                            End If
                        End If

                        ' The row is appended first and its index captured, because
                        ' InserisciRateInDataGrid only fills an existing row.
                        Dim numRiga As Integer = dgRatePagamenti.Rows.Count
                        dgRatePagamenti.Rows.Add()

                        ' The instalment's count and ordinal, the even share and the full balance
                        ' are all passed to CalcolaUltimaRata, which returns the amount for this
                        ' row.
                        Dim decValoreImportoRata As Decimal = CalcolaUltimaRata(intCounterRata, numeroDelleRata, decImportoRata, decNuovoSaldo)

                        ' Every instalment receives the full balance as its document amount,
                        ' together with the same descriptions, credit type and account type.
                        InserisciRateInDataGrid(numRiga, intIDModPagamento, DataScadenzaRata, decValoreImportoRata, strDescrizionePagamento,
                        strDescrizioneDocumento, decNuovoSaldo, strAccreditoIn, valIDTipoConto)

                    End While
                End Using

            End If

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante la generazione delle rate di pagamento." & vbCrLf &
                "Dettaglio errore: " & ex.Message,
                "Errore rate",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub

End Class
