''' <summary>
''' Registrazione delle eccezioni intercettate dal programma.
''' </summary>
Module ModuloLog

    ''' <summary>
    ''' Scrive l'eccezione (tipo, messaggio, eccezioni interne e stack) in un file della cartella
    ''' CartellaErrori tramite RegistraFileErrore_. Un errore nella scrittura del log viene
    ''' ignorato, così il chiamante prosegue con la propria gestione.
    ''' </summary>
    Public Sub LogErrore(ByVal ex As Exception)
        If ex Is Nothing Then Exit Sub
        Try
            RegistraFileErrore_(ex.ToString())
        Catch
        End Try
    End Sub

End Module
