Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports Saraff.Twain
Imports Utility
Imports Zen.Barcode

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend WithEvents lets handlers in this class attach to each column with a Handles clause,
    ''' and lets other code in the same assembly reach the column; each field stays Nothing until it
    ''' is assigned a column.
    ''' </summary>
    Friend WithEvents IDRiga As DataGridViewTextBoxColumn
    Friend WithEvents Col_nPos As DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento As DataGridViewTextBoxColumn
    Friend WithEvents NumDoc As DataGridViewTextBoxColumn
    Friend WithEvents CodArticolo As DataGridViewTextBoxColumn
    Friend WithEvents categoria As DataGridViewTextBoxColumn
    Friend WithEvents colUbicazioneMag As DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As DataGridViewTextBoxColumn
    Friend WithEvents colTarga As DataGridViewTextBoxColumn
    Friend WithEvents Taglia As DataGridViewTextBoxColumn
    Friend WithEvents Colore As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Image column, so a cell shows a picture and not editable text; a click on it reaches the
    ''' grid's cell click events like any other cell.
    ''' </summary>
    Friend WithEvents col_ModArticolo As DataGridViewImageColumn
    Friend WithEvents UnitàM As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Link columns show the cell text as a hyperlink, and a click on it raises the grid's
    ''' CellContentClick event, where the column can be told apart by comparing the column index.
    ''' </summary>
    Friend WithEvents AliquotaIVA As DataGridViewLinkColumn
    Friend WithEvents colIDDicIntento As DataGridViewTextBoxColumn
    Friend WithEvents colNumProtocollo As DataGridViewTextBoxColumn
    Friend WithEvents colDataRicevuta As DataGridViewTextBoxColumn
    Friend WithEvents NumColli As DataGridViewTextBoxColumn
    Friend WithEvents Quantità As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box column holds a Boolean value per row, or DBNull while a row has no value yet, so
    ''' readers of the cell must allow for both.
    ''' </summary>
    Friend WithEvents colDDTConsegnato As DataGridViewCheckBoxColumn
    Friend WithEvents Listino As DataGridViewTextBoxColumn
    Friend WithEvents ModListino As DataGridViewLinkColumn
    Friend WithEvents PrzUnit4dec As DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaEscl As DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaIncl As DataGridViewTextBoxColumn
    Friend WithEvents StoricoPrezzi As DataGridViewLinkColumn
    Friend WithEvents Sconto1 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImposta As DataGridViewTextBoxColumn
    Friend WithEvents IDarticolo As DataGridViewTextBoxColumn
    Friend WithEvents IDCodIva As DataGridViewTextBoxColumn
    Friend WithEvents Anno As DataGridViewTextBoxColumn
    Friend WithEvents IDCategorie As DataGridViewTextBoxColumn
    Friend WithEvents Importo As DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato As DataGridViewTextBoxColumn
    Friend WithEvents Provv As DataGridViewTextBoxColumn
    Friend WithEvents percentRic As DataGridViewTextBoxColumn
    Friend WithEvents prezzoAcquisto As DataGridViewTextBoxColumn
    Friend WithEvents przAcquistoIvato As DataGridViewTextBoxColumn
    Friend WithEvents TotImponibileRicavo As DataGridViewTextBoxColumn
    Friend WithEvents CalcRitAcconto As DataGridViewCheckBoxColumn
    Friend WithEvents QtaConsegnata As DataGridViewTextBoxColumn
    Friend WithEvents QtaDaConsegnare As DataGridViewTextBoxColumn
    Friend WithEvents Magazzino As DataGridViewLinkColumn
    Friend WithEvents colTipoConto As DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As DataGridViewTextBoxColumn
    Friend WithEvents CentroDiCosto As DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As DataGridViewTextBoxColumn
    Friend WithEvents IDColore As DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As DataGridViewTextBoxColumn
    Friend WithEvents ScaricaMagazzino As DataGridViewCheckBoxColumn
    Friend WithEvents SerialeLotto As DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As DataGridViewTextBoxColumn
    Friend WithEvents IdFornRiferimento As DataGridViewTextBoxColumn
    Friend WithEvents NomeFornitoreRif As DataGridViewLinkColumn
    Friend WithEvents colIDMagazzino As DataGridViewTextBoxColumn
    Friend WithEvents StoricoSconti As DataGridViewLinkColumn
    Friend WithEvents IDOrigineDDT As DataGridViewTextBoxColumn
    Friend WithEvents IDOrigineOrdine As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Field initialisers run before the body of New, so this object already exists when
    ''' InitializeComponent runs, and each form instance gets its own.
    ''' </summary>
    Private cl_dbComuni As New Class_DbComuni
    Public clFatt As New NM_FattPA.ClDatiDocumento
    ''' <summary>
    ''' Public and starts at 0 for every new form; any other value has to be set from outside or by
    ''' other members of the class.
    ''' </summary>
    Public IntArticoloAssociato As Integer = 0
    ''' <summary>
    ''' A Visual Basic Collection is indexed from 1 and stores items as Object, so each item must be
    ''' cast back to its type when read.
    ''' </summary>
    Public ScadenzePagamenti As New Collection

    ''' <summary>
    ''' InitializeComponent must run before any column or control field is touched, since they are
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handles Me.FormClosed runs this once after the window has closed, when closing can no longer
    ''' be cancelled; FormClosing is the event that allows cancelling.
    ''' </summary>
    Private Sub Form_Documenti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Nothing means no original date is stored, so HasValue must be checked before reading Value,
    ''' which throws InvalidOperationException when empty.
    ''' </summary>
    Private _DataDocumentoOriginale As Date? = Nothing ' gestione Data Doc Manuale: Data iniziale doc quando è diverso dalla data doc visuallizzata (per scadenze)

    ''' <summary>
    ''' Dim at class level declares a Private field; the table declared next is a separate object
    ''' and is not part of this data set when both are created.
    ''' </summary>
    Dim DSCalcolaPeso As New DataSet
    Dim DTCalcolaPeso As New DataTable
End Class
