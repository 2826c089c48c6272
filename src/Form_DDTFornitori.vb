Imports ClosedXML.Excel

Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnLibero2 As Button
    Friend WithEvents Label135 As Label
    Friend WithEvents del_Libero3 As LinkLabel
    Friend WithEvents txtLibero3 As TextBox
    Friend WithEvents btnLibero3 As Button
    Friend WithEvents Label136 As Label
    Friend WithEvents IDRiga As DataGridViewTextBoxColumn
    Friend WithEvents nRiga As DataGridViewTextBoxColumn
    Friend WithEvents IDFattura As DataGridViewTextBoxColumn
    Friend WithEvents NumDoc As DataGridViewTextBoxColumn
    Friend WithEvents CodArticolo As DataGridViewTextBoxColumn
    Friend WithEvents categoria As DataGridViewTextBoxColumn
    Friend WithEvents colUbicazioneMag As DataGridViewTextBoxColumn
    Friend WithEvents Descrizione As DataGridViewTextBoxColumn
    Friend WithEvents Taglia As DataGridViewTextBoxColumn
    Friend WithEvents Colore As DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column shows a missing-image glyph for Nothing values, including on the new row,
    ''' unless DefaultCellStyle.NullValue is set to something else.
    ''' </summary>
    Friend WithEvents col_ModArticolo As DataGridViewImageColumn
    Friend WithEvents UnitàM As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The link columns AliquotaIVA, Magazzino, colTipoConto and CentroDiCosto report clicks on the
    ''' link text through CellContentClick. A click inside the cell but outside the text raises only
    ''' CellClick.
    ''' </summary>
    Friend WithEvents AliquotaIVA As DataGridViewLinkColumn
    ''' <summary>
    ''' Cell values are Object, so arithmetic on quantity or price cells needs an explicit
    ''' conversion. CDec(Nothing) gives 0, but CDec on an empty string or on DBNull raises
    ''' InvalidCastException.
    ''' </summary>
    Friend WithEvents Quantità As DataGridViewTextBoxColumn
    Friend WithEvents PrzUnit4dec As DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaEscl As DataGridViewTextBoxColumn
    Friend WithEvents PrzIvaIncl As DataGridViewTextBoxColumn
    Friend WithEvents colCheckListino As DataGridViewCheckBoxColumn
    Friend WithEvents Sconto1 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto2 As DataGridViewTextBoxColumn
    Friend WithEvents Sconto3 As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImponibile As DataGridViewTextBoxColumn
    Friend WithEvents TotaleImposta As DataGridViewTextBoxColumn
    Friend WithEvents IDarticolo As DataGridViewTextBoxColumn
    Friend WithEvents IDCodIva As DataGridViewTextBoxColumn
    Friend WithEvents Anno As DataGridViewTextBoxColumn
    Friend WithEvents IDCategorie As DataGridViewTextBoxColumn
    Friend WithEvents Importo As DataGridViewTextBoxColumn
    Friend WithEvents ImportoIvato As DataGridViewTextBoxColumn
    Friend WithEvents Magazzino As DataGridViewLinkColumn
    Friend WithEvents colTipoConto As DataGridViewLinkColumn
    Friend WithEvents IDTipoConto As DataGridViewTextBoxColumn
    Friend WithEvents CentroDiCosto As DataGridViewLinkColumn
    Friend WithEvents IDCentroDiCosto As DataGridViewTextBoxColumn
    Friend WithEvents IDTaglia As DataGridViewTextBoxColumn
    Friend WithEvents IDColore As DataGridViewTextBoxColumn
    Friend WithEvents IDDocIncluso As DataGridViewTextBoxColumn
    Friend WithEvents IDTipoDocIncluso As DataGridViewTextBoxColumn
    ''' <summary>
    ''' A change to a check box cell stays uncommitted until the cell loses focus. CellValueChanged
    ''' therefore does not fire on the click itself unless CommitEdit is called from
    ''' CurrentCellDirtyStateChanged.
    ''' </summary>
    Friend WithEvents MovimentaMag As DataGridViewCheckBoxColumn
    Friend WithEvents SerialeLotto As DataGridViewTextBoxColumn
    Friend WithEvents DataScadLotto As DataGridViewTextBoxColumn
    Friend WithEvents DataProdLotto As DataGridViewTextBoxColumn
    Friend WithEvents IDTipologiaArt As DataGridViewTextBoxColumn
    Friend WithEvents Giacenza As DataGridViewTextBoxColumn
    Friend WithEvents colIDMagazzino As DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitarioAcquisto As DataGridViewTextBoxColumn
    Friend WithEvents PrzUnitarioAcquistoivato As DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private to the form, and each such field gets its type's default when
    ''' the form is constructed: False for Boolean, 0 for numbers, and Nothing for String and object
    ''' types.
    ''' </summary>
    Dim bitAvviSpostamentoColonne As Boolean
    ''' <summary>
    ''' This field starts as Nothing, not as an empty string. String.IsNullOrEmpty covers both
    ''' cases, whereas calling a method such as Trim on it before assignment raises
    ''' NullReferenceException.
    ''' </summary>
    Dim strCodHD As String

    'VARIABILI X IMPOSTARE LE COLONNE
    Dim Col_seleziona As String
    ''' <summary>
    ''' These String fields start as Nothing. In Visual Basic, Nothing &amp; "A" gives "A", and
    ''' Nothing = "" compares as True, so an unset field and an empty string behave alike in
    ''' concatenation and equality tests.
    ''' </summary>
    Dim Col_InsQtà As String
    Dim Col_InsPrzImp As String
    Dim Col_InsPrzIvato As String
    Dim Col_InsSc1 As String
    Dim Col_InsSc2 As String
    Dim Col_InsSc3 As String

    'ID dell'entitàda aggiornare
    Dim intIDBollaAcq As Integer, intIDArticolo As Integer, intTipoDocumento As Integer, intIDFornitore As Integer
    ''' <summary>
    ''' intAnnoDocumento starts at 0 and insPrzManuale at False for each new form. As with the
    ''' Integer IDs declared above, a value of 0 cannot be told apart from one that was never
    ''' loaded.
    ''' </summary>
    Dim intAnnoDocumento As Integer, insPrzManuale As Boolean

    ''' <summary>
    ''' Because it is Public, code outside the form can read or set it on an instance, and a new
    ''' instance starts with False.
    ''' </summary>
    Public Registra As Boolean   'utilizzato per verifcare se inserimento o modifica            

    ''' <summary>
    ''' Both flags are Public and start False. Because they live on the instance, they keep their
    ''' value across handlers until code resets them, so a flag left True carries over to the next
    ''' operation on the same form.
    ''' </summary>
    Public bitAvviaFiltro As Boolean, bitmodificaInRiga As Boolean
    ''' <summary>
    ''' This field starts at 0. If it is read as a grid row index, 0 is the first row, so a value of
    ''' 0 cannot by itself mean that no row is being edited.
    ''' </summary>
    Public numRIgaDaMdificare As Int32


    ''' <summary>
    ''' Single holds about seven significant digits in binary floating point. 12.5 is stored
    ''' exactly, but 10.1 is stored as about 10.1000004 and comes back as 10.1 only because
    ''' conversion to Decimal rounds to seven significant digits. Mixing these with Decimal prices
    ''' needs an explicit conversion such as CDec.
    ''' </summary>
    Public valSc1Forn As Single 'inseriti sccon dalla base dati
    Public valSc2Forn As Single
    Public valSc3Forn As Single


    ''' <summary>
    ''' Private and False until set, so unlike the Public flags above, only code inside the form can
    ''' change it.
    ''' </summary>
    Dim bitMostraGiacenza As Boolean

    ''' <summary>
    ''' A Microsoft.VisualBasic.Collection is Nothing until it is created with New. Once created,
    ''' its items are indexed from 1, not 0, and calling Add with a key that is already present
    ''' raises ArgumentException.
    ''' </summary>
    Dim ScadenzePagamenti As Collection 'raccolta scadenzePagamenti
    ''' <summary>
    ''' An unassigned Date holds its type's default value, and in Visual Basic DataDocumento =
    ''' Nothing is True exactly in that case. This is how to test for a date that was never set.
    ''' </summary>
    Dim DataDocumento As Date    'Data del documeno da aggiornare
    Dim strNomeDocumento As String 'dichiaro una variabile per il tipo documento
    '----------------------------------------------------------------------------'
    Dim strDescrizioneDocumento As String 'variabile che cotiene la descrizione del tipo documento

    'variabile _dataRegistrazioneOriginale
    Dim _dataRegistrazioneOriginale As DateTime?

    ''' <summary>
    ''' These Int32 fields all start at 0, which is also a valid DataGridView column index. If any
    ''' of them is used as a column index before being assigned, it points at the first column
    ''' instead of failing.
    ''' </summary>
    Dim nCol_NumDoc As Int32
    Dim nCol_CodArticolo As Int32
    Dim nCol_categoria As Int32
    Dim nCol_Descrizione As Int32
    Dim nCol_UnitàM As Int32
    Dim nCol_AliquotaIVA As Int32
    Dim nCol_Quantità As Int32
    Dim nCol_PrzUnit4dec As Int32
    Dim ncol_PrzIvaEscl As Int32
    Dim ncol_PrzIvaIncl As Int32
    Dim nCol_Sconto1 As Int32
    Dim nCol_Sconto2 As Int32
    Dim nCol_Sconto3 As Int32
    Dim nCol_TotImponibile As Int32
    Dim nCol_TotImposta As Int32
    Dim nCol_IDarticolo As Int32
    Dim nCol_IDCodIva As Int32
    Dim nCol_Anno As Int32
    Dim nCol_IDCategorie As Int32
    Dim nCol_Importo As Int32
    Dim ncol_ImportoIvato As Int32
    Dim nCol_Magazzino As Int32
    Dim nCol_IDTipoConto As Int32
    Dim ncol_TipoConto As Int32
    Dim nCol_IDDocIncluso As Int32
    Dim nCol_IDTipoDocIncluso As Int32
    Dim nCol_CaricaMagazzino As Int32
    Dim nCol_SerialeLotto As Int32
    Dim ncol_DataScadLotto As Int32
    Dim nCol_IDTipologiaArt As Int32
    Dim ncol_Giacenza As Int32
    Dim ncol_Taglia As Int32
    Dim ncol_Colore As Int32
    Dim ncol_IDTaglia As Int32
    Dim ncol_IDColore As Int32
    Dim nCol_DataProdLotto As Int32
    Dim ncol_IDCentroDiCosto As Int32
    Dim ncol_CentroDiCosto As Int32

    ''' <summary>
    ''' Decimal stores base-10 digits exactly, so a typed price of 0.1 stays 0.1. Both fields start
    ''' at 0, which is indistinguishable from a real zero price.
    ''' </summary>
    Dim valPrz4decManuale_textBox As Decimal 'utilizzato per inserimento prezzo manuale
    Dim valPrzManualeIvato As Decimal

    'Dichiaro una variabile che conterrà il listino
    Private DTListini As New DataTable
End Class
