' Lets the user change the path and the shown name of one folder button on the favorites panel.
' The caller must call valorizzaVariabili before showing the form, because the button ID it stores
' drives both the XML lookup and the button rename. Saving checks the fields, creates the folder
' if needed, rewrites the matching cartella node, then renames the owner panel's button and closes
' with OK. A failed check, a missing node or an exception shows a message and leaves the form
' open.
Imports System.IO
Imports System.Xml

''' <summary>
''' Modifica il nome e la cartella di una cartella dei preferiti del pannello principale (voce
''' cartella con l'ID del pulsante in Configurazione\CartellePanPreferiti.xml: figli percorso,
''' posizione, nomecartella). Salvando aggiorna il file e il testo del pulsante sul pannello.
''' </summary>
Public Class ModificaCartella

    ''' <summary>
    ''' Set only by valorizzaVariabili; matched against the ID attribute in the XML and against the
    ''' Name of the panel's buttons.
    ''' </summary>
    Private strIDPulsante As String

    Private Sub ModificaCartella_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>ID del pulsante, percorso e nome attuali della cartella.</summary>
    Public Sub valorizzaVariabili(ByVal pulsanteID As String, ByVal percorso As String, ByVal nomecartella As String)
        strIDPulsante = pulsanteID
        txtPercorso.Text = percorso
        txtNomeCartella.Text = nomecartella
    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        ' The browser starts at the typed path only when that folder exists.
        If Directory.Exists(Trim(txtPercorso.Text)) Then FolderBrowserDialog1.SelectedPath = Trim(txtPercorso.Text)
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' A doubled backslash after the drive colon becomes single, so "C:\\Dati" turns into
        ' "C:\Dati".
        txtPercorso.Text = FolderBrowserDialog1.SelectedPath.Replace(":\\", ":\")
        ' The name is filled from the last path segment only when empty, so picking
        ' "C:\Dati\Clienti" suggests "Clienti" but a typed name is kept.
        If Len2(txtNomeCartella.Text) = 0 Then txtNomeCartella.Text = Path.GetFileName(txtPercorso.Text)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim strPercorso As String = Trim(txtPercorso.Text)
        Dim strNome As String = Trim(txtNomeCartella.Text)
        If strPercorso.Length = 0 OrElse strNome.Length = 0 Then
            MessageBox.Show("Inserire il nome e la cartella.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim strFile As String = My.Application.Info.DirectoryPath & "\Configurazione\CartellePanPreferiti.xml"
        Try
            ' The folder is created before the XML is touched, so if creation throws, the Catch
            ' runs and the file stays unchanged.
            If Not Directory.Exists(strPercorso) Then Directory.CreateDirectory(strPercorso)
            Dim doc As New XmlDocument()
            doc.Load(strFile)
            ' SelectSingleNode returns the first cartella with this ID, so only that one is
            ' edited.
            Dim nodo As XmlNode = doc.SelectSingleNode("/Cartelle/cartella[@ID='" & strIDPulsante & "']")
            If nodo Is Nothing Then
                MessageBox.Show("Cartella non trovata tra i preferiti.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' I figli si leggono per posizione: 0 percorso, 1 posizione, 2 nomecartella.
            nodo.ChildNodes.Item(0).InnerText = strPercorso
            ' Child 1, the position, is not written, so the button keeps its place on the panel.
            nodo.ChildNodes.Item(2).InnerText = strNome
            doc.Save(strFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        ' This runs only after the file was saved; without a PannelloPrincipale owner, the file is
        ' updated but no button text changes.
        Dim pannello As PannelloPrincipale = TryCast(Me.Owner, PannelloPrincipale)
        If pannello IsNot Nothing Then
            For Each btn As Button In pannello.panPreferiti.Controls.OfType(Of Button)()
                ' The loop does not stop at the first match, so every button with this Name gets
                ' the new text.
                If btn.Name = strIDPulsante Then btn.Text = strNome
            Next
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
