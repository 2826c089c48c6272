''' <summary>
''' Elenco delle casse / postazioni di vendita (TabElencoCasse): si aggiungono, si eliminano e se
''' ne sceglie una, il cui ID va in intElementoSel (0 se si esce senza scegliere); il chiamante ne
''' legge poi la Postazione con SQL_DSTabElencoCasse.
''' </summary>
Public Class frmElencoCASSE

    ''' <summary>
    ''' Set only by Scegli. FormClosed reads it, so closing any other way (Esci, the title bar)
    ''' leaves intElementoSel at 0.
    ''' </summary>
    Private voceScelta As Boolean

    Private Sub frmElencoCASSE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        voceScelta = False
        ' Cleared on opening, so a value left in intElementoSel from earlier use is never read as
        ' this form's choice.
        intElementoSel = 0
        CaricaElenco()
    End Sub

    Private Sub CaricaElenco()
        Dim ds As DataSet = SQL_DSTabElencoCasse(Nothing)
        ' Rebinds the grid to freshly read rows after each insert or delete. If no table comes
        ' back, the grid keeps its previous source.
        If ds.Tables.Count > 0 Then dgCasse.DataSource = ds.Tables(0)
    End Sub

    Private Sub btnAggiungi_Click(sender As Object, e As EventArgs) Handles btnAggiungi.Click
        Dim postazione As String = Trim(txtPostazione.Text)
        ' A blank or whitespace-only name is ignored without any message.
        If postazione.Length = 0 Then Exit Sub
        ' Single quotes are doubled so that a name containing an apostrophe stays inside the
        ' N'...' literal.
        cl._sql_comando("INSERT INTO TabElencoCasse ([Postazione]) VALUES (N'" & Replace(postazione, "'", "''") & "')")
        txtPostazione.Clear()
        CaricaElenco()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgCasse.CurrentRow Is Nothing Then Exit Sub
        Dim riga As DataGridViewRow = dgCasse.CurrentRow
        If MessageBox.Show("Eliminare la postazione " & Convert.ToString(riga.Cells("Postazione").Value) & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        cl._sql_comando("DELETE FROM TabElencoCasse WHERE ID = '" & CInt(riga.Cells("ID").Value) & "'")
        CaricaElenco()
    End Sub

    Private Sub Scegli()
        If dgCasse.CurrentRow Is Nothing Then Exit Sub
        intElementoSel = CInt(dgCasse.CurrentRow.Cells("ID").Value)
        voceScelta = True
        Me.Close()
    End Sub

    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli.Click
        Scegli()
    End Sub

    Private Sub dgCasse_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCasse.CellDoubleClick
        If e.RowIndex >= 0 Then Scegli()
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub frmElencoCASSE_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Close inside Scegli also raises this event, and voceScelta is set before that Close,
        ' which is what keeps the chosen ID.
        If Not voceScelta Then intElementoSel = 0
    End Sub

End Class
