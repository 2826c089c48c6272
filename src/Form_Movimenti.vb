Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'LineShape1 spostata in ShapeContainer1

    Friend WithEvents txtDescrizioneConto As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtConto As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lnkDelFiltroTipoConto As System.Windows.Forms.LinkLabel
    Friend WithEvents mnu_TipoConto As System.Windows.Forms.LinkLabel
    Friend WithEvents lblNumTotRecord As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckBox raises CheckedChanged both when the user toggles it and when code assigns
    ''' Checked, so handlers tied to it also run on programmatic changes.
    ''' </summary>
    Friend WithEvents chkAttivaPaginazione As System.Windows.Forms.CheckBox
    Friend WithEvents panScrollRecord As System.Windows.Forms.Panel
    Friend WithEvents lblPageStart As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblTotRows As System.Windows.Forms.Label
    Friend WithEvents btnPrecedente As System.Windows.Forms.Button
    Friend WithEvents btnPrimo As System.Windows.Forms.Button
    Friend WithEvents btnUltimo As System.Windows.Forms.Button
    Friend WithEvents btnSuccessivo As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid columns from here on are separate objects from the numbered
    ''' DataGridViewTextBoxColumn fields above, even where both sets describe similar data.
    ''' </summary>
    Friend WithEvents IDMovArticoli As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataOperazione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDcategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents categoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodiceArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CodiceMultiplo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPeso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RagSociale_DescNominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAnagrafica As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Caricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scaricato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitarioIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sconto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sconto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sconto3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PrzAcqScontatoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Causale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnnoDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoTotale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoTotIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents percRicarico As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDettDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Magazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDArtAssemblato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDUtente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAliqIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliqIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoMovimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipologiaConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataFattFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumFattFornitore As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A leading underscore is allowed in a Visual Basic identifier as long as a letter or digit
    ''' follows it, so this field must be referred to with the underscore included.
    ''' </summary>
    Friend WithEvents _Note As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTotPesoVendite As System.Windows.Forms.Label
    Friend WithEvents grpProduct As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotPesoAcquisti As System.Windows.Forms.Label
    Friend WithEvents lnkCalcolaTotPeso As System.Windows.Forms.LinkLabel
    Friend WithEvents PrgBarCalcPeso As System.Windows.Forms.ProgressBar
    Friend WithEvents pan_Causale As System.Windows.Forms.Panel
    Friend WithEvents mnu_Causale As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCausale As System.Windows.Forms.TextBox
    Friend WithEvents lnkAnnullaFiltroCausale As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The short type name RadioButton resolves only because System.Windows.Forms is imported at
    ''' project level. This file's own Imports do not include that namespace.
    ''' </summary>
    Friend WithEvents opzFinoAllaData As RadioButton

    ''' <summary>
    ''' Unlike the controls, this field is not WithEvents, so no Handles clause can bind to its
    ''' events; handlers must be attached with AddHandler. It is Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Private filtroTimer As Timer
    ''' <summary>
    ''' Declared without New, so it is Nothing until a DataSet is assigned. Reading its Tables
    ''' before that raises NullReferenceException.
    ''' </summary>
    Private DSFiltraMovimenti As DataSet
    ''' <summary>
    ''' The non-generic Collection is the Visual Basic one. Its indexes start at 1 and it stores
    ''' items as Object. Keys are case-insensitive strings, and adding a duplicate key throws
    ''' ArgumentException. It is Nothing until created.
    ''' </summary>
    Private CollectionMovimenti As Collection
    ''' <summary>
    ''' A Boolean field starts as False, and this declaration does nothing else to set it.
    ''' </summary>
    Private bitAvviaFiltro As Boolean
    ''' <summary>
    ''' An Integer field starts at 0. If it divides a row count, integer division by 0 throws
    ''' DivideByZeroException, so it needs a positive value before any such use.
    ''' </summary>
    Private pageRows As Integer
End Class
