''' <summary>
''' Error report record with no logic: message and details, time, version, machine, user, customer
''' id, reporter, contact email, licence code and software type.
''' </summary>
Public Class ErroreLogModel
    Public Property MessaggioErrore As String
    Public Property DettagliErrore As String
    Public Property Data As DateTime
    Public Property Versione As String
    Public Property PcNome As String
    Public Property Utente As String
    Public Property IDCliente As Integer
    Public Property SegnalatoDa As String
    Public Property EmailContatto As String
    Public Property CodLicenza As String

    ' Nuova proprietà
    Public Property TipoSoftware As String
End Class
