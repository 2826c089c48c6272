Partial Public Class ElencoDocDaIncludere
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires every time the window regains focus, not just once, so any code placed here
    ''' would run again whenever the user switches back to this window.
    ''' </summary>
    Private Sub ElencoDocDaIncludere_Activated(sender As Object, e As EventArgs) Handles Me.Activated
    End Sub

    ''' <summary>
    ''' Load runs once, before the window is first shown, so work done here is finished before the
    ''' user can tick any row.
    ''' </summary>
    Private Sub ElencoDocDaIncludere_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Assigning Form.Icon sets the image shown in the title bar and on the taskbar button for
        ' this window, using whatever icon IconaProgramma returns at load time.
        Me.Icon = IconaProgramma()

    End Sub

End Class
