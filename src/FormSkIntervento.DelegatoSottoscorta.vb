Imports System.Net.Mail
Imports System.Math
Imports FidoConnect

Imports Excel = Microsoft.Office.Interop.Excel
Imports ClosedXML.Excel

Imports Newtonsoft.Json
Imports SHDocVw
Imports mshtml
Imports System.Data.SqlClient

Imports FidoConnect.FidoPK

Partial Public Class FormSkIntervento
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing, so any target must be a parameterless Sub that acts
    ''' only through side effects.
    ''' </summary>
    Public Delegate Sub _VerSottoScorta()

End Class
