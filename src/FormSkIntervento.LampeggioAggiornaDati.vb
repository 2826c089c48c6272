Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1 gira mentre il pannello pan_AggiornaDatiAnagrafici avvisa che i dati del cliente nella
    ''' scheda sono diversi dall'anagrafica: il link di aggiornamento lampeggia finché viene fermato.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LampeggiaLink(lnk_AggiornaDatiAnagrafica, Timer1)
    End Sub

End Class
