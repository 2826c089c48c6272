Imports System.Security.Cryptography

''' <summary>
''' Data-only record of a service renewal request: customer identity and email, activation and
''' licence codes, service expiry and send dates, version, software type and message type.
''' </summary>
Public Class RichiesteRinnovoServizio
    ' Proprietà della richiesta di rinnovo
    Public Property IDCliente As Integer
    Public Property Nominativo As String
    Public Property EmailCliente As String
    Public Property CodAttivazione As String
    Public Property CodLicenza As String
    Public Property DataScadenzaServizio As Date  ' Data in cui scade il servizio
    Public Property DataInvioRichiesta As Date
    Public Property Versione As String
    Public Property TipoSoftware As String
    Public Property TipologiaMessaggio As String
End Class
