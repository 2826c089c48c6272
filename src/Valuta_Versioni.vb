''' <summary>
''' Lets the user pick a demo edition by clicking anywhere on one of three panels, each built from a
''' panel and three labels that share the same handlers. A click writes a one-letter code (s, f or
''' e) to PannelloPrincipale.VersioneDemoSceltaAvvio, shows the edition's name in the owner's
''' lblNomeVersioneSelezionata and closes the window. The window must be shown with a
''' PannelloPrincipale as Owner, since every click casts Owner to that type. Hover handlers tint a
''' panel's four controls together.
''' </summary>
Public Class Valuta_Versioni

    Private Sub Valuta_Versioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnVerLight_Click(sender As Object, e As EventArgs)
        PannelloPrincipale.VersioneDemoSceltaAvvio = "l"
        CType(Me.Owner, PannelloPrincipale).lblNomeVersioneSelezionata.Text = "** Versione Light **"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Bound to the panel and all three of its labels, so a click on any text inside the panel also
    ''' chooses Smart.
    ''' </summary>
    Private Sub btnVesSmart_Click(sender As Object, e As EventArgs) Handles btnVerSmart.Click, lblSmart1.Click, lblSmart2.Click, lblSmart3.Click
        PannelloPrincipale.VersioneDemoSceltaAvvio = "s"
        CType(Me.Owner, PannelloPrincipale).lblNomeVersioneSelezionata.Text = "** Versione Smart **"
        Me.Close()
    End Sub

    Private Sub btnVesFull_Click(sender As Object, e As EventArgs) Handles btnVerFull.Click, lblFull1.Click, lblFull2.Click, lblFull3.Click
        PannelloPrincipale.VersioneDemoSceltaAvvio = "f"
        CType(Me.Owner, PannelloPrincipale).lblNomeVersioneSelezionata.Text = "** Versione Full **"
        Me.Close()
    End Sub

    Private Sub btnVerEnterprise_Click(sender As Object, e As EventArgs) Handles btnVerEnterprise.Click, lblEnterprise1.Click, lblEnterprise2.Click, lblEnterprise3.Click
        PannelloPrincipale.VersioneDemoSceltaAvvio = "e"
        CType(Me.Owner, PannelloPrincipale).lblNomeVersioneSelezionata.Text = "** Versione Enterprise **"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every pointer move. Moving from the panel onto a label raises the panel's
    ''' MouseLeave, which whitens all four, then the label's MouseMove, which tints them again, so
    ''' the panel stays highlighted.
    ''' </summary>
    Private Sub lblSmart3_MouseMove(sender As Object, e As MouseEventArgs) Handles lblSmart3.MouseMove, lblSmart1.MouseMove, lblSmart2.MouseMove, btnVerSmart.MouseMove
        lblSmart1.BackColor = Color.LightSkyBlue
        lblSmart2.BackColor = Color.LightSkyBlue
        lblSmart3.BackColor = Color.LightSkyBlue
        btnVerSmart.BackColor = Color.LightSkyBlue
    End Sub

    Private Sub lblSmart3_MouseLeave(sender As Object, e As EventArgs) Handles lblSmart3.MouseLeave, lblSmart1.MouseLeave, lblSmart2.MouseLeave, btnVerSmart.MouseLeave
        lblSmart1.BackColor = Color.White
        lblSmart2.BackColor = Color.White
        lblSmart3.BackColor = Color.White
        btnVerSmart.BackColor = Color.White
    End Sub

    Private Sub lblFull3_MouseMove(sender As Object, e As MouseEventArgs) Handles lblFull3.MouseMove, lblFull1.MouseMove, lblFull2.MouseMove, btnVerFull.MouseMove
        lblFull1.BackColor = Color.LightSkyBlue
        lblFull2.BackColor = Color.LightSkyBlue
        lblFull3.BackColor = Color.LightSkyBlue
        btnVerFull.BackColor = Color.LightSkyBlue
    End Sub

    Private Sub lblFull3_MouseLeave(sender As Object, e As EventArgs) Handles lblFull3.MouseLeave, lblFull1.MouseLeave, lblFull2.MouseLeave, btnVerFull.MouseLeave
        lblFull1.BackColor = Color.White
        lblFull2.BackColor = Color.White
        lblFull3.BackColor = Color.White
        btnVerFull.BackColor = Color.White
    End Sub


    ''' <summary>
    ''' Same pattern as Smart: any of the four controls tints all of them.
    ''' </summary>
    Private Sub lblEnterprise3_MouseMove(sender As Object, e As MouseEventArgs) Handles lblEnterprise3.MouseMove, lblEnterprise1.MouseMove, lblEnterprise2.MouseMove, btnVerEnterprise.MouseMove
        lblEnterprise1.BackColor = Color.LightSkyBlue
        lblEnterprise2.BackColor = Color.LightSkyBlue
        lblEnterprise3.BackColor = Color.LightSkyBlue
        btnVerEnterprise.BackColor = Color.LightSkyBlue
    End Sub

    Private Sub lblEnterprise3_MouseLeave(sender As Object, e As EventArgs) Handles lblEnterprise3.MouseLeave, lblEnterprise1.MouseLeave, lblEnterprise2.MouseLeave, btnVerEnterprise.MouseLeave
        lblEnterprise1.BackColor = Color.White
        lblEnterprise2.BackColor = Color.White
        lblEnterprise3.BackColor = Color.White
        btnVerEnterprise.BackColor = Color.White
    End Sub

End Class
