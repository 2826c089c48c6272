Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------------------------------
    ' VARIABILI IMPOSTATE DAI CHIAMANTI (AperturaForm)
    '-----------------------------------------------------------------------------------------------------------------------
    Public intIDTipoContatto As Integer                 '1 = Cliente, 2 = Fornitore
    Public intRegRapidaInDoc As Integer                 '1 = registrazione rapida richiesta da un documento
    Public intIDTipoDoc As Integer                      'tipo del documento che ha richiesto la registrazione rapida
    Public frmNomeFormAttivo As String                  'nome del form chiamante

    '-----------------------------------------------------------------------------------------------------------------------
    ' VARIABILI MODULO
    '-----------------------------------------------------------------------------------------------------------------------
    Dim intIDAnagrafica As Integer                      'IDAnagrafica del nominativo visualizzato (0 = nuovo)
    Dim Registra As Boolean                             'True = nuovo nominativo non ancora registrato
    Dim nRigaCorrente As Integer                        'riga del chiamante passata al costruttore
    Dim bitInseritoInDoc As Boolean                     'True dopo "Salva e Inserisci"
    Dim bitCaricamentoInCorso As Boolean                'blocca i filtri durante il caricamento dei campi

    'elenco dei nominativi per la navigazione (primo, precedente, successivo, ultimo)
    Dim lstIDNominativi As New List(Of Integer)
    Dim intPosizione As Integer = -1

    'valori di ANAGRAFICA senza controllo nella maschera: letti al caricamento e riscritti al salvataggio
    Dim strIDStatoCivile As String = ""
    Dim strTelefono2 As String = ""
    Dim valProvvigione As Single = 0
    Dim strAffidabilita As String = ""
    Dim valCreditoIniziale As Decimal = 0
    Dim strPasswordWeb As String = ""

    Dim giornoCorr As Integer = DataNow.Day
    Dim intMeseCorr As Integer = DataNow.Month
    Dim intAnnoCorr As Integer = DataNow.Year

    'Colore dell'opzione selezionata nei filtri per periodo (come in Form_Articoli)
    ReadOnly coloreOpzioneSelezionata As Color = Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))

    ''' <summary>
    ''' nRigaCorr è la riga corrente dell'elenco del chiamante: diventa la posizione di partenza della
    ''' navigazione quando il nominativo aperto non si trova nell'elenco.
    ''' </summary>
    Public Sub New(ByVal nRigaCorr As Integer)

        'i gestori degli eventi che scattano mentre la progettazione imposta i controlli non filtrano nulla
        bitCaricamentoInCorso = True
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        bitCaricamentoInCorso = False

        nRigaCorrente = nRigaCorr

    End Sub

    Private Sub FrmAnagrafiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()

        'nasconde le intestazioni del TabControl: le schede si scelgono dalle etichette in alto
        TabClienti.Appearance = TabAppearance.FlatButtons
        TabClienti.ItemSize = New Size(0, 1)
        TabClienti.SizeMode = TabSizeMode.Fixed

        If Me.Text = Me.Name Then
            If intIDTipoContatto = 2 Then
                Me.Text = "Anagrafica Fornitori - " & My.Application.Info.Title
            Else
                Me.Text = "Anagrafica Clienti - " & My.Application.Info.Title
            End If
        End If

        ContaNominativi()

    End Sub

    ''' <summary>
    ''' Nella registrazione rapida da documento il chiamante legge intElementoSel dopo la chiusura:
    ''' se il nominativo non è stato inserito nel documento l'ID va azzerato, perché le finestre di
    ''' scelta aperte da qui lo hanno usato per le proprie selezioni.
    ''' </summary>
    Private Sub FrmAnagrafiche_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If intRegRapidaInDoc = 1 AndAlso bitInseritoInDoc = False Then
            intElementoSel = 0
        End If
    End Sub

    Private Sub btnCloseCL_Click(sender As Object, e As EventArgs) Handles btnCloseCL.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ManualeWeb(Me, "Anagrafica")
    End Sub

#Region "SCHEDE (etichette in alto)"

    ''' <summary>
    ''' Ogni etichetta in alto (pannello o testo) mostra la propria scheda e sposta sotto di sé la
    ''' barra colorata, come nel pannello principale.
    ''' </summary>
    Private Sub Schede_Click(sender As Object, e As EventArgs) Handles PanelAnagrafica.Click, LBL_PanAnagrafica.Click, PanelDocumenti.Click, LBL_PanDocumenti.Click,
            PanelPagamenti.Click, LBL_PanPagamenti.Click, PanelFatturazione.Click, LBL_PanFatturazione.Click, PanelStatistiche.Click, LBL_PanStatistiche.Click,
            PanelAllegati.Click, LBL_PanAllegati.Click, PanelArticoli.Click, LBL_PanArticoli.Click
        Dim pannello As Panel = TryCast(sender, Panel)
        If pannello Is Nothing Then pannello = CType(CType(sender, Control).Parent, Panel)
        Select Case pannello.Name
            Case "PanelDocumenti" : SelezionaScheda(TabFatture, pannello)
            Case "PanelPagamenti" : SelezionaScheda(TabPagamenti, pannello)
            Case "PanelFatturazione" : SelezionaScheda(TabFatturazione, pannello)
            Case "PanelStatistiche" : SelezionaScheda(TabStatisticheVendita, pannello)
            Case "PanelAllegati" : SelezionaScheda(TabAllegati, pannello)
            Case "PanelArticoli" : SelezionaScheda(TabArticoliAssociati, pannello)
            Case Else : SelezionaScheda(TabAnagrafica, pannello)
        End Select
    End Sub

    ''' <summary>
    ''' Mostra la scheda e sposta la barra colorata sotto l'etichetta scelta (come nel pannello principale).
    ''' </summary>
    Sub SelezionaScheda(ByVal scheda As TabPage, ByVal pannello As Panel)
        TabClienti.SelectedTab = scheda
        PanelBTnPanel.Location = New Point(pannello.Location.X, PanelBTnPanel.Location.Y)
        PanelBTnPanel.Visible = True
    End Sub

    ''' <summary>
    ''' I dati delle schede si caricano quando la scheda viene mostrata, per il nominativo corrente.
    ''' </summary>
    Private Sub TabClienti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabClienti.SelectedIndexChanged
        CaricaDatiScheda()
    End Sub

    Public Sub CaricaDatiScheda()
        If TabClienti.SelectedTab Is Nothing Then Exit Sub
        Try
            Select Case TabClienti.SelectedTab.Name
                Case "TabFatture"
                    FiltraDocumenti()
                Case "TabPagamenti"
                    FiltraPagamenti()
                Case "TabFatturazione"
                    FiltraDichiarazioni()
                Case "TabStatisticheVendita"
                    FiltraVendite()
                Case "TabArticoliAssociati"
                    FiltraArticoliAssociati()
                    FiltraArticoliAcquistati()
                Case "TabAllegati"
                    Tab_FileAllegati()
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "RIEMPIMENTO COMBO"

    ''' <summary>
    ''' Riempie le tendine della maschera. I chiamanti la eseguono prima di NuovoNominativo o di
    ''' FIltraDatiAnagrafica, che scelgono poi le voci per ID.
    ''' </summary>
    Public Sub PopolaComboBox()
        bitCaricamentoInCorso = True
        Try
            PopolaCmbListino()
            PopolaCmbIva()
            PopolaCmbIvaArtAssociato()
            PopolaCmbCategoriaNominativo()
            PopolaCmbTipologiaSoggetto()
            PopolaCmbTipoDestinazione()
            PopolaCmbCategorieArticoli()
            PopolaCmbMagazzinoArtAssociato()
        Finally
            bitCaricamentoInCorso = False
        End Try
    End Sub

    ''' <summary>
    ''' Lega la tendina alla tabella strTabella del DataSet: mostra strTesto, restituisce strValore.
    ''' </summary>
    Sub LegaCombo(ByVal cmb As ComboBox, ByVal ds As DataSet, ByVal strTabella As String, ByVal strTesto As String, ByVal strValore As String)
        cmb.DataSource = ds.Tables(strTabella)
        cmb.DisplayMember = strTesto
        cmb.ValueMember = strValore
    End Sub

    Sub PopolaCmbListino()
        LegaCombo(cmbTipoListino, cl._DataSet("SELECT Descrizione, IDListino FROM TabListiniDescrizione WHERE ID > '0' AND abilitato = '1' ORDER BY IDAzienda, IDListino", "TabListiniDescrizione"),
                  "TabListiniDescrizione", "Descrizione", "IDListino")
    End Sub

    Sub PopolaCmbIva()
        LegaCombo(CmbSelezionaIva, SQL_DSTabellaCodiciIva(Nothing), "TabellaCodiciIva", "Descrizione", "IDCodiceIva")
    End Sub

    Sub PopolaCmbIvaArtAssociato()
        'DataSet proprio: due combo sulla stessa tabella cambierebbero selezione insieme
        LegaCombo(cmbIVAArtAssociato, SQL_DSTabellaCodiciIva(Nothing), "TabellaCodiciIva", "Descrizione", "IDCodiceIva")
    End Sub

    Sub PopolaCmbCategoriaNominativo()
        LegaCombo(cmbCategNominativo, SQL_DSCategoriaCliente(Nothing), "TabCategoriaCliente", "CategoriaCliente", "IDcategoriaCliente")
    End Sub

    Sub PopolaCmbTipologiaSoggetto()
        LegaCombo(cmbTipologiaSoggetto, cl._DataSet("SELECT IDTipologia, Descrizione FROM Tab_TipologiaSoggetto ORDER BY Descrizione", "Tab_TipologiaSoggetto"),
                  "Tab_TipologiaSoggetto", "Descrizione", "IDTipologia")
    End Sub

    Sub PopolaCmbTipoDestinazione()
        LegaCombo(cmbTipoDestinazione, SQL_DSDestinazioneTipo(Nothing), "DestinazioneTipo", "TipoDestinazione", "IDTipoDestinazione")
    End Sub

    Sub PopolaCmbCategorieArticoli()
        LegaCombo(cmbCategoria, SQL_DSTabCATEGORIE(Nothing), "CATEGORIE", "categoria", "IDcategorie")
        cmbCategoria.SelectedIndex = -1
    End Sub

    Sub PopolaCmbMagazzinoArtAssociato()
        LegaCombo(cmbMagazzinoArtAssociato, SQL_DSTabMagazzini(Nothing), "TabMagazzini", "Magazzino", "IDMagazzino")
    End Sub

