Imports ObveVik.Mod_CreaFileConfig
Imports ObveVik.Mod_creaFileCfgVB

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

    Friend WithEvents btnAggiornaDatiAnagrafici As Button
    Friend WithEvents txtCodNazione_Committente As TextBox
    Friend WithEvents txtPEC As TextBox
    Friend WithEvents txtCodiceDestinatario As TextBox

#End Region

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Static, so the flag keeps its value between ticks; toggling it each tick alternates red
        ' and blue.
        Static ea As Boolean
        ' Every tick resets the interval to 500 ms and keeps the timer running, so the first tick
        ' uses the interval set elsewhere and later ticks come half a second apart.
        Timer1.Interval = 500
        Timer1.Enabled = True
        Timer1.Start()
        ea = Not ea
        If ea = True Then
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Red
        Else
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Blue
        End If
    End Sub

#Region "Opzioni Vendite"

    ''' <summary>
    ''' Switches the form to counter-sale mode: hides tabs, reads per-column visibility from the
    ''' counter-sale settings, then sets the price-entry mode and the default print notes.
    ''' </summary>
    Public Sub Impostazioni_VenditaABanco()
        Me.txtNomInModifica.Visible = True
        lnk_ClienteGenerico.Visible = True

        ' Drops the shipping and commission tabs from the tab control for counter sales.
        Me.TabControl1.TabPages.Remove(Me.TabPageSpedizioni)
        Me.TabControl1.TabPages.Remove(Me.TabPageProvvigioni)

        Me.BackColor = Color.FromArgb(179, 216, 108)

        txtBarcode.Focus()

        ' Each column's visibility comes from its own "vis_" key, so a column can be shown or
        ' hidden without touching this code.
        dgDettagli.Columns("CodArticolo").Visible = _MostraColInVBanco("vis_CodArticolo")
        dgDettagli.Columns("categoria").Visible = _MostraColInVBanco("vis_categoria")
        dgDettagli.Columns("AliquotaIVA").Visible = _MostraColInVBanco("vis_AliquotaIVA")
        dgDettagli.Columns("ModListino").Visible = _MostraColInVBanco("vis_ModListino")
        dgDettagli.Columns("Sconto1").Visible = _MostraColInVBanco("vis_Sconto1")
        dgDettagli.Columns("Sconto2").Visible = _MostraColInVBanco("vis_Sconto2")
        dgDettagli.Columns("Sconto3").Visible = _MostraColInVBanco("vis_Sconto3")
        dgDettagli.Columns("TotaleImponibile").Visible = _MostraColInVBanco("vis_TotaleImponibile")
        dgDettagli.Columns("TotaleImposta").Visible = _MostraColInVBanco("vis_TotaleImposta")
        dgDettagli.Columns("Provv").Visible = _MostraColInVBanco("vis_Provv")
        dgDettagli.Columns("prezzoAcquisto").Visible = _MostraColInVBanco("vis_prezzoAcquisto")
        dgDettagli.Columns("Magazzino").Visible = _MostraColInVBanco("vis_Magazzino")
        dgDettagli.Columns("ScaricaMagazzino").Visible = _MostraColInVBanco("vis_ScaricaMagazzino")

        ' Read into the field first and then applied, so the same value drives both the grid and
        ' later uses of bitMostraGiacenza.
        bitMostraGiacenza = _MostraColInVBanco("vis_Giacenza")
        dgDettagli.Columns("Giacenza").Visible = bitMostraGiacenza
        dgDettagli.Columns("Importo").Visible = _MostraColInVBanco("vis_Importo")
        dgDettagli.Columns("colUbicazioneMag").Visible = _MostraColInVBanco("vis_colUbicazioneMag")

        ' Colour and size share one key, so they always show or hide together, and both stay
        ' hidden when the module value is not 1, whatever the setting says.
        If ModuloTaglieEColori = 1 Then
            dgDettagli.Columns("Colore").Visible = _MostraColInVBanco("vis_TagliaColore")
            dgDettagli.Columns("Taglia").Visible = _MostraColInVBanco("vis_TagliaColore")
        Else
            dgDettagli.Columns("Colore").Visible = False
            dgDettagli.Columns("Taglia").Visible = False
        End If

        ' Lot and serial columns follow their settings only when lot management is on; otherwise
        ' all four are forced hidden.
        If _GestLottiSeriali() = True Then
            dgDettagli.Columns("SerialeLotto").Visible = _MostraColInVBanco("vis_SerialeLotto")
            dgDettagli.Columns("DataScadLotto").Visible = _MostraColInVBanco("vis_DataScadLotto")
            dgDettagli.Columns("DataProdLotto").Visible = _MostraColInVBanco("vis_DataProdLotto")
            dgDettagli.Columns("NomeFornitoreRif").Visible = _MostraColInVBanco("vis_NomeFornitoreRif")
        Else
            dgDettagli.Columns("SerialeLotto").Visible = False
            dgDettagli.Columns("DataScadLotto").Visible = False
            dgDettagli.Columns("DataProdLotto").Visible = False
            dgDettagli.Columns("NomeFornitoreRif").Visible = False
        End If

        ' The checkbox takes its configured state first, so SelezionaIvatoNonIvato runs with the
        ' counter-sale price-entry mode already in place.
        opzInsPrzIvato.Checked = _MostralPrzIvatiInVB()
        SelezionaIvatoNonIvato()

        cl.sqlScalar_bit("SELECT DBAttivaLogin FROM TAB_PARAMETRI")

        ' Footer and general print notes are replaced with the counter-sale defaults from
        ' TAB_PARAMETRI, overwriting any text already in the boxes.
        cmbNotePieDiPagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagVB FROM TAB_PARAMETRI")
        txtNoteGeneriche.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenVB FROM TAB_PARAMETRI")

        btnGeneraOrdineSottoscorta.Visible = True

    End Sub

    ''' <summary>
    ''' The link and outside callers share one routine, since ImpostaXClienteGenerico is Public.
    ''' </summary>
    Private Sub lnk_ClienteGenerico_Click(sender As Object, e As EventArgs) Handles lnk_ClienteGenerico.Click
        ImpostaXClienteGenerico()
    End Sub

    ''' <summary>
    ''' Fills the customer and recipient fields for an unregistered walk-in customer, then applies
    ''' the default counter price list and payment terms.
    ''' </summary>
    Public Sub ImpostaXClienteGenerico()
        ' Id 0, here and in txtIDAnagrafica, marks that no stored customer record is behind this
        ' document.
        intIDCliente = 0
        txtNomInModifica.Text = "CLIENTE GENERICO"

        ' Assigning Nothing to TextBox.Text leaves the box empty.
        Me.txtIDTipologiaSoggetto.Text = Nothing
        Me.txtTipoContatto.Text = Nothing

        ' With no stored record there are no alternative addresses, so the link is hidden, as are
        ' the recipient-sheet link and the update button further down.
        LinkAltriIndirizzi.Visible = False

        txtRagSoc_D.Text = "CLIENTE GENERICO"
        txtIndirizzo_D.Text = ""
        txtCittà_D.Text = ""
        txtProvincia_D.Text = ""
        txtCap_D.Text = ""
        cmbNazione_D.Text = ""
        txtPIVA_D.Text = ""
        txtCF_D.Text = ""
        txtPEC.Text = ""
        txtCodiceDestinatario.Text = ""
        txtCodNazione_Committente.Text = ""

        ' The second address block is copied from the first only after the first has been filled,
        ' so it ends up as "CLIENTE GENERICO" with every other field empty.
        txtRagSociale_D2.Text = Trim(txtRagSoc_D.Text)
        txtIndirizzo_D2.Text = Trim(txtIndirizzo_D.Text)
        txtCittà_D2.Text = Trim(txtCittà_D.Text)
        txtProvincia_D2.Text = Trim(txtProvincia_D.Text)
        txtCap_D2.Text = Trim(txtCap_D.Text)
        cmbNazione_D2.Text = Trim(cmbNazione_D.Text)
        lnkApriSkDestinatario.Visible = False
        btnAggiornaDatiAnagrafici.Visible = False

        txtIDAnagrafica.Text = 0
        ' The counter price list is chosen by value, so the combo must be bound with list ids as
        ' its values.
        Dim _Listino As Integer = _ListinoPredefCasseVBanco()
        cmbListino.SelectedValue = _Listino

        Dim _pagam As Integer

        ' The configured default payment is used only when it is present and non-zero; for
        ' example, a configured 0 falls through to SQL_intIDModPagPredefiniti, as does a missing
        ' value.
        If Len2(_PagamentoPredefVB()) Then
            _pagam = _PagamentoPredefVB()
            If _pagam = 0 Then
                _pagam = SQL_intIDModPagPredefiniti()
            End If
        Else
            _pagam = SQL_intIDModPagPredefiniti()
        End If

        cmbPagamento.SelectedValue = _pagam
    End Sub

#End Region

End Class
