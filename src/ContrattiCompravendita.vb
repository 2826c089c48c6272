Imports System.Data.SqlClient
Imports ClosedXML.Excel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblPivaVenditore As Label
    Friend WithEvents txtPivaVenditore As TextBox
    Friend WithEvents lblPivaAcquirente As Label
    Friend WithEvents txtPivaAcquirente As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    ''' <summary>
    ''' A RadioButton with AutoCheck on unchecks its siblings in the same parent container. These
    ''' four contract types are exclusive only if they share one parent, so moving one to another
    ''' container breaks that rule.
    ''' </summary>
    Friend WithEvents opzContr_Vendita As RadioButton
    Friend WithEvents opzContr_Acquisto As RadioButton
    Friend WithEvents opzContr_ContoVendita As RadioButton
    Friend WithEvents opzContr_Permuta As RadioButton
    Friend WithEvents Label25 As Label
    Friend WithEvents txtAccessori As TextBox
    ''' <summary>
    ''' Each CheckBox exposes Checked as a Boolean. Its state has to be saved and restored together
    ''' with the warranty expiry date fields that follow it.
    ''' </summary>
    Friend WithEvents chkInGaranzia As CheckBox
    Friend WithEvents chkProlungaGaranzia As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents dteDataScadGaranzia As DateTimePicker
    Friend WithEvents txtDataScadGaranzia As MaskedTextBox
    Friend WithEvents pan_vendita As Panel
    Friend WithEvents pan_garanzia As Panel
    Friend WithEvents Label60 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents pan_RichiediInfo As Panel
    Friend WithEvents lnk_RichiediInformazioni As LinkLabel
    Friend WithEvents Label61 As Label
    Friend WithEvents panelPulsanti As Panel
    Friend WithEvents btnHelp As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents btnAnteprimaStampa As Button
    Friend WithEvents btnReportPdf As Button
    Friend WithEvents btnRegistra As Button
    Friend WithEvents btnNuovo As Button
    Friend WithEvents btnOraAttuale As Button

    ''' <summary>
    ''' Registra is Public and starts as False. Code outside the form can read or set it, for
    ''' example after the dialog closes.
    ''' </summary>
    Public Registra As Boolean
    'VARIABILI DI MODULO
    Private DataDocumento As Date
    ''' <summary>
    ''' Both integers start at 0. Zero cannot be told apart from a real stored value, so the code
    ''' must set them before it uses them to pick a document type or year.
    ''' </summary>
    Private intTipoDocumento As Integer
    Private intAnnoDocumento As Integer
    ''' <summary>
    ''' intIDContratto is Public and starts at 0. A caller can set it before the form is shown. A
    ''' value of 0 marks no contract selected only as long as real contract IDs are never zero.
    ''' </summary>
    Public intIDContratto As Integer

End Class
