Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepara l'elenco per il documento che lo apre, prima di ShowDialog: tipo documento, prezzi
    ''' ivati e listino, colonne di selezione/inserimento del disco in ARTICOLI, combo, opzioni
    ''' salvate e primo filtro. Codice e descrizione, se passati, diventano il filtro iniziale; i
    ''' filtri già scritti dal chiamante (es. txtCodMultiplo) restano.
    ''' </summary>
    Public Sub DocAttivo(ByVal intTipoDoc As Integer, ByVal bitPrezziIvato As Boolean, ByVal intIDList As Integer,
                         ByVal strCodArt As String, ByVal strDescrizione As String)
        bitAvviaFiltro = False

        intTipoDocAttivo = intTipoDoc
        bitVisPrzIvati = bitPrezziIvato
        ' senza listino indicato si usa il listino 1, come nei documenti
        If intIDList = 0 Then intIDListino = 1 Else intIDListino = intIDList
        If Owner IsNot Nothing Then frmNomeFormAttivo = Owner.Name

        ' colonne temporanee in ARTICOLI con il suffisso del disco, come nei form dei documenti
        strCodHD = GetHddID()
        Col_seleziona = "_seleziona" & strCodHD
        Col_InsQtà = "_InsQtà" & strCodHD
        Col_InsPrzImp = "_InsPrzImp" & strCodHD
        Col_InsPrzIvato = "_InsPrzIvato" & strCodHD
        Col_InsSc1 = "_InsSc1" & strCodHD
        Col_InsSc2 = "_InsSc2" & strCodHD
        Col_InsSc3 = "_InsSc3" & strCodHD
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", Col_seleziona) = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_seleziona, "bit NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsQtà, "real NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsPrzImp, "decimal(18, 6) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsPrzIvato, "decimal(18, 6) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc1, "decimal(18, 3) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc2, "decimal(18, 3) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", Col_InsSc3, "decimal(18, 3) NULL")
        End If
        ' le selezioni lasciate da un'apertura precedente non devono riapparire
        ReimpostaColonneInsManuale_Autofficina_20260707("DocAttivo")
        CollectionArtInDoc.Clear()

        '---- combo
        Dim dsMag As DataSet = cl._DataSet("SELECT Magazzino, IDMagazzino FROM TabMagazzini ORDER BY IDMagazzino", "TabMagazzini")
        cmbMagazzino.DataSource = dsMag.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"

        Dim dsCat As DataSet = SQL_DSTabCATEGORIE(Nothing)
        cmbCategoria.DataSource = dsCat.Tables("CATEGORIE")
        cmbCategoria.DisplayMember = "categoria"
        cmbCategoria.ValueMember = "IDcategorie"
        cmbCategoria.SelectedIndex = -1
        cmbCategoria.Text = Nothing

        Dim dsMarcaArt As DataSet = cl._DataSet("SELECT IDMarcaArticolo, MarcaArticolo FROM Tab_MarcheArticoli ORDER BY MarcaArticolo", "Tab_MarcheArticoli")
        cmbMarcaArticolo.DataSource = dsMarcaArt.Tables("Tab_MarcheArticoli")
        cmbMarcaArticolo.DisplayMember = "MarcaArticolo"
        cmbMarcaArticolo.ValueMember = "IDMarcaArticolo"
        cmbMarcaArticolo.SelectedIndex = -1
        cmbMarcaArticolo.Text = Nothing

        Dim dsMarcaVeic As DataSet = cl._DataSet("SELECT IDMarca, Marca FROM TabVeicoli_Marche ORDER BY Marca", "TabVeicoli_Marche")
        cmbMarcaVeicolo.DataSource = dsMarcaVeic.Tables("TabVeicoli_Marche")
        cmbMarcaVeicolo.DisplayMember = "Marca"
        cmbMarcaVeicolo.ValueMember = "IDMarca"
        cmbMarcaVeicolo.SelectedIndex = -1
        cmbMarcaVeicolo.Text = Nothing

        cmbTipologiaArticolo.Text = "Visualizza Tutti"

        '---- opzioni salvate dall'utente
        strOpzPredefinitoFiltro = _VisStatoCampoTesto("opzFiltroPredefinito", "selezionaArt")
        Select Case strOpzPredefinitoFiltro
            Case "opzUgualeACodArt" : opzUgualeACodArt.Checked = True
            Case "opzCheContengono" : opzCheContengono.Checked = True
            Case "opzCheInizianoPer" : opzCheInizianoPer.Checked = True
            Case Else
                If Not opzUgualeACodArt.Checked AndAlso Not opzCheContengono.Checked Then opzCheInizianoPer.Checked = True
        End Select
        chkChiudiDopoInserimento.Checked = _VisStatoCheckBox("chkChiudiDopoInserimento", "selezionaArt")
        cbkPulisciCaselleDopoInserimento.Checked = _VisStatoCheckBox("cbkPulisciCaselleDopoInserimento", "selezionaArt")
        chkInsManualeValori.Checked = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")
        GestColonneInsManuale(chkInsManualeValori.Checked)

        '---- filtro iniziale
        If strCodArt <> Nothing Then txtCodArticolo.Text = strCodArt
        If strDescrizione <> Nothing Then txtDescrizione.Text = strDescrizione

        FiltraRecord()
        ConteggioTotArticoli()

        bitAvviaFiltro = True
    End Sub

    ''' <summary>
    ''' Riempie dgArticolo con gli articoli del filtro corrente. Le colonne temporanee hanno in
    ''' ARTICOLI il suffisso del disco: nella tabella letta prendono i nomi fissi delle colonne della
    ''' griglia (_seleziona, _Qtà, _PrzImp, _PrzIvato, _Sc1.._Sc3).
    ''' </summary>
    Private Sub FiltraRecord_Ottimizzata_Autofficina_20260707()
        Dim strSql As String = CostruisciSqlArticoli_Autofficina_20260707(CostruisciFiltroArticoli_Autofficina_20260707())
        If VerificaLunghezzaNulla.Len2(strSql) = 0 Then Exit Sub

        Dim ds As DataSet = cl._DataSet(strSql, "ARTICOLI")
        Dim dt As DataTable = ds.Tables("ARTICOLI")
        Dim nomi As String()() = {New String() {Col_seleziona, "_seleziona"}, New String() {Col_InsQtà, "_Qtà"},
                                 New String() {Col_InsPrzImp, "_PrzImp"}, New String() {Col_InsPrzIvato, "_PrzIvato"},
                                 New String() {Col_InsSc1, "_Sc1"}, New String() {Col_InsSc2, "_Sc2"}, New String() {Col_InsSc3, "_Sc3"}}
        For Each coppia In nomi
            If dt.Columns.Contains(coppia(0)) Then dt.Columns(coppia(0)).ColumnName = coppia(1)
        Next

        dgArticolo.AutoGenerateColumns = False
        dgArticolo.DataSource = dt
        lblNumArtFiltrati.Text = dt.Rows.Count
    End Sub

    ''' <summary>
    ''' Numero totale degli articoli in archivio, senza filtro.
    ''' </summary>
    Public Sub ConteggioTotArticoli()
        lblTotArticoli.Text = ContaNumeroRecord()
    End Sub

    ''' <summary>
    ''' Mette in CollectionArtInDoc gli ID delle righe spuntate (_seleziona): il documento
    ''' proprietario inserisce tutti questi articoli, oppure solo quello corrente se non ce ne sono.
    ''' </summary>
    Public Sub InserimentoInCollection()
        CollectionArtInDoc.Clear()
        For Each riga As DataGridViewRow In dgArticolo.Rows
            If DbBoolean(riga.Cells("_seleziona").Value) Then
                CollectionArtInDoc.Add(DbInteger(riga.Cells("IDArticolo").Value))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rimette il fuoco sul campo di ricerca usato per ultimo (salvato sotto "UltimoFocus" quando
    ''' l'utente entra in un campo), salvo che il chiamante abbia scelto il fuoco (saltaUltimoFocus).
    ''' </summary>
    Public Sub ultimoFocusSelezionato()
        If saltaUltimoFocus Then Exit Sub
        strUltimoFocus = _VisStatoCampoTesto("UltimoFocus", "selezionaArt")
        Select Case strUltimoFocus
            Case "txtDescrizione" : txtDescrizione.Focus()
            Case "txtCodArticoloSost" : txtCodArticoloSost.Focus()
            Case "txtCodMultiplo" : txtCodMultiplo.Focus()
            Case "txtBarcode" : txtBarcode.Focus()
            Case "txtUltimoFornitore" : txtUltimoFornitore.Focus()
            Case "cmbCategoria" : cmbCategoria.Focus()
            Case "cmbMarcaArticolo" : cmbMarcaArticolo.Focus()
            Case "cmbMarcaVeicolo" : cmbMarcaVeicolo.Focus()
            Case Else : txtCodArticolo.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Dopo la registrazione di un nuovo articolo dalla scheda articolo: rilegge l'elenco e porta
    ''' la selezione sull'articolo appena inserito (l'ID più alto).
    ''' </summary>
    Public Sub SpostaUltimaRiga()
        FiltraRecord()
        ConteggioTotArticoli()
        If dgArticolo.RowCount = 0 Then Exit Sub

        Dim rigaNuova As Integer = dgArticolo.RowCount - 1
        Dim idMax As Integer = 0
        For i As Integer = 0 To dgArticolo.RowCount - 1
            Dim id As Integer = DbInteger(dgArticolo.Item("IDArticolo", i).Value)
            If id > idMax Then idMax = id : rigaNuova = i
        Next
        Dim colonna As DataGridViewColumn = dgArticolo.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
        If colonna IsNot Nothing Then dgArticolo.CurrentCell = dgArticolo.Item(colonna.Index, rigaNuova)
        dgArticolo.FirstDisplayedScrollingRowIndex = rigaNuova
    End Sub

End Class
