Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Scadenzario
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DescrizioneU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadenzaU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAnagraficaU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NGiorniScadU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoScadenzaU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoContattoU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAppuntamentoU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDocumento_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Descrizione_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataScadenza_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the only checkbox column in the _PR group, and it follows the same
    ''' commit-before-CellValueChanged rule as the payment checkbox columns.
    ''' </summary>
    Friend WithEvents colMostraDopoLaScadenza As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IDAnagrafica_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NGiorniScad_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoScadenza_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoContatto_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDoc_PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDAppuntamento_PR As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim declares Private fields. These Integers hold 0 until assigned, and a read
    ''' before then returns 0 without any error.
    ''' </summary>
    Dim NumGiorniPreavvisoScadenze As Integer
    Dim NumGiorniPreavvisoScadenzeAuto As Integer
    ''' <summary>
    ''' Date is a value type whose default is Date.MinValue, midnight of 1 January 0001. This field
    ''' holds its own copy, so later changes to strDataCorrente.Value do not reach it until it is
    ''' assigned again.
    ''' </summary>
    Dim dteDataCorrente As Date
    ''' <summary>
    ''' These nine Integers start at 0, which is also a valid Columns index. A read before
    ''' assignment points at a grid's first column instead of failing.
    ''' </summary>
    Dim ncol_IDDocumento As Integer
    Dim ncol_Descrizione As Integer
    Dim ncol_DataScadenza As Integer
    Dim ncol_IDAnagrafica As Integer
    Dim ncol_NGiorniScad As Integer
    Dim ncol_TipoScadenza As Integer
    Dim ncol_TipoContatto As Integer
    Dim ncol_IDTipoDoc As Integer
    Dim ncol_IDAppuntamento As Integer
    ''' <summary>
    ''' All these DataSet fields are Nothing until assigned, and reading Tables on one before then
    ''' throws NullReferenceException. A DataSet is not thread-safe for writes, so filling one on a
    ''' worker thread while a bound grid reads it can throw or leave the grid inconsistent.
    ''' </summary>
    Dim dsArt As DataSet
    Dim dsProme As DataSet
    Dim dsPag As DataSet
    Dim dsPlan As DataSet
    Dim dsAssegni As DataSet
    ''' <summary>
    ''' dsPagRagrE and dsPagRagrU pair with dsPagFattureE and dsPagFattureU under the same E and U
    ''' suffixes. A change to one side's shape must be checked against the other.
    ''' </summary>
    Dim dsPagRagrE As DataSet
    Dim dsPagRagrU As DataSet
    Dim dsPagFattureE As DataSet
    Dim dsPagFattureU As DataSet
    ''' <summary>
    ''' The four cheque DataSets form a Ragr / Non_Ragr by Entrata / Uscita grid. Each of the four
    ''' must be filled and cleared together with its partners.
    ''' </summary>
    Dim dsPagAssegniRagrEntrata As DataSet
    Dim dsPagAssegni_Non_RagrEntrata As DataSet
    Dim dsPagAssegniRagrUscita As DataSet
    Dim dsPagAssegni_Non_RagrUscita As DataSet
    ''' <summary>
    ''' A Thread can be started only once. Calling Start on one that has already started throws
    ''' ThreadStateException, so rerunning the work needs a new Thread in this field. Code on that
    ''' thread must reach the grids through Control.Invoke or BeginInvoke, because touching them
    ''' directly from another thread is not allowed. A thread with IsBackground left False keeps the
    ''' process alive after the form closes.
    ''' </summary>
    Dim thFiltraScadenze As Thread
    ''' <summary>
    ''' Having a second field lets both workers run at once. Assigning a new Thread over one that is
    ''' still running does not stop it: the old thread keeps running and keeps writing to the shared
    ''' DataSet fields.
    ''' </summary>
    Dim thFiltraScadenzeRaggruppate As Thread
End Class
