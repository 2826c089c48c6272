Imports System.Windows
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblInvioPerRicercaCodArt As Label
    Friend WithEvents lblInvioPerRicercaDescr As Label
    Friend WithEvents Panel3 As Panel
    ''' <summary>
    ''' A CheckBox raises CheckedChanged on every change of Checked, including changes made from
    ''' code, not only on user clicks.
    ''' </summary>
    Friend WithEvents chkFiltraInTempoReale As CheckBox

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to selezionaArt. They start at their
    ''' type defaults: False for Boolean, 0 for Integer and Single, and Nothing for String.
    ''' </summary>
    Dim drag As Boolean
    Dim ProdAssemblato As Boolean
    Dim ProdottoVendutoSfuso As Boolean
    Dim CodArtEsistente As Boolean
    Dim BarcodeEsistente As Boolean
    Dim bitVisPrzIvati As Boolean
    Dim numriga As Integer

    Dim NumArticoli As Integer
    Dim intTipoDocAttivo As Integer
    Dim intIDMagazzino As Integer
    Dim intIDArticolo As Integer
    Dim intIDListino As Integer
    Dim intIDcategoria As Integer
    ''' <summary>
    ''' QtàArticolo is a Single, which keeps about seven significant digits. For example, 16777217
    ''' cannot be stored and becomes 16777216, and 0.1 is held only approximately.
    ''' </summary>
    Dim QtàArticolo As Single
    Dim frmNomeFormAttivo As String
    Dim VoceSelezionata As Boolean
    Dim bitAvviaFiltro As Boolean

    ''' <summary>
    ''' These String fields start as Nothing, so calling a member such as Length or Trim on one
    ''' before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim strCodHD As String
    Dim Col_seleziona As String
    Dim Col_InsQtà As String
    Dim Col_InsPrzImp As String
    Dim Col_InsPrzIvato As String
    Dim Col_InsSc1 As String
    Dim Col_InsSc2 As String
    Dim Col_InsSc3 As String
    Dim strUltimoFocus As String            'questa stringa serve a salvare temporaneamente la descrizione e il codice dell'ultimo articolo messo a fuoco
    Dim strOpzPredefinitoFiltro As String   'questa stringa serve a salvare temporaneamente la descrizione dell'opzione di filtro predefinita
    ''' <summary>
    ''' strTop50 and saltaUltimoFocus are Public, so any code holding a reference to the form can
    ''' read or overwrite them, before or after the form is shown.
    ''' </summary>
    Public strTop50 As String
    Public saltaUltimoFocus As Boolean
    ''' <summary>
    ''' bitAvviSpostamentoColonne, like the other Boolean flags here, starts False, so anything it
    ''' guards stays off until code sets it to True.
    ''' </summary>
    Dim bitAvviSpostamentoColonne As Boolean
End Class
