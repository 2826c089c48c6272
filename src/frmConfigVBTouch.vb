''' <summary>
''' Configurazione della vendita al banco touch (configVbanco.xml e impostazioni per finestra):
''' listino e pagamento predefiniti, prezzi IVA inclusa, schermo intero, ricerca articoli con
''' tastiera a video, nuova vendita dopo ogni registrazione (la scelta che Registra_ModificaDocumento
''' chiede la prima volta) e, a parte, le impostazioni del registratore di cassa (SelPathFileERC).
''' Le impostazioni valgono dalla prossima vendita aperta.
''' </summary>
Public Class frmConfigVBTouch

    ''' <summary>Tipo del documento della vendita che ha aperto la configurazione.</summary>
    Public intIDTipoDOc As Integer

    Private Sub frmConfigVBTouch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblInfo.Text = "Configurazione - " & Trim(DSFiltraDescrDocumento(intIDTipoDOc))

        cmbListino.DataSource = SQL_DSTabListiniDescrizione(" AND abilitato = 'True'").Tables(0)
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"
        cmbListino.SelectedValue = Mod_creaFileCfgVB._ListinoPredefCasseVBanco()

        Dim dtPag As DataTable = SQL_DSTabModalitaPagamento(Nothing).Tables(0)
        LegaComboConVoceVuota(cmbPagamento, dtPag, "descrizione", "IDModPagamento", DbInteger(Mod_creaFileCfgVB._PagamentoPredefVB()))

        chkPrezziIvati.Checked = Mod_creaFileCfgVB._MostralPrzIvatiInVB()
        chkSchermoIntero.Checked = Mod_creaFileCfgVB._MostraVBancoFullScreen()
        chkRicercaTouch.Checked = DbBoolean(Mod_creaFileCfgVB._MostraRicercaArticoliModTouch())
        chkNuovoDocDopoReg.Checked = (_VisStatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen") = "SI")
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If cmbListino.SelectedValue IsNot Nothing Then Mod_creaFileCfgVB._AggListinoPredefCasseVBanco(DbInteger(cmbListino.SelectedValue))
        Mod_creaFileCfgVB._Agg_ModPagPredefVB(CStr(DbInteger(cmbPagamento.SelectedValue)))
        Mod_creaFileCfgVB._Agg_VisPrezziIvati_VBanco(chkPrezziIvati.Checked)
        Mod_creaFileCfgVB._AggiornaVBSkIntero(chkSchermoIntero.Checked)
        Mod_creaFileCfgVB._AggiornaVisFormRicercaTS(chkRicercaTouch.Checked)
        _Agg_StatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen", If(chkNuovoDocDopoReg.Checked, "SI", "NO"))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnRegistratoreCassa_Click(sender As Object, e As EventArgs) Handles btnRegistratoreCassa.Click
        SelPathFileERC.ShowDialog()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
