Imports ObveVik.ModuloComandiDBEsterni
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Inventario
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form's Dispose always runs, even if disposing the
        ' designer's component container throws, so window handles and child controls are still
        ' released.
        Try
            ' When disposing is False the call comes from the finalizer, and AndAlso skips
            ' touching other managed objects. The container is Nothing when the designer
            ' registered no components, and that case is skipped too.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Colore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' colVisMovArticolo has no nCol_ index field, unlike the columns from IDArticolo to
    ''' IDMagazzino.
    ''' </summary>
    Friend WithEvents colVisMovArticolo As System.Windows.Forms.DataGridViewLinkColumn

    ''' <summary>
    ''' An Integer that starts at 0 until assigned, so any arithmetic that divides by it before then
    ''' would throw DivideByZeroException.
    ''' </summary>
    Private pageRows As Integer

    ''' <summary>
    ''' A class-level Dim is Private. The dataset stays Nothing until something assigns it, so
    ''' members on it cannot be read before a load.
    ''' </summary>
    Dim DSFiltraInventario As DataSet
    ''' <summary>
    ''' Starts as Nothing, unlike _sqlInventarioCompleto, which starts as String.Empty. Calling an
    ''' instance member such as Length on this one before assignment throws NullReferenceException.
    ''' </summary>
    Private strStringaSQL As String

    ''' <summary>
    ''' This is the Visual Basic Collection type, whose items are numbered from 1, not from 0. It is
    ''' created together with the form instance, so it is never Nothing.
    ''' </summary>
    Private CollectionMovimenti As New Collection

    Private strPeriodoDiRiferimento As String

    ''' <summary>
    ''' Each of these indexes defaults to 0, which is also a valid column index. Until they are
    ''' assigned, all of them point at the first grid column rather than failing.
    ''' </summary>
    Dim nCol_IDArticolo As Integer
    Dim nCol_IDcategorie As Integer
    Dim nCol_CodiceArticolo As Integer
    Dim nCol_categoria As Integer
    Dim nCol_Descrizione As Integer
    Dim nCol_UM As Integer
    Dim nCol_DataOperazione As Integer
    Dim nCol_Giacenza As Integer
    Dim nCol_PrzAcqScontato As Integer
    Dim nCol_PrzAcqScontatoIvato As Integer
    Dim nCol_Valore_Totale As Integer
    Dim nCol_Valore_TotaleIvato As Integer
    Dim nCol_IDMagazzino As Integer

    Private bitAvviaFiltro As Boolean
    ''' <summary>
    ''' The explicit 0 equals the default value of Integer. The counter restarts only when a new
    ''' form instance is created.
    ''' </summary>
    Private conta As Integer = 0
    ''' <summary>
    ''' Because this is a Const, the value 100 is compiled into every place that reads it, so
    ''' changing it means rebuilding.
    ''' </summary>
    Private Const INVENTARIO_RIGHE_PER_PAGINA As Integer = 100
    ''' <summary>
    ''' These five strings are compile-time constants, so comparisons against them match only when
    ''' text, accents and spacing are identical.
    ''' </summary>
    Private Const MODALITA_GIACENZA_FISICA As String = "Giacenza fisica"
    Private Const MODALITA_VALORIZZAZIONE_GESTIONALE As String = "Valorizzazione gestionale"
    Private Const MODALITA_INVENTARIO_CONTABILE As String = "Inventario contabile"
    ''' <summary>
    ''' CRITERIO_ULTIMO_COSTO and CRITERIO_COSTO_MEDIO are the two pricing labels, kept apart from
    ''' the three MODALITA_ mode labels above.
    ''' </summary>
    Private Const CRITERIO_ULTIMO_COSTO As String = "Ultimo costo di acquisto"
    Private Const CRITERIO_COSTO_MEDIO As String = "Costo medio ponderato"

    ''' <summary>
    ''' The timer is built with a 450 millisecond interval and is not enabled by construction, so it
    ''' fires only after it is started. As a WithEvents field, its event can be handled with a
    ''' Handles clause.
    ''' </summary>
    Private WithEvents _timerFiltroInventario As New Timer() With {.Interval = 450}
    ''' <summary>
    ''' Starts at 0 for every new form instance.
    ''' </summary>
    Private _idRichiestaInventario As Integer
    ''' <summary>
    ''' A Boolean flag that starts False.
    ''' </summary>
    Private _aggiornamentoModalitaInventarioInCorso As Boolean
    ''' <summary>
    ''' The totals are kept in fields, not recomputed from the grid. Each one must be reset or
    ''' reassigned together with the others, or the figures shown would mix results from different
    ''' loads.
    ''' </summary>
    Private _totaleFiltratiInventario As Integer
    ''' <summary>
    ''' Decimal keeps exact decimal fractions. For example, 0.1 plus 0.2 gives exactly 0.3 here,
    ''' where Double would give 0.30000000000000004, so summed quantities and values do not drift.
    ''' </summary>
    Private _totaleGiacenzaInventario As Decimal
    Private _totaleValoreInventario As Decimal
    Private _totaleValoreIvatoInventario As Decimal
    ''' <summary>
    ''' Date.Today is read once, while the field initializers run during construction. A form left
    ''' open past midnight keeps the earlier date until this field is reassigned.
    ''' </summary>
    Private _dataRiferimentoInventario As Date = Date.Today
    ''' <summary>
    ''' Unlike strStringaSQL, this field is never Nothing before its first assignment, so string
    ''' members can be called on it safely from the start.
    ''' </summary>
    Private _sqlInventarioCompleto As String = String.Empty

    ''' <summary>
    ''' Field initializers such as the Collection, the Timer and Date.Today run before this body.
    ''' The WithEvents control fields stay Nothing until InitializeComponent creates them, so any
    ''' extra setup must come after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
