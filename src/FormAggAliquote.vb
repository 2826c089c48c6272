''' <summary>
''' Sostituzione di un codice IVA con un altro (per esempio quando cambia un'aliquota): negli
''' articoli (codice, aliquota e prezzi di acquisto ivati) e nei listini prezzi, dove si mantengono
''' i prezzi netti ricalcolando gli ivati oppure il contrario.
''' </summary>
Public Class FormAggAliquote

    ''' <summary>
    ''' Stays False until Load has bound both drop-downs, so the SelectedIndexChanged events raised
    ''' while binding and while clearing the selection do not run the count queries.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean

    Private Sub FormAggAliquote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        For Each cmb As ComboBox In New ComboBox() {cmbIvaAttuale, cmbIvaNuova}
            ' DataSet proprio per ogni tendina, così la scelta dell'una non sposta l'altra.
            Dim dt As DataTable = cl._DataSet("SELECT IDCodiceIva, CodiceIva, Descrizione FROM TabellaCodiciIva ORDER BY AliquotaIva, CodiceIva", "TabellaCodiciIva").Tables(0)
            ' Computed column shown in the list. For example, CodiceIva "22" and Descrizione
            ' "Ordinaria" give "22 - Ordinaria"; ISNULL turns a missing part into an empty string
            ' so the other part still shows.
            dt.Columns.Add("Voce", GetType(String), "ISNULL(CodiceIva, '') + ' - ' + ISNULL(Descrizione, '')")
            cmb.DataSource = dt
            cmb.DisplayMember = "Voce"
            cmb.ValueMember = "IDCodiceIva"
            ' Starts with no code chosen, so the user has to pick both codes before the update can
            ' run.
            cmb.SelectedIndex = -1
        Next
        bitAvviaFiltro = True
    End Sub

    Private Sub cmbIvaAttuale_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbIvaAttuale.SelectedIndexChanged
        If Not bitAvviaFiltro Then Exit Sub
        Dim intIDVecchio As Integer = DbInteger(cmbIvaAttuale.SelectedValue)
        If intIDVecchio = 0 Then
            lblConteggio.Text = Nothing
            Exit Sub
        End If
        ' Counts the rows that still carry the old code. After the update these counts drop to
        ' zero for that code.
        lblConteggio.Text = "Articoli: " & cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDCodiceIva = '" & intIDVecchio & "'", Nothing) &
                            "   Prezzi di listino: " & cl._sqlScalar_int("SELECT COUNT(*) FROM TabListiniPrezzi WHERE IDCodiceIva = '" & intIDVecchio & "'", Nothing)
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Dim intIDVecchio As Integer = DbInteger(cmbIvaAttuale.SelectedValue)
        Dim intIDNuovo As Integer = DbInteger(cmbIvaNuova.SelectedValue)
        If intIDVecchio = 0 Or intIDNuovo = 0 Then
            MessageBoxAutoClose.Show("Scegliere il codice IVA attuale e quello nuovo", "Attenzione")
            Exit Sub
        End If
        If intIDVecchio = intIDNuovo Then
            MessageBoxAutoClose.Show("I due codici IVA sono uguali", "Attenzione")
            Exit Sub
        End If
        If MessageBox.Show("Sostituire " & cmbIvaAttuale.Text & vbCrLf & "con " & cmbIvaNuova.Text & vbCrLf & "in articoli e listini?", "Aggiorna aliquote",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' @Aliquota is the rate of the new code, and @Decimali is the number of decimals used for
        ' prices in every ROUND below.
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@Vecchio", intIDVecchio}, {"@Nuovo", intIDNuovo}, {"@Aliquota", SQL_RicavaAliqIva(intIDNuovo)}, {"@Decimali", SQL_intNumDecPrz}}

        Cursor = Cursors.WaitCursor
        Try
            ' Net purchase prices stay as they are and the gross prices are worked out again.
            ' Example: PrezzoFornitore 100, new rate 10, 2 decimals: ROUND(100 * 110 / 100, 2) =
            ' 110.00.
            cl._ExecuteNonQueryParam("UPDATE ARTICOLI SET IDCodiceIva = @Nuovo, AliquotaIva = @Aliquota, " &
                                     "PrezzoFornitoreIvato = ROUND(ISNULL(PrezzoFornitore, 0) * (100 + @Aliquota) / 100, @Decimali), " &
                                     "PrzAcqScontatoIvato = ROUND(ISNULL(PrzAcqScontato, 0) * (100 + @Aliquota) / 100, @Decimali) " &
                                     "WHERE IDCodiceIva = @Vecchio", parametri)
            ' Keeps the gross price and works out the net one: a PrezzoIvato of 122 at a new rate
            ' of 10 becomes 122 * 100 / 110 = 110.91. The Else branch keeps the net price instead:
            ' a Prezzo of 100 becomes a PrezzoIvato of 110.00.
            If opzMantieniIvati.Checked Then
                cl._ExecuteNonQueryParam("UPDATE TabListiniPrezzi SET IDCodiceIva = @Nuovo, AliquotaIva = @Aliquota, " &
                                         "Prezzo = ROUND(ISNULL(PrezzoIvato, 0) * 100 / (100 + @Aliquota), @Decimali) WHERE IDCodiceIva = @Vecchio", parametri)
            Else
                cl._ExecuteNonQueryParam("UPDATE TabListiniPrezzi SET IDCodiceIva = @Nuovo, AliquotaIva = @Aliquota, " &
                                         "PrezzoIvato = ROUND(ISNULL(Prezzo, 0) * (100 + @Aliquota) / 100, @Decimali) WHERE IDCodiceIva = @Vecchio", parametri)
            End If
        Finally
            ' Runs even when an UPDATE throws. Statements that already ran stay applied, because
            ' each UPDATE is sent separately, and the confirmation message below is skipped.
            Cursor = Cursors.Default
        End Try

        MessageBoxAutoClose.Show("Aliquote aggiornate", "Aggiorna aliquote")
        ' The handler ignores sender and e, so passing Nothing is enough to refresh the counts for
        ' the code still selected.
        cmbIvaAttuale_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
