''' <summary>
''' Elenco a discesa degli articoli, aperto senza attesa (Show) sopra la casella di ricerca del
''' form chiamante: il chiamante imposta Owner, Location, ClientSize e txtCercaXDescr, chiama
''' Visualizza e poi Show. Ogni carattere scritto rifiltra l'elenco; Invio o doppio clic scelgono
''' l'articolo, che passa al form chiamante come se fosse stato trovato per codice (nei documenti
''' riempie il pannello di inserimento rapido, pronto per la quantità) e resta in intElementoSel.
''' Esc chiude senza scelta.
''' </summary>
Public Class dlgArticoli

    Dim intIDTipoDocAttivo As Integer
    Dim intIDListinoAttivo As Integer
    ''' <summary>Dove si cerca: "Descrizione", "Codice Articolo" o "Codice a barre".</summary>
    Dim strTipoRicercaAttiva As String
    Dim bitAvviaFiltro As Boolean
    Dim VoceSelezionata As Boolean

    ''' <summary>
    ''' intIDListino è il listino di cui si mostra il prezzo; strDescrizione è il testo di partenza
    ''' quando txtCercaXDescr è vuota; strTipoRicerca dice in quale campo cercare.
    ''' </summary>
    Public Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intIDListino As Integer, ByVal strDescrizione As String, ByVal strTipoRicerca As String)
        intIDTipoDocAttivo = intIDTipoDoc
        intIDListinoAttivo = intIDListino
        strTipoRicercaAttiva = Trim(strTipoRicerca)
        If Len2(strTipoRicercaAttiva) = 0 Then strTipoRicercaAttiva = "Descrizione"
        lblTipoRicerca.Text = strTipoRicercaAttiva
        If Len2(txtCercaXDescr.Text) = 0 AndAlso Len2(strDescrizione) <> 0 Then txtCercaXDescr.Text = Trim(strDescrizione)
        If Owner Is Nothing Then Owner = frm
    End Sub

    Private Sub dlgArticoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CollegaTastiElenco(dgElencoArticoli, AddressOf SelezionaVoce, txtCercaXDescr)
        Icon = IconaProgramma()
        VoceSelezionata = False
        If Len2(strTipoRicercaAttiva) = 0 Then strTipoRicercaAttiva = "Descrizione"
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub

    Private Sub dlgArticoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtCercaXDescr.Focus()
        txtCercaXDescr.SelectionStart = txtCercaXDescr.Text.Length
    End Sub

    Private Sub dlgArticoli_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0
    End Sub

    Public Sub FiltraRecord()
        Dim strTesto As String = txtCercaXDescr.Text
        Dim ds As DataSet
        Select Case strTipoRicercaAttiva
            Case "Codice Articolo"
                ds = SQL_DSRicercaArticoli(strTesto, Nothing, Nothing, opzCheiniziaPerDescr.Checked, 0, intIDListinoAttivo)
            Case "Codice a barre"
                ds = SQL_DSRicercaArticoli(Nothing, Nothing, strTesto, opzCheiniziaPerDescr.Checked, 0, intIDListinoAttivo)
            Case Else
                ds = SQL_DSRicercaArticoli(Nothing, strTesto, Nothing, opzCheiniziaPerDescr.Checked, 0, intIDListinoAttivo)
        End Select
        dgElencoArticoli.DataSource = ds.Tables(0)
    End Sub

    Private Sub txtCercaXDescr_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXDescr.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub opzCheiniziaPerDescr_CheckedChanged(sender As Object, e As EventArgs) Handles opzCheiniziaPerDescr.CheckedChanged
        If bitAvviaFiltro Then FiltraRecord()
        txtCercaXDescr.Focus()
    End Sub

    Private Sub dlgArticoli_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    ''' <summary>Sceglie la riga corrente (la prima se nessuna è corrente), la passa al chiamante e chiude.</summary>
    Public Sub SelezionaVoce()
        Dim intIDArt As Integer = IDRigaScelta(dgElencoArticoli, "colIDArticolo")
        If intIDArt = 0 Then Exit Sub
        Dim strDescrizione As String = TestoRigaScelta(dgElencoArticoli, "colDescrizione")

        intElementoSel = intIDArt
        VoceSelezionata = True
        ' Il chiamante è letto prima di chiudere; chiudendo prima di consegnare, il fuoco dato
        ' alla quantità resta al form chiamante.
        Dim frm As Form = Owner
        Close()
        PassaSceltaAlChiamante(frm, intIDArt, strDescrizione)
    End Sub

    ''' <summary>
    ''' Consegna l'articolo al form chiamante con gli stessi passi che quel form fa quando trova un
    ''' solo articolo per codice: nei documenti descrizione e pannello di inserimento rapido, poi il
    ''' fuoco alla quantità; nel carico e nello scarico la scheda dell'articolo; nell'anagrafica
    ''' articoli l'articolo da mostrare.
    ''' </summary>
    Private Sub PassaSceltaAlChiamante(ByVal frm As Form, ByVal intIDArt As Integer, ByVal strDescrizione As String)
        If frm Is Nothing Then Exit Sub

        If TypeOf frm Is Form_Documenti Then
            Dim f As Form_Documenti = CType(frm, Form_Documenti)
            CaricaInPannelloRapido(f.txtDescrArticolo, f.txtQta, f.txtFocusSu, AddressOf f.txtInserimentorapido, intIDArt, strDescrizione)
        ElseIf TypeOf frm Is FormSkIntervento Then
            Dim f As FormSkIntervento = CType(frm, FormSkIntervento)
            CaricaInPannelloRapido(f.txtDescrArticolo, f.txtQta, f.txtFocusSu, AddressOf f.txtInserimentorapido, intIDArt, strDescrizione)
        ElseIf TypeOf frm Is Form_DDTFornitori Then
            Dim f As Form_DDTFornitori = CType(frm, Form_DDTFornitori)
            CaricaInPannelloRapido(f.txtDescrArticolo, f.txtQta, f.txtFocusSu, AddressOf f.txtInserimentorapido, intIDArt, strDescrizione)
        ElseIf TypeOf frm Is Form_FattCaricoMagazzino Then
            Dim f As Form_FattCaricoMagazzino = CType(frm, Form_FattCaricoMagazzino)
            CaricaInPannelloRapido(f.txtDescrArticolo, f.txtQta, f.txtFocusSu, AddressOf f.txtInserimentorapido, intIDArt, strDescrizione)
        ElseIf TypeOf frm Is Carico Then
            Dim f As Carico = CType(frm, Carico)
            f.txtIDArticolo.Text = intIDArt
            f.SelezionaArticolo(SQL_DSArticoli("AND IDArticolo = " & intIDArt & " "))
        ElseIf TypeOf frm Is Scarica Then
            Dim f As Scarica = CType(frm, Scarica)
            f.txtIDArticolo.Text = intIDArt
            f.SelezionaArticolo(SQL_DSArticoli("AND IDArticolo = " & intIDArt & " "))
        ElseIf TypeOf frm Is Form_Articoli Then
            CType(frm, Form_Articoli).FIltraArticolo(intIDArt)
        End If
    End Sub

    ''' <summary>
    ''' Pannello di inserimento rapido dei documenti: descrizione, prezzi e aliquota dell'articolo
    ''' (con il metodo txtInserimentorapido del documento), fuoco alla quantità e txtFocusSu su
    ''' "txtDescrArticolo", così Invio nella quantità aggiunge la riga e torna alla descrizione.
    ''' </summary>
    Private Sub CaricaInPannelloRapido(ByVal txtDescr As TextBox, ByVal txtQta As TextBox, ByVal txtFocusSu As TextBox,
                                       ByVal inserimentoRapido As Action(Of Integer), ByVal intIDArt As Integer, ByVal strDescrizione As String)
        txtDescr.Text = strDescrizione
        inserimentoRapido(intIDArt)
        txtQta.Focus()
        txtFocusSu.Text = "txtDescrArticolo"
    End Sub

End Class
