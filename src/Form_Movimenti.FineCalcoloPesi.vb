Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chiude il calcolo dei pesi, sul thread dell'interfaccia: i totali sono già nelle etichette,
    ''' la barra di avanzamento torna nascosta e azzerata come all'apertura del form.
    ''' </summary>
    Private Sub __ext_Movimenti_CaricaDati()
        PrgBarCalcPeso.Value = 0
        PrgBarCalcPeso.Visible = False
    End Sub

End Class
