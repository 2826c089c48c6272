Imports System.ComponentModel
Imports ClosedXML.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    'Necessario per Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being Public, this field can be set by any code holding a reference to the form, including
    ''' before the form is shown; it is Nothing until assigned.
    ''' </summary>
    Public _ChooseAggRate As String
    ''' <summary>
    ''' Class-level Dim declarations are Private. Integer identifier fields such as this one start
    ''' at 0, so until a value is assigned, 0 is what the form sees.
    ''' </summary>
    Dim intIDFornitore As Integer
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    Dim intTipoDocumento As Integer
    Dim intIDFattura As Integer
    Dim intAnnoDocumento As Integer
    Dim strDescrPagamento As String
    ''' <summary>
    ''' Decimal holds amounts exactly in base ten, so sums of these amounts do not pick up the
    ''' binary rounding errors Double would add; for example, 0.1 + 0.2 is exactly 0.3 in Decimal.
    ''' </summary>
    Dim valImportoSaldato As Decimal
    Dim valImportoDaSaldare As Decimal
    Dim ValTotaleIvato As Decimal
    Dim UltimaRataSaldata As String
    Dim TotImpRateSaldate As Decimal
    ''' <summary>
    ''' A plain Date cannot be Nothing: unassigned, it holds Date.MinValue, unlike the nullable
    ''' _dataRegistrazioneOriginale.
    ''' </summary>
    Dim DataDocumento As Date
    Dim strDescrizioneDoc As String
    ''' <summary>
    ''' Date? is Nothing until assigned, and HasValue tells whether a date is present. In Visual
    ''' Basic, comparing it while empty yields Nothing, which an If treats as False, so with no
    ''' stored date both x &lt; d and x &gt;= d take the Else branch.
    ''' </summary>
    Dim _dataRegistrazioneOriginale As Date?
    ''' <summary>
    ''' Every String below starts as Nothing. The &amp; operator treats Nothing as an empty string,
    ''' so "A" &amp; strCAP gives "A", but calling a method such as Trim on an unassigned field
    ''' throws NullReferenceException; String.IsNullOrEmpty covers both cases.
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
    ''' The second address group, suffixed 2, mirrors the first but has no counterparts for strPiva
    ''' and strCF.
    ''' </summary>
    Dim strIndirizzo2 As String
    Dim strCitta2 As String
    Dim strProvincia2 As String
    Dim strCAP2 As String
    Dim strNazione2 As String
    Dim intIDDestPredefinita As Integer
    ''' <summary>
    ''' These fields store column positions in a grid so code can address cells by number. Each
    ''' starts at 0, which is itself a valid column index, so reading one before it is assigned
    ''' addresses the first column instead of raising an error. If columns are added or removed, the
    ''' stored indexes no longer match until they are reassigned.
    ''' </summary>
    Dim nCol_CalcRitAcconto As Integer
    Dim nCol_AliquotaIVA As Integer
    Dim nCol_IDCodIva As Integer
    Dim nCol_IDTipoConto As Integer
    Dim ncol_TipoConto As Integer
    Dim nCol_Importo4Dec As Integer

    ''' <summary>
    ''' Like the indexes above, this starts at 0 and stays accurate only while the grid's set of
    ''' columns is unchanged.
    ''' </summary>
    Dim ncol_Importo As Integer


End Class
