''' <summary>
''' Scelta del tipo del nuovo documento dall'archivio documenti. Mostra un pulsante per ogni voce
''' del menu "Nuovo" dell'archivio (ContextMenuNuovo, costruito da IMpostaMenuContext secondo
''' versione e tipi abilitati); il pulsante esegue quella voce, così il documento si apre con la
''' stessa scelta dell'apertura del menu dell'archivio.
''' </summary>
Public Class frmTipoDoc

    Private Sub frmTipoDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim archivio As ArchivioDocumenti = CType(Me.Owner, ArchivioDocumenti)
        For Each voce As ToolStripItem In archivio.ContextMenuNuovo.Items
            If TypeOf voce Is ToolStripSeparator Then Continue For
            Dim btn As New Button With {
                .Text = voce.Text,
                .Tag = voce,
                .Width = 280,
                .Height = 30,
                .TextAlign = ContentAlignment.MiddleLeft
            }
            AddHandler btn.Click, AddressOf btnTipo_Click
            pnlTipi.Controls.Add(btn)
        Next
    End Sub

    Private Sub btnTipo_Click(sender As Object, e As EventArgs)
        Dim voce As ToolStripItem = CType(CType(sender, Button).Tag, ToolStripItem)
        Me.Close()
        ' The archive acts on its menu's ItemClicked, which PerformClick of an item of a menu never
        ' shown does not raise: the menu raises it as a click on the item would.
        GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(voce.Owner, {New ToolStripItemClickedEventArgs(voce)})
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
