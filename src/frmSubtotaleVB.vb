''' <summary>
''' Subtotale della vendita al banco: totale, modalità di pagamento, contante ricevuto e resto, e la
''' chiusura della vendita. "Scontrino", "Scontrino parlante" (con C.F./P.IVA) e "Fattura" stampano
''' con il registratore e registrano la vendita (VBTouch_Screen.Stampa_e_RegistraScontrino);
''' "Sospendi" la registra senza scontrino, così resta tra le vendite sospese (scontrinisospesi) e
''' si chiude dopo averla richiamata. Prima di chiudere, contante e resto vanno nella vendita e le
''' rate vengono rigenerate per il pagamento scelto quando mancano, sono di un altro pagamento o
''' non coprono il totale. La vendita al banco (Owner) imposta i campi pubblici prima di aprirla.
''' </summary>
Public Class frmSubtotaleVB

    ''' <summary>Totale ivato della vendita.</summary>
    Public valTotale As Decimal
    ''' <summary>Cliente della vendita; 0 = cliente generico (niente fattura).</summary>
    Public _IDAnagrafica As Integer
    ''' <summary>Modalità di pagamento (TabModalitaPagamento) con cui chiudere.</summary>
    Public intIDPagamentoSelez As Integer
    Public _piva As String
    Public _cfiscale As String
    ''' <summary>Contante già indicato nella vendita; 0 = si propone l'importo esatto.</summary>
    Public valContante As Decimal
    Public valResto As Decimal

    ''' <summary>True dopo il primo tasto banconota: i successivi si sommano.</summary>
    Private bitSommaBanconote As Boolean

    Private Sub frmSubtotaleVB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblTotale.Text = FormattaImporto(valTotale)
        If intIDPagamentoSelez = 0 Then intIDPagamentoSelez = DbInteger(Mod_creaFileCfgVB._PagamentoPredefVB())
        If Len2(lblPagamentoSelezionato.Text) = 0 AndAlso intIDPagamentoSelez <> 0 Then
            lblPagamentoSelezionato.Text = Trim(cl.sqlScalar_str("SELECT descrizione FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDPagamentoSelez))
        End If
        txtContante.Text = FormatNumber(If(valContante > 0, valContante, valTotale), SQL_intNumDecTotDoc)
        txtCFPIVA.Text = If(Len2(_cfiscale) <> 0, Trim(_cfiscale), Trim(_piva))
        btnFattura.Enabled = (_IDAnagrafica <> 0)
        CalcolaResto()
    End Sub

    Private Sub CalcolaResto()
        Dim contante As Decimal = DbDecimal(txtContante.Text)
        valResto = contante - valTotale
        lblResto.Text = FormattaImporto(valResto)
        lblResto.ForeColor = If(valResto < 0, Color.Red, Color.Yellow)
    End Sub

    Private Sub txtContante_TextChanged(sender As Object, e As EventArgs) Handles txtContante.TextChanged
        CalcolaResto()
    End Sub

    ''' <summary>Il primo tasto banconota sostituisce l'importo proposto, i successivi si sommano.</summary>
    Private Sub Banconota_Click(sender As Object, e As EventArgs) Handles btnEuro5.Click, btnEuro10.Click, btnEuro20.Click, btnEuro50.Click, btnEuro100.Click
        Dim valore As Decimal = DbDecimal(CType(sender, Button).Tag)
        If bitSommaBanconote Then valore += DbDecimal(txtContante.Text)
        bitSommaBanconote = True
        txtContante.Text = FormatNumber(valore, SQL_intNumDecTotDoc)
    End Sub

    Private Sub btnImportoEsatto_Click(sender As Object, e As EventArgs) Handles btnImportoEsatto.Click
        bitSommaBanconote = False
        txtContante.Text = FormatNumber(valTotale, SQL_intNumDecTotDoc)
    End Sub

    Private Sub btnCambiaPagamento_Click(sender As Object, e As EventArgs) Handles btnCambiaPagamento.Click
        intElementoSel = 0
        AperturaForm.visModPagamento(Me)
        If intElementoSel = 0 Then Exit Sub
        intIDPagamentoSelez = intElementoSel
        lblPagamentoSelezionato.Text = Trim(cl.sqlScalar_str("SELECT descrizione FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDPagamentoSelez))
    End Sub

    ''' <summary>
    ''' Controlla pagamento e contante e li porta nella vendita (Owner), con le rate del pagamento
    ''' scelto; restituisce la vendita, o Nothing se qualcosa manca (dopo averlo detto).
    ''' </summary>
    Private Function PreparaVendita() As VBTouch_Screen
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If vb Is Nothing Then Return Nothing
        If intIDPagamentoSelez = 0 Then
            MessageBoxAutoClose.Show("Scegliere la modalità di pagamento!", "Attenzione")
            Return Nothing
        End If
        If vb.opzScontrinoOK.Checked Then
            MessageBoxAutoClose.Show("Scontrino già stampato per questa vendita!", "Attenzione")
            Return Nothing
        End If
        Dim contante As Decimal = DbDecimal(txtContante.Text)
        If contante <> 0 AndAlso contante < valTotale Then
            MessageBoxAutoClose.Show("Il contante ricevuto è inferiore al totale!", "Attenzione")
            txtContante.Focus()
            Return Nothing
        End If
        vb.txtContante.Text = FormatNumber(contante, SQL_intNumDecTotDoc)
        vb.txtResto.Text = FormatNumber(If(contante = 0, 0D, contante - valTotale), SQL_intNumDecTotDoc)

        If vb.dgRatePagamenti.RowCount = 0 OrElse DbInteger(vb.cmbPagamento.SelectedValue) <> intIDPagamentoSelez OrElse DbDecimal(vb.Somma_ImportiRate()) <> valTotale Then
            ' InserisciRateInCollection rigenera le rate solo su una vendita non registrata; anche
            ' una vendita sospesa richiamata non ha lo scontrino e ModificaDoc ne riscrive le rate.
            Dim bitRegistra As Boolean = vb.Registra
            vb.Registra = True
            Try
                vb.cmbPagamento.SelectedValue = intIDPagamentoSelez
                vb.InserisciRateInCollection()
                vb.RicalcolaSaldoPagamenti()
            Finally
                vb.Registra = bitRegistra
            End Try
        End If
        Return vb
    End Function

    ''' <summary>Stampa con il registratore e registra la vendita, poi chiude.</summary>
    Private Sub ChiudiConScontrino(ByVal strTipo As String, ByVal strCFPIVA As String)
        Dim vb As VBTouch_Screen = PreparaVendita()
        If vb Is Nothing Then Exit Sub
        vb.Stampa_e_RegistraScontrino(strTipo, strCFPIVA, Trim(vb.txtCliente.Text), intIDPagamentoSelez)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnScontrino_Click(sender As Object, e As EventArgs) Handles btnScontrino.Click
        ChiudiConScontrino("Scontrino", "")
    End Sub

    Private Sub btnScontrinoParlante_Click(sender As Object, e As EventArgs) Handles btnScontrinoParlante.Click
        If Len2(txtCFPIVA.Text) = 0 Then
            MessageBoxAutoClose.Show("Indicare il codice fiscale o la partita IVA del cliente!", "Attenzione")
            txtCFPIVA.Focus()
            Exit Sub
        End If
        ChiudiConScontrino("ScontrinoParlante", Trim(txtCFPIVA.Text))
    End Sub

    Private Sub btnFattura_Click(sender As Object, e As EventArgs) Handles btnFattura.Click
        If _IDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Per la fattura scegliere un cliente!", "Attenzione")
            Exit Sub
        End If
        ChiudiConScontrino("Fattura", Trim(txtCFPIVA.Text))
    End Sub

    ''' <summary>
    ''' Registra la vendita senza scontrino (resta tra le sospese) e prepara una vendita nuova.
    ''' </summary>
    Private Sub btnSospendi_Click(sender As Object, e As EventArgs) Handles btnSospendi.Click
        Dim vb As VBTouch_Screen = PreparaVendita()
        If vb Is Nothing Then Exit Sub
        vb.Registra_ModificaDocumento(intIDPagamentoSelez)
        ' Registrata, la vendita a video passa in modifica: si libera il banco per la prossima.
        If Not vb.Registra Then vb.NuovoDocumento()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
