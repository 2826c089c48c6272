Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb


Partial Public Class Form_StornaInFatture
    Inherits System.Windows.Forms.Form

    Private Sub btnbancaRifInformazioni_Click(sender As System.Object, e As System.EventArgs) Handles btnbancaRifInformazioni.Click

        Dim intid As Integer = Convert.ToInt32(txtIDCliente.Text)
        Dim strNomeBanca As String
        Dim strIban As String

        ' intElementoSel is shared with the bank list and read after it closes, so it is reset
        ' first; otherwise a pick left over from an earlier list would be taken as the new choice.
        intElementoSel = 0

        AperturaForm.visElencoBanche(Me, intIDNominativo)

        ' Zero means no bank was picked, so the text boxes keep their previous contents.
        If intElementoSel = 0 Or intElementoSel = Nothing Then Exit Sub

        Dim dtsDatiBanca As DataSet = SQL_DSTabBanche("WHERE IDBanca = '" & intElementoSel & "'", "Order by NomeBanca")

        ' The query filters on one IDBanca, so the loop normally runs once; if more rows came
        ' back, the last row would set the ID, name and IBAN.
        For RwCont As Integer = 0 To dtsDatiBanca.Tables(0).Rows.Count - 1
            intIDBancaNominativo = CInt(dtsDatiBanca.Tables(0).Rows(RwCont)("IDBanca"))
            strNomeBanca = dtsDatiBanca.Tables(0).Rows(RwCont)("NomeBanca").ToString
            ' A null IBAN leaves only the bank name; otherwise " Iban: " and the code are added
            ' after the name, e.g. a name followed by " Iban: " and the IBAN.
            If dtsDatiBanca.Tables(0).Rows(RwCont)("IBAN") Is DBNull.Value Then
                strIban = ""
            Else
                strIban = " Iban: " & dtsDatiBanca.Tables(0).Rows(RwCont)("IBAN")
            End If
        Next

        txtBancaRif.Text = strNomeBanca & strIban
        txtIDBancaNominativo.Text = intIDBancaNominativo

        dtsDatiBanca = Nothing

    End Sub


    Private Sub btnBanca_Click(sender As System.Object, e As System.EventArgs) Handles btnBanca.Click

        Dim strNomeBanca As String
        Dim strIban As String

        intElementoSel = 0

        ' Passing 0 instead of a customer ID opens the bank list for the shop's own banks, which
        ' then fills cmbNsBanca and txtIDBancaNs.
        AperturaForm.visElencoBanche(Me, 0)

        ' The combo is refilled before the selection check, so a bank added in the list appears
        ' even when the user closes it without picking one.
        PopolaBancaNsAzienda()

        If intElementoSel = 0 Or intElementoSel = Nothing Then Exit Sub

        ' The combo, the ID box and the description are all set from the same intElementoSel, so
        ' they agree with each other.
        cmbNsBanca.SelectedValue = intElementoSel
        txtIDBancaNs.Text = intElementoSel

        Dim dtsDatiBanca As DataSet = SQL_DSTabBanche("WHERE IDBanca = '" & intElementoSel & "'", "Order by NomeBanca")
        For RwCont As Integer = 0 To dtsDatiBanca.Tables(0).Rows.Count - 1
            strNomeBanca = dtsDatiBanca.Tables(0).Rows(RwCont)("NomeBanca")
            If dtsDatiBanca.Tables(0).Rows(RwCont)("IBAN") Is DBNull.Value OrElse dtsDatiBanca.Tables(0).Rows(RwCont)("IBAN") = "" Then
                strIban = ""
            Else
                strIban = " iban : " & dtsDatiBanca.Tables(0).Rows(RwCont)("IBAN")
            End If
            ' Written inside the loop, so with several rows the last one is what stays on screen.
            txtdescrBancaNs.Text = strNomeBanca & strIban
        Next

    End Sub

    Private Sub btnElimina_Click(sender As System.Object, e As System.EventArgs) Handles btnElimina.Click

        Dim intTipoDoc As Integer
        Dim intCurrRow As Integer
        Dim intIDPagamento As Integer
        Dim valImportoDoc As Decimal
        Dim valImportoSaldato As Decimal
        Dim valSaldoResiduo As Decimal

        ' With an empty grid there is no current row to read the payment ID from.
        If dgRatePagamenti.RowCount = 0 Then Exit Sub

        Dim vRusp As DialogResult = MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If vRusp = DialogResult.Yes Then

            Dim intIDDoc As Integer = CInt(txtIDDoc.Text)

            intTipoDoc = CInt(txtIDTipoDoc.Text)
            ' Writes the type back as a plain integer, so text such as " 3" becomes "3".
            txtIDTipoDoc.Text = intTipoDoc
            intCurrRow = dgRatePagamenti.CurrentCell.RowIndex
            ' Column 0 of the grid holds the payment ID, taken from the row of the current cell.
            intIDPagamento = CInt(dgRatePagamenti.Item(0, intCurrRow).Value)

            '-------- Elimina la riga Pagamento associato --------------------
            Call SQL_DeleteInTabPrimaNotaCont(0, intIDPagamento, Nothing, Nothing)
            ' The journal entry is deleted before the payment row it belongs to; FiltraPagamenti
            ' then reloads the grid, so the deleted row disappears.
            Call SQL_EliminaPagamento(" AND IDPagamento = '" & intIDPagamento & "'")
            '-----------------------------------------------------------------

            Call FiltraPagamenti(intTipoDoc, intIDDoc)

            valImportoDoc = CDec(txtImportoDoc.Text)
            ' The settled total is summed again from the database after the delete instead of
            ' being taken from the grid. For example, with a 1,000.00 document and 400.00 still
            ' paid, the residual balance becomes 600.00.
            valImportoSaldato = SQL_SommaImportoSaldato(intIDDoc)
            valSaldoResiduo = valImportoDoc - valImportoSaldato

            txtTotSaldato.Text = FormatNumber(valImportoSaldato, 2)
            txtSaldoResiduo.Text = FormatNumber(valSaldoResiduo, 2)

            ' Saves the new settled total on the document record so it matches the figures just
            ' shown.
            Call SQL_AggiornaTotaleSaldatoNeiDoc(intTipoDoc, intIDDoc, valImportoDoc)


        Else

            Exit Sub

        End If

    End Sub


    Private Sub opzStorno_Click(sender As System.Object, e As System.EventArgs) Handles opzStorno.Click
        Call SelezionaDefaultOpzStorno()
    End Sub

    ''' <summary>
    ''' Public, so the form can be opened already in reversal mode; txtIDNotaAccredito must then
    ''' hold an integer, or Convert.ToInt32 throws.
    ''' </summary>
    Public Sub SelezionaDefaultOpzStorno()
        opzScadenza.BackColor = Color.Transparent
        opzScadenza.ForeColor = Color.Black

        opzPagamento.BackColor = Color.Transparent
        opzPagamento.ForeColor = Color.Black

        ' The selected option is shown in blue with white text and the other two are reset; each
        ' option handler repeats this pattern.
        opzStorno.BackColor = Color.FromArgb(44, 149, 207)
        opzStorno.ForeColor = Color.White

        cmbAccreditoIn.Text = "Fuori Cassa\Storno Fattura"

        ' Payment method and bank are cleared because a reversal is recorded outside the cash
        ' account and uses neither.
        cmbPagamento.Text = Nothing
        cmbNsBanca.Text = Nothing

        GroupOperazione.Text = "Esegui Operazione di storno sulla Fattura Selezionata"

        btnEseguiOperazione.Text = "Storna In Fattura"
        lblImportoOperazione.Text = "Totale Da Stornare"

        ' The amount uses the price decimal count from SQL_intNumDecPrz, while the totals use 2
        ' decimals.
        txtImportoOperazione.Text = FormatNumber(valImportoNC, SQL_intNumDecPrz())

        lnkSaldaRata.Text = "Vis.Residuo da Stornare"

        Dim intIDNotaAccredito As Integer = Convert.ToInt32(txtIDNotaAccredito.Text)

        Call RicalcolaResiduoDaStornare(intIDNotaAccredito)

    End Sub

    Private Sub opzScadenza_Click(sender As System.Object, e As System.EventArgs) Handles opzScadenza.Click

        opzScadenza.BackColor = Color.FromArgb(44, 149, 207)
        opzScadenza.ForeColor = Color.White

        opzPagamento.BackColor = Color.Transparent
        opzPagamento.ForeColor = Color.Black

        opzStorno.BackColor = Color.Transparent
        opzStorno.ForeColor = Color.Black


        cmbAccreditoIn.Text = "Cassa"

        GroupOperazione.Text = "Inserisci Scadenza"

        btnEseguiOperazione.Text = "Registra"
        lblImportoOperazione.Text = "Importo pagamento"

        lnkSaldaRata.Text = "Copia Importo Rate Residuo"

        ' The instalment option starts at zero; the link then copies the remaining instalment
        ' amount into the box.
        txtImportoOperazione.Text = FormatNumber(0, SQL_intNumDecPrz())

        lnkSaldaRata.Visible = True

    End Sub

    Private Sub opzPagamento_Click(sender As System.Object, e As System.EventArgs) Handles opzPagamento.Click

        opzPagamento.BackColor = Color.FromArgb(44, 149, 207)
        opzPagamento.ForeColor = Color.White

        opzScadenza.BackColor = Color.Transparent
        opzScadenza.ForeColor = Color.Black

        opzStorno.BackColor = Color.Transparent
        opzStorno.ForeColor = Color.Black

        cmbAccreditoIn.Text = "Cassa"

        GroupOperazione.Text = "Inserisci Pagamento"

        btnEseguiOperazione.Text = "Registra"
        lblImportoOperazione.Text = "Importo pagamento"


        txtImportoOperazione.Text = FormatNumber(0, SQL_intNumDecPrz())

        lnkSaldaRata.Visible = True
        lnkSaldaRata.Text = "Copia Importo Saldo Residuo"

    End Sub

    Private Sub lnkSaldaRata_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSaldaRata.LinkClicked

        ' The link's action depends on which option is checked: instalment remainder, balance
        ' remainder, or the credit note's remaining amount recalculated again.
        If opzScadenza.Checked = True Then
            txtImportoOperazione.Text = txtImportoRata.Text
        ElseIf opzPagamento.Checked = True Then
            txtImportoOperazione.Text = txtSaldoResiduo.Text
        Else
            Dim intIDNotaAccredito As Integer = Convert.ToInt32(txtIDNotaAccredito.Text)
            Call RicalcolaResiduoDaStornare(intIDNotaAccredito)
        End If

    End Sub

    ''' <summary>
    ''' Public, for use before an instalment is entered: the remaining instalment amount is the
    ''' document amount minus the sum of column 4 across all grid rows. For example, 1,000.00 with
    ''' rows of 300.00 and 200.00 gives 500.00, and an empty grid gives the full amount.
    ''' </summary>
    Public Sub CalcolaRataInizialePerInserimento()
        Dim intRow As Integer = 0
        Dim valImportoRata As Decimal
        Dim valTotaleRate As Decimal
        Dim valSaldoResiduo As Decimal

        Dim intTipoDoc As Integer = Convert.ToInt32(txtIDTipoDoc.Text)
        Dim valImportoDoc As Decimal = Convert.ToDecimal(txtImportoDoc.Text)

        If dgRatePagamenti.RowCount = 0 Then
            valImportoRata = 0
        Else
            Do While (intRow <> dgRatePagamenti.RowCount)

                valImportoRata = dgRatePagamenti.Item(4, intRow).Value
                valTotaleRate = valTotaleRate + valImportoRata
                intRow = intRow + 1


            Loop

        End If

        valSaldoResiduo = valImportoDoc - valTotaleRate

        txtImportoRata.Text = FormatNumber(valSaldoResiduo, 2)

    End Sub

    Private Sub txtImportoOperazione_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImportoOperazione.KeyPress

        ' Filters keys for a decimal amount: a rejected key is turned into Chr(0), which the text
        ' box does not insert.
        Dim intChar As Int16 = Asc(e.KeyChar)

        ' Keys below "0" are rejected unless they are code 24, backspace, "." or ","; keys above
        ' "9" are always rejected.
        If intChar < Asc("0") And intChar <> 24 And intChar <> Asc(vbBack) And
                  e.KeyChar <> "." And
                  e.KeyChar <> "," Then
            intChar = 0
        ElseIf intChar > Asc("9") Then
            intChar = 0
        End If

        ' The point is turned into a comma (44), so both keys insert the same decimal separator.
        If e.KeyChar = "." Then
            intChar = 44
        End If

        ' A separator cannot be the first character.
        If txtImportoOperazione.SelectionStart = 0 And intChar = 44 Then
            intChar = 0
        End If

        ' Only one comma is allowed. For example, typing "." into "12" gives "12,", and a second
        ' "." is then rejected because IndexOf(",") returns 2.
        If intChar = 44 And txtImportoOperazione.Text.IndexOf(",") >= 0 Then
            intChar = 0
        End If


        e.KeyChar = Chr(intChar)

    End Sub

    Private Sub txtImportoOperazione_KeyPress_1(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

End Class
