Partial Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataDocIncluso As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDClienteDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDFornitoreInc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Elimina As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnInsAllegato As System.Windows.Forms.Button
    Friend WithEvents btnDelAllegato As System.Windows.Forms.Button
    Friend WithEvents btnApriAllegato As System.Windows.Forms.Button
    Friend WithEvents btnVIsPercorso As System.Windows.Forms.Button
    Friend WithEvents btnAcquisisci As System.Windows.Forms.Button
    Friend WithEvents del_Libero3 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLibero3 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero3 As System.Windows.Forms.Button
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents del_Libero2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLibero2 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero2 As System.Windows.Forms.Button
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents del_Libero1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtLibero1 As System.Windows.Forms.TextBox
    Friend WithEvents btnLibero1 As System.Windows.Forms.Button
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnAnteprimaStampa As System.Windows.Forms.Button
    Friend WithEvents txtIDConto As System.Windows.Forms.TextBox
    Friend WithEvents btnApriDlgConti As Windows.Forms.Button
    Friend WithEvents btnApriElenco As Windows.Forms.Button
    Friend WithEvents txtDescrizioneConto As Windows.Forms.TextBox
    Friend WithEvents Label11 As Windows.Forms.Label
    Friend WithEvents ToolStrip2 As Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MnuOrdineAlFornitore As Windows.Forms.ToolStripMenuItem
End Class
