Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    'identificativo del disco: suffisso delle colonne di selezione/inserimento in ARTICOLI
    Private strCodHD As String = GetHddID()
    Private Col_seleziona As String
    'visibilità della colonna Giacenza letta dalla configurazione della vendita a banco
    Private bitMostraGiacenza As Boolean
    'categoria dei pulsanti articolo attualmente mostrata (1 all'apertura)
    Dim intIDCategoriaSelez As Integer
    'descrizione del documento registrato, usata per pagamenti e documenti inclusi
    Dim strDescrizioneDocumento As String
    'risposta alla verifica delle giacenze prima della registrazione (0 = non registrare),
    'impostata anche da frmMsgListaArticoli
    Public InserisciOk As Integer
    'il prezzo della riga è stato modificato dal tasto Prezzo del tastierino
    Dim ModificaPrezzo As Boolean
    'stato dello scontrino salvato nella testata del documento
    Dim bitScontrinoEmesso As Boolean
    'alterna il colore del link di aggiornamento dati anagrafici a ogni Tick di Timer1
    Dim dj As Boolean
    'righe aggiunte a mano al dataset dei dettagli (tabella TabDocumenti_Dettaglio)
    Dim dsDettagliEMovimenti As New DataSet
    'scelta fatta nella finestra di associazione di un pulsante: "Conferma" o "AnnullaPulsante"
    Public _VBancoTastoScelta As String

    ''' <summary>
    ''' Carica le marche dei veicoli (TabVeicoli_Marche) nella combo della scheda veicolo.
    ''' </summary>
    Public Sub PopolaMarche()
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabVeicoli_Marche Order by Marca ", "TabVeicoli_Marche")
        cmbMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    ''' <summary>
    ''' Riporta nella scheda veicolo i dati del veicolo dei documenti inclusi nella vendita.
    ''' </summary>
    Public Sub FiltraDatiAuto(IDVeicoloCliente As String, strMarca As String, strModelloAuto As String, strTarga As String,
                              strKMPercorsi As String, strTelaio As String)
        txtIDVeicoloCliente.Text = IDVeicoloCliente
        cmbMarca.Text = strMarca
        txtModelloAuto.Text = strModelloAuto
        txtTarga.Text = strTarga
        txtKMPercorsi.Text = strKMPercorsi
        txtTelaio.Text = strTelaio
    End Sub

    ''' <summary>
    ''' Aggiunge a dgDocInclusi il riferimento a un documento incluso nella vendita a banco, con le
    ''' colonne lette da ScriviRifDocIncluso ed EliminaDocIncluso (documento incluso e suo tipo,
    ''' documento corrente e suo tipo); l'acconto del documento incluso diventa l'acconto.
    ''' </summary>
    Public Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                                      ByVal strNominativo As String, ByVal strDescrDocIncluso As String, ByVal strNumDocIncluso As String,
                                      ByVal strDataDocIncluso As String, ByVal intIDAnagrafica As Integer, ByVal ImpIvatoDOc As Decimal,
                                      ByVal valAcconto As Decimal)
        Dim RigaInserita As Integer = dgDocInclusi.RowCount
        dgDocInclusi.Rows.Add()
        dgDocInclusi.Item(0, RigaInserita).Value = intIDRifDoc
        dgDocInclusi.Item(1, RigaInserita).Value = intIDDocIncluso
        dgDocInclusi.Item(2, RigaInserita).Value = intIDTipoDocIncluso
        dgDocInclusi.Item(3, RigaInserita).Value = strNominativo
        dgDocInclusi.Item(4, RigaInserita).Value = strDescrDocIncluso
        dgDocInclusi.Item(5, RigaInserita).Value = strNumDocIncluso
        dgDocInclusi.Item(6, RigaInserita).Value = strDataDocIncluso
        dgDocInclusi.Item(7, RigaInserita).Value = intIDAnagrafica
        dgDocInclusi.Item(8, RigaInserita).Value = DbInteger(txtIDFattura.Text)
        dgDocInclusi.Item(9, RigaInserita).Value = intTipoDocumento
        dgDocInclusi.Item(10, RigaInserita).Value = ImpIvatoDOc
        txtAcconto.Text = String.Format("{0:N}", valAcconto)
    End Sub

    ''' <summary>
    ''' Inserisce le righe raggruppate (somme per articolo) di più documenti inclusi. Le righe
    ''' raggruppate non hanno una riga né un documento d'origine: prendono IDRiga e IDDocumento 0 e
    ''' passano per SQL_InsDettagliDocIncluso come le righe di un singolo documento.
    ''' </summary>
    Public Sub SQL_InsDettagliDocInclusoRaggr(ByVal DSDettagli As DataSet, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)
        Dim dt As DataTable = DSDettagli.Tables(0)
        If Not dt.Columns.Contains("IDRiga") Then dt.Columns.Add("IDRiga", GetType(Integer)).DefaultValue = 0
        If Not dt.Columns.Contains("IDDocumento") Then dt.Columns.Add("IDDocumento", GetType(Integer)).DefaultValue = 0
        For Each riga As DataRow In dt.Rows
            If riga("IDRiga") Is DBNull.Value Then riga("IDRiga") = 0
            If riga("IDDocumento") Is DBNull.Value Then riga("IDDocumento") = intIDDocIncluso
        Next
        SQL_InsDettagliDocIncluso(DSDettagli, intIDDocIncluso, intIDTipoDocIncluso, strDescrizioneDocIncluso)
    End Sub

End Class
