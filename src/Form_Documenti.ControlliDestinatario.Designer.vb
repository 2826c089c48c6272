Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the recipient and second-address controls as Friend WithEvents fields, so handlers
    ''' in any part of this partial class can bind to their events with Handles clauses.
    ''' </summary>
    Friend WithEvents opzIvaSospesa As System.Windows.Forms.CheckBox
    Friend WithEvents lblTipologiaNominativo As System.Windows.Forms.Label
    Friend WithEvents txtIDTipologiaSoggetto As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTipoContatto As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cmbNazione_D is declared as a TextBox, not a ComboBox, so its country value is plain text
    ''' with no item list of its own.
    ''' </summary>
    Friend WithEvents btnNazioneD As System.Windows.Forms.Button
    Friend WithEvents cmbNazione_D As System.Windows.Forms.TextBox
    Friend WithEvents txtCittà_D As System.Windows.Forms.TextBox
    Friend WithEvents btnComuneD1 As System.Windows.Forms.Button
    Friend WithEvents Label55 As System.Windows.Forms.Label
    ''' <summary>
    ''' LinkRicavaCF is a LinkLabel, so it reacts through its LinkClicked event rather than a button
    ''' Click.
    ''' </summary>
    Friend WithEvents LinkRicavaCF As System.Windows.Forms.LinkLabel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtCF_D As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtPIVA_D As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    ''' <summary>
    ''' The fields ending in _D2 repeat this set for a second address, so a field added to one block
    ''' needs its counterpart in the other to keep them parallel.
    ''' </summary>
    Friend WithEvents txtProvincia_D As System.Windows.Forms.TextBox
    Friend WithEvents txtCap_D As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo_D As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtRagSoc_D As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents LinkAltriIndirizzi As System.Windows.Forms.LinkLabel
    Friend WithEvents btnNazioneD2 As System.Windows.Forms.Button
    Friend WithEvents cmbNazione_D2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCittà_D2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnComuneD2 As System.Windows.Forms.Button
    Friend WithEvents LinkUgualeAlDestinatario As System.Windows.Forms.LinkLabel
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtProvincia_D2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCap_D2 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo_D2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field is spelled txtRagSociale_D2, not txtRagSoc_D2, so code that follows the _D naming
    ''' pattern must use this spelling.
    ''' </summary>
    Friend WithEvents txtRagSociale_D2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TabDettagliDocumento is a TabPage, which holds other controls rather than taking input
    ''' itself.
    ''' </summary>
    Friend WithEvents TabDettagliDocumento As System.Windows.Forms.TabPage
End Class
