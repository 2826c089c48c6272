' Builds a plain-text report for the diagnostics text box. Compila writes three sections in order:
' the program's config file, the per-user settings file with every current My.Settings value, and
' each file in the configuration folder, sorted by path. DescriviFile adds one entry per path. The
' refresh button rebuilds the report, and the copy button puts it on the clipboard.
Imports System.Configuration
Imports System.IO

''' <summary>
''' Diagnostica dei file di configurazione: il file del programma (exe.config), il file delle
''' impostazioni dell'utente (user.config) con i valori in uso, la copia settings.json e i file XML
''' della cartella Configurazione, con percorso, esistenza, dimensione e data di modifica.
''' </summary>
Public Class frmDiagnosticaConfig

    Private Sub frmDiagnosticaConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Compila()
    End Sub

    Private Sub Compila()
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("File di configurazione del programma")
        DescriviFile(sb, AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        sb.AppendLine()

        sb.AppendLine("Impostazioni utente (user.config)")
        Try
            ' If resolving the per-user path throws, the error becomes a line of the report and
            ' the settings values below are still listed.
            DescriviFile(sb, ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath)
        Catch ex As Exception
            sb.AppendLine("  Percorso non disponibile: " & ex.Message)
        End Try
        ' Convert.ToString turns a Nothing value into an empty string, so a setting without a
        ' value prints as "Name = ".
        For Each valore As SettingsPropertyValue In My.Settings.PropertyValues
            sb.AppendLine("  " & valore.Name & " = " & Convert.ToString(valore.PropertyValue))
        Next
        sb.AppendLine()

        Dim cartella As String = pathCartellaConfig()
        sb.AppendLine("Cartella Configurazione: " & cartella)
        If Directory.Exists(cartella) Then
            ' Only the folder's own files are listed, not subfolders.
            For Each file In Directory.GetFiles(cartella).OrderBy(Function(f) f)
                DescriviFile(sb, file)
            Next
        Else
            sb.AppendLine("  La cartella non esiste.")
        End If
        txtDiagnostica.Text = sb.ToString()
    End Sub

    Private Shared Sub DescriviFile(ByVal sb As System.Text.StringBuilder, ByVal percorso As String)
        sb.AppendLine("  " & percorso)
        ' A null or empty path is reported as "non presente" and is never passed to FileInfo.
        If String.IsNullOrEmpty(percorso) OrElse Not File.Exists(percorso) Then
            sb.AppendLine("    non presente")
            Exit Sub
        End If
        Dim info As New FileInfo(percorso)
        ' The "g" format gives the short date plus short time in the current culture.
        sb.AppendLine("    " & info.Length & " byte, modificato il " & info.LastWriteTime.ToString("g"))
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Compila()
    End Sub

    Private Sub btnCopia_Click(sender As Object, e As EventArgs) Handles btnCopia.Click
        ' Clipboard.SetText rejects an empty string, so nothing is copied when the report is
        ' empty.
        If txtDiagnostica.TextLength > 0 Then Clipboard.SetText(txtDiagnostica.Text)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
