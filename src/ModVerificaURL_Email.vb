Imports System.Text.RegularExpressions
Imports System.Net
Imports System.IO

''' <summary>
''' Checks e-mail addresses against a regular expression, and checks web links by actually
''' requesting them over HTTP.
''' </summary>
Module ModVerificaURL_Email

    Public Function ValidaEmail(ByVal indirizzo As String) As Boolean
        Dim EmailRegexPattern As String = "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"
        Return Regex.IsMatch(indirizzo, EmailRegexPattern)

    End Function

	Public Function VAlidaURL(url As String) As Boolean
		If url.ToLower().StartsWith("www.") Then
			url = "http://" & url
		End If

		Dim response As HttpWebResponse = Nothing
		Try
			Dim request As HttpWebRequest = TryCast(WebRequest.Create(url), HttpWebRequest)
			' GetResponse throws on error statuses and on network failures; the Catch turns any
			' exception into False.
			response = TryCast(request.GetResponse(), HttpWebResponse)
			Return True
		Catch ex As Exception
			Return False
		Finally
			If response IsNot Nothing Then
				response.Close()
			End If

		End Try
	End Function

End Module
