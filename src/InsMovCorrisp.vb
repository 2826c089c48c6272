''' <summary>
''' Registrazione dei corrispettivi giornalieri: l'incasso del giorno, IVA inclusa, con l'aliquota
''' (predefinita: TAB_PARAMETRI.AliquotaPredef, che visCorrispettivi fa impostare prima), scorporato in
''' imponibile e imposta e scritto in prima nota come entrata di cassa o banca sul conto dei
''' corrispettivi di vendita (conti predefiniti, o il conto di contropartita CORR), con
''' CodContropartita CORR. Il movimento compare nella prima nota e, avendo l'IVA, nella prima nota
''' IVA tra le vendite. Sotto, i corrispettivi del mese della data scelta, con il totale.
''' </summary>
Public Class InsMovCorrisp

    ''' <summary>
    ''' Starts True so that the change handlers fired while Load fills the combos, sets the date and
    ''' so on neither recalculate nor query the month. Load clears it and then calls CalcolaIva and
    ''' ElencoMese once itself.
    ''' </summary>
    Private bitCaricamento As Boolean = True

    Private Sub InsMovCorrisp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaComboCodiciIva(cmbCodIva, False)
        ' Preselects the rate stored in TAB_PARAMETRI.AliquotaPredef. The rate is not recalculated
        ' here because bitCaricamento is still True.
        ScegliInCombo(cmbCodIva, cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing))
        PopolaCombo(cmbCassaBanca, TabellaCasseBanche(False), "Descrizione", "Chiave")
        ' The first cash or bank entry is proposed as where the money was collected.
        cmbCassaBanca.SelectedIndex = 0
        ' Setting the date fires dteData_ValueChanged, but ElencoMese exits while loading, so the
        ' month is read only once, at the end of Load.
        dteData.Value = DataNow.Date
        bitCaricamento = False
        CalcolaIva()
        ElencoMese()
    End Sub

    ''' <summary>Conto dei corrispettivi: quello dei conti predefiniti o il conto di contropartita CORR.</summary>
    Private Shared Function ContoCorrispettivi() As Integer
        Dim intID As Integer = cl.idCorrispettiviVenditaPredef()
        ' When no default sales-receipts account is set (0), the account linked to the CORR
        ' counterpart code is used instead.
        If intID = 0 Then intID = IDContoPerContropartita(CODICE_CORRISPETTIVI)
        Return intID
    End Function

    ''' <summary>
    ''' The optional ByRef outputs let btnRegistra collect the split amounts, while the change
    ''' handlers call it without arguments only to refresh the labels. With no row selected in the
    ''' rate combo, a rate of 0 is passed to ScorporaIva.
    ''' </summary>
    Private Sub CalcolaIva(Optional ByRef decImponibile As Decimal = 0D, Optional ByRef decIva As Decimal = 0D)
        Dim drv As DataRowView = RigaCombo(cmbCodIva)
        Dim decAliquota As Decimal = If(drv Is Nothing, 0D, DbDecimal(drv("AliquotaIva")))
        ScorporaIva(ImportoDaTesto(txtImporto.Text), decAliquota, decImponibile, decIva)
        lblImponibile.Text = TestoImporto(decImponibile)
        lblIva.Text = TestoImporto(decIva)
    End Sub

    ''' <summary>I corrispettivi registrati nel mese della data scelta.</summary>
    Private Sub ElencoMese()
        If bitCaricamento Then Exit Sub
        Dim dataMese As Date = dteData.Value.Date
        ' Only movements tagged with the CORR counterpart code by btnRegistra are listed, for the
        ' calendar month of the chosen date.
        Dim ds As DataSet = SQL_DSTabPrimaNotaContabile(FiltroDataMese("TabPrimaNotaContabile.Data", dataMese.Year, dataMese.Month) &
                                                         " AND TabPrimaNotaContabile.CodContropartita = '" & CODICE_CORRISPETTIVI & "'",
                                                         " ORDER BY TabPrimaNotaContabile.Data, TabPrimaNotaContabile.IDPrimaNotaContabile")
        ' When nothing is returned, the grid and the total keep their previous contents.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub
        Dim decTot As Decimal = 0D
        For Each rw As DataRow In ds.Tables(0).Rows
            ' The month total is receipts minus payments, so two rows of 100 and 50 in Entrate
            ' give 150.
            decTot += DbDecimal(rw("Entrate")) - DbDecimal(rw("Uscite"))
        Next
        dgCorrispettivi.DataSource = ds.Tables(0)
        ColonneGriglia(dgCorrispettivi, "Data", "Data", "Entrate", "Corrispettivo", "ImportoImponibile", "Imponibile", "ImportoIva", "IVA", "AccreditoIn", "Incassato in", "Note", "Note")
        lblTotMese.Text = "Totale del mese: " & TestoImporto(decTot)
    End Sub

    Private Sub txtImporto_TextChanged(sender As Object, e As EventArgs) Handles txtImporto.TextChanged
        If Not bitCaricamento Then CalcolaIva()
    End Sub

    Private Sub cmbCodIva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodIva.SelectedIndexChanged
        If Not bitCaricamento Then CalcolaIva()
    End Sub

    Private Sub dteData_ValueChanged(sender As Object, e As EventArgs) Handles dteData.ValueChanged
        ElencoMese()
    End Sub

    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        Dim decImporto As Decimal = ImportoDaTesto(txtImporto.Text)
        If decImporto <= 0D Then
            MessageBox.Show("Inserire l'importo dei corrispettivi.", "Corrispettivi", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtImporto.Focus()
            Exit Sub
        End If
        Dim drvIva As DataRowView = RigaCombo(cmbCodIva)
        Dim cassa As DataRowView = RigaCombo(cmbCassaBanca)
        If drvIva Is Nothing OrElse cassa Is Nothing Then
            MessageBox.Show("Scegliere l'aliquota IVA e dove è stato incassato.", "Corrispettivi", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim decImponibile, decIva As Decimal
        ' Recomputed from the current text and rate, so the taxable amount and VAT saved match
        ' what the labels show.
        CalcolaIva(decImponibile, decIva)
        Dim dataMov As Date = dteData.Value.Date
        SQL_RegistraPrimaNOtaContabile("Entrata", dataMov, "Corrispettivi del " & dataMov.ToString("dd/MM/yyyy"), decImporto, "Corrispettivi", intIDUtenteConnesso,
                                       DbInteger(cassa("IDBanca")), SafeText(cassa("NomeBanca")), dataMov.Year, 0, SafeText(cassa("AccreditoIn")), 0, 0, 0, "",
                                       ContoCorrispettivi(), decImporto, "Corrispettivi", Trim(txtNote.Text), DbInteger(drvIva("IDCodiceIva")), decIva, decImponibile, False)
        ' The registration call takes no counterpart code. The newest movement is therefore
        ' fetched and tagged CORR so that ElencoMese finds it. If no ID comes back, the movement
        ' is saved untagged and does not appear in the list.
        Dim intID As Integer = UltimoMovimentoPrimaNota()
        If intID > 0 Then cl._sql_comando("UPDATE TabPrimaNotaContabile SET CodContropartita = '" & CODICE_CORRISPETTIVI & "' WHERE IDPrimaNotaContabile = '" & intID & "'")
        ' Clearing the amount fires TextChanged, which brings the labels back to the split of an
        ' empty amount.
        txtImporto.Text = ""
        txtNote.Text = ""
        ElencoMese()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgCorrispettivi.CurrentRow Is Nothing Then Exit Sub
        Dim drv As DataRowView = TryCast(dgCorrispettivi.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        If MessageBox.Show("Eliminare i corrispettivi del " & DataPerDescrizione(drv("Data")) & "?", "Corrispettivi", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Deletes by the IDPrimaNotaContabile of the row bound to the current grid line, and then
        ' reloads the month.
        SQL_DeleteInTabPrimaNotaCont(DbInteger(drv("IDPrimaNotaContabile")), Nothing, Nothing, Nothing)
        ElencoMese()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtImporto.GotFocus, txtNote.GotFocus
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtImporto.LostFocus, txtNote.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class
