''' <summary>
''' Avviso, in basso a destra dello schermo, degli ordini web non ancora importati; il pannello
''' principale scrive il numero in lblNUmOrdiniInArrivo. Apri ordini web apre la finestra
''' OrdiniWeb per importarli.
''' </summary>
Public Class Form_popup_OrdiniArrivo

    Private Sub Form_popup_OrdiniArrivo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        Me.Location = New Point(area.Right - Me.Width - 10, area.Bottom - Me.Height - 10)
    End Sub

    Private Sub btnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click
        Dim frm As New OrdiniWeb
        frm.Owner = Me.Owner
        frm.Show()
        Me.Close()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
