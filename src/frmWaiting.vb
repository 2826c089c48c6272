''' <summary>
''' Backup di un archivio all'avvio (modalità web): il pannello imposta strNomeArchivio e
''' strPathBackup e apre la finestra in modo modale; il backup parte appena la finestra è
''' visibile e la finestra si chiude da sola alla fine.
''' </summary>
Public Class frmWaiting
    Inherits Attendere

    Public strNomeArchivio As String
    Public strPathBackup As String

    Public Sub New()
        MyBase.New()
        Me.Name = "frmWaiting"
        Me.Text = "Backup"
        Me.lblMessaggio.Text = "Backup del database in corso..."
        Me.TopMost = False
    End Sub

    Private Sub frmWaiting_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim fileBackup As String = EseguiBackupArchivio(strNomeArchivio, strPathBackup)
            Me.Cursor = Cursors.Default
            MessageBox.Show("Backup eseguito:" & vbCrLf & fileBackup, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogErrore(ex)
            MessageBox.Show("Backup dell'archivio " & strNomeArchivio & " non riuscito." & vbCrLf & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Me.Close()
    End Sub

End Class
