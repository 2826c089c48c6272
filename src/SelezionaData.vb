Public Class SelezionaData
    ''' <summary>
    ''' Read by the caller after closing: selection start as text on OK, "esci" on CHIUDI, cleared
    ''' by the hidden CANCELLA button.
    ''' </summary>
    Public data As String

    Private Sub FiltraIntervalloDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        SelezionaDate()
    End Sub

    Public Sub SelezionaDate()
        ' Only this path sets DialogResult to OK; other buttons are told apart by data.
        data = CStr(Me.MonthCalendar1.SelectionRange.Start)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        data = "esci"
        Me.Close()
    End Sub

    Private Sub btnCancella_Click(sender As Object, e As EventArgs) Handles btnCancella.Click
        data = ""
        Me.Close()
    End Sub


End Class
