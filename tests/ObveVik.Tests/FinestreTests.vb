Imports System.Windows.Forms

''' <summary>
''' Every window of the program reads its layout resources when it is built: a missing resource
''' or a binding to a table that does not exist throws there, before any job can run.
''' </summary>
Public Class FinestreTests

    <Fact>
    Public Sub OgniFinestra_SiCostruisceConLeSueRisorse()
        Dim errori As New List(Of String)
        Using risposte As New RispostaAiMessaggi()
            For Each t In GetType(ObveVik.PannelloPrincipale).Assembly.GetTypes()
                If Not GetType(Form).IsAssignableFrom(t) OrElse t.IsAbstract Then Continue For
                Dim costruttore = t.GetConstructor(Type.EmptyTypes)
                If costruttore Is Nothing Then Continue For
                Dim messaggiPrima = risposte.Messaggi.Count
                Try
                    Using finestra = CType(costruttore.Invoke(Nothing), Form)
                    End Using
                Catch ex As Exception
                    Dim causa = If(ex.InnerException, ex)
                    errori.Add(t.Name & ": " & causa.GetType().Name & " " & causa.Message)
                End Try
                For Each m In risposte.Messaggi.Skip(messaggiPrima)
                    errori.Add(t.Name & " (messaggio): " & m)
                Next
            Next
        End Using
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

End Class
