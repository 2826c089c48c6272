<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Scarica
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbMagazzino As ComboBox
    Friend WithEvents btnMagazzino As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents PanelDettagli As Panel
    Friend WithEvents txtTotQtàScaricata As TextBox
    Friend WithEvents txtTotQtàCaricata As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtDataPrimoCarico As TextBox
    Friend WithEvents txtCostoUltimo As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txtCostoMedio As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents txtDataUltimoCarico As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtDataUltimoScarico As TextBox
    Friend WithEvents panSelezionaArticolo As Panel
    Friend WithEvents btnApriDlgArticolo As Button
    Friend WithEvents txtDescrArticolo As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtCodBarre As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents btnRicercaArt As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents txtIDArticolo As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtCodArticolo As TextBox
    Friend WithEvents btnApriDlgAnagrafica As Button
    Friend WithEvents txtNominativo As TextBox
    Friend WithEvents btnNominativo As Button
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents btnNuovo As Button
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents txtQtàDisponibile As TextBox
    Friend WithEvents panScadenze As Panel
    Friend WithEvents Label32 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label38 As Label

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, so code that reads them before
    ''' assigning them must handle Nothing.
    ''' </summary>
    Private scegli As String
    Private ScegliCodArtBarcode As String

    ''' <summary>
    ''' Integer fields start at 0 until code assigns them, so a freshly constructed form holds 0 in
    ''' each of these.
    ''' </summary>
    Private intNumeroRegistro As Integer
    Private intIDMagazzino As Integer
    Private intIDArticolo As Integer
    Private intIDTipologiaArt As Integer
    Private intIDTipoContatto As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because any later constructor code that touches a
    ''' control would otherwise find its field still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call. On the finalizer path the managed
        ' components may already have been finalized, so they are left alone. components stays
        ' Nothing when the designer added no non-visual components, which is why it is checked.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container also disposes every component added to it.
            components.Dispose()
        End If
        ' The base call disposes the form's child controls and its window handle. It runs on both
        ' paths, so it sits outside the If.
        MyBase.Dispose(disposing)
    End Sub
End Class
