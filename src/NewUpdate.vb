''' <summary>
''' Avviso mostrato una sola volta dopo l'installazione di una nuova versione (il pannello
''' principale registra di averlo mostrato).
''' </summary>
Public Class NewUpdate

    Private Sub NewUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblVersione.Text = My.Application.Info.Title & " è stato aggiornato alla versione " & Application.ProductVersion & "."
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
