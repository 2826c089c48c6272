Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnlinkedin As System.Windows.Forms.Button
    Friend WithEvents btnyoutube As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents mnuCambiaColore As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CambiaColoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkGreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LightPurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkPurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TealToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkBlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YellowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkOrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DarkRedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColoreDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LimeGreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaPulsanteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBackupDb As System.Windows.Forms.Button
    Friend WithEvents btnTeleassistenza As System.Windows.Forms.Button
    Friend WithEvents btnElencoScadenze As System.Windows.Forms.Button
    Friend WithEvents MnuGestioneMultiazienda As System.Windows.Forms.Button
    Friend WithEvents btnArchvioDoc As System.Windows.Forms.Button
    Friend WithEvents btnImpostazioni As System.Windows.Forms.Button
    Friend WithEvents MnuAttivaSoftware As System.Windows.Forms.Button
    Friend WithEvents MnuAggiornamentiDisponibili As System.Windows.Forms.Button
End Class
