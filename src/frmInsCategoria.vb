''' <summary>
''' Nuova categoria del negozio web sotto il menu principale idMenuPadre (tabella Categorie del
''' servizio ordini web): nome, categoria locale (CATEGORIE) a cui corrisponde e, in coda, l'indice
''' di ordinamento. OrdiniWeb rilegge le categorie del menu alla chiusura.
''' </summary>
Public Class frmInsCategoria

    ''' <summary>idname del menu principale che riceve la categoria.</summary>
    Public idMenuPadre As String
    Private cloud As New Global.ObveVik.cloud.teldadex.www.Service1

    Private Sub frmInsCategoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblMenuPadre.Text = SafeText(idMenuPadre)
        frmModMenu.PopolaCategorieLocali(cmbCategoriaLocale)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim strNome As String = Trim(txtNomeCategoria.Text)
        If strNome.Length = 0 Then
            MessageBox.Show("Inserire il nome della categoria.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtNomeCategoria.Focus()
            Exit Sub
        End If
        Try
            Dim strPadre As String = Apici(Trim(SafeText(idMenuPadre)))
            If cloud._scalar_int("SELECT COUNT(*) FROM Categorie WHERE idMenuPadre = '" & strPadre & "' AND nomeCateg = '" & Apici(strNome) & "'") > 0 Then
                MessageBox.Show("La categoria esiste già in questo menu.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Dim intIndice As Integer = cloud._scalar_int("SELECT COUNT(*) FROM Categorie WHERE idMenuPadre = '" & strPadre & "'") + 1
            cloud._sqlCommand("INSERT INTO Categorie (nomeCateg, idMenuPadre, indice, IDCategLocale) VALUES ('" & Apici(strNome) & "', '" & strPadre & "', " &
                              intIndice & ", " & DbInteger(cmbCategoriaLocale.SelectedValue) & ")")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'inserimento della categoria web." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
