''' <summary>
''' Elenco dei documenti con rate di incasso (Entrate) o di pagamento (Uscite) in TabPagamenti, con
''' totale, saldato (somma di ImportoSaldato delle rate saldate), da saldare e stato di saldo; sotto,
''' le rate del documento scelto. I documenti aperti da qui hanno questa finestra come Owner e, dopo
''' il salvataggio, ne richiamano filtra. Chi apre la finestra imposta intIDTipoContatto (1 clienti
''' = Entrate, 2 fornitori = Uscite) e può fissare il nominativo con txtIDAnagr/txtCercaXNominativo.
''' </summary>
Public Class Form_RiepilogoSaldo

    ''' <summary>1 = clienti (documenti con rate in entrata), 2 = fornitori (in uscita), 0 = tutti.</summary>
    Public intIDTipoContatto As Integer
    ''' <summary>
    ''' Nome della finestra documento che ha aperto l'elenco per il suo nominativo: con questo
    ''' valore il nominativo resta fisso e il collegamento "tutti i nominativi" è nascosto.
    ''' </summary>
    Public OwnerName As String

    Private bitCaricamento As Boolean = True
    Private ReadOnly descrTipiDoc As New Dictionary(Of Integer, String)

    Private Sub Form_RiepilogoSaldo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Select Case intIDTipoContatto
            Case 1 : opzEntrate.Checked = True
            Case 2 : opzUscite.Checked = True
            Case Else : opzTutti.Checked = True
        End Select
        If Len2(OwnerName) <> 0 AndAlso IDAnagraficaFiltro() <> 0 Then
            txtCercaXNominativo.ReadOnly = True
            lnkTuttiNominativi.Visible = False
        End If
        lnkTuttiNominativi.Visible = lnkTuttiNominativi.Visible AndAlso IDAnagraficaFiltro() <> 0
        FormattaColonne(dgDocumenti, {"colTotale", "colSaldato", "colResiduo"}, {"colData", "colDataSaldo"})
        FormattaColonne(dgRate, {"colImportoRata"}, {"colScadenzaRata", "colDataPagamentoRata"})
        bitCaricamento = False
        filtra()
    End Sub

    Private Function IDAnagraficaFiltro() As Integer
        Dim id As Integer
        If Integer.TryParse(Trim(txtIDAnagr.Text), id) Then Return id
        Return 0
    End Function

    ''' <summary>
    ''' Rilegge i documenti con i filtri a video e riposiziona la selezione sul documento che era
    ''' corrente; aggiorna i totali e le rate.
    ''' </summary>
    Public Sub filtra()
        If bitCaricamento Then Exit Sub
        Dim intIDCorrente As Integer = 0
        If dgDocumenti.CurrentRow IsNot Nothing Then intIDCorrente = DbInteger(dgDocumenti.CurrentRow.Cells("colIDDocumento").Value)

        Dim strRate As String = "SELECT IDDocumento FROM TabPagamenti WHERE IDPagamento > 0"
        If opzEntrate.Checked Then strRate &= " AND Entrata = 1"
        If opzUscite.Checked Then strRate &= " AND Uscita = 1"
        Dim strSQL As String = "SELECT IDDocumento, TipoDocumento, DataDocumento, Numerazione, NumeroDocumento, RagSociale_Nominativo, IDAnagrafica, TotaleIvato, Pagato, DataSaldoDoc " &
                               "FROM TabDocumenti WHERE IDDocumento IN (" & strRate & ")"
        If chkSoloAperti.Checked Then strSQL &= " AND IDDocumento IN (" & strRate & " AND (Saldato = 0 OR Saldato IS NULL))"
        Dim intIDAnagrafica As Integer = IDAnagraficaFiltro()
        If intIDAnagrafica <> 0 Then
            strSQL &= " AND IDAnagrafica = " & intIDAnagrafica
        ElseIf Len2(txtCercaXNominativo.Text) <> 0 Then
            strSQL &= " AND RagSociale_Nominativo LIKE '%" & Apici(Trim(txtCercaXNominativo.Text)) & "%'"
        End If
        strSQL &= " ORDER BY DataDocumento DESC, IDDocumento DESC"

        Dim dt As DataTable = cl._DataSet(strSQL, "TabDocumenti").Tables(0)
        Dim saldati As Dictionary(Of Integer, Decimal) = SaldatoPerDocumento()
        dt.Columns.Add("Documento", GetType(String))
        dt.Columns.Add("TotSaldato", GetType(Decimal))
        dt.Columns.Add("TotResiduo", GetType(Decimal))
        Dim decTotale, decSaldato, decResiduo As Decimal
        For Each r As DataRow In dt.Rows
            Dim intID As Integer = DbInteger(r("IDDocumento"))
            Dim decSaldatoDoc As Decimal = 0
            saldati.TryGetValue(intID, decSaldatoDoc)
            r("Documento") = DescrizioneTipo(DbInteger(r("TipoDocumento"))) & " N° " & If(Len2(SafeText(r("Numerazione"))) <> 0, SafeText(r("Numerazione")).Trim, SafeText(r("NumeroDocumento")))
            r("TotSaldato") = decSaldatoDoc
            r("TotResiduo") = DbDecimal(r("TotaleIvato")) - decSaldatoDoc
            decTotale += DbDecimal(r("TotaleIvato"))
            decSaldato += decSaldatoDoc
            decResiduo += DbDecimal(r("TotaleIvato")) - decSaldatoDoc
        Next
        dgDocumenti.DataSource = dt
        lblTotali.Text = "Documenti: " & dt.Rows.Count & "   -   Totale: " & FormattaImporto(decTotale) & "   -   Saldato: " & FormattaImporto(decSaldato) & "   -   Da saldare: " & FormattaImporto(decResiduo)

        For Each riga As DataGridViewRow In dgDocumenti.Rows
            If DbInteger(riga.Cells("colIDDocumento").Value) = intIDCorrente Then
                dgDocumenti.CurrentCell = riga.Cells("colData")
                Exit For
            End If
        Next
        FiltraRate()
    End Sub

    ''' <summary>Somma di ImportoSaldato delle rate saldate, per IDDocumento.</summary>
    Private Function SaldatoPerDocumento() As Dictionary(Of Integer, Decimal)
        Dim saldati As New Dictionary(Of Integer, Decimal)
        Dim ds As DataSet = cl._DataSet("SELECT IDDocumento, SUM(ImportoSaldato) AS TotSaldato FROM TabPagamenti WHERE Saldato = 1 GROUP BY IDDocumento", "TabPagamenti")
        For Each r As DataRow In ds.Tables(0).Rows
            saldati(DbInteger(r("IDDocumento"))) = DbDecimal(r("TotSaldato"))
        Next
        Return saldati
    End Function

    Private Function DescrizioneTipo(ByVal intTipo As Integer) As String
        If Not descrTipiDoc.ContainsKey(intTipo) Then descrTipiDoc(intTipo) = Trim(DSFiltraDescrDocumento(intTipo))
        Return descrTipiDoc(intTipo)
    End Function

    ''' <summary>Rate (TabPagamenti) del documento corrente, per scadenza.</summary>
    Private Sub FiltraRate()
        If dgDocumenti.CurrentRow Is Nothing Then
            dgRate.DataSource = Nothing
            Exit Sub
        End If
        Dim intIDDoc As Integer = DbInteger(dgDocumenti.CurrentRow.Cells("colIDDocumento").Value)
        Dim ds As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti(" AND IDDocumento = " & intIDDoc, "DataScadenzaRata")
        If ds IsNot Nothing AndAlso ds.Tables.Count > 0 Then dgRate.DataSource = ds.Tables(0)
    End Sub

    Private Sub dgDocumenti_SelectionChanged(sender As Object, e As EventArgs) Handles dgDocumenti.SelectionChanged
        If Not bitCaricamento Then FiltraRate()
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzTutti.CheckedChanged, opzEntrate.CheckedChanged, opzUscite.CheckedChanged, chkSoloAperti.CheckedChanged
        filtra()
    End Sub

    Private Sub txtCercaXNominativo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativo.KeyDown
        If e.KeyCode = Keys.Enter Then
            filtra()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>Toglie il filtro sul nominativo fissato da chi ha aperto la finestra.</summary>
    Private Sub lnkTuttiNominativi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTuttiNominativi.LinkClicked
        txtIDAnagr.Text = Nothing
        txtCercaXNominativo.Text = Nothing
        lnkTuttiNominativi.Visible = False
        filtra()
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        filtra()
    End Sub

    Private Sub ApriDocumentoCorrente()
        If dgDocumenti.CurrentRow Is Nothing Then Exit Sub
        ApriDocumentoPerTipo(Me, DbInteger(dgDocumenti.CurrentRow.Cells("colIDDocumento").Value), DbInteger(dgDocumenti.CurrentRow.Cells("colTipoDocumento").Value))
    End Sub

    Private Sub btnApriDocumento_Click(sender As Object, e As EventArgs) Handles btnApriDocumento.Click
        ApriDocumentoCorrente()
    End Sub

    Private Sub dgDocumenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDocumenti.CellDoubleClick
        If e.RowIndex >= 0 Then ApriDocumentoCorrente()
    End Sub

    ''' <summary>Stato di pagamento delle rate selezionate del documento corrente.</summary>
    Private Sub btnImpostaPagato_Click(sender As Object, e As EventArgs) Handles btnImpostaPagato.Click
        ApriImpostaPagato(Me, IDRigheSelezionate(dgRate, "colIDPagamento"))
        filtra()
    End Sub

    Private Sub dgRate_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRate.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        ApriImpostaPagato(Me, New List(Of Integer) From {DbInteger(dgRate.Rows(e.RowIndex).Cells("colIDPagamento").Value)})
        filtra()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
