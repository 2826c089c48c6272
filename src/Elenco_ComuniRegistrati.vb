''' <summary>
''' Elenco modale dei comuni italiani della tabella gComuni dell'archivio, usato quando il
''' database dbComuni non c'è (con dbComuni si usa Elenco_ComuniRegistrati2, che legge le tabelle
''' per nazione). strCOmune, se impostato, è il testo di ricerca iniziale. Alla chiusura
''' intElementoSel contiene l'IDComune scelto, che il chiamante rilegge con
''' Mod_FunzioniSQL.DSFiltraDatiComune, o 0 se si è usciti senza scegliere. Può essere aperto
''' anche come istanza predefinita, più volte: ogni apertura riparte da capo.
''' </summary>
Public Class Elenco_ComuniRegistrati

    Public strCOmune As String
    Dim bitAvviaFiltro As Boolean

    Public Sub New()
        InitializeComponent()
        CollegaTastiElenco(dgGrid, AddressOf SelezionaVoce, txtCercaComune, txtCercaXCap, txtSiglaProv, txtRegione)
    End Sub

    ''' <summary>Ogni volta che la finestra si apre azzera la scelta e riparte da strCOmune.</summary>
    Private Sub Elenco_ComuniRegistrati_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        Icon = IconaProgramma()
        intElementoSel = 0
        bitAvviaFiltro = False
        txtCercaComune.Text = Trim(strCOmune)
        txtCercaXCap.Clear()
        txtSiglaProv.Clear()
        txtRegione.Clear()
        FiltraRecord()
        bitAvviaFiltro = True
        txtCercaComune.Focus()
        txtCercaComune.SelectionStart = txtCercaComune.Text.Length
    End Sub

    Private Sub Elenco_ComuniRegistrati_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        AzzeraSeNonScelto(Me)
    End Sub

    ''' <summary>
    ''' Ogni filtro non vuoto cerca l'inizio del suo campo: "Ro" nel comune e "00" nel CAP danno
    ''' Nome LIKE 'Ro%' AND CAP LIKE '00%'.
    ''' </summary>
    Public Sub FiltraRecord()
        Dim sb As New System.Text.StringBuilder
        If Len2(txtCercaComune.Text) <> 0 Then sb.Append(" AND Nome LIKE '" & Apici(Trim(txtCercaComune.Text)) & "%'")
        If Len2(txtCercaXCap.Text) <> 0 Then sb.Append(" AND CAP LIKE '" & Apici(Trim(txtCercaXCap.Text)) & "%'")
        If Len2(txtSiglaProv.Text) <> 0 Then sb.Append(" AND Sigla LIKE '" & Apici(Trim(txtSiglaProv.Text)) & "%'")
        If Len2(txtRegione.Text) <> 0 Then sb.Append(" AND NomeRegione LIKE '" & Apici(Trim(txtRegione.Text)) & "%'")

        Dim strSQL As String = "SELECT IDComune, Nome AS Comune, CAP, Sigla, NomeProvincia AS Provincia, NomeRegione AS Regione" &
            " FROM gComuni WHERE IDComune > 0" & sb.ToString & " ORDER BY Nome"
        dgGrid.DataSource = cl._DataSet(strSQL, "gComuni").Tables(0)
    End Sub

    Private Sub Filtri_TextChanged(sender As Object, e As EventArgs) Handles txtCercaComune.TextChanged, txtCercaXCap.TextChanged, txtSiglaProv.TextChanged, txtRegione.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub

    Public Sub SelezionaVoce()
        ScegliRigaEChiudi(Me, dgGrid, "colIDComune")
    End Sub

End Class
