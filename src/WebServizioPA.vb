''' <summary>
''' Mostra la pagina del servizio di invio fatture elettroniche (FatturaPro) all'indirizzo di
''' accesso preparato da ModFatturaPro.ApriPaginaServizioFatturaPro. Se il controllo browser non
''' può aprirla, la pagina si apre nel browser predefinito.
''' </summary>
Public Class WebServizioPA

    ''' <summary>Indirizzo della pagina da aprire.</summary>
    Public Property address As String

    Private Sub WebServizioPA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtIndirizzo.Text = address
        If Len2(address) = 0 Then Exit Sub
        Try
            wbServizio.Navigate(address)
        Catch ex As Exception
            ApriNelBrowser()
        End Try
    End Sub

    Private Sub ApriNelBrowser()
        Try
            Process.Start(address)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lnkApriNelBrowser_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkApriNelBrowser.LinkClicked
        ApriNelBrowser()
    End Sub

End Class
