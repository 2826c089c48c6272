''' <summary>
''' Rinomina una voce del negozio web nel servizio ordini web: un menu principale (_idMenu,
''' MenuPrincipale.name) o una categoria (_idCategWeb, Categorie.nomeCateg, con la categoria locale
''' a cui corrisponde). Dopo il salvataggio OrdiniWeb rilegge i menu o le categorie di _idMenuPadre.
''' </summary>
Public Class frmModMenu

    ''' <summary>
    ''' The caller sets these public fields before the form loads, and Load reads them.
    ''' </summary>
    Public _idMenu As Integer
    Public _nomeMenu As String
    ''' <summary>
    ''' A non-zero value selects category mode; with 0 the form renames the main menu _idMenu
    ''' instead.
    ''' </summary>
    Public _idCategWeb As Integer
    Public _idMenuPadre As String
    ''' <summary>
    ''' Proxy for the web service: the web tables are read and written through it, not through the
    ''' local cl connection.
    ''' </summary>
    Private cloud As New Global.ObveVik.cloud.teldadex.www.Service1

    ''' <summary>Le categorie locali (CATEGORIE); la prima riga (ID 0) vale nessuna.</summary>
    Public Shared Sub PopolaCategorieLocali(ByVal cmb As ComboBox)
        ' The "(nessuna)" row is inserted into this copy, not into the table returned by _DataSet.
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT IDcategorie, categoria FROM CATEGORIE ORDER BY categoria", "CATEGORIE")).Copy()
        Dim rw As DataRow = dt.NewRow()
        rw("IDcategorie") = 0
        rw("categoria") = "(nessuna)"
        dt.Rows.InsertAt(rw, 0)
        PopolaCombo(cmb, dt, "categoria", "IDcategorie")
        ' The list starts on "(nessuna)", ID 0, until the stored link is chosen in Load.
        cmb.SelectedIndex = 0
    End Sub

    Private Sub frmModMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtNome.Text = SafeText(_nomeMenu)
        Dim bitCategoria As Boolean = _idCategWeb <> 0
        lblCategoriaLocale.Visible = bitCategoria
        cmbCategoriaLocale.Visible = bitCategoria
        Me.Text = If(bitCategoria, "Modifica categoria web", "Modifica menu principale web")
        If bitCategoria Then
            PopolaCategorieLocali(cmbCategoriaLocale)
            Try
                ' The local category stored on the web side is selected; a value that is not in
                ' the list falls back to "(nessuna)", and a service error is shown without closing
                ' the form.
                ScegliInCombo(cmbCategoriaLocale, cloud._scalar_int("SELECT IDCategLocale FROM Categorie WHERE idCategWeb = " & _idCategWeb))
                If cmbCategoriaLocale.SelectedIndex < 0 Then cmbCategoriaLocale.SelectedIndex = 0
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim strNome As String = Trim(txtNome.Text)
        ' A blank name or one made only of spaces is rejected before anything is sent.
        If strNome.Length = 0 Then
            MessageBox.Show("Inserire il nome.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            ' The owner may not be an OrdiniWeb form; the change is still saved, only the refresh
            ' is skipped.
            Dim ordini As OrdiniWeb = TryCast(Me.Owner, OrdiniWeb)
            If _idCategWeb <> 0 Then
                ' Category mode writes the name and the local category ID together, so "(nessuna)"
                ' stores 0.
                cloud._sqlCommand("UPDATE Categorie SET nomeCateg = '" & Apici(strNome) & "', IDCategLocale = " & DbInteger(cmbCategoriaLocale.SelectedValue) &
                                  " WHERE idCategWeb = " & _idCategWeb)
                If ordini IsNot Nothing Then ordini.PopolaSottomenuCategorie(SafeText(_idMenuPadre))
            Else
                cloud._sqlCommand("UPDATE MenuPrincipale SET name = '" & Apici(strNome) & "' WHERE idMenu = " & _idMenu)
                If ordini IsNot Nothing Then ordini.PopolaMenuPrincipale()
            End If
            ' The form closes only after the command succeeds; on an exception it stays open with
            ' its values, so the user can try again.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Errore durante la modifica del menu web." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
