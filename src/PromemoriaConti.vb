''' <summary>
''' Promemoria dei conti dei nominativi (TabPromemoriaConti): ogni voce annota, a una data, quanto
''' il nominativo ha acquistato e quanto ha saldato, con una descrizione e una data di avviso che
''' Form_Scadenzario mostra tra le scadenze (nei giorni di preavviso, o dal giorno dell'avviso in
''' poi se MostraOltrelaScadenza). Chi apre la finestra può fissare il nominativo con
''' intIDAnagrafica; con 0 l'elenco mostra le voci di tutti e il nominativo si sceglie per la voce.
''' </summary>
Public Class PromemoriaConti

    ''' <summary>Nominativo (ANAGRAFICA.IDAnagrafica) da mostrare all'apertura; 0 = tutti.</summary>
    Public intIDAnagrafica As Integer

    ''' <summary>IDConto della voce in modifica; 0 = la voce a video è nuova.</summary>
    Private intIDConto As Integer
    Private bitCaricamento As Boolean = True

    Private Sub PromemoriaConti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim dt As DataTable = cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA ORDER BY DescrizioneNominativo", "ANAGRAFICA").Tables(0)
        LegaComboConVoceVuota(cmbNominativo, dt, "DescrizioneNominativo", "IDAnagrafica", intIDAnagrafica)
        FormattaColonne(dgConti, {"colAcquistato", "colSaldato"}, {"colData", "colAvviso"})
        bitCaricamento = False
        Filtra()
        Nuovo()
    End Sub

    Private Function IDNominativoScelto() As Integer
        Return DbInteger(cmbNominativo.SelectedValue)
    End Function

    ''' <summary>Voci del nominativo scelto (di tutti se nessuno) e totali acquistato/saldato/residuo.</summary>
    Public Sub Filtra()
        If bitCaricamento Then Exit Sub
        Dim intID As Integer = IDNominativoScelto()
        Dim strWhere As String = If(intID <> 0, "WHERE IDAnagrafica = " & intID, "")
        Dim dt As DataTable = SQL_DSTabPromemoriaConti(strWhere, "ORDER BY Data DESC, IDConto DESC").Tables(0)
        dgConti.DataSource = dt
        colNominativo.Visible = (intID = 0)
        Dim decAcq, decSald As Decimal
        For Each r As DataRow In dt.Rows
            decAcq += DbDecimal(r("TotAcquistato"))
            decSald += DbDecimal(r("TotSaldato"))
        Next
        lblTotali.Text = "Acquistato: " & FormattaImporto(decAcq) & "   -   Saldato: " & FormattaImporto(decSald) & "   -   Da saldare: " & FormattaImporto(decAcq - decSald)
    End Sub

    ''' <summary>Svuota la scheda per una nuova voce del nominativo scelto.</summary>
    Private Sub Nuovo()
        intIDConto = 0
        dtpData.Value = Date.Today
        txtDescrizione.Text = Nothing
        txtAcquistato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtSaldato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        chkAvviso.Checked = False
        dtpAvviso.Value = Date.Today
        chkMostraOltre.Checked = False
        btnElimina.Enabled = False
        btnSalva.Text = "Salva"
    End Sub

    ''' <summary>Porta nella scheda la voce della riga corrente.</summary>
    Private Sub dgConti_SelectionChanged(sender As Object, e As EventArgs) Handles dgConti.SelectionChanged
        If bitCaricamento OrElse dgConti.CurrentRow Is Nothing OrElse Not dgConti.Focused Then Exit Sub
        CaricaVoce(dgConti.CurrentRow)
    End Sub

    Private Sub dgConti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgConti.CellClick
        If e.RowIndex >= 0 Then CaricaVoce(dgConti.Rows(e.RowIndex))
    End Sub

    Private Sub CaricaVoce(ByVal riga As DataGridViewRow)
        Dim r As DataRow = CType(riga.DataBoundItem, DataRowView).Row
        intIDConto = DbInteger(r("IDConto"))
        ImpostaDateTimePickerSicura(dtpData, r("Data"))
        txtDescrizione.Text = SafeText(r("Descrizione"))
        txtAcquistato.Text = FormatNumber(DbDecimal(r("TotAcquistato")), SQL_intNumDecTotDoc)
        txtSaldato.Text = FormatNumber(DbDecimal(r("TotSaldato")), SQL_intNumDecTotDoc)
        Dim avviso As Date? = ToNullableDate(r("DataAvvisoPromemoria"))
        chkAvviso.Checked = avviso.HasValue
        ImpostaDateTimePickerSicura(dtpAvviso, avviso)
        chkMostraOltre.Checked = DbBoolean(r("MostraOltrelaScadenza"))
        If IDNominativoScelto() = 0 Then cmbNominativo.SelectedValue = DbInteger(r("IDAnagrafica"))
        btnElimina.Enabled = True
        btnSalva.Text = "Modifica"
    End Sub

    ''' <summary>
    ''' Registra la voce nuova o modifica quella caricata. Servono il nominativo e importi validi;
    ''' acquistato e saldato mancanti valgono 0 (Form_Scadenzario li legge senza controllo dei null).
    ''' </summary>
    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim intID As Integer = IDNominativoScelto()
        If intID = 0 Then
            MessageBoxAutoClose.Show("Scegliere il nominativo!", "attenzione")
            cmbNominativo.Focus()
            Exit Sub
        End If
        Dim decAcq, decSald As Decimal
        If Not Decimal.TryParse(If(Len2(txtAcquistato.Text) = 0, "0", txtAcquistato.Text), decAcq) OrElse Not Decimal.TryParse(If(Len2(txtSaldato.Text) = 0, "0", txtSaldato.Text), decSald) Then
            MessageBoxAutoClose.Show("Importo non valido!", "attenzione")
            Exit Sub
        End If
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@Data", dtpData.Value.Date},
            {"@Descrizione", Trim(txtDescrizione.Text)},
            {"@TotAcquistato", decAcq},
            {"@TotSaldato", decSald},
            {"@IDAnagrafica", intID},
            {"@Nominativo", Trim(cmbNominativo.Text)},
            {"@DataAvvisoPromemoria", If(chkAvviso.Checked, CObj(dtpAvviso.Value.Date), DBNull.Value)},
            {"@MostraOltrelaScadenza", chkAvviso.Checked AndAlso chkMostraOltre.Checked}}
        If intIDConto = 0 Then
            cl._ExecuteNonQueryParam("INSERT INTO TabPromemoriaConti (Data, Descrizione, TotAcquistato, TotSaldato, IDAnagrafica, Nominativo, DataAvvisoPromemoria, MostraOltrelaScadenza) " &
                                     "VALUES (@Data, @Descrizione, @TotAcquistato, @TotSaldato, @IDAnagrafica, @Nominativo, @DataAvvisoPromemoria, @MostraOltrelaScadenza)", parametri)
        Else
            parametri.Add("@IDConto", intIDConto)
            cl._ExecuteNonQueryParam("UPDATE TabPromemoriaConti SET Data = @Data, Descrizione = @Descrizione, TotAcquistato = @TotAcquistato, TotSaldato = @TotSaldato, " &
                                     "IDAnagrafica = @IDAnagrafica, Nominativo = @Nominativo, DataAvvisoPromemoria = @DataAvvisoPromemoria, MostraOltrelaScadenza = @MostraOltrelaScadenza " &
                                     "WHERE IDConto = @IDConto", parametri)
        End If
        Filtra()
        Nuovo()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If intIDConto = 0 Then Exit Sub
        If MessageBox.Show("Eliminare la voce selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        cl._sql_comando("DELETE FROM TabPromemoriaConti WHERE IDConto = " & intIDConto)
        Filtra()
        Nuovo()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
        txtDescrizione.Focus()
    End Sub

    Private Sub cmbNominativo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbNominativo.SelectionChangeCommitted
        Filtra()
        Nuovo()
    End Sub

    Private Sub chkAvviso_CheckedChanged(sender As Object, e As EventArgs) Handles chkAvviso.CheckedChanged
        dtpAvviso.Enabled = chkAvviso.Checked
        chkMostraOltre.Enabled = chkAvviso.Checked
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
