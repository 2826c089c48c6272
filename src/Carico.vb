<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Carico
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtQtàDisponibile As TextBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Label38 As Label
    Friend WithEvents Panel9 As Panel

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to the form. These String fields hold
    ''' Nothing until some code assigns them.
    ''' </summary>
    Dim scegli As String
    Dim ScegliCodArtBarcode As String

    ''' <summary>
    ''' These Integer fields are also Private and start at zero, so any code that reads one before
    ''' it is assigned gets zero.
    ''' </summary>
    Dim intNumeroRegistro As Integer
    Dim intIDMagazzino As Integer
    Dim intIDArticolo As Integer
    Dim intIDTipologiaArt As Integer

    ''' <summary>
    ''' The constructor only calls InitializeComponent, which creates the controls and stores them
    ''' in the fields above. Until that call returns those fields are Nothing, so no code may use a
    ''' control before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is checked because it stays Nothing unless nonvisual components were added to
        ' it. The disposing flag is False when the call comes from the finalizer, and in that case
        ' the managed container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the Form always releases its own
        ' resources and child controls. It comes after the container is disposed, so the component
        ' list is freed first.
        MyBase.Dispose(disposing)
    End Sub

End Class
