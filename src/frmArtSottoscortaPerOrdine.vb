Imports ObveVik.FunzioniGlobali
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports ObveVikVB
Imports ObveVik.GestioneCentriDiCosto
Imports ObveVik.Ordini

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer and not WithEvents, so it raises no events to this form; it stays
    ''' Nothing until something assigns it, and any code that uses it must allow for that.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Sconto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitScontato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitScontatoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CentroDiCosto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleImposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDarticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCodIva As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDCategorie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Importo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Provv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ProvvigioneFissa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents percentRic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents prezzoAcquisto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents przAcquistoIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotImponibileRicavo As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Another check box column, so its cell values follow the same Boolean, CheckState or null
    ''' rules as the selection column above.
    ''' </summary>
    Friend WithEvents CalcRitAcconto As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QtaConsegnata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtaDaConsegnare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Magazzino As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colTipoConto As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDColore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScaricaMagazzino As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdFornRiferimento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomeFornitoreRif As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents colIDMagazzino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ImportoCompenso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_CompSaldato As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_SottoCategoria As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_Marca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_quantitàMinima As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The last grid column field. A column declared here but never added to the grid's Columns
    ''' collection does not appear, and cell access through its name or index then fails.
    ''' </summary>
    Friend WithEvents col_quantitàOrdinata As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Public Integer fields start at 0 until a caller sets them. Code reading them before
    ''' assignment therefore sees 0, not a missing value.
    ''' </summary>
    Public intIDTipoDoc_Fattura_Vbanco As Integer
    Public intIDDoc_Fattura_Vbanco_Origine As Integer
    ''' <summary>
    ''' Private and Integer, so it starts at 0 and can only be changed from inside this class.
    ''' </summary>
    Private intIDDocumentoOrdine As Integer
    ''' <summary>
    ''' Boolean fields start as False, so any behaviour gated on this flag stays off until code in
    ''' the class sets it to True.
    ''' </summary>
    Private bitAvviSpostamentoColonne As Boolean
    ''' <summary>
    ''' Private Boolean that starts False. Only code inside this class can set it.
    ''' </summary>
    Private _PROVV_IMPOST_IN_TABELLA As Boolean

    ''' <summary>
    ''' Public and Integer, so outside code can set it directly. It reads 0 if no caller sets it.
    ''' </summary>
    Public intAnnoDocumento As Integer
    ''' <summary>
    ''' A Public String that is Nothing until assigned, so calling instance methods such as Trim or
    ''' Equals on it before then throws. Comparing with the VB = operator or String.IsNullOrEmpty
    ''' does not throw.
    ''' </summary>
    Public FormPadre As String
    ''' <summary>
    ''' Private Integer with a default of 0. Code reading it before assignment cannot tell that from
    ''' a real 0.
    ''' </summary>
    Private intTipoDocumento As Integer
    ''' <summary>
    ''' Private String that is Nothing until assigned, with the same null behaviour as FormPadre.
    ''' </summary>
    Private strNomeDocumento As String
    ''' <summary>
    ''' Private Boolean that starts False and stays so unless code in this class changes it.
    ''' </summary>
    Private Registra As Boolean
End Class
