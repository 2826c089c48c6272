Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Security
Imports System.Threading
Imports System.Net
Imports ClosedXML.Excel
Imports System.Drawing.Printing
Imports System.Management
Imports Newtonsoft.Json
Imports System.Net.Mail

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrdiniWeb
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAddCategoria As Button
    Friend WithEvents btnDelCategoria As Button
    Friend WithEvents btnSalva As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents btnImport As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents DataGridViewTextBoxColumn61 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A WebClient runs only one asynchronous transfer at a time, and starting a second while
    ''' IsBusy is True throws NotSupportedException. Keeping five separate clients lets up to five
    ''' downloads be in flight at once, matching the five numbered attachment sets. Their progress
    ''' and completion events come back on the synchronization context that was current when each
    ''' transfer started.
    ''' </summary>
    Private WithEvents W1 As New System.Net.WebClient
    Private WithEvents W2 As New System.Net.WebClient
    Private WithEvents W3 As New System.Net.WebClient
    Private WithEvents W4 As New System.Net.WebClient
    Private WithEvents W5 As New System.Net.WebClient
    Private _bitMostraPrezziListini As Boolean
    Private bitAttivaFiltro As Boolean
    ''' <summary>
    ''' This is an Integer rather than a Boolean, and like every numeric field here it is 0 when the
    ''' form is constructed.
    ''' </summary>
    Private _servizioAttivo As Integer


    ''' <summary>
    ''' This holds Nothing until it is assigned, not an empty string. In Visual Basic, the =
    ''' operator treats Nothing and "" as equal, while String methods called on it throw
    ''' NullReferenceException.
    ''' </summary>
    Private _UrlServOrdiniWeb As String
    Private _UrlWebApp As String

    'importazione da web
    Private _totOrdiniDaImportare As Integer

    'sincronizzazione prodotti
    Private _TotArticoloDaSincronizzare As Integer
    ''' <summary>
    ''' As an instance field, this flag is seen by both the worker code and the UI-thread code of
    ''' this form, and it is False at construction.
    ''' </summary>
    Private _ImportInCorso As Boolean
    Private _syncSelezionati As Boolean

    ''' <summary>
    ''' This starts at 0, so code reading it before a price list is chosen gets 0, not a real
    ''' choice.
    ''' </summary>
    Private _listinoSelezionato As Integer

    ''' <summary>
    ''' This holds Nothing until it is assigned. Passing it to Path.Combine or a file API in that
    ''' state throws ArgumentNullException.
    ''' </summary>
    Private _pathAllegati As String

    ''' <summary>
    ''' Because this is a Const, the value 5 is substituted into each use when the code is compiled.
    ''' Changing it here changes every place that uses it at once.
    ''' </summary>
    Private Const TIPO_DOCUMENTO_ORDINE_VENDITA As Integer = 5
End Class
