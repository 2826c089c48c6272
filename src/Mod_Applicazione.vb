''' <summary>
''' Chiusura del programma dal pannello principale e scelta fatta nella finestra degli
''' aggiornamenti disponibili.
''' </summary>
Module Mod_Applicazione

    ''' <summary>
    ''' Scelta della finestra frmAggiornDisponibili: 1 = scaricare e installare l'aggiornamento,
    ''' 0 = non ora.
    ''' </summary>
    Public SceltaInstAggiornamenti As Integer

    ''' <summary>
    ''' Chiede conferma e chiude il programma (le impostazioni utente sono salvate all'uscita).
    ''' </summary>
    Public Sub ChiudiApplicazione()
        If MessageBox.Show("Chiudere il programma?", My.Application.Info.Title,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Application.Exit()
        End If
    End Sub

End Module
