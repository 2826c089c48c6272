Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Load takes one of two layouts depending on the owner form, then always calls
    ''' PopolaTxtModelloVeicolo and focuses the customer filter box.
    ''' </summary>
    Private Sub Form_SchedaVeicoloCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = VariabiliGlobali.IconaProgramma

        ' The form must be shown with an owner, because Owner.Name is read with no null check. The
        ' two names listed are the vehicle list forms that hide the filter panel.
        If Me.Owner.Name = "Form_ElencoAutoCLiente" Or
           Me.Owner.Name = "ElencoVeicoliInVendita" Then

            ' The form is narrowed by exactly the width of the hidden filter panel. For example, a
            ' 1200-pixel form with a 280-pixel panel becomes 920 pixels wide.
            Dim larg1 = PanelFiltri.Width
            Dim larg2 = Me.Width
            PanelFiltri.Visible = False
            Dim larg3 = larg2 - larg1
            Me.Width = larg3
            ' With the panel gone, the tab control and the button panel are moved to the left edge
            ' at fixed coordinates and given a fixed width of 917.
            TabControl1.Location = New Point(4, 3)
            PanPulsanti.Location = New Point(4, 641)

            PanPulsanti.Width = 917
            TabControl1.Width = 917

            ' In this mode the delete button is shown but disabled and greyed with the inactive
            ' caption colour.
            btnDel.Visible = True
            btnDel.Enabled = False
            btnDel.BackColor = System.Drawing.SystemColors.InactiveCaption
        Else
            bitAvviaFiltro = False
            ' The lookup lists are loaded only in this branch. When the form is opened from a
            ' vehicle list, Load binds none of these combos.
            PopolaTipoScadenza()
            PopolaFiltroMarcaAuto()
            PopolaCmbMarcaAuto()
            PopolaCmbCodTariffa()
            PopolaCmbTipoVeicolo()
            PopolaTxtAlimentazione()


            ' Binding a DataSource selects the first row, so the text of each combo is cleared
            ' right after population to start with blank choices.
            txtAnagraficaXFiltroScheda.Text = Nothing
            cmbFiltraPerMarca.Text = Nothing

            cmbMarca.Text = Nothing
            cmbTipoVeicolo.Text = Nothing
            cmbCodTariffa.Text = Nothing


            bitAvviaFiltro = True

        End If
        ' This runs in both branches. In this branch cmbMarca.Text was just cleared, so an empty
        ' string is passed; from a vehicle list, whatever text cmbMarca holds is passed.
        Call PopolaTxtModelloVeicolo(cmbMarca.Text)

        txtAnagraficaXFiltroScheda.Focus()
    End Sub
    ''' <summary>
    ''' Builds the autocomplete suggestions for txtAlimentazione from the distinct, alphabetically
    ''' ordered values in the models table.
    ''' </summary>
    Public Sub PopolaTxtAlimentazione()

        Dim strSQL As String
        Dim lLinee As Integer
        Dim DTR_Auto As DataSet
        ' LEN(...) <> 0 drops empty strings, and NULL values fail the comparison in SQL, so only
        ' non-empty values become suggestions.
        strSQL = "SELECT DISTINCT Alimentazione FROM TabVeicoli_Modelli WHERE (LEN(Alimentazione) <> 0) ORDER BY Alimentazione"
        DTR_Auto = cl._DataSet(strSQL, "TabVeicoli_Modelli")
        Dim colData As New AutoCompleteStringCollection()
        ' With zero rows the loop does not run and the box gets an empty suggestion list.
        For lLinee = 0 To DTR_Auto.Tables(0).Rows.Count - 1
            colData.Add(DTR_Auto.Tables(0).Rows(lLinee)("Alimentazione").ToString)
        Next

        ' Suggestions appear only when the source is CustomSource and the collection is attached;
        ' SuggestAppend both drops down the matches and completes the typed text inline.
        txtAlimentazione.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtAlimentazione.AutoCompleteCustomSource = colData
        txtAlimentazione.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub
    ''' <summary>
    ''' The deadline type combo shows TipoScadenza but returns the row ID through SelectedValue, so
    ''' callers get the key and not the label.
    ''' </summary>
    Public Sub PopolaTipoScadenza()
        Dim ds As New DataSet
        ds = cl._DataSet("SELECT ID, TipoScadenza FROM TabVeicoli_TipoScadenze", "TabVeicoli_TipoScadenze")
        cmbTipoScadenza.DataSource = ds.Tables("TabVeicoli_TipoScadenze")
        cmbTipoScadenza.DisplayMember = "TipoScadenza"
        cmbTipoScadenza.ValueMember = "ID"
    End Sub
    ''' <summary>
    ''' A non-zero ID loads that customer's name and vehicle list. Zero detaches the customer and
    ''' calls FiltraRecord. Either way it ends with NuovoVeicolo, so the fields are cleared a second
    ''' time and the form is left ready to register a new vehicle.
    ''' </summary>
    Public Sub FiltraSchedaCliente(ByVal intIDCl As Integer)

        If intIDCl <> 0 Then
            PulisciCampi()
            Dim NominativoCliente As String
            ' The integer ID is concatenated into the query. SafeText guards the scalar result
            ' before it is trimmed.
            NominativoCliente = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCl)).Trim
            ' The integer is converted implicitly to text, so ID 42 shows as "42".
            txtIDAnagrafica.Text = intIDCl
            txtNomInModifica.Text = Trim(NominativoCliente)
            lblFiltraPerCliente.Visible = False

            txtIDAnagraficaXFiltroScheda.Text = intIDCl
            lblMostraTutto.Visible = False

            FiltraElencoAutoXCliente(intIDCl)

        Else
            PulisciCampi()
            txtIDAnagrafica.Text = Nothing
            txtNomInModifica.Text = Nothing

            ' In the zero case the filter box receives "0" rather than being emptied, while
            ' txtIDAnagrafica is set to Nothing.
            txtIDAnagraficaXFiltroScheda.Text = intIDCl

            dgInterventi.DataSource = Nothing
            dgElencoDoc_PerAuto.DataSource = Nothing

            Call FiltraRecord()
        End If
        Call NuovoVeicolo()
    End Sub


    ''' <summary>
    ''' If the form is already in new-entry mode (registra True), a customer ID must be present. It
    ''' is then stored in VariabiliGlobali.intIDCliente before the fields are reset and focus goes
    ''' to the make combo.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        If registra = True Then
            ' When Len2 reports zero length for the customer ID box, a self-closing warning is
            ' shown and no reset happens.
            If VerificaLunghezzaNulla.Len2(txtIDAnagrafica.Text) = 0 Then
                MessageBoxAutoClose.Show("Selezionare un cliente.", "Attenzione")
                Exit Sub
            Else
                VariabiliGlobali.intIDCliente = Mod_SqlDataHelper.DbInteger(txtIDAnagrafica.Text)
            End If
        End If
        Call NuovoVeicolo()

        cmbMarca.Focus()

    End Sub
    ''' <summary>
    ''' The order matters: fields are cleared first, then the save button is labelled "Registra",
    ''' registra is set and the vehicle ID is reset to 0.
    ''' </summary>
    Public Sub NuovoVeicolo()

        Call PulisciCampi()
        btnSalva.Text = "Registra"
        registra = True
        intIDVeicoloCliente = 0


    End Sub
    ''' <summary>
    ''' Resets every vehicle input, the checkboxes, the photo and all bound grids. Both
    ''' FiltraSchedaCliente and NuovoVeicolo rely on it.
    ''' </summary>
    Public Sub PulisciCampi()

        txtTipomotore.Clear()
        txtKilowatt.Clear()

        lblErrTelaio.Visible = False
        lblErrTarga.Visible = False
        cmbTipoScadenza.Text = Nothing
        ' The deadline date picker is reset to the current date and time, not left blank.
        dteDataScadVeicoli.Value = Date.Now
        dgScadenzeVeicoli.DataSource = Nothing

        txtIDVeicolo.Text = Nothing

        txtProprietario.Text = Nothing

        cmbMarca.Text = Nothing
        txtModelloAuto.Text = Nothing

        cmbTipoVeicolo.Text = Nothing
        txtAlimentazione.Text = Nothing

        txtTarga.Text = Nothing
        txtTelaio.Text = Nothing
        txtKMPercorsi.Text = Nothing
        txtKmLitro.Text = Nothing
        txtColore.Text = Nothing
        txtCilindrata.Text = Nothing
        txtImmatricolazione.Text = Nothing
        txtDataAcquisto.Text = Nothing

        ' The purchase price is set to zero formatted with SQL_intNumDecPrz decimals. The block
        ' below reads it back and reformats it; with 2 decimals, "0.00" becomes 0 and then "0.00"
        ' again.
        txtPrezzoAcquisto.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtNote.Text = Nothing

        txtKilowatt.Text = Nothing
        txtCavalli.Text = Nothing
        txtValvole.Text = Nothing
        txtPneumatici.Text = Nothing

        pbFotoAuto.Image = Nothing
        Dim d As Decimal
        If VerificaLunghezzaNulla.Len2(txtPrezzoAcquisto.Text) = 0 Then
            d = 0
        Else
            d = txtPrezzoAcquisto.Text
        End If
        txtPrezzoAcquisto.Text = FormatNumber(d, SQL_intNumDecPrz)

        ' The current sale price text is converted implicitly to Decimal, so non-numeric text here
        ' raises an InvalidCastException. The box still ends up empty, because it is cleared
        ' further down after this formatting.
        If VerificaLunghezzaNulla.Len2(txtPrezzoVendita.Text) = 0 Then
            d = 0
        Else
            d = txtPrezzoVendita.Text
        End If
        txtPrezzoVendita.Text = FormatNumber(d, SQL_intNumDecPrz)
        chkInVendita.Checked = False
        chkVenduto.Checked = False
        chkImpegnato.Checked = False
        txtNumLibrettoCircolazione.Text = Nothing
        txtNumCertificatoDiProprietà.Text = Nothing
        txtPrezzoVendita.Text = Nothing

        txtMassaRimorchiabile.Text = Nothing

        txtTara.Text = Nothing

        txtMassaComplessiva.Text = Nothing
        txtOmologazioneGancioTraino.Text = Nothing
        txtOmologazioneGas.Text = Nothing
        txtAssi.Text = Nothing

        ' The numbered Avanti, Indietro, LatoGuida and LatoPasseggero boxes (five, five, six and
        ' six) are all emptied.
        txtAvanti_1.Clear()
        txtAvanti_2.Clear()
        txtAvanti_3.Clear()
        txtAvanti_4.Clear()
        txtAvanti_5.Clear()

        txtIndietro_1.Clear()
        txtIndietro_2.Clear()
        txtIndietro_3.Clear()
        txtIndietro_4.Clear()
        txtIndietro_5.Clear()

        txtLatoGuida_1.Clear()
        txtLatoGuida_2.Clear()
        txtLatoGuida_3.Clear()
        txtLatoGuida_4.Clear()
        txtLatoGuida_5.Clear()
        txtLatoGuida_6.Clear()

        txtLatoPasseggero_1.Clear()
        txtLatoPasseggero_2.Clear()
        txtLatoPasseggero_3.Clear()
        txtLatoPasseggero_4.Clear()
        txtLatoPasseggero_5.Clear()
        txtLatoPasseggero_6.Clear()

        ' Unbinding these grids empties them; the intervention and document grids are also unbound
        ' by FiltraSchedaCliente's zero branch.
        dgInterventi.DataSource = Nothing
        dgElencoDoc_PerAuto.DataSource = Nothing

        dgScadenzeVeicoli.DataSource = Nothing
        dgStorico.DataSource = Nothing
        cmbCodTariffa.Text = Nothing
        txtCodModello.Text = Nothing
        txtCodTrasmissione.Text = Nothing
        txtAnno.Text = Nothing
        txtColoreTetto.Text = Nothing
    End Sub
    ''' <summary>
    ''' Lists the chosen customer's vehicles ordered by ModelloAutomezzo.
    ''' </summary>
    Public Sub FiltraElencoAutoXCliente(intIDCl As Integer)
        Try
            Dim strSQL = "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDCliente = " & intIDCl & " ORDER BY ModelloAutomezzo"
            Dim GELencoVeicoli As DataSet = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")
            ' The grid is bound only when the DataSet exists and contains the expected table;
            ' otherwise it is unbound and shows nothing.
            If GELencoVeicoli IsNot Nothing AndAlso GELencoVeicoli.Tables.Contains("TabVeicoli_SchedaCliente") Then
                dgElencoVeicoli.DataSource = GELencoVeicoli.Tables("TabVeicoli_SchedaCliente")
            Else
                dgElencoVeicoli.DataSource = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dei veicoli del cliente." & vbCrLf &
                "Dettaglio errore: " & ex.Message, "Errore scheda veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
