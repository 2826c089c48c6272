Partial Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage_Desk As TabPage
    Friend WithEvents MetroTile_Veicoli As Button
    Friend WithEvents TabPage_Veicoli As TabPage
    Friend WithEvents TabPage_Utilità As TabPage
    Friend WithEvents TabPage_DocVendita As TabPage
    Friend WithEvents TabPage_DocFornitore As TabPage
    Friend WithEvents TabPage_Magazzino As TabPage
    Friend WithEvents TabPage_Pagamenti As TabPage
    Friend WithEvents TabPage_Anagrafiche As TabPage
    Friend WithEvents TabPage_Contabilità As TabPage
    Friend WithEvents TabPage_WebService As TabPage
    Friend WithEvents MetroTile_DocVendita As Button
    Friend WithEvents MetroTile_WebService As Button
    Friend WithEvents MetroTile_Contabilità As Button
    Friend WithEvents MetroTile_Pagamenti As Button
    Friend WithEvents MetroTile_Magazzino As Button
    Friend WithEvents MetroTile_DocFornitore As Button
    Friend WithEvents MetroTile_Utilità As Button
    Friend WithEvents MetroTile_Anagrafiche As Button
    Friend WithEvents btnGestioneContratti As Button
    Friend WithEvents btnVeicoliInVendita As Button
    Friend WithEvents btnSkIntervento As Button
    Friend WithEvents btnSchedaVeicolo As Button
    Friend WithEvents btnFattNotaDiAccredito As Button
    Friend WithEvents btnPrenventivoVendita As Button
    Friend WithEvents btnFattProforma As Button
    Friend WithEvents MnuGeneraFattDaOrdine As Button
    Friend WithEvents btnVBancoDoc As Button
    Friend WithEvents MnuVBancoModTouch As Button
    Friend WithEvents btnOrdiniCliente As Button
    Friend WithEvents btnDDT As Button
    Friend WithEvents btnFattAcc As Button
    Friend WithEvents btnFattImmediata As Button
    Friend WithEvents MnuRegPrimaNotaCorrispettivi As Button
    Friend WithEvents btnScadenzarioIva As Button
    Friend WithEvents MnuGiroconto As Button
    Friend WithEvents btnSituazionePatrimoniale As Button
    Friend WithEvents btnPrimaNotaIva As Button
    Friend WithEvents btnPrimaNotaContabile As Button
    Friend WithEvents btnInvioSuPrestashop As Button
    Friend WithEvents btnOrdiniWeb As Button

End Class
