Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports ClosedXML.Excel
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Saraff.Twain
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports AppFC.ExcelXml
Imports System.Net.Mail
Imports ObveVik.UserControls
Imports System.Drawing.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-style container typed as IContainer; it is Private, so only this class can add
    ''' components to it or reach it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtLibero3 As TextBox
    Friend WithEvents btnLibero3 As Button
    Friend WithEvents Label136 As Label
    Friend WithEvents del_Libero2 As LinkLabel
    Friend WithEvents txtLibero2 As TextBox
    Friend WithEvents btnLibero2 As Button
    Friend WithEvents Label135 As Label
    Friend WithEvents del_Libero1 As LinkLabel
    Friend WithEvents txtLibero1 As TextBox
    Friend WithEvents btnLibero1 As Button
    Friend WithEvents Label134 As Label
    ''' <summary>
    ''' One ToolTip component can serve many controls, with each control's tip set through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnAnteprimaStampa As Button
    Friend WithEvents txtIDConto As TextBox
    Friend WithEvents btnApriDlgConti As Button
    Friend WithEvents btnApriElenco As Button
    Friend WithEvents txtDescrizioneConto As TextBox
    Friend WithEvents Label2 As Label
    ''' <summary>
    ''' Invoice-line columns; AliquotaIVA, colTipoConto and CentroDiCosto are link columns, whose
    ''' cells render as hyperlinks and report clicks through CellContentClick, and each is paired
    ''' with an id text column: IDCodIva, IDTipoConto and IDCentroDiCosto.
    ''' </summary>
    Friend WithEvents IDRiga As DataGridViewTextBoxColumn
    Friend WithEvents IDRegFattura As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The two amount columns, col_Importo4Dec and col_Importo, are addressed through the index
    ''' fields nCol_Importo4Dec and ncol_Importo.
    ''' </summary>
    Friend WithEvents col_Importo4Dec As DataGridViewTextBoxColumn
    Friend WithEvents col_Importo As DataGridViewTextBoxColumn
    Friend WithEvents IDCodIva As DataGridViewTextBoxColumn
    Friend WithEvents AliquotaIVA As DataGridViewLinkColumn
    Friend WithEvents Descrizione As DataGridViewTextBoxColumn
    Friend WithEvents TotImponibile As DataGridViewTextBoxColumn
    Friend WithEvents TotImposta As DataGridViewTextBoxColumn
    Friend WithEvents IDTipoConto As DataGridViewTextBoxColumn
    Friend WithEvents colTipoConto As DataGridViewLinkColumn
    Friend WithEvents Col_CalcRitAcconto As DataGridViewCheckBoxColumn
    Friend WithEvents CentroDiCosto As DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Integer copy of the supplier id shown in txtIDFornitore; until assigned it holds 0.
    ''' </summary>
    Private intIDFornitore As Integer
    ''' <summary>
    ''' A Public String field, so any code holding the form can read or set it, even before the form
    ''' is shown; it starts as Nothing.
    ''' </summary>
    Public _ChooseAggRate As String
    'indica il click del tasto btnRegistra
    Dim Registra As Boolean
    'variabile che controlla che i campi obligatori siano compilati
    Dim CampiOK As Boolean
    'tipo di documento registrato
    Dim intTipoDocumento As Integer

    'comtiene il valore numerioco automatico che poi verra trasformato
    'in un codice alfanumerico tipo fattura 1 - 20014
    Dim intIDFattura As Integer

    'anno di registrazione
    Dim intAnnoDocumento As Integer


    ''' <summary>
    ''' Class-level Strings start as Nothing; joining them with &amp; treats Nothing as an empty
    ''' string, but calling a method on one, such as Trim, throws NullReferenceException.
    ''' </summary>
    Dim strDescrPagamento As String

    'importo pagato
    Dim valImportoSaldato As Decimal

    'importo da pagare
    Dim valImportoDaSaldare As Decimal


    ''' <summary>
    ''' Decimal keeps amounts exact in base ten, so 0.10 + 0.20 gives exactly 0.30, which Double
    ''' would not.
    ''' </summary>
    Dim ValTotaleIvato As Decimal

    'coolection delle scadenze con 

    ''' <summary>
    ''' Stored as a String rather than a Date, so it has to be parsed before it can be compared with
    ''' any date.
    ''' </summary>
    Dim UltimaRataSaldata As String

    ''' <summary>
    ''' Running total that starts at 0, kept as Decimal like the other amount fields.
    ''' </summary>
    Dim TotImpRateSaldate As Decimal

    ''' <summary>
    ''' A plain Date cannot be Nothing; if never assigned it holds Date.MinValue, which compares
    ''' earlier than any real document date.
    ''' </summary>
    Dim DataDocumento As Date

    Dim strDescrizioneDoc As String
    ''' <summary>
    ''' As a nullable Date, HasValue tells whether a date was ever stored, a state DataDocumento
    ''' cannot express; reading .Value while it is empty throws InvalidOperationException.
    ''' </summary>
    Private _dataRegistrazioneOriginale As Date?

    ''' <summary>
    ''' Name and address strings for the current contact; strCAP is a String, so a value with a
    ''' leading zero such as 00100 keeps it, where an Integer would drop it.
    ''' </summary>
    Dim strRagSoc As String
    Dim strRagSoc2 As String
    Dim strIndirizzo As String
    Dim strCitta As String
    Dim strProvincia As String
    Dim strCAP As String
    Dim strNazione As String
    Dim strPiva As String
    Dim strCF As String

    ''' <summary>
    ''' A second address set with suffix 2, plus intIDDestPredefinita; strRagSoc2 belongs to the
    ''' first block, so the suffix alone does not show which block a field belongs to.
    ''' </summary>
    Dim strIndirizzo2 As String
    Dim strCitta2 As String
    Dim strProvincia2 As String
    Dim strCAP2 As String
    Dim strNazione2 As String
    Dim intIDDestPredefinita As Integer

    ' variabili usate come indice delle colonne di datagrid dgRighe
    Dim nCol_CalcRitAcconto As Integer
    ''' <summary>
    ''' Column indexes into the line grid; unassigned Integer fields start at 0, which is itself a
    ''' valid index, so a missed assignment would silently read the first column instead of failing.
    ''' </summary>
    Dim ncol_IDCentroDiCosto As Integer
    Dim ncol_CentroDiCosto As Integer
    ''' <summary>
    ''' The indexes come in id/display pairs: nCol_IDCodIva with nCol_AliquotaIVA, nCol_IDTipoConto
    ''' with ncol_TipoConto, and ncol_IDCentroDiCosto with ncol_CentroDiCosto; VB ignores case in
    ''' identifiers, so the mixed nCol/ncol spelling makes no difference.
    ''' </summary>
    Dim nCol_AliquotaIVA As Integer
    Dim nCol_IDCodIva As Integer
    Dim nCol_IDTipoConto As Integer
    Dim ncol_TipoConto As Integer
    Dim nCol_Importo4Dec As Integer
    Dim ncol_Importo As Integer

End Class
