<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnApriAllegato As System.Windows.Forms.Button
    Friend WithEvents btnVIsPercorso As System.Windows.Forms.Button
    Friend WithEvents IDDocIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RagioneSociale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescrizioneDocumento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NumDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnEscludiSelezionato As System.Windows.Forms.Button
    Friend WithEvents del_Libero3 As System.Windows.Forms.LinkLabel
    Friend WithEvents pannelloInsRapido As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSelSconto As System.Windows.Forms.Button
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lmk_AnnullaSpesaAggintiva As System.Windows.Forms.LinkLabel
    Friend WithEvents btnSpese As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents btnInsAllegato As System.Windows.Forms.Button
    Friend WithEvents btnDelAllegato As System.Windows.Forms.Button
    Friend WithEvents btnAcquisisci As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewTextBoxColumn81 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn82 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn83 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn84 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn85 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn86 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn87 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn88 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn89 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn90 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn91 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
