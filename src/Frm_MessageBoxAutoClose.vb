''' <summary>
''' Shows a short message with an icon chosen by a type word, then closes itself after a delay or on
''' any key press. `MessageBoxAutoClose.Show` builds the form, passes the text and the type to
''' `messageboxTesto`, shows it modally and disposes it. `messageboxTesto` must run before the form
''' is shown, because `Shown` starts the timer with whatever interval it set. If the type matches
''' none of the three words, the picture box keeps its designer image.
''' </summary>
Public Class Frm_MessageBoxAutoClose

    Public Sub messageboxTesto(testoMessaggio As String, tipo As String)
        Dim i As Integer
        lblMessaggio.Text = testoMessaggio
        Select Case LCase(tipo)
            Case "errore"
                PictureBox1.Image = My.Resources.message_error_64px
            Case "info"
                PictureBox1.Image = My.Resources.message_info_64px
            Case "attenzione"
                PictureBox1.Image = My.Resources.message_high_priority_64px
        End Select
        ' `UBound` of the split counts the line breaks. "A" + `vbNewLine` + "B" + `vbNewLine` +
        ' "C" gives 2, so the interval is 1500 ms. Text with no `vbNewLine` gives 0 and 1000 ms,
        ' and three or more breaks give 2500 ms.
        i = UBound(Split(lblMessaggio.Text, vbNewLine))
        Select Case i
            Case 1, 2
                TimerMessagaBox.Interval = 1500
            Case Is >= 3
                TimerMessagaBox.Interval = 2500
            Case Else
                TimerMessagaBox.Interval = 1000
        End Select

        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Exclamation)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerMessagaBox.Tick
        TimerMessagaBox.Stop()
        Me.Close()
    End Sub

    Private Sub MessageBoxAutoClose_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TimerMessagaBox.Start()
        ' Setting `Enabled` to False fires `lblMessaggio_EnabledChanged`, which paints the label
        ' white with blue text.
        lblMessaggio.Enabled = False
    End Sub

    Private Sub lblMessaggio_EnabledChanged(sender As Object, e As EventArgs) Handles lblMessaggio.EnabledChanged
        lblMessaggio.BackColor = Color.White
        lblMessaggio.ForeColor = Color.FromArgb(44, 149, 207)
    End Sub

    Private Sub Frm_MessageBoxAutoClose_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Me.Close()
    End Sub

    Private Sub Frm_MessageBoxAutoClose_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Me.Close()
    End Sub

    Private Sub Frm_MessageBoxAutoClose_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
Public Class MessageBoxAutoClose
    Public Shared Sub Show(ByVal text As String, Optional ByVal caption As String = "Attenzione")
        Dim messageBox As New Frm_MessageBoxAutoClose
        ' The caption is used as the type word, so the default "Attenzione" selects the
        ' high-priority icon after `LCase`.
        messageBox.messageboxTesto(text, caption)
        messageBox.ShowDialog()
        messageBox.Dispose()
    End Sub
End Class