#End Region

#Region "NUOVO NOMINATIVO"

    ''' <summary>
    ''' Svuota ogni campo e griglia della scheda. Non cambia intIDAnagrafica né Registra.
    ''' </summary>
    Public Sub PulisciCampi()
        bitCaricamentoInCorso = True

        For Each txt As TextBox In New TextBox() {txtCodCliente, txtRagSocialeCL, txtCognome, txtNome, txtPIVACL, txtCFCL,
                txtIndirizzoCL, txtCAPCL, txtCittà, txtPrCL, txtNazione, txtPEC, txtCodUfficioPA, tstIDNaturaGiuridica,
                txtTelefonoCL, txtCellulareCL, txtFaxCL, txtEmailCL, txtSitoWebCL, txtRifPersona,
                txtScontoDoc, txtSc1, txtSc2, txtSc3, txtFido,
                txtIDModPagamento, txtModPagamento, txtIDAgente, txtAgente, txtIDPorto, txtPorto,
                txtIDSpedizione, txtSpedizioneAMezzo, txtIDVettore, txtVettore,
                txtIDBanca, txtBancaPredefinita, txtIBAN, txtBIC, txtABI, txtCAB, txtCIN, txtCCNum, txtCodiceSIA,
                txtLuogoDiNascita, txtNDocIdentità, txtNoteGeneriche, txtCodiceCentroDiCOsto, txtDescrizioneCentrDICosto,
                txtRicerca, txtPosRec, txtNumFatt, txtSaldato, txtDaSaldare, txtTotImpVend, txtTotvenduto}
            txt.Text = Nothing
        Next
        txtDataNascita.Text = ""

        For Each chk As CheckBox In New CheckBox() {cbdisabilita, chkClientePA, ckboxAttivaFido, opzIvaSospesa, opzSelezionaIVA,
                opzDataProduzLotto, EscludiDaPartitario, chkPrivatoNoPiva, chlSoggettoEstero, opzCliente, opzFornitore}
            chk.Checked = False
        Next
        chlExtraUE.Checked = False
        chkResidenteUE.Checked = False
        CmbSelezionaIva.Enabled = False

        For Each cmb As ComboBox In New ComboBox() {cmbTipoListino, CmbSelezionaIva, cmbCategNominativo, cmbTipologiaSoggetto, cmbTipoDocIdentità}
            cmb.SelectedIndex = -1
        Next
        CaricaDestinazione(0)

        lblErrCF.Visible = False
        lblErrPiva.Visible = False
        lnk_visAnagrConUgualeCF_piva.Visible = False
        lnk_visAnagrConUgualeCF_piva1.Visible = False
        lblIDAnagrafica.Text = Nothing

        strIDStatoCivile = ""
        strTelefono2 = ""
        valProvvigione = 0
        strAffidabilita = ""
        valCreditoIniziale = 0
        strPasswordWeb = ""

        dgElencoDoc.DataSource = Nothing
        dgPagamenti.DataSource = Nothing
        dgDichiarazioni.DataSource = Nothing
        dgVendite.DataSource = Nothing
        dgArticoliAssociati.DataSource = Nothing
        dgElencoArticoliAcquistati.DataSource = Nothing
        dgFileAllegati.Rows.Clear()
        PulisciArticoloDaAssociare()

        bitCaricamentoInCorso = False
    End Sub

    ''' <summary>
    ''' Prepara la maschera per un nuovo nominativo del tipo intIDTipoContatto, con i valori
    ''' predefiniti (pagamento predefinito, primo listino, nazione Italia).
    ''' </summary>
    Public Sub NuovoNominativo()

        PulisciCampi()

        Registra = True
        intIDAnagrafica = 0
        bitInseritoInDoc = False

        'nella registrazione rapida il documento legge intElementoSel alla chiusura
        If intRegRapidaInDoc = 1 Then intElementoSel = 0

        If intIDTipoContatto = 2 Then
            opzFornitore.Checked = True
        Else
            opzCliente.Checked = True
        End If

        If cmbTipoListino.Items.Count > 0 Then cmbTipoListino.SelectedIndex = 0

        Dim intIDPagPredef As Integer = SQL_Predefinto_InTabModalitaPagamento()
        If intIDPagPredef <> 0 Then
            CaricaModalitaPagamento(intIDPagPredef)
        End If

        txtNazione.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))

        txtScontoDoc.Text = FormatNumber(0, 2)
        txtSc1.Text = FormatNumber(0, 2)
        txtSc2.Text = FormatNumber(0, 2)
        txtSc3.Text = FormatNumber(0, 2)
        txtFido.Text = FormatNumber(0, 2)

        btnRegistraCL.Text = "Salva"
        txtPosRec.Text = Nothing

        SelezionaScheda(TabAnagrafica, PanelAnagrafica)
        SkDatiPersonali.SelectedIndex = 0
        txtRagSocialeCL.Focus()

    End Sub

    ''' <summary>
    ''' Con un nuovo nominativo già compilato chiede se salvarlo prima di svuotare la maschera.
    ''' </summary>
    Private Sub btnNuovoCL_Click(sender As Object, e As EventArgs) Handles btnNuovoCL.Click
        If Registra = True AndAlso (Len2(txtRagSocialeCL.Text) > 0 Or Len2(txtCognome.Text) > 0) Then
            Dim risp As DialogResult = MessageBox.Show("Vuoi memorizzare le informazioni inserite " & vbNewLine & "prima di inserire un nuovo Nominativo?",
                                                      "Conferma Operazione " & My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If risp = DialogResult.Yes Then
                If InserisciModificaNominativo() = False Then Exit Sub
            End If
        End If
        NuovoNominativo()
    End Sub

#End Region

#Region "NAVIGAZIONE"

    ''' <summary>
    ''' Numero dei nominativi del tipo corrente nell'azienda corrente.
    ''' </summary>
    Sub ContaNominativi()
        lblNumRec.Text = SQL_ContarecordInAnagrafica(Convert.ToString(intIDTipoContatto), Nothing)
    End Sub

    ''' <summary>
    ''' Elenco degli ID dei nominativi del tipo corrente in ordine di descrizione; la posizione
    ''' diventa quella di intIDAnag, oppure la riga del chiamante se l'ID non è nell'elenco.
    ''' </summary>
    Sub CaricaElencoNavigazione(ByVal intIDAnag As Integer)
        lstIDNominativi.Clear()
        Dim ds As DataSet = cl._DataSet("SELECT IDAnagrafica FROM ANAGRAFICA WHERE TipoContatto = '" & intIDTipoContatto & "' AND IDAzienda = '" & intIDAziendaCorrente & "' ORDER BY DescrizioneNominativo", "ANAGRAFICA")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            lstIDNominativi.Add(DbInteger(ds.Tables(0).Rows(i).Item("IDAnagrafica")))
        Next
        intPosizione = lstIDNominativi.IndexOf(intIDAnag)
        If intPosizione < 0 AndAlso lstIDNominativi.Count > 0 Then
            intPosizione = Math.Min(Math.Max(nRigaCorrente, 0), lstIDNominativi.Count - 1)
        End If
        lblNumRec.Text = lstIDNominativi.Count
        VisPosizioneCorrente()
    End Sub

    Sub VisPosizioneCorrente()
        If intPosizione < 0 Or lstIDNominativi.Count = 0 Then
            txtPosRec.Text = Nothing
        Else
            txtPosRec.Text = intPosizione + 1 & "     di    " & lstIDNominativi.Count
        End If
    End Sub

    ''' <summary>
    ''' Sposta la posizione nell'elenco (strVerso: Primo, Precedente, Successivo, Ultimo) entro i suoi
    ''' limiti e mostra il nominativo che vi si trova.
    ''' </summary>
    Sub Naviga(ByVal strVerso As String)
        If lstIDNominativi.Count = 0 Then CaricaElencoNavigazione(intIDAnagrafica)
        If lstIDNominativi.Count = 0 Then Exit Sub
        Dim nPos As Integer
        Select Case strVerso
            Case "Primo" : nPos = 0
            Case "Precedente" : nPos = intPosizione - 1
            Case "Successivo" : nPos = intPosizione + 1
            Case Else : nPos = lstIDNominativi.Count - 1
        End Select
        intPosizione = Math.Min(Math.Max(nPos, 0), lstIDNominativi.Count - 1)
        FIltraDatiAnagrafica(lstIDNominativi(intPosizione))
    End Sub

    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        Naviga("Primo")
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        Naviga("Precedente")
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Naviga("Successivo")
    End Sub

    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        Naviga("Ultimo")
    End Sub

    ''' <summary>
    ''' Ricerca del nominativo nell'archivio del tipo corrente: il nominativo scelto viene caricato.
    ''' </summary>
    Private Sub btnApriElencoAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriElencoAnagrafica.Click, txtRicerca.Click
        ScegliDaElenco(Sub() ApriRicercaNominativi(intIDTipoContatto), AddressOf FIltraDatiAnagrafica)
    End Sub

    ''' <summary>
    ''' Elenco dei nominativi del tipo indicato (1 clienti, 2 fornitori, 3 agenti).
    ''' </summary>
    Sub ApriRicercaNominativi(ByVal intTipoContatto As Integer)
        Dim frm As New Form_RicercaNominativi()
        frm.Visualizza(Me, 0, intTipoContatto)
        frm.ShowDialog()
    End Sub

#End Region

End Class
