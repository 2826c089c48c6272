''' <summary>
''' Elenco dei lotti e numeri seriali movimentati per un articolo, per sceglierne uno da tracciare.
''' Il chiamante (Form_TraceLottiSeriali) passa sé stesso a InizializzaFormChiamante; il lotto
''' scelto va nella sua casella txtLottoSeriale, che ne avvia la ricerca.
''' </summary>
Public Class serialeXarticolo

    ''' <summary>
    ''' Set only by InizializzaFormChiamante; while it is Nothing, SelezionaSeriale looks for the
    ''' target box on Owner instead.
    ''' </summary>
    Dim frmChiamante As Form
    ''' <summary>
    ''' Stays 0 until an article is found, so toggling chkSoloDisponibili before a search runs no
    ''' query.
    ''' </summary>
    Dim intIDArticolo As Integer

    Public Sub InizializzaFormChiamante(ByVal frm As Form)
        frmChiamante = frm
    End Sub

    Private Sub serialeXarticolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    Private Sub btnCercaArticolo_Click(sender As Object, e As EventArgs) Handles btnCercaArticolo.Click
        Dim intID As Integer = CercaArticolo(Me, txtCercaArticolo.Text)
        ' A result of 0 means no article was chosen, so the previous article, label and grid are
        ' kept.
        If intID = 0 Then Exit Sub
        intIDArticolo = intID
        lblArticolo.Text = Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intID & "'")) & " - " & Trim(SQL_RicavaDescrizArt(intID))
        FiltraSeriali()
    End Sub

    Private Sub chkSoloDisponibili_CheckedChanged(sender As Object, e As EventArgs) Handles chkSoloDisponibili.CheckedChanged
        If intIDArticolo <> 0 Then FiltraSeriali()
    End Sub

    ''' <summary>Lotti e seriali dell'articolo, con scadenza, data di produzione, primo carico e giacenza.</summary>
    Sub FiltraSeriali()
        ' Each lot or serial gives one row. Giacenza is loads minus unloads, with nulls counted as
        ' 0: loaded 10 and unloaded 4 gives 6. The CASE has no ELSE, so rows with no load yield
        ' NULL, which MIN skips. PrimoCarico is therefore the earliest DataOperazione that has a
        ' load.
        Dim strSQL As String = "SELECT SerialeLotto, MAX(Scadenza) AS Scadenza, MAX(DataProduzioneLotto) AS DataProduzioneLotto, " &
                               "MIN(CASE WHEN ISNULL(Caricato, 0) <> 0 THEN DataOperazione END) AS PrimoCarico, " &
                               "SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) AS Giacenza " &
                               "FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArticolo & "' AND SerialeLotto IS NOT NULL AND SerialeLotto <> '' " &
                               "GROUP BY SerialeLotto"
        ' The HAVING must come before the ORDER BY added next. With it, lots whose balance is 0 or
        ' negative are dropped.
        If chkSoloDisponibili.Checked Then strSQL &= " HAVING SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) > 0"
        strSQL &= " ORDER BY SerialeLotto"
        Dim ds As DataSet = cl._DataSet(strSQL, "MovimentazioneArticoli")
        dgSeriali.DataSource = ds.Tables(0)
        lblNumRec.Text = "N. " & ds.Tables(0).Rows.Count
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaSeriale()
    End Sub

    Private Sub dgSeriali_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSeriali.CellDoubleClick
        If e.RowIndex >= 0 Then SelezionaSeriale()
    End Sub

    Sub SelezionaSeriale()
        If dgSeriali.CurrentRow Is Nothing Then Exit Sub
        Dim strSeriale As String = Trim(SafeText(dgSeriali.CurrentRow.Cells("colSerialeLotto").Value))
        ' A blank lot leaves the form open, so the user can pick another row.
        If Len2(strSeriale) = 0 Then Exit Sub
        ' If neither the caller nor Owner has a txtLottoSeriale control, the form still closes
        ' without handing the lot over.
        Dim txt As Control = ControlloNelForm(If(frmChiamante, Owner), "txtLottoSeriale")
        If txt IsNot Nothing Then txt.Text = strSeriale
        Close()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Close()
    End Sub

End Class
