Imports SolveRelLicenze.SolveRel
Imports ObveVik.Classi
Imports ObveVik.ClassiElreVio
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Deployment.Application
Imports System.Threading
Imports ObveVik.Funzioni
Imports System.Runtime.Remoting.Messaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the controls and form-level state of the main control panel. A tab control holds
    ''' one page per area of navigation tiles and buttons. Area button panels each sit beside a
    ''' show-all button, and the favourites area has context menus. There is a colour menu alongside
    ''' one ToolStripProfessionalRenderer field per colour, plus grids and a chart for trends and
    ''' rankings, status labels, timers and worker-thread fields. Being a Partial class marked
    ''' DesignerGenerated, it is merged at compile time with PannelloPrincipale's other
    ''' declarations, and the Windows Forms designer manages its fields. Controls are Friend
    ''' WithEvents so handlers can bind with Handles clauses, and every field starts as Nothing,
    ''' zero or False until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The Pink, Silver and Brown entries are declared apart from the other colour items, but each
    ''' still has a same-named renderer field below.
    ''' </summary>
    Friend WithEvents PinkToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SilverToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BrownToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents panVersion As Panel
    Friend WithEvents lblVersioneSO As Label
    Friend WithEvents lblVersione As Label
    ''' <summary>
    ''' Declared As Button despite the Mnu prefix, like the other Mnu fields.
    ''' </summary>
    Friend WithEvents MnuLogAttività As Button
    Friend WithEvents PanBackupDb As Panel
    Friend WithEvents LBL_BackupDB As Label
    Friend WithEvents MnuAcquistaSoftware As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button3 As Button

    ''' <summary>
    ''' A String field left as Nothing until assigned, like NomeTabControl below; String methods
    ''' called on it before assignment throw NullReferenceException.
    ''' </summary>
    Dim BtnNameCambioColore As String
    Dim NomeTabControl As String

    ''' <summary>
    ''' Starts as False and holds that value until code sets it.
    ''' </summary>
    Dim BitAvviaAndamento As Boolean
    ''' <summary>
    ''' A coordinate pair separate from currentX and currentY in the TogliCornice region; both pairs
    ''' start at 0, and updating one pair leaves the other unchanged.
    ''' </summary>
    Private mousePosX As Integer
    Private mousePosY As Integer
    ''' <summary>
    ''' A Thread can be started only once; starting the same instance again throws
    ''' ThreadStateException, so each run needs a new Thread. Code running on it must reach controls
    ''' through Invoke or BeginInvoke, never directly.
    ''' </summary>
    Dim thAgg As Thread

    ''' <summary>
    ''' Public, so other forms can read or write it on this instance; as a String it is Nothing
    ''' until something assigns it.
    ''' </summary>
    Public VersioneDemoSceltaAvvio As String '3.0.1.0

#Region "TogliCornice"

    ' Variabili per tenere traccia della posizione del puntatore del mouse durante il trascinamento
    Private currentX As Integer
    Private currentY As Integer

#End Region

    ''' <summary>
    ''' Same threading rules as thAgg: one Start per instance, and no direct control access from the
    ''' worker.
    ''' </summary>
    Private thAndamento As Thread
    Dim versione As String
    ''' <summary>
    ''' A Date field that defaults to Date.MinValue, so arithmetic on it before assignment measures
    ''' from that minimum value.
    ''' </summary>
    Dim ora As Date
    Dim PrimaAttivazioneDemo As Boolean

    '**************************************************************************************
    '**************************************************************************************
    ''' <summary>
    ''' NumColTrend, NumRowsTrend and SommaColXRighe are Integers starting at 0; with Visual Basic's
    ''' default overflow checking, a result past 2,147,483,647 raises OverflowException.
    ''' </summary>
    Dim NumColTrend As Integer
    Dim NumRowsTrend As Integer
    Dim SommaColXRighe As Integer
    ''' <summary>
    ''' thRiepilogo, thScadenze and thNavigate follow the same rules as the other Thread fields: a
    ''' fresh instance per run, and marshalling to the UI thread before touching any control
    ''' declared above.
    ''' </summary>
    Private thRiepilogo As Thread
    Private thScadenze As Thread
    Private thNavigate As Thread

End Class
