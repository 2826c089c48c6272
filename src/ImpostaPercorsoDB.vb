Public Class ImpostaPercorsoDB
    ''' <summary>
    ''' Full path of the chosen file, set only after the dialog returns OK; Nothing until then.
    ''' </summary>
    Dim strPercorsoDB As String


    Private Sub ImpostaPercorsoDB_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub ImpostaPercorsoDB_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Replaces the icon that InitializeComponent loaded from resources with the one
        ' IconaProgramma returns.
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnCerca_Click(sender As Object, e As EventArgs) Handles btnCerca.Click
        Dim openFile As New OpenFileDialog
        ' Sets up the form's shared OpenFileDialog1; the filter label reads "*.mdf" but its
        ' pattern is "*.*", so every file is listed.
        With OpenFileDialog1
            .Filter = "*.mdf|*.*"
            .FilterIndex = 1
            .Title = "Imposta la posizione degli archivi: "
        End With

        ' On Cancel, the text box and strPercorsoDB keep their previous values.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sefile As String
            sefile = OpenFileDialog1.FileName
            txtPercorso.Text = sefile
            strPercorsoDB = OpenFileDialog1.FileName
        End If

    End Sub
End Class
