Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Con il codice che non abilita il modulo, il Load mostra il pannello "Richiedi Info" e avvia
    ''' Timer1: il link lampeggia finché il form resta aperto.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        LampeggiaLink(lnk_RichiediInformazioni, Timer1)
    End Sub

    ''' <summary>
    ''' Richiesta di informazioni sul passaggio alla versione Enterprise: frmInfoHelp, aperto con
    ''' questo form come Owner, sceglie oggetto e campo iniziale dal nome del form.
    ''' </summary>
    Private Sub lnk_RichiediInformazioni_Click(sender As Object, e As EventArgs) Handles lnk_RichiediInformazioni.Click
        Dim frmInfo As New frmInfoHelp With {.Owner = Me, .strFormRichiesta = Me.Name}
        frmInfo.lblRichiestaInfo.Text = "Modulo contratti di compravendita veicoli (versione Enterprise)"
        frmInfo.lblRichiestaInfo.Visible = True
        frmInfo.txtRichiestaInformazioni.Text = "Richiedo informazioni per il passaggio alla versione Enterprise con il modulo dei contratti di compravendita veicoli."
        frmInfo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Il titolo segue il tipo di contratto scelto.
    ''' </summary>
    Private Sub opzContr_Click(sender As Object, e As EventArgs) Handles opzContr_Vendita.Click, opzContr_Acquisto.Click, opzContr_ContoVendita.Click, opzContr_Permuta.Click
        ImpostaTitoloForm()
    End Sub

    ''' <summary>
    ''' PDF del contratto registrato (SePDF_Contratti), come l'anteprima di stampa.
    ''' </summary>
    Private Sub btnReportPdf_Click(sender As Object, e As EventArgs) Handles btnReportPdf.Click
        If intIDContratto = 0 Then
            MessageBox.Show("Registrare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frmPdf As New SePDF_Contratti With {.Owner = Me, .intIDContratto = intIDContratto}
        frmPdf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Elenco dei veicoli in vendita: la scelta torna qui con _PopolaSchedaVeicolo, perché l'elenco
    ''' ha come Owner questo form.
    ''' </summary>
    Private Sub btnSelezVeicolo_Click(sender As Object, e As EventArgs) Handles btnSelezVeicolo.Click
        Dim frmVeicoli As New ElencoVeicoliInVendita With {.Owner = Me}
        frmVeicoli.ShowDialog()
    End Sub

    ''' <summary>
    ''' Il veicolo venduto è segnato in rosso, come quando il contratto viene caricato.
    ''' </summary>
    Private Sub chkVenduto_Click(sender As Object, e As EventArgs) Handles chkVenduto.Click
        chkVenduto.ForeColor = If(chkVenduto.Checked, Color.Red, Color.Black)
    End Sub

    Private Sub dteDataScadGaranzia_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScadGaranzia.ValueChanged
        txtDataScadGaranzia.Text = dteDataScadGaranzia.Text
    End Sub

    Private Sub txtDataScadGaranzia_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadGaranzia.GotFocus
        YellowColor(txtDataScadGaranzia)
    End Sub

    Private Sub txtDataScadGaranzia_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadGaranzia.LostFocus
        WhiteColor(txtDataScadGaranzia)
    End Sub

    ''' <summary>
    ''' Importo e cauzione accettano solo cifre e una virgola decimale (il punto diventa virgola),
    ''' non in prima posizione.
    ''' </summary>
    Private Sub txtImporto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporto.KeyPress, txtImportoCauzione.KeyPress
        Dim txt As TextBox = CType(sender, TextBox)
        Dim cs As Short = Asc(e.KeyChar)

        If cs < Keys.D0 And cs <> 24 And cs <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            cs = 0
        ElseIf cs > 57 Then
            cs = 0
        End If

        'conversione PUNTO-->VIRGOLA
        If e.KeyChar = "." Then cs = 44
        'virgola iniziale o successiva
        If txt.TextLength = 0 And cs = 44 Then cs = 0
        If cs = 44 And txt.Text.IndexOf(",") >= 0 Then cs = 0

        e.KeyChar = Chr(cs)
        e.Handled = (cs = 0)
    End Sub

    Private Sub lnkMiaAziendaVenditore_Click(sender As Object, e As EventArgs) Handles lnkMiaAziendaVenditore.Click
        PulisciDatiVENDITORE_VEICOLO()
        ImpostaMiaAzienda(txtNominativoVenditore, txtCodFiscaleVenditore, txtPivaVenditore, txtIndirizzoVenditore,
                          txtCittàVenditore, txtPrVenditore, txtCapVenditore, txtTelefonoVenditore, txtEmailVenditore)
    End Sub

    Private Sub lnkMiaAziendaAcquirente_Click(sender As Object, e As EventArgs) Handles lnkMiaAziendaAcquirente.Click
        PulisciDatiAcquirente_VEICOLO()
        ImpostaMiaAzienda(txtNominativoAcquirente, txtCodFiscaleAcquirente, txtPivaAcquirente, txtIndirizzoAcquirente,
                          txtCittàAcquirente, txtPrAcquirente, txtCapAcquirente, txtTelefonoAcquirente, txtEmailAcquirente)
    End Sub

    ''' <summary>
    ''' Scrive come parte del contratto i dati dell'azienda corrente (tabella AZIENDA).
    ''' </summary>
    Private Sub ImpostaMiaAzienda(txtNominativo As TextBox, txtCodFiscale As TextBox, txtPiva As TextBox, txtIndirizzo As TextBox,
                                  txtCittà As TextBox, txtPr As TextBox, txtCap As TextBox, txtTelefono As TextBox, txtEmail As TextBox)
        Dim dsAzienda As DataSet = ModSQL_TabAZIENDA.DSAziendaCorrente()
        If dsAzienda.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dsAzienda.Tables(0).Rows(0)

        txtNominativo.Text = SafeText(dr("Denominazione")).Trim()
        txtCodFiscale.Text = SafeText(dr("CodiceFiscale")).Trim()
        txtPiva.Text = SafeText(dr("PartitaIVA")).Trim()
        txtIndirizzo.Text = SafeText(dr("Indirizzo")).Trim()
        txtCittà.Text = SafeText(dr("Città")).Trim()
        txtPr.Text = SafeText(dr("Provincia")).Trim()
        txtCap.Text = SafeText(dr("Cap")).Trim()
        txtTelefono.Text = SafeText(dr("Telefono1")).Trim()
        txtEmail.Text = SafeText(dr("Email")).Trim()
    End Sub

End Class
