Imports System.Data.SqlClient
Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Private _ArrayBarcode As New ArrayList
    ''' <summary>
    ''' Runs as a field initializer, before the constructor calls InitializeComponent, so the disk
    ''' identifier is read once per form instance.
    ''' </summary>
    Private strCodHD As String = GetHddID()
    ''' <summary>
    ''' Field initializers run in declaration order, so this line must stay below strCodHD.
    ''' </summary>
    Private _nomeCol As String = "select_" + strCodHD
    Dim DSElencoArticoli As New DataSet
    Dim ElencoDaStampare = New List(Of String)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
