''' <summary>
''' Associa una categoria articoli (CATEGORIE) a un pulsante categoria della vendita al banco
''' touch: la riga di ARTICOLI_POS_VB con bitCategPos del pulsante intIDPulsante tiene IDCategoria e
''' il nome della categoria, che la vendita mostra sul pulsante (InizializzaTastiCategorie). I
''' prodotti del pulsante restano legati al numero del pulsante e non cambiano.
''' </summary>
Public Class frmInsCateg

    ''' <summary>Numero del pulsante categoria (ARTICOLI_POS_VB.IDPulsante).</summary>
    Public intIDPulsante As Integer

    ''' <summary>ID della riga categoria già associata al pulsante; 0 se non c'è.</summary>
    Private intIDRigaPos As Integer

    Private Sub frmInsCateg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lstCategorie.DataSource = SQL_DSTabCATEGORIE(Nothing).Tables(0)
        lstCategorie.DisplayMember = "categoria"
        lstCategorie.ValueMember = "IDcategorie"

        Dim strCategoria As String = ""
        Dim dsPos As DataSet = SQL_DSTabARTICOLI_POS_VB(CStr(intIDPulsante), Nothing, True, False)
        For Each r As DataRow In dsPos.Tables(0).Rows
            intIDRigaPos = DbInteger(r("ID"))
            strCategoria = Trim(SafeText(r("categoria")))
            lstCategorie.SelectedValue = DbInteger(r("IDCategoria"))
        Next
        lblInfo.Text = "Pulsante n° " & intIDPulsante & ": " & If(Len2(strCategoria) = 0, "nessuna categoria", strCategoria)
        btnRimuovi.Enabled = (intIDRigaPos <> 0)
    End Sub

    Private Sub btnAssocia_Click(sender As Object, e As EventArgs) Handles btnAssocia.Click
        If lstCategorie.SelectedItem Is Nothing Then
            MessageBoxAutoClose.Show("Scegliere una categoria!", "attenzione")
            Exit Sub
        End If
        Dim intIDCategoria As Integer = DbInteger(lstCategorie.SelectedValue)
        Dim strCategoria As String = Trim(lstCategorie.Text)
        If intIDRigaPos = 0 Then
            SQL_RegistraInARTICOLI_POS_VB(intIDCategoria, Nothing, Nothing, Nothing, strCategoria, True, False, strCategoria, intIDPulsante, False, 0, 0)
        Else
            SQL_ModificaInARTICOLI_POS_VB(intIDCategoria, Nothing, Nothing, Nothing, strCategoria, True, False, strCategoria, intIDPulsante, False, 0, 0, intIDRigaPos)
        End If
        AggiornaVendita()
    End Sub

    Private Sub btnRimuovi_Click(sender As Object, e As EventArgs) Handles btnRimuovi.Click
        If intIDRigaPos = 0 Then Exit Sub
        SQL_Elimina_ARTICOLI_POS_VB(intIDRigaPos)
        AggiornaVendita()
    End Sub

    ''' <summary>Riscrive i pulsanti categoria della vendita (in configurazione) e chiude.</summary>
    Private Sub AggiornaVendita()
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If vb IsNot Nothing Then vb.InizializzaTastiCategorie(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub lstCategorie_DoubleClick(sender As Object, e As EventArgs) Handles lstCategorie.DoubleClick
        btnAssocia.PerformClick()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
