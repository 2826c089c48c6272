Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.Globalization.CultureInfo
Imports Microsoft.ReportingServices.Diagnostics.Internal
Imports System.Management.Instrumentation

Imports System.Security.Cryptography
Imports ClosedXML
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    'Componente richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSuccessivo As System.Windows.Forms.Button
    ''' <summary>
    ''' The totals are text boxes, so they show formatted strings whose separators depend on the
    ''' culture used. For example, N2 formatting of 1234.5 gives 1,234.50 under en-US and 1.234,50
    ''' under it-IT, so parsing these boxes back needs that same culture.
    ''' </summary>
    Friend WithEvents txtTotValoreTotale As System.Windows.Forms.TextBox
    Friend WithEvents txtTotQtaDisponibile As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTotValoreUnitario As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtArtFiltrati, txtArtSelezionati, txtTotArticoli and txtGiacTotaleArt show the filtered,
    ''' selected and total article counts and the total stock, each next to its lbl label below.
    ''' </summary>
    Friend WithEvents txtArtFiltrati As System.Windows.Forms.TextBox
    Friend WithEvents txtArtSelezionati As System.Windows.Forms.TextBox
    Friend WithEvents txtTotArticoli As System.Windows.Forms.TextBox
    Friend WithEvents txtGiacTotaleArt As System.Windows.Forms.TextBox
    Friend WithEvents lblNumArtFiltrati As System.Windows.Forms.Label
    Friend WithEvents lblNumArtSel As System.Windows.Forms.Label
    Friend WithEvents lblNumArt As System.Windows.Forms.Label
    Friend WithEvents lblgiacenzatot As System.Windows.Forms.Label
    ''' <summary>
    ''' ShapeContainer1 hosts the Power Packs line and shape controls. Those shapes are drawn only
    ''' inside a ShapeContainer, which sits in its parent's Controls collection.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    ''' <summary>
    ''' seleziona is the grid's check column. A checkbox cell's Value is an Object that can be
    ''' Nothing or DBNull before it is first set, as well as True or False, so reads should not
    ''' assume a Boolean. Do not confuse it with selezionato, which is a text column.
    ''' </summary>
    Friend WithEvents seleziona As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodiceArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodiceArtSostituito As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodiceMultiplo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Barcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDcategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_MarcaArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModelloVeicolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCodiceIva As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The price columns come in net and VAT-included pairs. Each pair is two independent columns,
    ''' so hiding or reformatting one leaves the other as it was.
    ''' </summary>
    Friend WithEvents PrezzoFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoFornitoreIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoListino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoListinoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Sc1Art As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Sc2Art As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Sc3Art As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontatoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CostoMedio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_AliqIva As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' QtàDisponibile and QtàMinima use accented letters, which are legal in VB identifiers. Any
    ''' lookup of a column by Name needs that exact accented spelling.
    ''' </summary>
    Friend WithEvents QtàDisponibile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtàMinima As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SocietàF As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents selezionato As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Dettagli is a link column. Clicks on its cells raise the grid's CellContentClick with this
    ''' column's index, not a LinkLabel event.
    ''' </summary>
    Friend WithEvents Dettagli As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDTipologiaArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAnagraficaFornitore As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' filtroTimer is declared without WithEvents, so no Handles clause can bind to it and any Tick
    ''' handler must be attached with AddHandler. It is Nothing until an instance is assigned.
    ''' </summary>
    Dim filtroTimer As Timer
    ''' <summary>
    ''' drag starts False, like every Boolean field here until code sets it.
    ''' </summary>
    Dim drag As Boolean

    ''' <summary>
    ''' pageRows is 0 until assigned.
    ''' </summary>
    Dim pageRows As Integer  'righe da visualizzare per pagina

    Dim bitAvviSpostamentoColonne As Boolean
    ''' <summary>
    ''' numriga, NumArticoli and the two ID fields below are form fields rather than locals. They
    ''' start at 0 and keep their last value between calls until code resets them.
    ''' </summary>
    Dim numriga As Integer
    Dim NumArticoli As Integer
    Dim intIDMagazzino As Integer
    Dim intIDArticolo As Integer
    Dim ProdAssemblato As Boolean  'se true, il prodotto è assemblato
    Dim ProdottoVendutoSfuso As Boolean
    Dim CodArtEsistente As Boolean  'Se true allora il codice esiste
    Dim BarcodeEsistente As Boolean  'Se true allora il barcode esiste
    Dim caricaInMag As Boolean  'se true vuol dire che l'articolo a cui è associato il barcode viene caricato in un magazzino perchè gode della proprietà dell'univocità del barcode
    Dim frmNomeFormAttivo As String   'Nome del form attivo 

    ''' <summary>
    ''' Single holds about seven significant digits, so large sums lose exactness. For example,
    ''' 16777216 + 1 stored in a Single stays 16777216.
    ''' </summary>
    Dim QtàArticolo As Single  'qta totale dell'articolo in oggetto (prodotto anche in + magazzini)
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' DataGridView column indexes are zero-based, so a value of 0 here means the first column.
    ''' </summary>
    Dim nCol_seleziona As Integer  'numero di colonna nel datagrid dove inserire il check "seleziona"

    'Stringhe per eseguire le query per la configurazione delle colonne 
    Dim strStringaSQL As String
    ''' <summary>
    ''' The full, filtered and selected WHERE conditions are kept as three separate fields, so
    ''' rebuilding one does not overwrite the other two.
    ''' </summary>
    Dim strCondizWhere As String
    Dim strCondizWhereFiltrati As String
    Dim strCondizWhereSelezionati As String

    ''' <summary>
    ''' bitAvviaFiltro starts False.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean

    Private _bitMostraPrezziListini As Boolean     'variabile che se true indica che l'utente seleziona che vuole caricare anche i prezzi degli articoli dei listini ,con ciò aumentiamo i tempi del caricamento

    ''' <summary>
    ''' GetAsyncKeyState is the Win32 call that returns a Short whose high-order bit is set while
    ''' the key is down, so a negative result means pressed. Plain Keys values match virtual-key
    ''' codes, but modifier flags such as Keys.Shift (&amp;H10000) are not virtual keys; pass
    ''' Keys.ShiftKey or Keys.ControlKey instead.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As System.Windows.Forms.Keys) As Short

End Class
