Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Management
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports Zen.Barcode

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDelImage As System.Windows.Forms.Button
    Friend WithEvents btnInsFoto As System.Windows.Forms.Button
    Friend WithEvents btnAddScadenzaAuto As System.Windows.Forms.Button
    Friend WithEvents btnNuovoIntervento As System.Windows.Forms.Button
    Friend WithEvents btnEliminaIntervento As System.Windows.Forms.Button
    Friend WithEvents btnVisualizzaIntervento As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    ''' <summary>
    ''' From here on, types are written without the System.Windows.Forms prefix used above; the
    ''' declared types are the same kinds of control.
    ''' </summary>
    Friend WithEvents btnApriDoc As Button
    Friend WithEvents Label70 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents txtFiltraCodMotore As TextBox
    Friend WithEvents txtAlimentazione As TextBox
    ''' <summary>
    ''' A LinkLabel raises LinkClicked rather than relying on Click, and the link area covers its
    ''' text unless set otherwise.
    ''' </summary>
    Friend WithEvents lnkDatiContattoCliente As LinkLabel
    Friend WithEvents txtCodTipoVeicolo As TextBox
    Friend WithEvents btnSKTipoVeicolo As Button
    Friend WithEvents Label77 As Label
    Friend WithEvents lnkRicercaTipoVeicolo As LinkLabel

    ''' <summary>
    ''' Class-level Dim fields are Private; this Integer holds 0 until assigned, so 0 is the value
    ''' seen before any vehicle is set.
    ''' </summary>
    Dim intIDVeicoloCliente As Integer
    ''' <summary>
    ''' Also Private and 0 until assigned, kept apart from intIDVeicoloCliente so both IDs can be
    ''' held at once.
    ''' </summary>
    Dim intIDIntervento As Integer
    ''' <summary>
    ''' Starts as False like every Boolean field, so whatever it guards stays off until code sets it
    ''' True.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean
End Class
