Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgDettagli As DataGridView
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label22 As Label
    Friend WithEvents btnCancVeicoliAss As Button
    Friend WithEvents txtIDVeicoloCliente As TextBox
    Friend WithEvents txtKMPercorsi As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents txtTelaio As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents txtTarga As TextBox
    Friend WithEvents txtModelloAuto As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents btnVeicolo As Button
    Friend WithEvents cmbMarca As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents lnkcancellaCentriCosto As LinkLabel
    Friend WithEvents btnCentriDiCosto As Button
    Friend WithEvents lblCentriDiCosto As Label
    Friend WithEvents btnRifFattura As Button
    Friend WithEvents cmbCentriDiCosto As ComboBox
    Friend WithEvents pannelloInsRapido As Panel
    Friend WithEvents txtPrz4Dec As TextBox
    Friend WithEvents lblMsgBarcode As Label
    Friend WithEvents txtIDArticolo As TextBox
    Friend WithEvents lblPrezzo As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents txtQta As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents btnAggiungiAlDoc As Button
    Friend WithEvents txtBarcode As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtCodArticolo As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents txtPrezzo As TextBox
    Friend WithEvents txtPrezzoIvato As TextBox
    Friend WithEvents btnArticoliCLiente As Button
    Friend WithEvents btnInsServizi As Button
End Class
