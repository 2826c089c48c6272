''' <summary>
''' Modifica una riga di servizio inserita a mano (tipologia 5, senza articolo) della griglia
''' dettagli del form proprietario: descrizione, unità di misura, tipo di conto, aliquota IVA e
''' importo. Il chiamante imposta i campi pubblici prima di ShowDialog; alla conferma la riga
''' _numRIga del proprietario viene riscritta e ricalcolata con i suoi ModificaTipoContoInDg e
''' MOdificaAliquotaInDg.
''' </summary>
Public Class frmModServizi

    Public _numRIga As Integer
    Public strDescrizione As String
    Public strUM As String
    Public intIDTipoCOnto As Integer
    Public intIDCOdIva As Integer
    Public valImporto As Decimal

    Dim bitCaricato As Boolean = False

    Private Sub frmModServizi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        cmbUM.DataSource = MosSQL_tabelle.SQL_DSTabellaUnitaMisura(Nothing).Tables("TabellaUnitaMisura")
        cmbUM.DisplayMember = "UM"
        cmbUM.ValueMember = "IDUnitaMisura"

        cmbTipoConto.DataSource = MosSQL_tabelle.DS_Tab_TipoConto(Nothing, "Ricavo").Tables("Tab_TipoConto")
        cmbTipoConto.DisplayMember = "Descrizione"
        cmbTipoConto.ValueMember = "IDTipoConto"

        cmbCodiceIVA.DataSource = Mod_TabCodiciIva.SQL_DSTabellaCodiciIva(Nothing).Tables("TabellaCodiciIva")
        cmbCodiceIVA.DisplayMember = "Descrizione"
        cmbCodiceIVA.ValueMember = "IDCodiceIva"

        txtDescrizione.Text = strDescrizione
        cmbUM.Text = strUM
        If intIDTipoCOnto <> 0 Then cmbTipoConto.SelectedValue = intIDTipoCOnto
        If intIDCOdIva <> 0 Then cmbCodiceIVA.SelectedValue = intIDCOdIva
        txtImporto.Text = FormatNumber(valImporto, SQL_intNumDecPrz)
        txtImportoIvato.Text = FormatNumber(CalcoloIVA(valImporto, IDCodIvaScelto()), SQL_intNumDecPrz)
        bitCaricato = True
    End Sub

    Private Function IDCodIvaScelto() As Integer
        Return CInt(Mod_SqlDataHelper.DbDecimal(cmbCodiceIVA.SelectedValue))
    End Function

    Private Function ValoreDi(ByVal txt As TextBox) As Decimal
        Dim d As Decimal
        If Decimal.TryParse(txt.Text, d) Then Return d
        Return 0
    End Function

    Private Sub txtImporto_Validated(sender As Object, e As EventArgs) Handles txtImporto.Validated
        valImporto = ValoreDi(txtImporto)
        txtImporto.Text = FormatNumber(valImporto, SQL_intNumDecPrz)
        txtImportoIvato.Text = FormatNumber(CalcoloIVA(valImporto, IDCodIvaScelto()), SQL_intNumDecPrz)
    End Sub

    Private Sub txtImportoIvato_Validated(sender As Object, e As EventArgs) Handles txtImportoIvato.Validated
        Dim ivato As Decimal = ValoreDi(txtImportoIvato)
        valImporto = scorporoIVA(ivato, IDCodIvaScelto())
        txtImporto.Text = FormatNumber(valImporto, SQL_intNumDecPrz)
        txtImportoIvato.Text = FormatNumber(ivato, SQL_intNumDecPrz)
    End Sub

    Private Sub cmbCodiceIVA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodiceIVA.SelectedIndexChanged
        If bitCaricato Then txtImportoIvato.Text = FormatNumber(CalcoloIVA(valImporto, IDCodIvaScelto()), SQL_intNumDecPrz)
    End Sub

    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click
        If Len2(Trim(txtDescrizione.Text)) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione del servizio.", "Attenzione")
            Exit Sub
        End If
        Dim frm As Object = Me.Owner
        ' dgDettagli is a Friend member of the owner, out of reach of late binding: found by name.
        Dim dg As DataGridView = CType(Me.Owner.Controls.Find("dgDettagli", True)(0), DataGridView)
        dg.Item("Descrizione", _numRIga).Value = Trim(txtDescrizione.Text)
        dg.Item("UnitàM", _numRIga).Value = Trim(cmbUM.Text)
        dg.Item("PrzUnit4dec", _numRIga).Value = valImporto
        dg.Item("PrzIvaEscl", _numRIga).Value = FormatNumber(valImporto, SQL_intNumDecPrz)
        frm.ModificaTipoContoInDg(CInt(Mod_SqlDataHelper.DbDecimal(cmbTipoConto.SelectedValue)), Trim(cmbTipoConto.Text), _numRIga)
        ' Runs last: it recomputes the gross price and the line totals from the new values.
        frm.MOdificaAliquotaInDg(IDCodIvaScelto(), Trim(cmbCodiceIVA.Text), _numRIga)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
