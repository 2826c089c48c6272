''' <summary>
''' Code-behind for the folder-path window: loading swaps in the icon from
''' VariabiliGlobali.IconaProgramma, and the cancel button closes the window.
''' </summary>
Public Class ImpBarcodeArtSeriali

    Private Sub ImpBarcodeArtSeriali_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Load runs after InitializeComponent, so this replaces the icon the designer read from
        ' the form's resources.
        Me.Icon = VariabiliGlobali.IconaProgramma()

    End Sub

    Private Sub btnSelezionaPath_Click(sender As Object, e As EventArgs) Handles btnSelezionaPath.Click

    End Sub

    Private Sub lnkPathCartellaAllegatiDefault_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click

        ' Closes without reading txtPercorsoFile, so the shown path is dropped.
        Me.Close()

    End Sub

    Private Sub lnkAggiorna_Click(sender As Object, e As EventArgs) Handles lnkAggiorna.Click

    End Sub
End Class
