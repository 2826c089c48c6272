''' <summary>
''' Riquadro senza bordi che mostra per intero un testo troppo lungo per la sua casella, finché il
''' mouse vi resta sopra; il chiamante lo posiziona, lo mostra e lo chiude. Non prende il fuoco.
''' </summary>
Public Class PopupForm

    Public Sub SetTesto(ByVal strTesto As String)
        lblTesto.Text = strTesto
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

End Class
