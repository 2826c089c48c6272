Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Zen.Barcode
Imports Utility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkAvviaRegLogAttività As CheckBox
    Friend WithEvents chkCheckConnessione As CheckBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtNumGGPreavvVeicoli As TextBox
    Friend WithEvents opzAvvisaScadenze As CheckBox
    Friend WithEvents Label59 As Label
    Friend WithEvents txtNumGGPreavvScad As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents opzLogin As CheckBox
    Friend WithEvents chkNumSecObbligatoria As CheckBox
    Friend WithEvents chkAvvisaSeTargaNonInserita As CheckBox
    Friend WithEvents Panel35 As Panel
    Friend WithEvents btnSaveLayout As Button
    ''' <summary>
    ''' The same empty-selection rule applies: SelectedIndex is -1 until an item is chosen or set
    ''' from code.
    ''' </summary>
    Friend WithEvents cmbLayoutPrint As ComboBox
    Friend WithEvents Label51 As Label

    ''' <summary>
    ''' A String field starts as Nothing, so it holds no path until code in this class assigns one.
    ''' </summary>
    Private strFileName As String
    ''' <summary>
    ''' Starts at 0, so code that reads it before it is assigned sees 0, which cannot be told apart
    ''' from a stored id of 0 using this field alone.
    ''' </summary>
    Private intIDAzienda As Integer
    ''' <summary>
    ''' A Boolean field starts as False until it is set.
    ''' </summary>
    Private Registra As Boolean

    ''' <summary>
    ''' These four counters start at 0. With VB's default integer overflow checking, adding 1 past
    ''' 2147483647 raises OverflowException instead of wrapping around.
    ''' </summary>
    Private intNUmApertureSk1 As Integer
    Private intNUmApertureSk2 As Integer
    Private intNUmApertureSk3 As Integer
    Private intNUmApertureSk4 As Integer

    ''' <summary>
    ''' Starts as False, so any behaviour guarded by this flag stays off until code in this class
    ''' sets it.
    ''' </summary>
    Private bitAttivaModificaInSkDoc As Boolean

End Class
