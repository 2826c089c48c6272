Public NotInheritable Class Avvio

    Private WithEvents tim As Timer

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Unless the connection string names a local instance, the form shrinks to the layout
        ' panel, cutting off the progress bar below it.
        If strConnServer.Contains("Data Source=.\") = False Then
            Me.Size = MainLayoutPanel.Size
        End If

        ' Each 50 ms tick adds 0.1, so the fade-in completes in about half a second.
        Me.Opacity = 0
        TimerDissolvenza.Start()
    End Sub

    Private Sub TimerDissolvenza_Tick(sender As Object, e As EventArgs) Handles TimerDissolvenza.Tick
        Me.Opacity = Me.Opacity + 0.1
    End Sub

    Public Sub avviaProgressBar()
        If strConnServer.Contains("Data Source=.\") = False Then
        End If

        ' Halts the fade even if incomplete.
        TimerDissolvenza.Stop()
    End Sub

    Public Sub Loadfrm()
        lblVersione.Text = "Versione: " & Application.ProductVersion
        Copyright.Text = My.Application.Info.Copyright
    End Sub
    Public Sub CreateTime()
        tim = New Timer
        ' The splash closes two seconds after CreateTime is called.
        tim.Interval = 2000
        tim.Enabled = True
    End Sub

    Private Sub tim_Tick(sender As Object, e As EventArgs) Handles tim.Tick
        tim.Stop()
        tim.Dispose()
        PannelloPrincipale.TimerDissolvenza.Start()
        Me.Close()
    End Sub
End Class
