Imports ObveVik.ModuloStampe
Imports System.Data.SqlClient
Imports ObveVik.ModuloFatture
Imports System.Data.OleDb
Imports ObveVik.Pdf
Imports ObveVik.SchedaIntervento
Imports ObveVik.FormSchedaIntervento
Imports Newtonsoft.Json.Linq
Imports System.Collections.ObjectModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TipoDocumento As DataGridViewTextBoxColumn
    ''' <summary>
    ''' DescrizioneDoc and StatoDocumento are link columns: a click on their text raises the grid's
    ''' CellContentClick event, whose column and row indices tell which document and which column
    ''' were hit.
    ''' </summary>
    Friend WithEvents DescrizioneDoc As DataGridViewLinkColumn
    Friend WithEvents col_Targa As DataGridViewTextBoxColumn
    Friend WithEvents Col_Telaio As DataGridViewTextBoxColumn
    Friend WithEvents colKmPercorsi As DataGridViewTextBoxColumn
    Friend WithEvents colMarca As DataGridViewTextBoxColumn
    Friend WithEvents colModello As DataGridViewTextBoxColumn
    Friend WithEvents RagSociale_Nominativo As DataGridViewTextBoxColumn
    Friend WithEvents CodDocumento As DataGridViewTextBoxColumn
    Friend WithEvents Piva As DataGridViewTextBoxColumn
    Friend WithEvents CodiceFiscale As DataGridViewTextBoxColumn
    Friend WithEvents StatoDocumento As DataGridViewLinkColumn
    Friend WithEvents AnnoDocumento As DataGridViewTextBoxColumn
    Friend WithEvents ModalitàPagamento As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As DataGridViewTextBoxColumn
    Friend WithEvents TotaleIVA As DataGridViewTextBoxColumn
    Friend WithEvents TotaleIvato As DataGridViewTextBoxColumn
    Friend WithEvents NettoAPagare As DataGridViewTextBoxColumn
    Friend WithEvents TotaleCosto As DataGridViewTextBoxColumn
    Friend WithEvents TotaleRicavo As DataGridViewTextBoxColumn
    Friend WithEvents colPercentualeRicavo As DataGridViewTextBoxColumn
    Friend WithEvents percSuImponRitAcc As DataGridViewTextBoxColumn
    Friend WithEvents RitAcconto As DataGridViewTextBoxColumn
    Friend WithEvents Contante As DataGridViewTextBoxColumn
    Friend WithEvents Resto As DataGridViewTextBoxColumn
    Friend WithEvents TotaleSaldato As DataGridViewTextBoxColumn
    Friend WithEvents TotaleSaldoResiduo As DataGridViewTextBoxColumn
    Friend WithEvents Esportato As DataGridViewTextBoxColumn
    Friend WithEvents Acconto As DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocGenerato As DataGridViewTextBoxColumn
    Friend WithEvents ScontrinoEmesso As DataGridViewCheckBoxColumn
    Friend WithEvents col_Evaso As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As DataGridViewTextBoxColumn
    Friend WithEvents cmbFiltraMese As ComboBox

  ''' <summary>
  ''' As a Const, the value 20 is fixed at compile time and put in wherever PanelMinHeight is used;
  ''' it cannot change at run time.
  ''' </summary>
  Private Const PanelMinHeight As Integer = 20

  ''' <summary>
  ''' A Dim at class level is Private to the form; pageRows starts at 0 and keeps that value until
  ''' code assigns it.
  ''' </summary>
  Dim pageRows As Integer

  ''' <summary>
  ''' These per-form integers are shared by every handler of the same form instance and start at 0,
  ''' a value that cannot be told apart from an assigned 0.
  ''' </summary>
  Dim intIDDoc As Integer
  Dim intIDCliente As Integer
  Dim intTipoDocumento As Integer
  Dim intIDAnagraficaDoc As Integer

  ''' <summary>
  ''' The data set starts as Nothing and must be created or assigned before its Tables collection is
  ''' read.
  ''' </summary>
  Dim DSElencoDocumenti As DataSet
  ''' <summary>
  ''' A String field starts as Nothing; VB's = operator treats Nothing and an empty string as equal,
  ''' but calling an instance method such as Trim on Nothing throws NullReferenceException.
  ''' </summary>
  Dim strDescrizioneDoc As String

  ''' <summary>
  ''' Boolean fields start as False, so this flag is off until code sets it.
  ''' </summary>
  Dim bitAvviaFiltro As Boolean

End Class
