''' <summary>
''' A plain data holder for trial licence state: dates, the trial length, and a payload string with
''' its signature.
''' </summary>
Public Class DemoLicenseInfo
    Public Property MachineId As String
    Public Property ActivationDate As DateTime
    Public Property ExpireDate As DateTime
    Public Property LastRunDate As DateTime
    Public Property TrialDays As Integer
    Public Property OriginalPayload As String
    Public Property Signature As String
End Class
