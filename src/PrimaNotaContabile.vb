''' <summary>
''' Prima nota di cassa e banca (TabPrimaNotaContabile, letta con SQL_DSTabPrimaNotaContabile): i
''' movimenti del periodo scelto (mese corrente, anno o intervallo di date), di tutte le casse e
''' banche dell'azienda o di una sola, con il saldo iniziale (i movimenti prima del periodo), le
''' entrate, le uscite e il saldo progressivo riga per riga. Nuova scrittura e Dettaglio aprono
''' NuovoMovimentoContabile (visMovimContabile), i giroconti si aprono in Giroconto (visGiroconto),
''' Esporta passa i movimenti (tutti quelli filtrati o le righe selezionate) a
''' FrmEspPrimaNotaPagamenti. Le finestre figlie richiamano Filtra dopo ogni registrazione.
''' </summary>
Public Class PrimaNotaContabile

    ''' <summary>Movimenti mostrati, con le colonne aggiunte CassaBanca e Saldo.</summary>
    Private dsPrimaNota As DataSet
    ''' <summary>Condizione (con AND davanti) dell'ultimo filtro, passata all'esportazione.</summary>
    Private strCondizione As String
    ''' <summary>True finché Load prepara i filtri: i loro eventi non rileggono l'elenco.</summary>
    Private bitCaricamento As Boolean = True

    Private Sub PrimaNotaContabile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaComboAnni(cmbAnno)
        PopolaCombo(cmbCassaBanca, TabellaCasseBanche(True), "Descrizione", "Chiave")
        cmbCassaBanca.SelectedIndex = 0
        dteDataInizio.Value = New Date(DataNow.Year, DataNow.Month, 1)
        dteDataFine.Value = DataNow.Date
        bitCaricamento = False
        Filtra()
    End Sub

    ''' <summary>
    ''' Rilegge i movimenti con i filtri attuali, calcola il saldo iniziale (i movimenti della stessa
    ''' cassa o banca prima del periodo) e il saldo progressivo, e aggiorna i totali.
    ''' </summary>
    Public Sub Filtra()
        If bitCaricamento Then Exit Sub

        Dim dataInizio As Date
        Dim strPeriodo As String
        If opzAnno.Checked Then
            Dim intAnno As Integer = DbInteger(cmbAnno.Text)
            If intAnno = 0 Then intAnno = DataNow.Year
            dataInizio = New Date(intAnno, 1, 1)
            strPeriodo = FiltroDataAnno("TabPrimaNotaContabile.Data", intAnno)
        ElseIf opzDate.Checked Then
            If dteDataInizio.Value.Date > dteDataFine.Value.Date Then
                MessageBox.Show("La data inizio non può essere maggiore della data fine.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            dataInizio = dteDataInizio.Value.Date
            strPeriodo = FiltroDataDaA("TabPrimaNotaContabile.Data", dteDataInizio.Value, dteDataFine.Value)
        Else
            dataInizio = New Date(DataNow.Year, DataNow.Month, 1)
            strPeriodo = FiltroDataMese("TabPrimaNotaContabile.Data", DataNow.Year, DataNow.Month)
        End If

        Dim strCassaBanca As String = CondizioneCassaBanca(RigaCombo(cmbCassaBanca))
        Dim strCerca As String = ""
        If Len2(txtCerca.Text) <> 0 Then
            Dim strTesto As String = Apici(Trim(txtCerca.Text))
            strCerca = " AND (TabPrimaNotaContabile.Operazione LIKE '%" & strTesto & "%' OR TabPrimaNotaContabile.RagSociale_Nominativo LIKE '%" & strTesto &
                       "%' OR TabPrimaNotaContabile.DescrizionePagamento LIKE '%" & strTesto & "%' OR TabPrimaNotaContabile.Note LIKE '%" & strTesto & "%')"
        End If
        strCondizione = strPeriodo & strCassaBanca & strCerca

        Dim ds As DataSet = SQL_DSTabPrimaNotaContabile(strCondizione, " ORDER BY TabPrimaNotaContabile.Data, TabPrimaNotaContabile.IDPrimaNotaContabile")
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        Dim dt As DataTable = ds.Tables(0)

        ' Il saldo iniziale vale per la cassa o banca scelta (o per tutte), senza il filtro di ricerca.
        Dim decSaldoIniziale As Decimal = SaldoCassaBanca(strCassaBanca, dataInizio)
        Dim decSaldo As Decimal = decSaldoIniziale
        Dim decEntrate, decUscite As Decimal
        dt.Columns.Add("CassaBanca", GetType(String))
        dt.Columns.Add("Saldo", GetType(Decimal))
        For Each rw As DataRow In dt.Rows
            decEntrate += DbDecimal(rw("Entrate"))
            decUscite += DbDecimal(rw("Uscite"))
            decSaldo += DbDecimal(rw("Entrate")) - DbDecimal(rw("Uscite"))
            rw("Saldo") = decSaldo
            If SafeText(rw("AccreditoIn")).Trim = "Banca" Then
                rw("CassaBanca") = "Banca: " & SafeText(rw("NomeBanca")).Trim
            Else
                rw("CassaBanca") = SafeText(rw("AccreditoIn")).Trim
            End If
        Next
        dsPrimaNota = ds

        dgPrimaNota.DataSource = dt
        ColonneGriglia(dgPrimaNota, "Data", "Data", "Operazione", "Descrizione", "RagSociale_Nominativo", "Nominativo", "TipoConto", "Conto",
                       "CassaBanca", "Cassa / banca", "Entrate", "Entrate", "Uscite", "Uscite", "Saldo", "Saldo", "TipoPagamento", "Pagamento", "Note", "Note")

        lblSaldoIniziale.Text = TestoImporto(decSaldoIniziale)
        lblTotEntrate.Text = TestoImporto(decEntrate)
        lblTotUscite.Text = TestoImporto(decUscite)
        lblSaldo.Text = TestoImporto(decSaldo)
        lblSaldo.ForeColor = If(decSaldo < 0, Color.DarkRed, Color.Black)
    End Sub

    ''' <summary>La riga corrente della griglia, o Nothing.</summary>
    Private Function RigaCorrente() As DataRow
        If dgPrimaNota.CurrentRow Is Nothing Then Return Nothing
        Dim drv As DataRowView = TryCast(dgPrimaNota.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return Nothing
        Return drv.Row
    End Function

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzMeseCorrente.CheckedChanged, opzAnno.CheckedChanged, opzDate.CheckedChanged,
            cmbAnno.SelectedIndexChanged, dteDataInizio.ValueChanged, dteDataFine.ValueChanged, cmbCassaBanca.SelectedIndexChanged
        If TypeOf sender Is RadioButton AndAlso Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Filtra()
    End Sub

    Private Sub txtCerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCerca.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Filtra()
        End If
    End Sub

    Private Sub txtCerca_GotFocus(sender As Object, e As EventArgs) Handles txtCerca.GotFocus
        YellowColor(txtCerca)
    End Sub

    Private Sub txtCerca_LostFocus(sender As Object, e As EventArgs) Handles txtCerca.LostFocus
        WhiteColor(txtCerca)
        Filtra()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        visMovimContabile(Me, 0, True)
        Filtra()
    End Sub

    Private Sub btnGiroconto_Click(sender As Object, e As EventArgs) Handles btnGiroconto.Click
        visGiroconto(Me, 0, True)
        Filtra()
    End Sub

    ''' <summary>Un giroconto si apre nella sua finestra, ogni altro movimento in NuovoMovimentoContabile.</summary>
    Private Sub ApriDettaglio()
        Dim rw As DataRow = RigaCorrente()
        If rw Is Nothing Then Exit Sub
        Dim intID As Integer = DbInteger(rw("IDPrimaNotaContabile"))
        If SafeText(rw("CodContropartita")).Trim = CODICE_GIROCONTO Then
            visGiroconto(Me, intID, False)
        Else
            visMovimContabile(Me, intID, False)
        End If
        Filtra()
    End Sub

    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        ApriDettaglio()
    End Sub

    Private Sub dgPrimaNota_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPrimaNota.CellDoubleClick
        If e.RowIndex >= 0 Then ApriDettaglio()
    End Sub

    ''' <summary>
    ''' Elimina il movimento corrente; di un giroconto elimina le due righe. Un movimento nato da un
    ''' pagamento si toglie solo dalla prima nota, e lo si dice prima di chiedere conferma.
    ''' </summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        Dim rw As DataRow = RigaCorrente()
        If rw Is Nothing Then Exit Sub
        Dim strMsg As String = "Eliminare il movimento selezionato?"
        If DbInteger(rw("IDPagamento")) <> 0 Then
            strMsg = "Il movimento è collegato al pagamento di un documento: viene tolto solo dalla prima nota, il pagamento resta registrato." & vbCrLf & vbCrLf & strMsg
        End If
        If MessageBox.Show(strMsg, "Prima nota contabile", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If SafeText(rw("CodContropartita")).Trim = CODICE_GIROCONTO AndAlso DbInteger(rw("IDDocumento")) < 0 Then
            SQL_DeleteInTabPrimaNotaCont(0, Nothing, CStr(DbInteger(rw("IDDocumento"))), "0")
        Else
            SQL_DeleteInTabPrimaNotaCont(DbInteger(rw("IDPrimaNotaContabile")), Nothing, Nothing, Nothing)
        End If
        Filtra()
    End Sub

    ''' <summary>
    ''' Con più righe selezionate esporta solo quelle, altrimenti tutti i movimenti filtrati.
    ''' </summary>
    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        If dsPrimaNota Is Nothing OrElse dgPrimaNota.RowCount = 0 Then
            MessageBox.Show("Nessun movimento da esportare.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If dgPrimaNota.SelectedRows.Count > 1 Then
            Dim dsSel As New DataSet
            Dim dtSel As DataTable = dsPrimaNota.Tables(0).Clone()
            Dim ids As New List(Of String)
            For Each r As DataGridViewRow In dgPrimaNota.SelectedRows
                Dim drv As DataRowView = TryCast(r.DataBoundItem, DataRowView)
                If drv Is Nothing Then Continue For
                dtSel.ImportRow(drv.Row)
                ids.Add(CStr(DbInteger(drv.Row("IDPrimaNotaContabile"))))
            Next
            Dim dv As New DataView(dtSel) With {.Sort = "Data, IDPrimaNotaContabile"}
            dsSel.Tables.Add(dv.ToTable())
            ApriEsportaPrimaNotaPagamenti(Me, dsSel, dtSel.Rows.Count, " AND IDPrimaNotaContabile IN (" & String.Join(",", ids) & ")", True)
        Else
            ApriEsportaPrimaNotaPagamenti(Me, dsPrimaNota, dsPrimaNota.Tables(0).Rows.Count, strCondizione, False)
        End If
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
