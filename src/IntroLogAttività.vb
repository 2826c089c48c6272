''' <summary>
''' Presentazione del registro delle attività, mostrata all'avvio finché l'utente non sceglie di
''' non vederla più. Permette di attivare la registrazione (la stessa opzione
''' chkAvviaRegLogAttività delle impostazioni generali).
''' </summary>
Public Class IntroLogAttività

    Private Sub IntroLogAttività_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        chkAvviaRegLogAttività.Checked = _VisStatoCheckBox("chkAvviaRegLogAttività", "")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        _Agg_StatoCheckBox("chkAvviaRegLogAttività", "", chkAvviaRegLogAttività.Checked)
        If chkNonMostrare.Checked Then
            ' Stessa chiave letta da PannelloPrincipale.NewAggiornamento prima di aprire questa finestra.
            _VisStatoCheckBox("IntroLogAttività", "PannelloPrincipale")
            _Agg_StatoCheckBox("IntroLogAttività", "PannelloPrincipale", True)
        End If
        Me.Close()
    End Sub

End Class
