''' <summary>
''' Finestra di attesa della verifica degli aggiornamenti e della licenza sul servizio web; il
''' pannello principale la chiude (VerificaECHiudiFormAttesa) prima dei messaggi sulla licenza.
''' </summary>
Public Class AttesaVerificaAggiorn
    Inherits Attendere

    Public Sub New()
        MyBase.New()
        Me.Name = "AttesaVerificaAggiorn"
        Me.Text = "Verifica aggiornamenti"
        Me.lblMessaggio.Text = "Verifica aggiornamenti in corso..."
    End Sub

End Class
