Imports System.Data.SqlClient
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This button and the web-service address label sit alongside the stream panels.
    ''' </summary>
    Friend WithEvents btnCompletato As System.Windows.Forms.Button
    Friend WithEvents lblIndirizzoServizioWeb As System.Windows.Forms.Label
    Friend WithEvents ToolTipSincronizzazione As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Instance state shared by every worker in this form; Integer fields start at 0.
    ''' </summary>
    Private intIDFornitore As Integer
    ''' <summary>
    ''' Starts True, and it is one flag for all streams, so any stream can change the overall
    ''' outcome.
    ''' </summary>
    Private bitSincrInvio_RicezioneDatiOK As Boolean = True
    ''' <summary>
    ''' A non-generic ArrayList, so items come out as Object and need casting.
    ''' </summary>
    Dim arrDocNonSincronizzati As New ArrayList
    ''' <summary>
    ''' Counts come in pairs, one for the web table and one for the local table, per stream:
    ''' articles, price lists, variants, documents, non-fiscal movements and supplier articles.
    ''' </summary>
    Private COntaArtTAbWeb As Integer
    Private contaArtLocale As Integer
    Private COntaListiniTAbWeb As Integer
    Private contaListiniLocale As Integer
    Private contaVariantiTabWeb As Integer
    Private contaVariantiTabLocale As Integer
    Private contaDocTabWeb As Integer
    Private contaDocTabLocale As Integer
    Private contaMovNonFiscTabWeb As Integer
    Private contaMovNonFiscTabLocale As Integer
    Private contaArtFornitoreTabWeb As Integer
    Private contaArtFornitoreLocale As Integer

    ''' <summary>
    ''' Read once when the form is built, because field initializers run before the constructor
    ''' body. A later change to _IdentificativoCASSA is not picked up by this instance.
    ''' </summary>
    Private strEffettuatoDaIDCassaLocale As String = Trim(_IdentificativoCASSA)

    ''' <summary>
    ''' A fixed count, not worked out from the tables themselves. Anything that uses it as a step
    ''' total must be updated by hand when the set of system tables changes.
    ''' </summary>
    Private intNumTabSistema As Integer = 8
    Private strNomeTabAggIncorso As String

    ''' <summary>
    ''' InitializeComponent creates every control and worker declared above. No control may be used
    ''' before it runs.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form's Dispose still runs even if disposing the
        ' components throws.
        Try
            ' components stays Nothing when the designer added no container-hosted component, so
            ' the check avoids a NullReferenceException. It is skipped when called from the
            ' finalizer (disposing False).
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
