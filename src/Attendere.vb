''' <summary>
''' Finestra di attesa mostrata (non modale, per lo più come istanza predefinita Attendere.Show /
''' Attendere.Close) mentre il programma esegue un'operazione lunga sul thread dell'interfaccia.
''' Il titolo può essere cambiato dal chiamante (Attendere.Text) per dire cosa sta facendo.
''' </summary>
Public Class Attendere

    ''' <summary>
    ''' Il lavoro del chiamante blocca il ciclo dei messaggi subito dopo Show, quindi la finestra
    ''' si disegna qui, appena diventa visibile, invece di aspettare il prossimo WM_PAINT.
    ''' </summary>
    Private Sub Attendere_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Me.Refresh()
    End Sub

    Private Sub Attendere_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

End Class
