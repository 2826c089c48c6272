Imports System.Net
Imports System.Net.Sockets
Imports Microsoft.VisualBasic.ApplicationServices

Public Class StatoConnessione

    ''' <summary>
    ''' Wraps IsInternetAvailable and also writes the result to the console.
    ''' </summary>
    Public Shared Function ConnessioneInternet() As Boolean
        If IsInternetAvailable() Then
            Console.WriteLine("Connessione attiva")
            Return True
        Else
            Console.WriteLine("Connessione non attiva")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the configured HTTP timeout in milliseconds. Zero, a negative value or an unreadable
    ''' setting falls back to 3000; for example 0 gives 3000 and 5000 gives 5000.
    ''' </summary>
    Public Shared Function _timeHttpValue() As Integer
        Try
            Dim NumTime As Integer = 0
            NumTime = My.Settings.timeoutHttp
            If NumTime > 0 Then
                Return NumTime
            Else
                Return 3000
            End If
        Catch ex As Exception
            Return 3000
        End Try
    End Function

    Public Shared Sub SaveHttpTime(ByVal value As String)
        ' Non-numeric or out-of-range text throws and is not caught, so the setting is left
        ' unchanged. A null string converts to 0, which is saved and later read back as 3000.
        Dim intValue As Integer = Convert.ToInt32(value)
        My.Settings.timeoutHttp = intValue
        My.Settings.Save()
    End Sub

    Public Shared Function IsInternetAvailable() As Boolean
        Try
            ' Sends a GET for the WSDL at the proxy's default Url, not the one set in
            ' GetServiceWeb. Only HTTP 200 counts as reachable. Error statuses, timeouts and any
            ' other exception return False.
            Dim svc As New it.evralix.www.Service1()
            Dim timeoutMs As Integer = _timeHttpValue()
            Dim url As String = svc.Url & "?WSDL"
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.Timeout = timeoutMs ' valore da settings
            request.Method = "GET"

            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Return response.StatusCode = HttpStatusCode.OK
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
