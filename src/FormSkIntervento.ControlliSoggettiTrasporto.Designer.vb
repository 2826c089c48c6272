Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtNominativoCompilatore As System.Windows.Forms.TextBox
    Friend WithEvents txtIndirizzoProprietario As System.Windows.Forms.TextBox
    Friend WithEvents txtComuneProprietario As System.Windows.Forms.TextBox
    Friend WithEvents btnProprietario As System.Windows.Forms.Button
    Friend WithEvents txtCapProprietario As System.Windows.Forms.TextBox
    Friend WithEvents txtRagSocProprietario As System.Windows.Forms.TextBox
    Friend WithEvents txtProvProprietario As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoCaricatore As System.Windows.Forms.TextBox
    Friend WithEvents txtComuneCaricatore As System.Windows.Forms.TextBox
    Friend WithEvents btnCaricatore As System.Windows.Forms.Button
    Friend WithEvents txtCapCaricatore As System.Windows.Forms.TextBox
    Friend WithEvents txtRagSocCaricatore As System.Windows.Forms.TextBox
    Friend WithEvents txtProvCaricatore As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzoCommittente As System.Windows.Forms.TextBox
    Friend WithEvents txtCOmuneCommittente As System.Windows.Forms.TextBox
    Friend WithEvents btnCommittente As System.Windows.Forms.Button
    Friend WithEvents txtCapCommittente As System.Windows.Forms.TextBox
    Friend WithEvents txtRagSocCommittente As System.Windows.Forms.TextBox
    Friend WithEvents txtProvCommittente As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtComuneLuogoScarico As System.Windows.Forms.TextBox
    Friend WithEvents txtCapLuogoScarico As System.Windows.Forms.TextBox
    Friend WithEvents txtProvLuogoScarico As System.Windows.Forms.TextBox
    Friend WithEvents lnkPuliscacampidatiCompilatore As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPulisciCampivettore As System.Windows.Forms.LinkLabel
    Friend WithEvents opzStampaSchedaTrasporto As System.Windows.Forms.CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents btnVettore As Button
    Friend WithEvents txtVettore As TextBox
    Friend WithEvents lnkCaricaDatiDestinazioneInLuogoScarico As LinkLabel
    Friend WithEvents Label91 As Label
    Friend WithEvents txtIndirizzoVettore As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents txtTelVettore As TextBox
    Friend WithEvents txtPivaVettore As TextBox
    Friend WithEvents txtComuneVettore As TextBox
    Friend WithEvents txtCapVettore As TextBox
End Class
