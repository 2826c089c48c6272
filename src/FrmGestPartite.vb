''' <summary>
''' Partitario dei clienti o dei fornitori: per ogni rata di pagamento dei loro documenti (TabPagamenti)
''' una riga con l'importo della rata e, se saldata, una riga con il pagamento, in dare o in avere
''' secondo il verso (per un cliente la rata in entrata è in dare e il suo incasso in avere; per un
''' fornitore al contrario), con il saldo progressivo per nominativo. Si filtra per nominativo, per
''' periodo e per partite aperte (rate non saldate); i nominativi con EscludiInPartitario restano
''' fuori. Stampa passa le righe a StampaGestPartite.
''' </summary>
Public Class FrmGestPartite

    ''' <summary>Tipi dei documenti dei fornitori; gli altri sono dei clienti.</summary>
    Private Const TIPI_FORNITORE As String = "3, 4, 10, 11, 13, 14"
    ''' <summary>
    ''' The last grid content, sorted and with running balances; btnStampa prints this same table.
    ''' </summary>
    Private dtPartite As DataTable
    ''' <summary>
    ''' True until Load has finished, so the date and combo setup it does cannot start Filtra before
    ''' the form is ready.
    ''' </summary>
    Private bitCaricamento As Boolean = True

    Private Sub FrmGestPartite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' The default period runs from 1 January of the current year to today. These assignments
        ' raise ValueChanged, but Filtra returns early while loading.
        dteDal.Value = New Date(DataNow.Year, 1, 1)
        dteAl.Value = DataNow.Date
        PopolaNominativi()
        bitCaricamento = False
        Filtra()
    End Sub

    Private Function CondizioneTipo() As String
        ' A contact counts as a supplier by type 2 or by its flag, so the same name can appear
        ' under both options.
        If opzFornitori.Checked Then Return "(ANAGRAFICA.TipoContatto = 2 OR ISNULL(ANAGRAFICA.bitFornitore, 0) = 1)"
        Return "(ANAGRAFICA.TipoContatto = 1 OR ISNULL(ANAGRAFICA.bitCliente, 0) = 1)"
    End Function

    ''' <summary>I clienti o i fornitori del partitario; la prima riga (ID 0) vale tutti.</summary>
    Private Sub PopolaNominativi()
        ' The table is copied so that the "(tutti)" row is not inserted into the dataset's own
        ' table.
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA WHERE " & CondizioneTipo() &
                                                                           " AND ISNULL(EscludiInPartitario, 0) = 0 ORDER BY DescrizioneNominativo", "ANAGRAFICA")).Copy()
        Dim rw As DataRow = dt.NewRow()
        rw("IDAnagrafica") = 0
        rw("DescrizioneNominativo") = "(tutti)"
        ' ID 0 at index 0 is the one that Filtra reads as "no name filter".
        dt.Rows.InsertAt(rw, 0)
        PopolaCombo(cmbNominativo, dt, "DescrizioneNominativo", "IDAnagrafica")
        cmbNominativo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNominativo.AutoCompleteSource = AutoCompleteSource.ListItems
        cmbNominativo.SelectedIndex = 0
    End Sub

    Public Sub Filtra()
        If bitCaricamento Then Exit Sub
        Dim bitFornitori As Boolean = opzFornitori.Checked
        Dim sb As New System.Text.StringBuilder
        sb.Append("SELECT TabPagamenti.*, ANAGRAFICA.DescrizioneNominativo FROM TabPagamenti INNER JOIN ANAGRAFICA ON ANAGRAFICA.IDAnagrafica = TabPagamenti.IDAnagrafica")
        sb.Append(" WHERE TabPagamenti.IDPagamento > 0 AND ISNULL(ANAGRAFICA.EscludiInPartitario, 0) = 0 AND " & CondizioneTipo())
        ' The document-type filter is combined with CondizioneTipo, so a payment needs both a
        ' matching contact and a matching document type.
        sb.Append(If(bitFornitori, " AND TabPagamenti.TipoDocumento IN (", " AND TabPagamenti.TipoDocumento NOT IN (") & TIPI_FORNITORE & ")")
        Dim intIDAnagrafica As Integer = DbInteger(cmbNominativo.SelectedValue)
        If intIDAnagrafica <> 0 Then sb.Append(" AND TabPagamenti.IDAnagrafica = '" & intIDAnagrafica & "'")
        ' Settled instalments drop out here, so with this option no payment rows can appear
        ' either.
        If chkSoloAperte.Checked Then sb.Append(" AND ISNULL(TabPagamenti.Saldato, 0) = 0")
        sb.Append(" ORDER BY ANAGRAFICA.DescrizioneNominativo, TabPagamenti.DataFattura, TabPagamenti.DataScadenzaRata")
        Dim ds As DataSet = cl._DataSet(sb.ToString, "TabPagamenti")

        Dim dt As New DataTable("DTGestPartite")
        dt.Columns.Add("Nominativo", GetType(String))
        dt.Columns.Add("Data", GetType(Date))
        dt.Columns.Add("Descrizione", GetType(String))
        dt.Columns.Add("Scadenza", GetType(Date))
        dt.Columns.Add("Dare", GetType(Decimal))
        dt.Columns.Add("Avere", GetType(Decimal))
        dt.Columns.Add("Saldo", GetType(Decimal))
        dt.Columns.Add("Stato", GetType(String))

        ' With the period off, both bounds are Nothing and NelPeriodo lets every row through.
        Dim dal As Date? = If(chkPeriodo.Checked, dteDal.Value.Date, CType(Nothing, Date?))
        Dim al As Date? = If(chkPeriodo.Checked, dteAl.Value.Date, CType(Nothing, Date?))
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(ds).Rows
            Dim strNom As String = SafeText(rw("DescrizioneNominativo")).Trim
            Dim decRata As Decimal = DbDecimal(rw("ImportoRata"))
            ' La rata è a debito del nominativo (dare) se è un incasso da un cliente o un rimborso a un fornitore.
            Dim bitDare As Boolean = If(bitFornitori, DbBoolean(rw("Entrata")), Not DbBoolean(rw("Uscita")))
            Dim dataDoc As Date? = ToNullableDate(rw("DataFattura"))
            Dim dataScad As Date? = ToNullableDate(rw("DataScadenzaRata"))
            ' An instalment without an invoice date is placed at its due date.
            If Not dataDoc.HasValue Then dataDoc = dataScad
            Dim bitSaldato As Boolean = DbBoolean(rw("Saldato"))
            Dim strDoc As String = SafeText(rw("DescrizioneDoc")).Trim
            If strDoc.Length = 0 Then strDoc = SafeText(rw("DescrizionePagamento")).Trim
            ' The instalment row and its payment row pass the period test separately. An
            ' instalment dated in December and paid in January shows only its payment in a January
            ' period.
            If NelPeriodo(dataDoc, dal, al) Then
                dt.Rows.Add(strNom, ValoreDataGridDaNullable(dataDoc), strDoc, ValoreDataGridDaNullable(dataScad),
                            If(bitDare, decRata, 0D), If(bitDare, 0D, decRata), 0D, If(bitSaldato, "Saldata", "Aperta"))
            End If
            If bitSaldato Then
                Dim dataPag As Date? = ToNullableDate(rw("DataPagamento"))
                If Not dataPag.HasValue Then dataPag = dataScad
                If NelPeriodo(dataPag, dal, al) Then
                    Dim strPag As String = If(bitDare, "Incasso", "Pagamento") & " " & strDoc
                    Dim strMod As String = SafeText(rw("AccreditoIn")).Trim
                    If strMod.Length <> 0 Then strPag &= " (" & strMod & ")"
                    ' The payment row swaps the instalment's column, has no due date, and for a
                    ' client it lands in avere.
                    dt.Rows.Add(strNom, ValoreDataGridDaNullable(dataPag), strPag, DBNull.Value,
                                If(bitDare, 0D, decRata), If(bitDare, decRata, 0D), 0D, "Pagamento")
                End If
            End If
        Next

        ' Saldo progressivo (dare meno avere) per nominativo, in ordine di data.
        Dim dv As New DataView(dt) With {.Sort = "Nominativo, Data"}
        ' Rows were appended in document order, with payments next to their instalments. Sorting
        ' by name and date is what makes the running balance chronological.
        dtPartite = dv.ToTable()
        ' decDare and decAvere total every row shown. decSaldo starts again at zero for each name.
        Dim decDare, decAvere, decSaldo As Decimal
        Dim strPrec As String = Nothing
        For Each rw As DataRow In dtPartite.Rows
            ' An example for one name: an instalment of 100 in dare gives a balance of 100, and
            ' its payment of 100 in avere brings it back to 0.
            If SafeText(rw("Nominativo")) <> strPrec Then
                decSaldo = 0D
                strPrec = SafeText(rw("Nominativo"))
            End If
            decDare += DbDecimal(rw("Dare"))
            decAvere += DbDecimal(rw("Avere"))
            decSaldo += DbDecimal(rw("Dare")) - DbDecimal(rw("Avere"))
            rw("Saldo") = decSaldo
        Next

        dgPartite.DataSource = dtPartite
        ColonneGriglia(dgPartite, "Nominativo", "Nominativo", "Data", "Data", "Descrizione", "Descrizione", "Scadenza", "Scadenza",
                       "Dare", "Dare", "Avere", "Avere", "Saldo", "Saldo", "Stato", "Stato")
        ' With a single name chosen, the name column would only repeat itself, so it is hidden.
        dgPartite.Columns("Nominativo").Visible = (intIDAnagrafica = 0)
        lblTotDare.Text = TestoImporto(decDare)
        lblTotAvere.Text = TestoImporto(decAvere)
        Dim decTot As Decimal = decDare - decAvere
        ' With dare 500 and avere 300 this shows TestoImporto(200) followed by " dare". An exact
        ' zero gets no suffix.
        lblSaldo.Text = TestoImporto(Math.Abs(decTot)) & If(decTot > 0D, " dare", If(decTot < 0D, " avere", ""))
    End Sub

    Private Shared Function NelPeriodo(ByVal data As Date?, ByVal dal As Date?, ByVal al As Date?) As Boolean
        ' Both bounds are set together, so when dal is absent al is absent too. The bounds are
        ' inclusive and compare only the date part.
        If Not dal.HasValue Then Return True
        If Not data.HasValue Then Return False
        Return data.Value.Date >= dal.Value AndAlso data.Value.Date <= al.Value
    End Function

    Private Sub opzTipo_CheckedChanged(sender As Object, e As EventArgs) Handles opzClienti.CheckedChanged, opzFornitori.CheckedChanged
        ' Both radio buttons raise CheckedChanged, so only the one being checked acts, which gives
        ' a single refill. The flag keeps Filtra out while the combo is rebuilt.
        If bitCaricamento OrElse Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        bitCaricamento = True
        PopolaNominativi()
        bitCaricamento = False
        Filtra()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only by a user choice, so setting SelectedIndex in
    ''' PopolaNominativi does not refilter.
    ''' </summary>
    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles cmbNominativo.SelectionChangeCommitted, chkSoloAperte.CheckedChanged, chkPeriodo.CheckedChanged, btnAggiorna.Click
        Filtra()
    End Sub

    Private Sub Date_ValueChanged(sender As Object, e As EventArgs) Handles dteDal.ValueChanged, dteAl.ValueChanged
        ' While the period is off the dates do not affect the result, so changing them does not
        ' refilter.
        If chkPeriodo.Checked Then Filtra()
    End Sub

    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        ' Filtra has not run yet, or the filter found nothing.
        If dtPartite Is Nothing OrElse dtPartite.Rows.Count = 0 Then
            MessageBox.Show("Nessuna partita da stampare.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim bs As New BindingSource With {.DataSource = dtPartite}
        Dim frmStampa As New StampaGestPartite
        frmStampa.Owner = Me
        frmStampa.Text = "Partitario " & If(opzFornitori.Checked, "fornitori", "clienti") & " - " & cmbNominativo.Text
        frmStampa.StampaProspetto(bs)
        frmStampa.ShowDialog()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
