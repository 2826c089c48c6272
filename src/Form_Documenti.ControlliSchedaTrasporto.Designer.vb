Partial Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPivaProprietario As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents txtTelCaricatore As TextBox
    Friend WithEvents txtPivaCaricatore As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents txtTelCommittente As TextBox
    Friend WithEvents txtPivaCommittente As TextBox
    Friend WithEvents lnkcaricaDatiDestinatarioInProprietario As LinkLabel
    Friend WithEvents lnkcaricaDatiIntestatarioInCaricatore As LinkLabel
    Friend WithEvents lnkcaricaDatiIntestatarioInCommittente As LinkLabel
    Friend WithEvents txtIndirizzoLuogoCarico As TextBox
    Friend WithEvents txtComuneLuogoCarico As TextBox
    Friend WithEvents txtCapLuogoCarico As TextBox
    Friend WithEvents txtProvLuogoCarico As TextBox
    Friend WithEvents txtNominativoCompilatore As TextBox
    Friend WithEvents txtIndirizzoProprietario As TextBox
    Friend WithEvents txtComuneProprietario As TextBox
    Friend WithEvents btnProprietario As Button
    Friend WithEvents txtCapProprietario As TextBox
    Friend WithEvents txtRagSocProprietario As TextBox
    Friend WithEvents txtProvProprietario As TextBox
    Friend WithEvents Label90 As Label
    Friend WithEvents txtIndirizzoCaricatore As TextBox
    Friend WithEvents txtComuneCaricatore As TextBox
    Friend WithEvents btnCaricatore As Button
    Friend WithEvents txtCapCaricatore As TextBox
    Friend WithEvents txtRagSocCaricatore As TextBox
    Friend WithEvents txtProvCaricatore As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents txtIndirizzoCommittente As TextBox
    Friend WithEvents txtCOmuneCommittente As TextBox
    Friend WithEvents btnCommittente As Button
    Friend WithEvents txtCapCommittente As TextBox
    Friend WithEvents txtRagSocCommittente As TextBox
    Friend WithEvents txtProvCommittente As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents Label35 As Label
End Class
