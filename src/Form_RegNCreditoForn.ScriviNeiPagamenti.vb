Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the header fields once, then registers each installment row and, when the row is
    ''' settled, a cash-book entry linked to it. Any exception ends the loop: rows already written
    ''' stay written, a message is shown, and nothing is rethrown to the caller.
    ''' </summary>
    Public Sub ScriviNeiPagamenti(intIDDoc As Integer, strDescrDoc As String)
        Try
            Dim idFornitore As Integer = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
            ' The contact type is derived from the supplier id and passed unchanged for every row.
            Dim IDContatto As Integer = Mod_FunzioniSQL.SQL_RicavaTipoContatto(idFornitore)
            Dim numDocumento As String = Mod_SqlDataHelper.SafeText(txtNumFatt.Text).Trim()
            Dim dataDocumento As Date? = Mod_SqlDataHelper.ToNullableDate(dteDataFattura.Value)
            ' Document total, sent with every installment and used as the cash-book amount
            ' argument.
            Dim totaleDoc As Decimal = Mod_SqlDataHelper.DbDecimal(txtTotImportoPagamento.Text)
            Dim noteModPagam As String = Mod_SqlDataHelper.SafeText(txtNomInModifica.Text).Trim()

            For Each riga As DataGridViewRow In dgRatePagamenti.Rows
                ' Skips the grid's blank entry row so that no empty installment is registered.
                If riga Is Nothing OrElse riga.IsNewRow Then Continue For

                Dim idModPagam As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(riga, "dgIDModPagamento"))
                Dim importoRata As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(riga, "dgImportoRata"))
                Dim descrPagam As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgDescrizionePagamento")).Trim()
                Dim xSaldato As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "dgSaldato"))
                Dim xEntrata As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "dgEntrata"))
                Dim xUscita As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "dgUscita"))
                Dim tipoDocLetto As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(riga, "dgTipoDocumento"))

                ' Example: rows with types 3, 0, 5 are registered as 3, 3, 5, because a zero keeps
                ' the previous value.
                If tipoDocLetto <> 0 Then intTipoDocumento = tipoDocLetto

                Dim accreditoIn As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgAccreditoInConto")).Trim()
                Dim tipoConto As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(riga, "dgTipoConto"))
                Dim xBloccato As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "dgBloccato"))
                Dim importoSaldato As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(riga, "dgImportoSaldato"))
                ' Residual still due on the installment, e.g. installment 500 with 200 already
                ' settled gives 300.
                Dim saldoPagam As Decimal = importoRata - importoSaldato
                Dim idBancaNomina As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(riga, "dgIDBancaNominativo"))
                Dim idBancaAzienda As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.GetGridCellValue(riga, "dgIDBancaAzienda"))
                Dim descrBancaAzienda As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgDescrBancaAzienda")).Trim()
                Dim bancaNomina As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgDescrbancaNominativo")).Trim()
                Dim xAcc As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "dgAcconto"))
                Dim noteRiga As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgNote")).Trim()
                Dim tipoModPagam As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(riga, "dgTipoPagamento")).Trim()

                ' An empty payment type is stored as a fixed label instead of blank text.
                If tipoModPagam = "" Then
                    tipoModPagam = "Non definito"
                End If

                Dim dataRataInput As Date? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(riga, "dgDataRata"))
                Dim datapag As Date? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(riga, "dgDataPagamento"))
                Dim DataVersIntAssegni As Date? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(riga, "ColDataVersAssegni"))
                Dim AssegnoIncassato As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.GetGridCellValue(riga, "ColAssegnoIncassato"))
                ' Starts False for each row and is passed both to the payment registration and to
                ' the cash-book call.
                Dim PagamRegistrato As Boolean = False

                ModSQL_TabPagamenti.SQL_RegistraPagamenti(idModPagam, descrPagam, dataRataInput, importoRata, xSaldato, xEntrata, xUscita, intTipoDocumento, strDescrDoc, intIDDoc, numDocumento, dataDocumento, totaleDoc, idFornitore, noteModPagam, accreditoIn, datapag, saldoPagam, importoSaldato, tipoConto, xBloccato, idBancaAzienda, idBancaNomina, descrBancaAzienda, bancaNomina, IDContatto, xAcc, noteRiga, tipoModPagam, PagamRegistrato, DataVersIntAssegni, AssegnoIncassato, False)

                ' Must run right after SQL_RegistraPagamenti so the id fetched for this document
                ' type and document is the row just inserted. That id links the cash-book entry to
                ' its payment.
                Dim ultimoIDPag As Integer = ModSQL_TabPagamenti.SQL_UltimoIDPagamRegistrato(intTipoDocumento, intIDDoc)
                ' Registra in prima nota il pagamento appena inserito, se saldato.
                If xSaldato Then
                    ' Down-payment installments get their cash-book description prefixed with this
                    ' word.
                    Dim prefissoAcc As String = If(xAcc = True, "Acconto ", "")
                    ' The cash means and both credit/debit amounts are always passed as zero from
                    ' here.
                    Dim IDMezzoCassa As Integer = 0
                    Dim avereConto As Decimal = 0.0
                    Dim daveConto As Decimal = 0.0
                    ' Example: a row with no payment date is dated on the invoice date, with the
                    ' time of day dropped.
                    Dim dataMovimentoPag As Date = If(datapag.HasValue, datapag.Value.Date, dteDataFattura.Value.Date)

                    ' Outgoing wins when both flags are ticked. A settled row with neither flag
                    ' produces no cash-book entry.
                    If xUscita = True Then
                        ' Pagamento passivo registrato su prima nota.
                        ModSQL_TabPrimaNotaContabile.SQL_RegistraPrimaNOtaContabile("Uscita", dataMovimentoPag, "Pagamento - " & prefissoAcc & strDescrDoc & " N° " & numDocumento & " del " & dteDataFattura.Value.ToString("dd/MM/yyyy"), totaleDoc, descrPagam, VariabiliGlobali.intIDUtenteConnesso, idBancaAzienda, descrBancaAzienda, intAnnoDocumento, intIDDoc, accreditoIn, ultimoIDPag, intTipoDocumento, idFornitore, noteModPagam, tipoConto, importoSaldato, tipoModPagam, noteRiga, IDMezzoCassa, avereConto, daveConto, PagamRegistrato)
                    ElseIf xEntrata = True Then
                        ' Incasso attivo registrato su prima nota.
                        ModSQL_TabPrimaNotaContabile.SQL_RegistraPrimaNOtaContabile("Entrata", dataMovimentoPag, "Incasso - " & prefissoAcc & strDescrDoc & " N° " & numDocumento & " del " & dteDataFattura.Value.ToString("dd/MM/yyyy"), totaleDoc, descrPagam, VariabiliGlobali.intIDUtenteConnesso, idBancaAzienda, descrBancaAzienda, intAnnoDocumento, intIDDoc, accreditoIn, ultimoIDPag, intTipoDocumento, idFornitore, noteModPagam, tipoConto, importoSaldato, tipoModPagam, noteRiga, IDMezzoCassa, avereConto, daveConto, PagamRegistrato)
                    End If
                End If
            Next
        Catch ex As Exception
            ' The error detail is shown only to the user; no error signal reaches the caller.
            MessageBox.Show("Errore durante la scrittura dei pagamenti." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reformats the down-payment text and then recomputes the installment balances from it.
    ''' </summary>
    Private Sub txtAcconto_LostFocus(sender As Object, e As EventArgs)
        Try
            VariabiliGlobali.WhiteColor(txtAcconto)
            ' Parsed before the text is rewritten, so the value used below is what the user typed.
            Dim acconto As Decimal = Mod_SqlDataHelper.DbDecimal(txtAcconto.Text)

            ' Mantiene l'acconto vuoto quando e' a zero e il campo non e' compilato,
            ' altrimenti lo formatta con il numero di decimali previsto dalla procedura.
            If acconto = 0 AndAlso VerificaLunghezzaNulla.Len2(txtAcconto.Text) = 0 Then
                ' An untouched field stays blank rather than showing a formatted zero.
                txtAcconto.Text = ""
            Else
                ' The decimal count comes from parameters; e.g. 12.5 with 2 decimals becomes
                ' 12.50, shown with the regional separators.
                txtAcconto.Text = FormatNumber(acconto, ModSQL_TabParametri.SQL_intNumDecTotDoc(), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If

            ' Called after formatting so that the recalculation sees the final down-payment text.
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica dell'acconto." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore acconto", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the default bank or cash account for a payment method, or 0 when none applies.
    ''' </summary>
    Private Function IDContoPerModalitàPag(intModPag As Integer) As Integer
        Try
            ' Ids of zero or below skip the query and yield no account.
            If intModPag <= 0 Then
                Return 0
            End If

            ' The id is an Integer, so only digits are placed into the query text. The result is
            ' trimmed before it is compared below.
            Dim accreditoIn As String = VariabiliGlobali.cl.sqlScalar_str(String.Format("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento = {0}", intModPag)).Trim()

            ' Riusa la stessa classificazione Banca/Cassa delle griglie pagamenti.
            Select Case accreditoIn
                ' The comparison is exact and case-sensitive, e.g. "banca" falls to Case Else.
                Case "Banca"
                    Return VariabiliGlobali.cl.idContoBancaPredefinito()

                Case "Cassa"
                    Return VariabiliGlobali.cl.idContoCassaPredefinito()

                Case Else
                    ' Any other or empty classification means no default account.
                    Return 0
            End Select

        Catch ex As Exception
            ' A failure returns 0 after the warning, the same result as a method with no account.
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End Try
    End Function

End Class
