Public Class SelezionTipoBtnPan


    ''' <summary>
    ''' Dashboard position for the new button. The caller must set both before Add is clicked, and
    ''' the click stores them as "X,Y".
    ''' </summary>
    Public intPosX As Integer
    Public intPosY As Integer

    Private Sub SelezionTipoBtnPan_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub BtnAddPulsante_Click(sender As Object, e As EventArgs) Handles BtnAddPulsante.Click

        ' Group nodes carry Tag "0" and leaf nodes carry no Tag, so only a leaf function gets
        ' through.
        If TreeViewElencoPulsanti.SelectedNode IsNot Nothing AndAlso CStr(TreeViewElencoPulsanti.SelectedNode.Tag) <> "0" Then


            ' Trim removes the trailing space that several node names carry, such as "btnFornitori
            ' ".
            Dim strnomeBtn = Trim(TreeViewElencoPulsanti.SelectedNode.Name)


            ' With intPosX 120 and intPosY 40, this gives "120,40".
            Dim strvaloreposizione = intPosX & "," & intPosY


            _Agg_StatoCampoTestoBtn(strnomeBtn, strvaloreposizione)
            ' The Owner must be a PannelloPrincipale. It rebuilds its buttons so the saved one
            ' appears, and then its lock is switched off.
            CType(Me.Owner, PannelloPrincipale).CreaPulsantiPannello()
            CType(Me.Owner, PannelloPrincipale).CheckBoxBloccaPulsanti.Checked = False
            CType(Me.Owner, PannelloPrincipale).BtnBloccaPulsanti.Image = My.Resources.padlock_24px
            CType(Me.Owner, PannelloPrincipale).BtnBloccaPulsanti.Text = "Pulsanti sbloccati"


            Me.Close()
        End If

    End Sub
End Class
