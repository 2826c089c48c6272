''' <summary>
''' Lampeggio dei link di avviso (rosso e blu ogni mezzo secondo), come il link di aggiornamento
''' dei dati anagrafici dei documenti: il Timer del form chiama LampeggiaLink a ogni Tick, finché
''' il form non lo ferma.
''' </summary>
Module Mod_LampeggioLink

    Public Sub LampeggiaLink(ByVal lnk As LinkLabel, ByVal tmr As Timer)
        ' Il primo Tick usa l'intervallo del designer, i successivi arrivano ogni 500 ms.
        tmr.Interval = 500
        If lnk.LinkColor = Color.Red Then
            lnk.LinkColor = Color.Blue
        Else
            lnk.LinkColor = Color.Red
        End If
    End Sub

End Module
