''' <summary>
''' Emissione Ri.Ba.: elenca le rate da incassare non saldate con pagamento Ri.Ba. (TipoPagamento
''' della rata o della sua modalità in TabModalitaPagamento), non ancora emesse, e scrive per
''' quelle spuntate il file CBI (ModRibaCBI) da consegnare alla banca assuntrice scelta tra le
''' banche dell'azienda (TabBanche con IDAnagrafica 0, con codice SIA). Le rate esportate sono
''' segnate RibaEmessa. La banca del debitore viene dalla banca della rata (IDBancaNominativo),
''' altrimenti dalla banca predefinita del nominativo, altrimenti da ANAGRAFICA; ABI e CAB mancanti
''' si ricavano dall'IBAN italiano.
''' </summary>
Public Class FrmEsportaRIBA

    Private Sub FrmEsportaRIBA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtBanche As DataTable = SQL_DSTabBanche("WHERE IDAnagrafica = 0 OR IDAnagrafica IS NULL", "ORDER BY NomeBanca").Tables(0)
        cmbBanca.DataSource = dtBanche
        cmbBanca.DisplayMember = "NomeBanca"
        cmbBanca.ValueMember = "IDBanca"
        For Each r As DataRow In dtBanche.Rows
            If DbBoolean(r("Predefinito")) Then cmbBanca.SelectedValue = r("IDBanca")
        Next
        dtpDal.Value = Date.Today
        dtpAl.Value = Date.Today.AddMonths(1)
    End Sub

    ''' <summary>
    ''' Rilegge le rate Ri.Ba. da emettere (o anche quelle emesse) nel periodo di scadenza, con la
    ''' banca del debitore; spunta per l'emissione quelle non ancora emesse che hanno ABI e CAB.
    ''' </summary>
    Public Overrides Sub Filtra()
        Dim strCondiz As String = " AND (Saldato = 0 OR Saldato IS NULL)" &
                                  " AND (TipoPagamento LIKE '%RIBA%' OR IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE TipoPagamento LIKE '%RIBA%'))" &
                                  CondizioniComuni()
        If Not chkIncludiEmesse.Checked Then strCondiz &= " AND (RibaEmessa = 0 OR RibaEmessa IS NULL)"
        Dim dt As DataTable = LeggiRate(strCondiz, "DataScadenzaRata, RagSociale_Nominativo", "Ri.Ba.", "")
        If dt Is Nothing Then Exit Sub
        dt.Columns.Add("Seleziona", GetType(Boolean))
        dt.Columns.Add("ABI", GetType(String))
        dt.Columns.Add("CAB", GetType(String))
        dt.Columns.Add("NomeBancaDebitore", GetType(String))
        dt.Columns.Add("BancaDebitore", GetType(String))
        For Each r As DataRow In dt.Rows
            Dim banca As String() = BancaDebitore(DbInteger(r("IDAnagrafica")), DbInteger(r("IDBancaNominativo")))
            r("ABI") = banca(0)
            r("CAB") = banca(1)
            r("NomeBancaDebitore") = banca(2)
            r("BancaDebitore") = Trim(banca(2) & " (" & banca(0) & " - " & banca(1) & ")")
            r("Seleziona") = Not DbBoolean(r("RibaEmessa")) AndAlso Len2(banca(0)) <> 0 AndAlso Len2(banca(1)) <> 0
        Next
        dgRate.DataSource = dt
        AggiornaTotale()
    End Sub

    ''' <summary>ABI, CAB e nome della banca del debitore (vedi il commento della classe).</summary>
    Private Function BancaDebitore(ByVal intIDAnagrafica As Integer, ByVal intIDBanca As Integer) As String()
        Dim ds As DataSet = Nothing
        If intIDBanca <> 0 Then ds = SQL_DSTabBanche("WHERE IDBanca = " & intIDBanca, "")
        If ds Is Nothing OrElse ds.Tables(0).Rows.Count = 0 Then
            ds = SQL_DSTabBanche("WHERE IDAnagrafica = " & intIDAnagrafica & " AND IDAnagrafica <> 0", "ORDER BY Predefinito DESC, IDBanca")
        End If
        If ds.Tables(0).Rows.Count > 0 Then
            Dim r As DataRow = ds.Tables(0).Rows(0)
            Return CoordinateBanca(SafeText(r("ABI")), SafeText(r("CAB")), SafeText(r("IBAN")), SafeText(r("NomeBanca")))
        End If
        Dim dsAnag As DataSet = cl._DataSet("SELECT ABI, CAB, IBAN, Banca FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDAnagrafica, "ANAGRAFICA")
        If dsAnag.Tables(0).Rows.Count > 0 Then
            Dim r As DataRow = dsAnag.Tables(0).Rows(0)
            Return CoordinateBanca(SafeText(r("ABI")), SafeText(r("CAB")), SafeText(r("IBAN")), SafeText(r("Banca")))
        End If
        Return {"", "", ""}
    End Function

    ''' <summary>
    ''' ABI, CAB e nome; ABI e CAB mancanti si leggono dall'IBAN italiano (IT, 2 cifre di
    ''' controllo, CIN, ABI, CAB, conto).
    ''' </summary>
    Private Function CoordinateBanca(ByVal abi As String, ByVal cab As String, ByVal iban As String, ByVal nome As String) As String()
        Dim strIban As String = Trim(iban).Replace(" ", "").ToUpperInvariant()
        If strIban.Length = 27 AndAlso strIban.StartsWith("IT") Then
            If Len2(abi) = 0 Then abi = strIban.Substring(5, 5)
            If Len2(cab) = 0 Then cab = strIban.Substring(10, 5)
        End If
        Return {Trim(abi), Trim(cab), Trim(nome)}
    End Function

    Private Sub AggiornaTotale()
        Dim n As Integer = 0
        Dim tot As Decimal = 0
        Dim dt As DataTable = TryCast(dgRate.DataSource, DataTable)
        If dt IsNot Nothing Then
            For Each r As DataRow In dt.Rows
                If DbBoolean(r("Seleziona")) Then
                    n += 1
                    tot += DbDecimal(r("ImportoRata"))
                End If
            Next
        End If
        lblTotali.Text = "Ri.Ba. da emettere: " & n & "   -   Totale: " & FormattaImporto(tot)
    End Sub

    ''' <summary>Dati dell'azienda e della banca scelta come creditore del flusso.</summary>
    Private Function CreditoreCorrente() As RibaCreditore
        Dim c As New RibaCreditore
        Dim dsAz As DataSet = cl._DataSet("SELECT * FROM AZIENDA WHERE IDAzienda = " & intIDAziendaCorrente, "AZIENDA")
        If dsAz.Tables(0).Rows.Count = 0 Then dsAz = cl._DataSet("SELECT * FROM AZIENDA ORDER BY IDAzienda", "AZIENDA")
        If dsAz.Tables(0).Rows.Count > 0 Then
            Dim a As DataRow = dsAz.Tables(0).Rows(0)
            c.RagioneSociale = SafeText(a("Denominazione"))
            c.Indirizzo = SafeText(a("Indirizzo"))
            c.Cap = SafeText(a("Cap"))
            c.Citta = SafeText(a("Città"))
            c.Provincia = SafeText(a("Provincia"))
            c.CodiceFiscalePIVA = If(Len2(SafeText(a("PartitaIVA"))) <> 0, SafeText(a("PartitaIVA")), SafeText(a("CodiceFiscale")))
        End If
        Dim dsBanca As DataSet = SQL_DSTabBanche("WHERE IDBanca = " & DbInteger(cmbBanca.SelectedValue), "")
        If dsBanca.Tables(0).Rows.Count > 0 Then
            Dim b As DataRow = dsBanca.Tables(0).Rows(0)
            Dim coord As String() = CoordinateBanca(SafeText(b("ABI")), SafeText(b("CAB")), SafeText(b("IBAN")), SafeText(b("NomeBanca")))
            c.ABI = coord(0)
            c.CAB = coord(1)
            c.Conto = SafeText(b("CCNum")).Trim
            Dim strIban As String = Trim(SafeText(b("IBAN"))).Replace(" ", "")
            If Len2(c.Conto) = 0 AndAlso strIban.Length = 27 Then c.Conto = strIban.Substring(15, 12)
            c.CodiceSIA = SafeText(b("CodiceSIA")).Trim
        End If
        Return c
    End Function

    ''' <summary>
    ''' Scrive in strPercorso il flusso delle rate spuntate e le segna emesse; restituisce quante
    ''' ne ha esportate (0 se mancano dati e non scrive nulla, dopo averlo detto).
    ''' </summary>
    Public Function EsportaRiba(ByVal strPercorso As String) As Integer
        Dim dt As DataTable = TryCast(dgRate.DataSource, DataTable)
        If dt Is Nothing Then Return 0
        Dim cred As RibaCreditore = CreditoreCorrente()
        If Len2(cred.CodiceSIA) = 0 OrElse Len2(cred.ABI) = 0 OrElse Len2(cred.CAB) = 0 OrElse Len2(cred.Conto) = 0 Then
            MessageBox.Show("Completare i dati della banca assuntrice (ABI, CAB, numero di conto o IBAN e codice SIA) in Banche dell'azienda.", "Emissione Ri.Ba.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End If

        Dim disposizioni As New List(Of RibaDisposizione)
        Dim idPagamenti As New List(Of Integer)
        Dim senzaBanca As New List(Of String)
        Dim anagrafiche As New Dictionary(Of Integer, DataRow)
        For Each r As DataRow In dt.Rows
            If Not DbBoolean(r("Seleziona")) Then Continue For
            If Len2(SafeText(r("ABI"))) = 0 OrElse Len2(SafeText(r("CAB"))) = 0 Then
                senzaBanca.Add(SafeText(r("RagSociale_Nominativo")).Trim)
                Continue For
            End If
            Dim intIDAnag As Integer = DbInteger(r("IDAnagrafica"))
            If Not anagrafiche.ContainsKey(intIDAnag) Then
                Dim dsA As DataSet = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDAnag, "ANAGRAFICA")
                anagrafiche(intIDAnag) = If(dsA.Tables(0).Rows.Count > 0, dsA.Tables(0).Rows(0), Nothing)
            End If
            Dim an As DataRow = anagrafiche(intIDAnag)
            Dim d As New RibaDisposizione With {
                .Scadenza = If(ToNullableDate(r("DataScadenzaRata")), Date.Today),
                .Importo = DbDecimal(r("ImportoRata")),
                .Debitore = SafeText(r("RagSociale_Nominativo")),
                .ABI = SafeText(r("ABI")),
                .CAB = SafeText(r("CAB")),
                .BancaDomiciliataria = SafeText(r("NomeBancaDebitore")),
                .RiferimentoDebito = SafeText(r("DescrizioneDoc")),
                .CodiceCliente = CStr(intIDAnag)}
            If an IsNot Nothing Then
                d.CodiceFiscaleDebitore = If(Len2(SafeText(an("Piva"))) <> 0, SafeText(an("Piva")), SafeText(an("CodiceFiscale")))
                d.Indirizzo = SafeText(an("Indirizzo"))
                d.Cap = SafeText(an("Cap"))
                d.Citta = SafeText(an("Città"))
                d.Provincia = SafeText(an("Provincia"))
                If Len2(SafeText(an("Codice"))) <> 0 Then d.CodiceCliente = SafeText(an("Codice"))
            End If
            disposizioni.Add(d)
            idPagamenti.Add(DbInteger(r("IDPagamento")))
        Next

        If senzaBanca.Count <> 0 Then
            MessageBox.Show("Manca la banca (ABI e CAB) del debitore per:" & vbCrLf & String.Join(vbCrLf, senzaBanca.Distinct()) & vbCrLf & vbCrLf &
                            "Indicarla nella scheda del nominativo o togliere la spunta.", "Emissione Ri.Ba.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End If
        If disposizioni.Count = 0 Then
            MessageBoxAutoClose.Show("Nessuna Ri.Ba. selezionata.", "attenzione")
            Return 0
        End If

        Dim adesso As Date = Date.Now
        ScriviFileRiba(strPercorso, CreaFlussoRiba(cred, disposizioni, adesso.Date, "RIBA" & adesso.ToString("yyyyMMddHHmmss")))
        cl.UpdateQuery("UPDATE TabPagamenti SET RibaEmessa = 1 WHERE IDPagamento IN (" & String.Join(",", idPagamenti) & ")")
        Return disposizioni.Count
    End Function

    ''' <summary>btnAzione: chiede dove salvare il file Ri.Ba. e lo crea.</summary>
    Protected Overrides Sub AzioneSelezione()
        dgRate.EndEdit()
        SaveFileDialog1.FileName = "RIBA_" & Date.Now.ToString("yyyyMMdd_HHmm") & ".txt"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim n As Integer = EsportaRiba(SaveFileDialog1.FileName)
        If n = 0 Then Exit Sub
        MessageBox.Show("Creato il file Ri.Ba. con " & n & " ricevute:" & vbCrLf & SaveFileDialog1.FileName, "Emissione Ri.Ba.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Filtra()
    End Sub

    ''' <summary>Il doppio clic non tocca lo stato di pagamento: le Ri.Ba. si scelgono con la spunta.</summary>
    Protected Overrides Sub AzioneRiga(ByVal e As DataGridViewCellEventArgs)
    End Sub

    ''' <summary>La spunta cambia subito il totale da emettere.</summary>
    Private Sub dgRate_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgRate.CurrentCellDirtyStateChanged
        If dgRate.IsCurrentCellDirty Then dgRate.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dgRate_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgRate.CellValueChanged
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = colSeleziona.Index Then AggiornaTotale()
    End Sub

    Private Sub chkIncludiEmesse_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludiEmesse.CheckedChanged
        Filtri_Changed(sender, e)
    End Sub

End Class
