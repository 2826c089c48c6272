Partial Public Class Form_Pagamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The payment type is a cheque when the trimmed combo text equals "Assegno" or "Assegno
    ''' circolare", ignoring case. For example, " assegno CIRCOLARE " gives True and "Assegno
    ''' bancario" gives False.
    ''' </summary>
    Private Function PagamentoConAssegno() As Boolean
        Dim strTipoPagamento As String = Trim(cmbTipoPagamento.Text)
        Return String.Equals(strTipoPagamento, "Assegno", StringComparison.OrdinalIgnoreCase) _
            OrElse String.Equals(strTipoPagamento, "Assegno circolare", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Returns False only when the payment is a cheque and the masked date cannot be read; it then
    ''' warns the user and moves focus to the field. If the payment is not a cheque, or the mask is
    ''' empty, it returns True and leaves the output Nothing.
    ''' </summary>
    Private Function TryLeggiDataVersamentoAssegno(ByRef dataVersamento As DateTime?) As Boolean
        ' The output is reset first, so a caller never keeps a date from an earlier call.
        dataVersamento = Nothing
        If PagamentoConAssegno() = False Then Return True
        If MaskedDateIsEmpty(txtDataVersAssegno) Then Return True

        dataVersamento = ToNullableDate(txtDataVersAssegno.Text)
        If dataVersamento.HasValue Then Return True

        MessageBox.Show("Data versamento assegno errata.", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
        txtDataVersAssegno.Focus()
        Return False
    End Function


    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the form is activated, focus returns to the paid amount, since that is the field
    ''' most often edited.
    ''' </summary>
    Private Sub Form_Pagamento_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtImportoRataPagato.Focus()
    End Sub

    ''' <summary>
    ''' Only the icon is set on load, so the fields stay empty until the caller runs VisualizzaDati.
    ''' </summary>
    Private Sub Form_Pagamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub
    ''' <summary>
    ''' Binds the payment-type combo to the e-invoice code rows whose TipoCodifica is 'MP'. The
    ''' combo shows Descrizione, and SelectedValue gives IDCodifica.
    ''' </summary>
    Public Sub PopolaTipoPagamentoFattPA()
        Dim ds_DatiTrasm As New DataSet
        Dim NMDatiFattureAttive As New NM_FattPA.ClDatiDocumento

        NMDatiFattureAttive.DSTabCodificaFattPA("WHERE TipoCodifica = 'MP'")
        ds_DatiTrasm = NMDatiFattureAttive.DS_TabCodificaFattPA

        cmbTipoPagamento.DataSource = ds_DatiTrasm.Tables("TabCodificaFattPA")
        cmbTipoPagamento.DisplayMember = "Descrizione"
        cmbTipoPagamento.ValueMember = "IDCodifica"
    End Sub
    ''' <summary>
    ''' Fills every field from the values passed in and takes two extra lookups from the database:
    ''' the ledger account and the payment mode. The payment type must be set before the cheque
    ''' panel is configured, because PagamentoConAssegno reads the combo text.
    ''' </summary>
    Public Sub VisualizzaDati(ByVal intIDCL As Integer, ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer,
                              ByVal strCLiente As String, ByVal strDescrDoc As String, ByVal dteDataDocumento As Date,
                              ByVal strNumDoc As String, ByVal dteDataScad As Date, ByVal valImpRata As Decimal,
                              ByVal intIDmodPag As Integer, intIDTipoConto As Integer, dataPagamentoRata As DateTime?,
                              strAccreditoIn As String, bitSaldato As Boolean, ImportoDoc As Decimal, TipoAgg As String,
                              ValImportoSaldatoDoc As Decimal, ValSaldoResiduoDoc As Decimal, intIDForn As Integer,
                              ImpRataSaldato As Decimal, bitEntrata As Boolean, bitUscita As Boolean,
                              dataSaldoDocumento As DateTime?, intIDBancaNsAzienda As Integer, strNotePag As String,
                              strTipoPagamento As String, dataVersamentoAssegno As DateTime?, bitAssegnoIncassato As Boolean)
        Try
            If bitAcconto Then
                Label16.Text = "Stato Pagamento Acconto"
                opzRataSaldata.Text = "Saldato"
                dteDataScadenza.Visible = False
                lblDataScadenza.Visible = False
                opzRataSaldata.Enabled = False
            End If

            ' A non-zero customer ID takes precedence. Only when it is zero is the payment treated
            ' as a supplier's, using intIDForn.
            If intIDCL <> 0 Then
                lblNominativoBancaRif.Text = "Cliente"
                strTipoNominativo = "Cliente"
                intIDNominativo = intIDCL
            Else
                lblNominativoBancaRif.Text = "Fornitore"
                strTipoNominativo = "Fornitore"
                intIDNominativo = intIDForn
            End If

            intIDmodPagamento = intIDmodPag
            _IDConto = intIDTipoConto

            If _IDConto = 0 Then
                txtIDConto.Text = ""
                txtConto.Text = ""
                txtDescrizione.Text = ""
            Else
                txtIDConto.Text = _IDConto.ToString()
                ' Code and description come from two separate lookups on the same account ID,
                ' which is an Integer, so only a number goes into the SQL text.
                txtConto.Text = SafeText(cl.sqlScalar_str("SELECT CodConto FROM Tab_TipoConto WHERE IDTipoConto = " & _IDConto)).Trim
                txtDescrizione.Text = SafeText(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & _IDConto)).Trim
            End If

            'Visualizza informazioni conto azienda predefinito
            DatiBancaNsAzienda(intIDBancaNsAzienda)

            ' Stored here and used later by btnConfermaPagato_Click to choose between inserting
            ' and updating.
            TipoAggiornamento = TipoAgg

            txtIDCliente.Text = intIDCL.ToString
            txtIDFornitore.Text = intIDForn.ToString
            txtIDDoc.Text = intIDDoc.ToString
            txtIDTipoDoc.Text = intTipoDoc.ToString
            txtDescrizioneDOc.Text = SafeText(strDescrDoc)
            txtDataDoc.Text = DataPerDescrizione(dteDataDocumento)
            opzEntrata.Checked = bitEntrata
            opzUscita.Checked = bitUscita
            txtNotePagamento.Text = SafeText(strNotePag)
            ' This checkbox is worked out only from the residual balance, not from bitSaldato. A
            ' residual of 0 or -5 (overpaid) ticks it, and 0.01 leaves it clear.
            opzDocSaldato.Checked = (ValSaldoResiduoDoc <= 0D)
            ImpostaMaskedDateSicura(txtDataSaldoDoc, dataSaldoDocumento)
            txtNumDoc.Text = SafeText(strNumDoc)
            ImpostaDateTimePickerSicura(dteDataScadenza, dteDataScad)
            ' Amounts are shown with SQL_intNumDecTotDoc decimals, the same precision used for the
            ' document totals below.
            txtImportoRata.Text = FormatNumber(valImpRata, SQL_intNumDecTotDoc)
            txtImportoRataPagato.Text = FormatNumber(ImpRataSaldato, SQL_intNumDecTotDoc)

            Dim dsModPag = SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & intIDmodPagamento)

            ' Guards against a missing mode: no dataset, no table or no row makes the code use the
            ' fallback branch at the bottom.
            If dsModPag IsNot Nothing AndAlso dsModPag.Tables.Count > 0 AndAlso dsModPag.Tables(0).Rows.Count > 0 Then
                Dim dtModPag As DataTable = dsModPag.Tables(0)
                Dim rwModPag As DataRow = dtModPag.Rows(0)

                ' Each column is checked before it is read, so a result set without the column
                ' leaves the field blank instead of throwing.
                If dtModPag.Columns.Contains("descrizione") Then
                    txtModPagamento.Text = SafeText(rwModPag("descrizione")).Trim
                Else
                    txtModPagamento.Text = ""
                End If

                ' An explicit strTipoPagamento always wins. Without one, a deposit defaults to
                ' "Contanti", while an instalment takes the mode's TipoPagamento and falls back to
                ' "Non definito".
                If bitAcconto Then
                    If Len2(strTipoPagamento) = 0 Then
                        cmbTipoPagamento.Text = "Contanti"
                    Else
                        cmbTipoPagamento.Text = SafeText(strTipoPagamento).Trim
                    End If
                Else
                    If Len2(strTipoPagamento) = 0 Then
                        If dtModPag.Columns.Contains("TipoPagamento") Then
                            cmbTipoPagamento.Text = SafeText(rwModPag("TipoPagamento")).Trim
                        Else
                            cmbTipoPagamento.Text = ""
                        End If

                        If Len2(cmbTipoPagamento.Text) = 0 Then cmbTipoPagamento.Text = "Non definito"
                    Else
                        cmbTipoPagamento.Text = SafeText(strTipoPagamento).Trim
                    End If
                End If
            Else
                ' With no mode row the same precedence applies, except that there is no mode
                ' default to try.
                txtModPagamento.Text = ""

                If Len2(strTipoPagamento) = 0 Then
                    cmbTipoPagamento.Text = If(bitAcconto, "Contanti", "Non definito")
                Else
                    cmbTipoPagamento.Text = SafeText(strTipoPagamento).Trim
                End If
            End If

            ' The cheque panel is enabled and shown in green only for cheque types. Otherwise the
            ' cheque's cashed flag and deposit date are cleared, so no cheque data remains for a
            ' non-cheque payment.
            If PagamentoConAssegno() Then
                panStatoAssegni.Enabled = True
                panStatoAssegni.BackColor = Color.LightGreen
                chkAssegnoIncassato.Checked = bitAssegnoIncassato
                ImpostaMaskedDateSicura(txtDataVersAssegno, dataVersamentoAssegno)
            Else
                panStatoAssegni.Enabled = False
                panStatoAssegni.BackColor = Color.Transparent
                chkAssegnoIncassato.Checked = False
                txtDataVersAssegno.Clear()
            End If
            cmbAccreditoIn.Text = SafeText(strAccreditoIn).Trim

            ' For a settled instalment the panel turns green and the payment date is shown. An
            ' unsettled one turns salmon, its date is cleared and the date controls are hidden.
            If bitSaldato Then
                opzRataSaldata.Checked = True
                panInfoStatoPagamRata.BackColor = Color.LightGreen

                ImpostaDateTimePickerSicura(dteDataPagamento, dataPagamentoRata)
                dteDataPagamento.Visible = True
                lbldataPagamentoRata.Visible = True
            Else
                opzRataSaldata.Checked = False
                panInfoStatoPagamRata.BackColor = Color.Salmon

                ImpostaDateTimePickerSicura(dteDataPagamento, Nothing)
                dteDataPagamento.Visible = False
                lbldataPagamentoRata.Visible = False
            End If

            txtImportoDoc.Text = FormatNumber(ImportoDoc, SQL_intNumDecTotDoc)
            txtTotSaldato.Text = FormatNumber(ValImportoSaldatoDoc, SQL_intNumDecTotDoc)
            txtSaldoResiduo.Text = FormatNumber(ValSaldoResiduoDoc, SQL_intNumDecTotDoc)
        Catch ex As Exception
            MessageBox.Show("Errore durante la visualizzazione dei dati pagamento:" & vbCrLf & ex.Message,
                            "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtImportoRata_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtImportoRata)
    End Sub

    ''' <summary>
    ''' When focus leaves the field, empty text becomes 0 and the value is rewritten with three
    ''' decimals under the current culture, so 1234.5 shows as "1,234.500" in en-US.
    ''' </summary>
    Private Sub txtImportoRata_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtImportoRata)

        Dim decImporto As Decimal
        If Len2(txtImportoRata.Text) = 0 Then
            decImporto = 0
        Else
            decImporto = Convert.ToDecimal(txtImportoRata.Text)
        End If
        txtImportoRata.Text = String.Format("{0:N3}", decImporto)
    End Sub

    ''' <summary>
    ''' Filters keystrokes to digits, backspace, code 24 and a single decimal comma. Blocked
    ''' characters are replaced by character code 0.
    ''' </summary>
    Private Sub txtImportoRata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim aC As Short = Asc(e.KeyChar)

        If aC < 48 And aC <> 24 And aC <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            aC = 0
        ElseIf aC > 57 Then
            aC = 0
        End If

        ' A typed "." is turned into ",", so both keys enter the comma separator.
        If e.KeyChar = "." Then aC = 44
        ' A comma cannot be the first character, and a second comma is refused once one appears.
        If txtImportoRata.TextLength = 0 And aC = 44 Then aC = 0
        If aC = 44 And txtImportoRata.Text.IndexOf(",") >= 0 Then aC = 0

        e.KeyChar = Chr(aC)
    End Sub
    ''' <summary>
    ''' The form closes after the save, and it also closes when TipoAggiornamento matches neither
    ''' mode.
    ''' </summary>
    Private Sub btnConfermaPagato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfermaPagato.Click
        If TipoAggiornamento = "INSERIMENTO" Then
            InserisciPagamento()
        ElseIf TipoAggiornamento = "MODIFICA" Then
            Modificapagamento()
        End If
        Me.Close()
    End Sub
End Class
