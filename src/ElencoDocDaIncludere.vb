<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ElencoDocDaIncludere
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TotaleIvato As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RagSociale_Nominativo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDRiga As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento_Dett As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scegli As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NumeroDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodiceArticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitàMisura As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AliquotaIVA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantità As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtaConsegnata As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtaDaConsegnare As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialeLotto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scadenza As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Taglia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Colore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Listino As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrezzoUnitario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sconto1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImpostaRiga As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotaleRiga As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDarticolo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite its prefix, lnkTotIvato is a plain Label, not a LinkLabel, so it raises no
    ''' LinkClicked event.
    ''' </summary>
    Friend WithEvents lnkTotIvato As System.Windows.Forms.Label
    Friend WithEvents lblTotIVA As System.Windows.Forms.Label
    Friend WithEvents lblTotaleFatt As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents lblTotImponibile As System.Windows.Forms.Label
    Friend WithEvents btnAggiungiAlDoc As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Class-level Dim fields are Private to the form and start at 0, False or Nothing until
    ''' assigned, so this ID and intModPag read as 0 before any code sets them.
    ''' </summary>
    Dim intIDAnagraficaAssociata As Integer
    Dim intModPag As Integer

    ''' <summary>
    ''' This is the Visual Basic Collection, created once per form instance and shared by all its
    ''' methods; it is indexed from 1, accepts optional string keys, and throws ArgumentException if
    ''' an item is added with a key already present.
    ''' </summary>
    Dim CollectionDocSelezionati As New Collection

    ''' <summary>
    ''' Both document type IDs are plain Integers that stay 0 until set, so 0 is what any code
    ''' reading them sees before assignment.
    ''' </summary>
    Dim intIDTipoDocumentoContenitore As Integer
    Dim intIDTipoDocElencoDaIncludere As Integer

    ''' <summary>
    ''' Visual Basic runs field initializers before the body of Sub New, so this flag is already
    ''' False while InitializeComponent sets control properties, which can raise events such as
    ''' CheckedChanged or SelectedIndexChanged.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates every control field declared above and sets their properties, so
    ''' any code that touches a control must run after this call or it will find the field still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose is called explicitly or the form is closed, and False
        ' when called from the finalizer, where other managed objects must not be touched;
        ' components stays Nothing when no designer component needed the container, hence the
        ' check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whatever the value of disposing, and disposes the form
        ' together with its child controls, releasing their window handles.
        MyBase.Dispose(disposing)
    End Sub
End Class
