' Downloads a file over HTTP into a folder under the application directory, shows its progress,
' then reports the outcome. Loading the form fetches credentials from the web service and starts
' the download at once, so the caller must set URL and nomefile before showing it. The WebClient
' events update the progress display. On completion they delete the file after a cancel or error;
' on success they may notify the owner form and launch the file. The percorso field first holds
' the target folder and then the full file path, which the completion and launch code both read.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Public Class frmDownloadAgg

    Private WithEvents W As New WebClient
    Dim myServiceWeb As New it.evralix.www.Service1
    Dim strUsername As String
    Dim strPass As String
    ''' <summary>
    ''' Starts as the target folder; AvviaDownloadAgg replaces it with the full file path.
    ''' </summary>
    Dim percorso = My.Application.Info.DirectoryPath & "\Download"
    ''' <summary>
    ''' When non-empty after a successful download, it is passed to the owner form's email request
    ''' method.
    ''' </summary>
    Public strNumVerSuServer As String
    Public URL As String
    Public nomefile As String

    Private Sub frmDownloadAgg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Credentials are read here, before AvviaDownloadAgg assigns them to the client.
        strUsername = myServiceWeb._Generic1()
        strPass = myServiceWeb._Generic2_()
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = ProgressBar1.Minimum

        AvviaDownloadAgg()
    End Sub

    ''' <summary>
    ''' Elabora il link e avvia il download
    ''' </summary>
    Public Sub AvviaDownloadAgg()

        Try
            W.Credentials = New NetworkCredential(strUsername, strPass)
            ' This file name is saved to a separate folder and is not launched after download; the
            ' form just closes.
            If nomefile = "teleassistenzafg.exe" Then
                percorso = My.Application.Info.DirectoryPath & "\teleassistenza"
            End If
            If Not Directory.Exists(percorso) Then
                Directory.CreateDirectory(percorso)
            End If
            ' For example, folder "C:\App\Download" and nomefile "setup.exe" give
            ' "C:\App\Download\setup.exe".
            percorso = IO.Path.Combine(percorso, nomefile)
            ' Returns immediately; progress and completion arrive through the W event handlers.
            W.DownloadFileAsync(New Uri(URL & "\" & nomefile), percorso)

            btnCancel.Enabled = True
            btnDownload.Enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        W.Credentials = New NetworkCredential(strUsername, strPass)
        If Not Directory.Exists(percorso) Then
            Directory.CreateDirectory(percorso)
        End If
        percorso = IO.Path.Combine(percorso, nomefile)
        W.DownloadFileAsync(New Uri(URL & "\" & nomefile), percorso)
        btnCancel.Enabled = True
        btnDownload.Enabled = False
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' The cancellation is reported later through DownloadFileCompleted, with Cancelled set.
        W.CancelAsync()
        btnDownload.Enabled = True
        btnCancel.Enabled = False
    End Sub
    Private Sub W_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles W.DownloadProgressChanged
        lblStatus.Text = $"Bytes ricevuti: {ModuloFunzioniVarie2.FormattaDimensione(e.BytesReceived)} {Environment.NewLine}Dimensione file: {ModuloFunzioniVarie2.FormattaDimensione(e.TotalBytesToReceive)} {Environment.NewLine}Progresso: {e.ProgressPercentage:N0}%"
        ProgressBar1.Maximum = 100
        ' Clamping keeps the value within the bar's 0–100 range, so setting it cannot throw.
        ProgressBar1.Value = Math.Min(100, Math.Max(0, e.ProgressPercentage))

    End Sub
    Private Sub W_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles W.DownloadFileCompleted
        If e.Cancelled Then
            MessageBox.Show("Il download è stato cancellato!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Deletes the partly written file at the full path stored when the download started.
            File.Delete(percorso)
            lblStatus.Text = vbNullString
            Close()

        ElseIf e.Error IsNot Nothing Then
            MessageBox.Show("Si è verificato un errore: " & e.Error.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            File.Delete(percorso)
        Else
            MessageBox.Show("Download completato con successo!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

            If VerificaLunghezzaNulla.Len2(strNumVerSuServer) <> 0 Then
                ' The form must be shown with a PannelloPrincipale as its owner for this
                ' conversion to succeed.
                Dim f2 As PannelloPrincipale = Me.Owner
                f2.InvioEmailRichiestaAggiornamenti(strNumVerSuServer)
            End If

            If nomefile = "teleassistenzafg.exe" Then
                Me.Close()
            Else
                EseguiFIleScaricato()
            End If
        End If
        btnDownload.Enabled = True
        btnCancel.Enabled = False
    End Sub

    Public Sub EseguiFIleScaricato()
        Try

            If Not System.IO.File.Exists(percorso) Then
                MessageBox.Show("Il file nel percorso " & percorso & vbNewLine & "non esiste!")
                Exit Sub
            End If

            ' Opens the file at percorso; any failure here is reported as having no associated
            ' application.
            System.Diagnostics.Process.Start(percorso)

        Catch ex As Exception
            MessageBox.Show("Nessuna applicazione associata al file specificato")

        End Try
    End Sub

End Class
