Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label46 As Label
    Friend WithEvents txtOraTrasporto As TextBox
    Friend WithEvents btnAMezzo As Button
    Friend WithEvents btnCausale As Button
    Friend WithEvents cmbAMezzo As ComboBox
    Friend WithEvents Label24 As Label
    Friend WithEvents btnAspetto As Button
    Friend WithEvents Label36 As Label
    Friend WithEvents cmbCausale As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents dteInizioTrasporto As DateTimePicker
    Friend WithEvents cmbAspetto As ComboBox
    Friend WithEvents cmbPorto As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents btnPorto As Button
    Friend WithEvents Label32 As Label
    Friend WithEvents txtPeso As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents txtNumColli As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents dgDettagli As DataGridView
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Panel7 As Panel
    Friend WithEvents opzRitenutaAcconto As CheckBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents txtPercRitAccSuImp As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents txtPercRitAcconto As TextBox
    Friend WithEvents panelPulsanti As Panel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Label55 As Label
    Friend WithEvents LinkRicavaCF As LinkLabel
    Friend WithEvents Label58 As Label
    Friend WithEvents txtCF_D As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents txtPIVA_D As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents txtProvincia_D As TextBox
    Friend WithEvents txtCap_D As TextBox
End Class
