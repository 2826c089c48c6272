<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form_Pagamento
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lnkAltreInfo As LinkLabel
    Friend WithEvents lnkAnnullaAssociazione As LinkLabel
    Friend WithEvents lblErr As Label
    Friend WithEvents txtIDConto As TextBox
    Friend WithEvents Label101 As Label
    Friend WithEvents btnApriDlgConti As Button
    Friend WithEvents btnApriElenco As Button
    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtConto As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtBancaAzienda As TextBox
    Friend WithEvents txtIDBancaNs As TextBox
    Friend WithEvents btnBanca As Button
    Friend WithEvents lblBancaRifAzienda As Label
    Friend WithEvents lblIban As Label
    Friend WithEvents lblValIban As Label
    Friend WithEvents lblValCCNum As Label
    Friend WithEvents txtIDBancaNominativo As TextBox

    ''' <summary>
    ''' This field is public, so a caller can set it after construction and before showing the form;
    ''' until then it is False.
    ''' </summary>
    Public bitAcconto As Boolean
    ''' <summary>
    ''' These private fields start as Nothing for the strings and 0 for the integers until code in
    ''' the class assigns them, so any read must allow for those defaults.
    ''' </summary>
    Private TipoAggiornamento As String
    Private strTipoNominativo As String
    Private intIDNominativo As Integer
    Private intIDBancaNominativo As Integer
    ''' <summary>
    ''' Because it is typed Object, any use of its members needs either a cast or late binding that
    ''' is resolved only at run time.
    ''' </summary>
    Private FormAperta As Object
    Private intIDmodPagamento As Integer

    Private _IDConto As Integer

    ''' <summary>
    ''' InitializeComponent creates the controls and assigns the WithEvents fields, so every one of
    ''' them is Nothing until that call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure that base disposal still runs even if disposing the
        ' component container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, where disposing is True;
            ' AndAlso skips the call when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base disposal runs in both the explicit and the finalizer paths and releases the
            ' window handle along with the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
