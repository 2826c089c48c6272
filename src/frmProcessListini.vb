''' <summary>
''' Conferma e scrive i nuovi prezzi dei listini calcolati dai documenti di carico (DDT fornitore,
''' fattura con carico) quando cambia il prezzo di acquisto. DTListini è la tabella del chiamante
''' (IDArticolo, IDListino, Prezzo, PrezzoIvato); "Aggiorna" scrive ogni riga in TabListiniPrezzi,
''' "Non aggiornare" chiude senza scrivere.
''' </summary>
Public Class frmProcessListini

    Public DTListini As DataTable

    Private Sub frmProcessListini_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()

        ' Copia per la griglia, con codice, descrizione, nome del listino e prezzo attuale.
        Dim dtVista As New DataTable
        dtVista.Columns.Add("IDArticolo", GetType(Integer))
        dtVista.Columns.Add("IDListino", GetType(Integer))
        dtVista.Columns.Add("CodiceArticolo", GetType(String))
        dtVista.Columns.Add("Descrizione", GetType(String))
        dtVista.Columns.Add("Listino", GetType(String))
        dtVista.Columns.Add("PrezzoAttuale", GetType(Decimal))
        dtVista.Columns.Add("Prezzo", GetType(Decimal))
        dtVista.Columns.Add("PrezzoIvato", GetType(Decimal))

        If DTListini IsNot Nothing Then
            For Each r As DataRow In DTListini.Rows
                If r.RowState = DataRowState.Deleted Then Continue For
                Dim intIDArt As Integer = DbInteger(r("IDArticolo"))
                Dim intIDListino As Integer = DbInteger(r("IDListino"))
                dtVista.Rows.Add(intIDArt, intIDListino,
                                 cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"),
                                 SQL_RicavaDescrizArt(intIDArt),
                                 RicavaNomeListino(intIDListino),
                                 cl._sqlScalar_dec("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = '" & intIDListino & "' AND IDArticolo = '" & intIDArt & "'"),
                                 DbDecimal(r("Prezzo")), DbDecimal(r("PrezzoIvato")))
            Next
        End If
        dgListini.DataSource = dtVista
        lblStato.Text = dtVista.Rows.Count & " listini"
        btnAggiorna.Enabled = dtVista.Rows.Count > 0
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Dim dtVista As DataTable = CType(dgListini.DataSource, DataTable)
        pbAggiornamento.Maximum = Math.Max(1, dtVista.Rows.Count)
        pbAggiornamento.Value = 0
        Cursor = Cursors.WaitCursor
        Try
            For Each r As DataRow In dtVista.Rows
                SQL_AggPrezzi_InTabListiniPrezzi(DbDecimal(r("Prezzo")), DbDecimal(r("PrezzoIvato")),
                                                 "WHERE IDListino = '" & DbInteger(r("IDListino")) & "' AND IDArticolo = '" & DbInteger(r("IDArticolo")) & "'")
                pbAggiornamento.Value += 1
                Application.DoEvents()
            Next
        Finally
            Cursor = Cursors.Default
        End Try
        MessageBoxAutoClose.Show("Listini aggiornati: " & dtVista.Rows.Count, "Aggiornamento listini")
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
