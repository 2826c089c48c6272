' Manages e-mail templates: the constructor binds the form to TabModelliEmail, and each time a
' record is loaded the grid is refilled with that template's attachments. The attachments are
' whatever FileAllegatiModello finds at PathPredefinitoAllegato. Adding or scanning first goes
' through CartellaModello, which guarantees a folder exists and is stored on the record. Copying,
' scanning, deleting and folder changes all end by calling PopolaDatagridAllegatiEmail to refresh
' the grid. A record with intIDCorrente 0 is unsaved, so it cannot receive attachments.
Imports System.IO

''' <summary>
''' Modelli dei messaggi e-mail (TabModelliEmail): nome, oggetto, testo (con i segnaposto
''' #DestinatarioNome#, #MiaAzienda#, #MioIndirizzo#, #MiaPartitaIva#, #MiaEmail#, #MioNumeroFax# che
''' frmInviaEmail sostituisce) e gli allegati predefiniti, cioè i file della cartella
''' PathPredefinitoAllegato (o il file, se il percorso ne indica uno). Gli allegati si aggiungono
''' copiando un file nella cartella o acquisendolo dallo scanner (frmScansiona, che poi richiama
''' PopolaDatagridAllegatiEmail); senza cartella se ne crea una per il modello sotto ModelliEmail.
''' </summary>
Public Class FrmModelliEmail

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabModelliEmail", "ID", "ModelloEmail")
        AggiungiCampo("Oggetto", "Oggetto", txtOggetto)
        AggiungiCampo("TestoEmail", "Testo", txtTestoEmail, False)
        AggiungiCampo("PathPredefinitoAllegato", "Allegati in", txtPathAllegato, False)
        AggiungiControllo("", btnSfogliaCartella)
        AggiungiControllo("Allegati", panAllegati)
    End Sub

    ''' <summary>I file allegati di un modello: il file indicato o i file della cartella.</summary>
    Public Shared Function FileAllegatiModello(ByVal strPercorso As String) As List(Of String)
        Dim elenco As New List(Of String)
        ' A blank or missing value gives an empty list, as does a path that is neither an existing
        ' file nor an existing folder.
        Dim strPath As String = Trim(SafeText(strPercorso))
        If strPath.Length = 0 Then Return elenco
        If File.Exists(strPath) Then
            elenco.Add(strPath)
        ElseIf Directory.Exists(strPath) Then
            ' Only files directly in the folder are listed, not subfolders, sorted by full path.
            elenco.AddRange(Directory.GetFiles(strPath).OrderBy(Function(f) f))
        End If
        Return elenco
    End Function

    ''' <summary>Elenca gli allegati del modello intIDModello.</summary>
    Public Sub PopolaDatagridAllegatiEmail(ByVal intIDModello As Integer)
        Dim strPath As String = cl.sqlScalar_str("SELECT PathPredefinitoAllegato FROM TabModelliEmail WHERE ID = '" & intIDModello & "'")
        ' The method is public and may be called with another template's ID, so the text box is
        ' only updated for the record on screen.
        If intIDModello = intIDCorrente Then txtPathAllegato.Text = Trim(SafeText(strPath))
        Dim dt As New DataTable("Allegati")
        dt.Columns.Add("File", GetType(String))
        dt.Columns.Add("Dimensione", GetType(String))
        dt.Columns.Add("Percorso", GetType(String))
        For Each strFile As String In FileAllegatiModello(strPath)
            ' Sizes are rounded up to whole KB: 1,500 bytes gives 1500/1024 = 1.46, shown as "2
            ' KB"; an empty file shows "0 KB".
            dt.Rows.Add(Path.GetFileName(strFile), Math.Ceiling(New FileInfo(strFile).Length / 1024D) & " KB", strFile)
        Next
        dgAllegati.DataSource = dt
        ' The full path stays in the hidden Percorso column because AllegatoCorrente reads it to
        ' open or delete the selected file.
        If dgAllegati.Columns.Contains("Percorso") Then dgAllegati.Columns("Percorso").Visible = False
    End Sub

    Protected Overrides Sub PopolaCampi(ByVal riga As DataRow)
        MyBase.PopolaCampi(riga)
        PopolaDatagridAllegatiEmail(DbInteger(riga("ID")))
    End Sub

    Protected Overrides Sub PulisciCampi()
        MyBase.PulisciCampi()
        ' Clearing the grid keeps the previous record's attachments from staying visible on an
        ' empty form.
        dgAllegati.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Cartella degli allegati del modello corrente; se manca (o il percorso è un file) si crea
    ''' Configurazione\ModelliEmail\ID accanto al programma e si registra nel modello.
    ''' </summary>
    Private Function CartellaModello() As String
        If intIDCorrente = 0 Then
            MessageBox.Show("Salvare prima il modello.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return Nothing
        End If
        Dim strPath As String = Trim(SafeText(cl.sqlScalar_str("SELECT PathPredefinitoAllegato FROM TabModelliEmail WHERE ID = '" & intIDCorrente & "'")))
        ' An existing folder is used as it is; a path that does not exist yet is created as a
        ' folder.
        If strPath.Length <> 0 AndAlso Not File.Exists(strPath) Then
            If Not Directory.Exists(strPath) Then Directory.CreateDirectory(strPath)
            Return strPath
        End If
        ' This point is reached when the path is empty or names a single file. The new folder is
        ' named after the template ID, for example Configurazione\ModelliEmail\7 next to the
        ' program.
        Dim strNuova As String = Path.Combine(My.Application.Info.DirectoryPath, "Configurazione", "ModelliEmail", CStr(intIDCorrente))
        Directory.CreateDirectory(strNuova)
        ' Un file già indicato come allegato passa nella nuova cartella.
        If strPath.Length <> 0 Then File.Copy(strPath, Path.Combine(strNuova, Path.GetFileName(strPath)), True)
        SalvaPercorso(strNuova)
        Return strNuova
    End Function

    Private Sub SalvaPercorso(ByVal strPath As String)
        ' The update is parameterised, so the path text is passed as a value and not spliced into
        ' the SQL.
        cl._ExecuteNonQueryParam("UPDATE TabModelliEmail SET [PathPredefinitoAllegato] = @Path WHERE ID = @ID",
                                 New Dictionary(Of String, Object) From {{"@Path", strPath}, {"@ID", intIDCorrente}})
        txtPathAllegato.Text = strPath
    End Sub

    Private Sub btnSfogliaCartella_Click(sender As Object, e As EventArgs) Handles btnSfogliaCartella.Click
        If intIDCorrente = 0 Then
            MessageBox.Show("Salvare prima il modello.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Directory.Exists(Trim(txtPathAllegato.Text)) Then FolderBrowserDialog1.SelectedPath = Trim(txtPathAllegato.Text)
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        SalvaPercorso(FolderBrowserDialog1.SelectedPath)
        PopolaDatagridAllegatiEmail(intIDCorrente)
    End Sub

    Private Sub btnAggiungiAllegato_Click(sender As Object, e As EventArgs) Handles btnAggiungiAllegato.Click
        Dim strCartella As String = CartellaModello()
        If strCartella Is Nothing Then Exit Sub
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Title = "File da allegare al modello"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each strFile As String In OpenFileDialog1.FileNames
            ' A file whose name already exists in the folder is overwritten, so two selected files
            ' with the same name leave only one copy.
            File.Copy(strFile, Path.Combine(strCartella, Path.GetFileName(strFile)), True)
        Next
        PopolaDatagridAllegatiEmail(intIDCorrente)
    End Sub

    Private Sub btnScansiona_Click(sender As Object, e As EventArgs) Handles btnScansiona.Click
        Dim strCartella As String = CartellaModello()
        If strCartella Is Nothing Then Exit Sub
        Dim frm As New frmScansiona
        frm.Owner = Me
        frm._NomeFormPadre = "FrmModelliEmail"
        frm._strCartellaCLiente = strCartella
        frm._strPathPersonalizzato = strCartella
        frm._NomeTabella = "TabModelliEmail"
        frm._intIDTabella = intIDCorrente
        frm._InIdModelloEmailTabella = CStr(intIDCorrente)
        frm.ShowDialog()
        ' The grid is refreshed once the scan dialog closes, so any scanned files saved to the
        ' folder appear.
        PopolaDatagridAllegatiEmail(intIDCorrente)
    End Sub

    Private Function AllegatoCorrente() As String
        If dgAllegati.CurrentRow Is Nothing Then Return Nothing
        Return SafeText(dgAllegati.CurrentRow.Cells("Percorso").Value)
    End Function

    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        Dim strFile As String = AllegatoCorrente()
        If Len2(strFile) = 0 Then Exit Sub
        Try
            Process.Start(strFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub dgAllegati_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAllegati.CellDoubleClick
        ' A double-click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then btnApriAllegato.PerformClick()
    End Sub

    Private Sub btnEliminaAllegato_Click(sender As Object, e As EventArgs) Handles btnEliminaAllegato.Click
        Dim strFile As String = AllegatoCorrente()
        If Len2(strFile) = 0 Then Exit Sub
        If MessageBox.Show("Eliminare il file " & Path.GetFileName(strFile) & " dagli allegati del modello?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            ' If the selected entry is the template's own path, it is a single-file attachment. In
            ' that case only the record's link is cleared and the file itself stays on disk. Any
            ' other entry is a file inside the folder and is deleted.
            If String.Equals(strFile, Trim(txtPathAllegato.Text), StringComparison.OrdinalIgnoreCase) Then
                SalvaPercorso("")
            Else
                File.Delete(strFile)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        ' The grid is refreshed even after an error, so it matches what is actually on disk.
        PopolaDatagridAllegatiEmail(intIDCorrente)
    End Sub

End Class
