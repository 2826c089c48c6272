<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_StornaInFatture
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DescrizionePagamento As DataGridViewTextBoxColumn
    Friend WithEvents DataScadenzaRata As DataGridViewTextBoxColumn
    Friend WithEvents ImportoRata As DataGridViewTextBoxColumn
    Friend WithEvents DataPagamento As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A DataGridViewCheckBoxColumn cell can hold True, False or DBNull, so code reading it should
    ''' not assume a Boolean is always there.
    ''' </summary>
    Friend WithEvents Saldato As DataGridViewCheckBoxColumn
    Friend WithEvents Entrata As DataGridViewCheckBoxColumn
    Friend WithEvents Uscita As DataGridViewCheckBoxColumn
    Friend WithEvents TipoDocumento As DataGridViewTextBoxColumn
    Friend WithEvents DescrizioneDoc As DataGridViewTextBoxColumn
    Friend WithEvents NumeroDocumento As DataGridViewTextBoxColumn
    Friend WithEvents DataFattura As DataGridViewTextBoxColumn
    Friend WithEvents ImportoDocumento As DataGridViewTextBoxColumn
    Friend WithEvents IDAnagrafica_ As DataGridViewTextBoxColumn
    Friend WithEvents AccreditoIn As DataGridViewTextBoxColumn
    Friend WithEvents Bloccato As DataGridViewTextBoxColumn
    Friend WithEvents IDTipoConto As DataGridViewTextBoxColumn
    Friend WithEvents ImportoSaldato As DataGridViewTextBoxColumn
    Friend WithEvents ImportoResiduo As DataGridViewTextBoxColumn
    Friend WithEvents IDBancaNominativo As DataGridViewTextBoxColumn
    Friend WithEvents IDBancaAzienda As DataGridViewTextBoxColumn
    Friend WithEvents DescrBancaAzienda As DataGridViewTextBoxColumn
    Friend WithEvents DescrbancaNominativo As DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento As DataGridViewTextBoxColumn
    Friend WithEvents IDAnagrafica As DataGridViewTextBoxColumn
    Friend WithEvents Numerazione As DataGridViewTextBoxColumn
    Friend WithEvents DataDocumento As DataGridViewTextBoxColumn
    Friend WithEvents RagSociale_Nominativo As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As DataGridViewTextBoxColumn
    Friend WithEvents TotaleIVA As DataGridViewTextBoxColumn
    Friend WithEvents TotaleIvato As DataGridViewTextBoxColumn
    Friend WithEvents RitAcconto As DataGridViewTextBoxColumn
    Friend WithEvents NettoAPagare As DataGridViewTextBoxColumn
    Friend WithEvents TotaleSaldato As DataGridViewTextBoxColumn
    Friend WithEvents TotaleSaldoResiduo As DataGridViewTextBoxColumn
    Friend WithEvents opzAdOggi As RadioButton
    Friend WithEvents opzStorno As RadioButton
    Friend WithEvents btnElimina As Button
    Friend WithEvents Panel4 As Panel
    ''' <summary>
    ''' Declared as a Label despite its txt prefix, so it only displays text and cannot take typed
    ''' input.
    ''' </summary>
    Friend WithEvents txtCliente As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Panel6 As Panel
    Friend WithEvents txtCerceXNumDoc As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents panDateRicerca As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents opzMeseCorrente As RadioButton
    Friend WithEvents opzAnno As RadioButton
    Friend WithEvents Label25 As Label
    Friend WithEvents cmbAnno1 As ComboBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents btnEseguiOperazione As Button
    Friend WithEvents btnAnnulla As Button
    Friend WithEvents GroupOperazione As Label
    Friend WithEvents Panel2 As Panel
    ''' <summary>
    ''' TextBox content is always a String; an amount typed here has to be parsed before it can be
    ''' used in arithmetic, and an empty box gives an empty string, not zero.
    ''' </summary>
    Friend WithEvents txtImportoOperazione As TextBox

    ''' <summary>
    ''' Private state fields, none of them set in the code shown here, so until other code assigns
    ''' them the Strings are Nothing, the Integers are 0 and valImportoNC is 0D.
    ''' </summary>
    Private TipoAggiornamento As String
    Private strTipoNominativo As String
    Private intIDBancaNominativo As Integer
    Private intIDNominativo As Integer
    Private intIDTipoDocFattura As Integer
    Private intIDCliente As Integer
    Private intAnnoDocumento As Integer
    ''' <summary>
    ''' Decimal stores base-ten digits exactly, so sums of currency amounts do not pick up the
    ''' rounding errors a Double would bring.
    ''' </summary>
    Private valImportoNC As Decimal

    ''' <summary>
    ''' InitializeComponent must run first, because before it every control field above is Nothing
    ''' and any code touching them would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base class still releases the form even if disposing the
        ' components container throws.
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects must not be touched; components stays Nothing when the designer added no
            ' component that needs the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form.Dispose releases the window handle and disposes the child controls in the
            ' Controls collection, so it must run on every path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
