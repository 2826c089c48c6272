Imports System.IO
Imports System.Data.SqlClient
''' <summary>
''' Lets the user view or change the storage folder for the area named in NomeCartella; the caller
''' must set NomeCartella before showing the form, because Load, the browse button and the links all
''' branch on it.
''' </summary>
Public Class FormAggPath
    ''' <summary>
    ''' Recognised values are "FatturePAFileXML", "AllegatiDoc" and "CartellaRIBA"; any other value
    ''' leaves the text box empty at load, and Aggiorna then writes nothing but still shows the
    ''' confirmation.
    ''' </summary>
    Public NomeCartella As String
    Private Sub FormAggPath_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma

        If NomeCartella = "FatturePAFileXML" Then
            txtPercorsoFile.Text = Mod_CreaFileConfig._pathFileFattPA()

        ElseIf NomeCartella = "AllegatiDoc" Then
            ' The attachments folder is read from TAB_PARAMETRI rather than through
            ' Mod_CreaFileConfig, and the default-path link is hidden for this area.
            txtPercorsoFile.Text = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
            lnkPathPredefinito.Visible = False
            ' In "Locale" mode the form only displays the path, with the cancel link renamed to
            ' close; in "Personalizzato" mode the browse button, hidden in the designer, is shown;
            ' any other mode keeps the designer layout, where Aggiorna is visible but browsing is
            ' not.
            If Mod_CreaFileConfig._tipologiaPathDocumenti() = "Locale" Then
                lnkAggiorna.Visible = False
                btnSelezionaPath.Visible = False
                lnkAnnulla.Text = "Chiudi"
                lblInfoPathSalvataggio.Text = "Percorso Locale - Copia file allegato nella cartella AllegatiDoc"
                Text = "VIsualizza percorso locale"
            ElseIf Mod_CreaFileConfig._tipologiaPathDocumenti() = "Personalizzato" Then
                lnkAggiorna.Visible = True
                btnSelezionaPath.Visible = True
                Text = "Visualizza\ Aggiorna percorso personalizzato"
            End If
        ElseIf NomeCartella = "CartellaRIBA" Then
            txtPercorsoFile.Text = Mod_CreaFileConfig._PathFileRiba()


        End If

    End Sub

    ''' <summary>
    ''' Builds the target path by appending a subfolder to the chosen folder and only shows it in
    ''' the text box; nothing is stored until Aggiorna is clicked.
    ''' </summary>
    Private Sub btnSelezionaPath_Click(sender As Object, e As EventArgs) Handles btnSelezionaPath.Click
        Dim fd As New FolderBrowserDialog
        fd.Description = "Selezionare una Cartella dove Copiare i file  "

        Dim path As String
        Dim pathRicevuto As String

        If fd.ShowDialog = DialogResult.OK Then

            pathRicevuto = fd.SelectedPath
            Dim i As Long
            If NomeCartella = "AllegatiDoc" Then
                ' A UNC root such as \\server always gets a separator; for local paths one is
                ' added only when missing, so "C:\" with NomeCartella "CartellaRIBA" gives
                ' "C:\CartellaRIBA" and "D:\Dati" gives "D:\Dati\CartellaRIBA".
                If pathRicevuto.Substring(0, 2) = "\\" Then
                    ' For attachments, the strCartellaArchivio folder sits between the chosen
                    ' folder and AllegatiDoc, e.g. "D:\Dati" becomes "D:\Dati\" followed by
                    ' strCartellaArchivio and "\AllegatiDoc".
                    path = pathRicevuto & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & "AllegatiDoc"
                    txtPercorsoFile.Text = path
                Else
                    i = Len(pathRicevuto)

                    If pathRicevuto.Substring(i - 1, 1) = "\" Then
                        path = pathRicevuto & Mod_CreaFileConfig.strCartellaArchivio & "\" & "AllegatiDoc"
                        txtPercorsoFile.Text = path

                    Else
                        path = pathRicevuto & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & "AllegatiDoc"
                        txtPercorsoFile.Text = path
                    End If
                End If
            Else
                If pathRicevuto.Substring(0, 2) = "\\" Then
                    path = pathRicevuto & "\" & NomeCartella

                    txtPercorsoFile.Text = path
                Else
                    i = Len(pathRicevuto)

                    If pathRicevuto.Substring(i - 1, 1) = "\" Then
                        path = pathRicevuto & "" & NomeCartella
                        txtPercorsoFile.Text = path

                    Else
                        path = pathRicevuto & "\" & NomeCartella

                        txtPercorsoFile.Text = path
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub lnkPathPredefinito_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPathPredefinito.LinkClicked
        Dim path As String
        ' The default folder lives under the program's own directory and is created immediately if
        ' missing, even if the user then closes without saving.
        If (Directory.Exists(My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & NomeCartella) = False) Then
            Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & NomeCartella)
        End If
        path = My.Application.Info.DirectoryPath & "\" & Mod_CreaFileConfig.strCartellaArchivio & "\" & NomeCartella
        txtPercorsoFile.Text = path
    End Sub

    Private Sub lnkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAnnulla.LinkClicked
        Close()
    End Sub

    Private Sub lnkAggiorna_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggiorna.LinkClicked

        ' An empty path is refused before anything is written.
        If Len2(txtPercorsoFile.Text) = 0 Then
            MessageBox.Show("Percorso non selezionato!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If NomeCartella = "FatturePAFileXML" Then
            ' Each area is saved through its own routine; in every branch the text goes through
            ' Apici first and is trimmed afterwards.
            Mod_CreaFileConfig._AggiornaPathFilaFattPA(Trim(Apici(txtPercorsoFile.Text)))
        ElseIf NomeCartella = "AllegatiDoc" Then

            ' For attachments the path is written both to TAB_PARAMETRI, which Load reads back,
            ' and through _AggpathAllegatoDocumenti.
            Dim str As String = "UPDATE TAB_PARAMETRI SET [PathCartellaAllegatiDoc] = '" & Trim(Apici(txtPercorsoFile.Text)) & "'"
            cl.UpdateQuery(str)
            Mod_CreaFileConfig._AggpathAllegatoDocumenti(Trim(Apici(txtPercorsoFile.Text)))
        ElseIf NomeCartella = "CartellaRIBA" Then
            Mod_CreaFileConfig._AggiornaPathFileRiba(Trim(Apici(txtPercorsoFile.Text)))
        End If

        ' The form closes after saving, so any further change means reopening it.
        MessageBox.Show("Percorso Aggiornato!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
    End Sub
End Class
