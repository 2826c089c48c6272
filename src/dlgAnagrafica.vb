''' <summary>
''' Elenco a discesa dei nominativi, aperto senza attesa (Show) sopra la casella del form
''' chiamante: il chiamante imposta txtCercaXRagSociale, ClientSize, Owner e Location, chiama
''' Visualizza e poi Show. Ogni carattere scritto rifiltra l'elenco; Invio o doppio clic scelgono
''' il nominativo, che viene scritto nel form chiamante (Owner) come fa il suo pulsante di scelta
''' da elenco, e lasciato anche in intElementoSel. Esc chiude senza scelta.
''' </summary>
Public Class dlgAnagrafica

    ''' <summary>Per ArchivioContratti: "Venditore" o "Acquirente", la parte che riceve la scelta.</summary>
    Public TipoAnagraficaPerContratti As String
    ''' <summary>
    ''' Per Form_SchedaVeicoloCliente: "True" se la scelta filtra l'elenco schede, "False" se va al
    ''' proprietario della scheda.
    ''' </summary>
    Public txtAnagraficaXFiltroScheda As String

    Dim intIDTipoDocAttivo As Integer
    Dim intTipoContattoAttivo As Integer
    ''' <summary>False durante Load, così il testo impostato dal chiamante non filtra due volte.</summary>
    Dim bitAvviaFiltro As Boolean
    Dim VoceSelezionata As Boolean

    ''' <summary>
    ''' Memorizza tipo di documento e tipo di contatto (vedi ModSQL_Ricerche.TipoContattoPerDocumento)
    ''' e usa strColonna come intestazione della colonna del nome.
    ''' </summary>
    Public Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intTipoContatto As Integer, ByVal strColonna As String)
        intIDTipoDocAttivo = intIDTipoDoc
        intTipoContattoAttivo = intTipoContatto
        If Len2(strColonna) <> 0 Then colDescrizione.HeaderText = strColonna
        If Owner Is Nothing Then Owner = frm
    End Sub

    Private Sub dlgAnagrafica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CollegaTastiElenco(dgElencoNominativi, AddressOf SelezionaVoce, txtCercaXRagSociale)
        Icon = IconaProgramma()
        VoceSelezionata = False
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub

    Private Sub dlgAnagrafica_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtCercaXRagSociale.Focus()
        txtCercaXRagSociale.SelectionStart = txtCercaXRagSociale.Text.Length
    End Sub

    Private Sub dlgAnagrafica_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0
    End Sub

    Public Sub FiltraRecord()
        Dim ds As DataSet = SQL_DSRicercaNominativi(intIDTipoDocAttivo, intTipoContattoAttivo, txtCercaXRagSociale.Text, False)
        dgElencoNominativi.DataSource = ds.Tables(0)
        lblNumRec.Text = ds.Tables(0).Rows.Count & " nominativi   Invio = scegli   Esc = chiudi"
    End Sub

    Private Sub txtCercaXRagSociale_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXRagSociale.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub dlgAnagrafica_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    ''' <summary>
    ''' Con almeno una riga sceglie quella corrente (la prima se nessuna è corrente), passa la
    ''' scelta al chiamante e chiude.
    ''' </summary>
    Public Sub SelezionaVoce()
        Dim intID As Integer = IDRigaScelta(dgElencoNominativi, "colIDAnagrafica")
        If intID = 0 Then Exit Sub
        Dim strNome As String = TestoRigaScelta(dgElencoNominativi, "colDescrizione")

        intElementoSel = intID
        VoceSelezionata = True
        PassaSceltaAlChiamante(intID, strNome)
        Close()
    End Sub

    ''' <summary>
    ''' Scrive il nominativo scelto nel form chiamante con gli stessi passi del suo pulsante di
    ''' scelta da elenco: nei documenti carica i dati del cliente o del fornitore e i pagamenti
    ''' predefiniti, negli elenchi imposta ID e nome del filtro e rifiltra.
    ''' </summary>
    Private Sub PassaSceltaAlChiamante(ByVal intID As Integer, ByVal strNome As String)
        Dim frm As Form = Owner
        If frm Is Nothing Then Exit Sub

        If TypeOf frm Is Form_Documenti Then
            Dim f As Form_Documenti = CType(frm, Form_Documenti)
            ConsegnaCliente(AddressOf f.FiltraDatiCliente, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
            f.btnArticoliCLiente.Enabled = True
            f.LinkAltriIndirizzi.Visible = True
        ElseIf TypeOf frm Is FormSkIntervento Then
            Dim f As FormSkIntervento = CType(frm, FormSkIntervento)
            ConsegnaCliente(AddressOf f.FiltraDatiCliente, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
            f.btnArticoliCLiente.Enabled = True
            f.LinkAltriIndirizzi.Visible = True
        ElseIf TypeOf frm Is VBTouch_Screen Then
            Dim f As VBTouch_Screen = CType(frm, VBTouch_Screen)
            ConsegnaCliente(AddressOf f.FiltraDatiCliente, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
        ElseIf TypeOf frm Is Form_DDTFornitori Then
            Dim f As Form_DDTFornitori = CType(frm, Form_DDTFornitori)
            f.txtIDFornitore.Text = intID
            ConsegnaCliente(AddressOf f.FiltraDatiFornitore, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
        ElseIf TypeOf frm Is Form_FattCaricoMagazzino Then
            Dim f As Form_FattCaricoMagazzino = CType(frm, Form_FattCaricoMagazzino)
            f.txtIDFornitore.Text = intID
            ConsegnaCliente(AddressOf f.FiltraDatiFornitore, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
        ElseIf TypeOf frm Is Form_RegFatture Then
            Dim f As Form_RegFatture = CType(frm, Form_RegFatture)
            f.txtIDFornitore.Text = intID
            ConsegnaCliente(AddressOf f.FiltraDatiFornitore, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
        ElseIf TypeOf frm Is Form_RegNCreditoForn Then
            Dim f As Form_RegNCreditoForn = CType(frm, Form_RegNCreditoForn)
            f.txtIDFornitore.Text = intID
            ConsegnaCliente(AddressOf f.FiltraDatiFornitore, AddressOf f.InserisciPagamentiPredefinitiAutom, intID)
        ElseIf TypeOf frm Is ArchivioContratti Then
            Dim f As ArchivioContratti = CType(frm, ArchivioContratti)
            If TipoAnagraficaPerContratti = "Acquirente" Then
                ConsegnaFiltro(f.txtIDAnagrAcquirente, f.txtCercaXNominativoAcquirente, AddressOf f.FiltraContratti, intID, strNome)
            Else
                ConsegnaFiltro(f.txtIDAnagrVenditore, f.txtCercaXNominativoVenditore, AddressOf f.FiltraContratti, intID, strNome)
            End If
        ElseIf TypeOf frm Is ArchivioDocumenti Then
            Dim f As ArchivioDocumenti = CType(frm, ArchivioDocumenti)
            ConsegnaFiltro(f.txtIDAnagr, f.txtCercaXNominativo, AddressOf f.FiltraRecord, intID, strNome)
        ElseIf TypeOf frm Is Form_Movimenti Then
            Dim f As Form_Movimenti = CType(frm, Form_Movimenti)
            ConsegnaFiltro(f.txtIDAnagr, f.txtCercaXNominativo, AddressOf f.FiltraRecord, intID, strNome)
        ElseIf TypeOf frm Is Elenco_Articoli Then
            Dim f As Elenco_Articoli = CType(frm, Elenco_Articoli)
            ConsegnaFiltro(f.txtIDFornitore, f.txtCercaXNominativo, AddressOf f.FiltraRecord, intID, strNome)
        ElseIf TypeOf frm Is Form_SchedaVeicoloCliente Then
            Dim f As Form_SchedaVeicoloCliente = CType(frm, Form_SchedaVeicoloCliente)
            If txtAnagraficaXFiltroScheda = "True" Then
                f.NuovoVeicolo()
                ConsegnaFiltro(f.txtIDAnagraficaXFiltroScheda, f.txtAnagraficaXFiltroScheda, AddressOf f.FiltraRecord, intID, strNome)
            Else
                ConsegnaFiltro(f.txtIDAnagrafica, f.txtNomInModifica, Nothing, intID, strNome)
            End If
        ElseIf TypeOf frm Is Carico Then
            Dim f As Carico = CType(frm, Carico)
            ConsegnaFiltro(f.txtIDFornitore, f.txtFornitore, Nothing, intID, strNome)
        ElseIf TypeOf frm Is Scarica Then
            Dim f As Scarica = CType(frm, Scarica)
            ConsegnaFiltro(f.txtIDNominativo, f.txtNominativo, Nothing, intID, strNome)
        End If
    End Sub

    ''' <summary>Documento: carica i dati del nominativo, poi i pagamenti predefiniti.</summary>
    Private Sub ConsegnaCliente(ByVal caricaDati As Action(Of Integer), ByVal inserisciPagamenti As Action, ByVal intID As Integer)
        caricaDati(intID)
        inserisciPagamenti()
    End Sub

    ''' <summary>Elenco o scheda: ID e nome nelle due caselle, poi il filtro se c'è.</summary>
    Private Sub ConsegnaFiltro(ByVal txtID As TextBox, ByVal txtNome As TextBox, ByVal rifiltra As Action, ByVal intID As Integer, ByVal strNome As String)
        txtID.Text = intID
        txtNome.Text = strNome
        If rifiltra IsNot Nothing Then rifiltra()
    End Sub

End Class
