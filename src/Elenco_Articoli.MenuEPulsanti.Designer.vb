Partial Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContextMenuEsporta As ContextMenuStrip
    Friend WithEvents MnuEsportaSelezionati As ToolStripMenuItem
    Friend WithEvents MnuEsportaFiltrati As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label1 As Label
    Friend WithEvents btnImpostaCaratteriInDG As Button
    Friend WithEvents btnMostraNascondiCOlonneInDG As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents lnkDeseleziona As LinkLabel
    Friend WithEvents btnEtichette As Button
    Friend WithEvents ContextMenuStampaEtichette As ContextMenuStrip
    Friend WithEvents MnuStampA4 As ToolStripMenuItem
    Friend WithEvents MnuStampPerEtichette As ToolStripMenuItem
    Friend WithEvents Panel4 As Panel
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents lnkDeselezionaTutti As LinkLabel
    Friend WithEvents Label6 As Label
    Friend WithEvents DataGridViewTextBoxColumn27 As DataGridViewTextBoxColumn
    Friend WithEvents btnChiudi As Button
    Friend WithEvents btnElimina As Button
    Friend WithEvents btnConferma As Button
    Friend WithEvents btnEsportaArticoli As Button
    Friend WithEvents btnPreviewStampa As Button
    Friend WithEvents btnCopiaInArchivi As Button
    Friend WithEvents txtCodArticolo As TextBox
    Friend WithEvents lblDescr As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbCategoria As ComboBox
    Friend WithEvents txtStrCodArt As TextBox
    Friend WithEvents txtBarcode As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents opzCheiniziaPerDescr As RadioButton
    Friend WithEvents opzCheContieneDescr As RadioButton
    Friend WithEvents txtIDCategoria As TextBox
    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents lnkGeneraBarcode As LinkLabel
    Friend WithEvents lnkAggiornaDatiProdotto As LinkLabel
    Friend WithEvents lnkAggiornaListini As LinkLabel
    Friend WithEvents lnkAggiornaGiacenze As LinkLabel
    Friend WithEvents lnkAggPrezziArtCompsto As LinkLabel
End Class
