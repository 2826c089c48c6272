Imports System.Web
Imports System.Net
Imports ClosedXML.Excel
Imports System.Net.WebRequestMethods

Partial Public Class OrdiniWeb
    Inherits System.Windows.Forms.Form

    Private cloud As New Global.ObveVik.cloud.teldadex.www.Service1

    Private myServiceWeb As New Global.ObveVik.it.evralix.www.Service1

    ''' <summary>
    ''' Field initializers run in declaration order, so strCodHD is filled by GetHddID before
    ''' _nomeCol is built from it; moving this line below 25 would leave _nomeCol as just "select_".
    ''' </summary>
    Private strCodHD As String = GetHddID()

    Private _nomeCol As String = "select_" & strCodHD
    ''' <summary>
    ''' Both messages start as empty strings rather than Nothing, so they can be compared or
    ''' concatenated without a null check.
    ''' </summary>
    Private _messaggioErroreImport As String = ""
    Private _messaggioErroreExport As String = ""

    ''' <summary>
    ''' Field initializers have already run here, so the service clients and column name exist
    ''' before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form is disposed even if disposing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form

End Class
