''' <summary>
''' Modalità di pagamento (TabModalitaPagamento) con le loro scadenze (TabRatePagamenti: una riga
''' per rata, con i giorni dalla data del documento e il fine mese). Per ogni modalità: accredito
''' in cassa o banca, pagamento immediato, tipo di pagamento della fattura elettronica (le
''' codifiche 'MP'), banca dell'azienda, giorni da aggiungere dopo il fine mese e la modalità
''' predefinita, che resta una sola. Seleziona restituisce IDModPagamento in intElementoSel.
''' </summary>
Public Class Elenco_ModPagamento

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabModalitaPagamento", "IDModPagamento", "descrizione")
        CampoPredefinito = "Predefinito"
        For Each r As DataRow In PrimaTabella(cl._DataSet("SELECT Descrizione FROM TabCodificaFattPA WHERE TipoCodifica = 'MP' ORDER BY Codifica", "TabCodificaFattPA")).Rows
            cmbTipoPagamento.Items.Add(SafeText(r("Descrizione")).Trim)
        Next
        cmbBanca.DataSource = PrimaTabella(SQL_DSTabBanche("WHERE IDAnagrafica = '0'", "ORDER BY NomeBanca"))
        cmbBanca.DisplayMember = "NomeBanca"
        cmbBanca.ValueMember = "IDBanca"
        AggiungiCampo("AccreditoIn", "Accredito in", cmbAccreditoIn)
        AggiungiCampo("PagamentoImmediato", "Pagamento immediato", chkPagamentoImmediato)
        AggiungiCampo("TipoPagamento", "Tipo pagamento (FatturaPA)", cmbTipoPagamento)
        AggiungiCampo("IDBanca", "Banca", cmbBanca, False)
        AggiungiCampo("opzGiorniAdd", "", chkOpzGiorniAdd, False)
        AggiungiCampo("nGiorniAdd", "Giorni in più", txtGiorniAdd, False)
        AggiungiCampo("Predefinito", "Predefinita", chkPredefinito)
        AggiungiControllo("Scadenze (giorni)", panRate)
    End Sub

    ''' <summary>Il pulsante che restituisce la modalità scelta; nascosto quando la finestra è aperta dal menu.</summary>
    Public ReadOnly Property btnSeleziona As Button
        Get
            Return btnOK
        End Get
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabModalitaPagamento(""))
    End Function

    Protected Overrides Sub PopolaCampi(ByVal riga As DataRow)
        MyBase.PopolaCampi(riga)
        CaricaRate()
    End Sub

    Protected Overrides Sub PulisciCampi()
        MyBase.PulisciCampi()
        CaricaRate()
    End Sub

    ''' <summary>Le scadenze della modalità corrente, in ordine di giorni come le usano i documenti.</summary>
    Private Sub CaricaRate()
        dgRate.DataSource = PrimaTabella(cl._DataSet("SELECT IDRata, nGiorniScad, PagFineMese FROM TabRatePagamenti WHERE IDModPagamento = '" & intIDCorrente & "' ORDER BY nGiorniScad, IDRata", "TabRatePagamenti"))
        If dgRate.Columns.Contains("IDRata") Then dgRate.Columns("IDRata").Visible = False
        If dgRate.Columns.Contains("nGiorniScad") Then dgRate.Columns("nGiorniScad").HeaderText = "Giorni"
        If dgRate.Columns.Contains("PagFineMese") Then dgRate.Columns("PagFineMese").HeaderText = "Fine mese"
    End Sub

    ''' <summary>Aggiunge una scadenza alla modalità corrente, che deve essere già salvata.</summary>
    Private Sub btnAggiungiRata_Click(sender As Object, e As EventArgs) Handles btnAggiungiRata.Click
        If intIDCorrente = 0 Then
            MessageBox.Show("Salvare prima la modalità di pagamento.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim nGiorni As Integer
        If Not Integer.TryParse(Trim(txtGiorniScad.Text), nGiorni) OrElse nGiorni < 0 Then
            MessageBox.Show("ATTENZIONE: Inserire i giorni della scadenza!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtGiorniScad.Focus()
            Exit Sub
        End If
        cl._ExecuteNonQueryParam("INSERT INTO TabRatePagamenti ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (@nGiorniScad, @IDModPagamento, @PagFineMese)",
                                 New Dictionary(Of String, Object) From {{"@nGiorniScad", nGiorni}, {"@IDModPagamento", intIDCorrente}, {"@PagFineMese", chkFineMese.Checked}})
        txtGiorniScad.Clear()
        CaricaRate()
    End Sub

    Private Sub btnEliminaRata_Click(sender As Object, e As EventArgs) Handles btnEliminaRata.Click
        If dgRate.CurrentRow Is Nothing Then Exit Sub
        Dim intIDRata As Integer = DbInteger(dgRate.CurrentRow.Cells("IDRata").Value)
        If intIDRata = 0 Then Exit Sub
        cl._ExecuteNonQueryParam("DELETE FROM TabRatePagamenti WHERE IDRata = @IDRata", New Dictionary(Of String, Object) From {{"@IDRata", intIDRata}})
        CaricaRate()
    End Sub

    ''' <summary>Con la modalità si cancellano le sue scadenze.</summary>
    Protected Overrides Sub Elimina(ByVal intID As Integer)
        MyBase.Elimina(intID)
        cl._ExecuteNonQueryParam("DELETE FROM TabRatePagamenti WHERE IDModPagamento = @IDModPagamento", New Dictionary(Of String, Object) From {{"@IDModPagamento", intID}})
    End Sub

    Private Sub txtGiorniScad_GotFocus(sender As Object, e As EventArgs) Handles txtGiorniScad.GotFocus
        YellowColor(txtGiorniScad)
    End Sub

    Private Sub txtGiorniScad_LostFocus(sender As Object, e As EventArgs) Handles txtGiorniScad.LostFocus
        WhiteColor(txtGiorniScad)
    End Sub

End Class
