''' <summary>
''' Spostamento degli articoli di una categoria (eventualmente solo quelli la cui descrizione
''' contiene un testo) in un'altra categoria; a scelta la nuova categoria va anche nei loro
''' movimenti di magazzino e nelle righe dei documenti, così le ricerche per categoria li trovano.
''' </summary>
Public Class FormAggCategorie

    Private Sub FormAggCategorie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        For Each cmb As ComboBox In New ComboBox() {cmbCategoriaDa, cmbCategoriaA}
            cmb.DataSource = SQL_DSTabCATEGORIE(Nothing).Tables("CATEGORIE")
            cmb.DisplayMember = "categoria"
            cmb.ValueMember = "IDcategorie"
            cmb.SelectedIndex = -1
        Next
    End Sub

    ''' <summary>Condizione sugli articoli da spostare.</summary>
    Function CondizioneArticoli() As String
        ' One condition is shared by the preview count, the confirmation count, the subquery and
        ' the final UPDATE, so all of them pick the same articles. Example: category 3 with the
        ' text "vite" gives " WHERE IDcategorie = '3' AND Descrizione LIKE '%vite%'".
        Dim strWhere As String = " WHERE IDcategorie = '" & DbInteger(cmbCategoriaDa.SelectedValue) & "'"
        If Len2(txtDescrizione.Text) <> 0 Then strWhere &= " AND Descrizione LIKE '%" & Apici(Trim(txtDescrizione.Text)) & "%'"
        Return strWhere
    End Function

    Private Sub btnAnteprima_Click(sender As Object, e As EventArgs) Handles btnAnteprima.Click
        ' The preview needs only the source category; the target category is checked only when the
        ' update runs.
        If DbInteger(cmbCategoriaDa.SelectedValue) = 0 Then
            MessageBoxAutoClose.Show("Scegliere la categoria di partenza", "Attenzione")
            Exit Sub
        End If
        lblConteggio.Text = "Articoli da spostare: " & cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI" & CondizioneArticoli(), Nothing)
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Dim intIDDa As Integer = DbInteger(cmbCategoriaDa.SelectedValue)
        Dim intIDA As Integer = DbInteger(cmbCategoriaA.SelectedValue)
        If intIDDa = 0 Or intIDA = 0 Then
            MessageBoxAutoClose.Show("Scegliere la categoria di partenza e quella nuova", "Attenzione")
            Exit Sub
        End If
        If intIDDa = intIDA Then
            MessageBoxAutoClose.Show("Le due categorie sono uguali", "Attenzione")
            Exit Sub
        End If
        ' Counted again here instead of reusing the preview, because the filters may have changed
        ' since then. A count of zero stops the update before anything is written.
        Dim intNum As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI" & CondizioneArticoli(), Nothing)
        If intNum = 0 Then
            MessageBoxAutoClose.Show("Nessun articolo da spostare", "Aggiorna categorie")
            Exit Sub
        End If
        If MessageBox.Show("Spostare " & intNum & " articoli da " & cmbCategoriaDa.Text & " a " & cmbCategoriaA.Text & "?", "Aggiorna categorie",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim strArticoli As String = "SELECT IDArticolo FROM ARTICOLI" & CondizioneArticoli()
        ' The category name written into movements and document rows is the trimmed text shown in
        ' the target drop-down.
        Dim parametri As New Dictionary(Of String, Object) From {{"@IDcategorie", intIDA}, {"@categoria", Trim(cmbCategoriaA.Text)}}
        Cursor = Cursors.WaitCursor
        Try
            ' Prima i movimenti e le righe, finché la condizione trova ancora gli articoli nella categoria di partenza.
            If chkAggiornaMovimenti.Checked Then
                cl._ExecuteNonQueryParam("UPDATE MovimentazioneArticoli SET IDcategorie = @IDcategorie, categoria = @categoria WHERE IDArticolo IN (" & strArticoli & ")", parametri)
                cl._ExecuteNonQueryParam("UPDATE TabDocumenti_Dettaglio SET IDcategorie = @IDcategorie, categoria = @categoria WHERE IDarticolo IN (" & strArticoli & ")", parametri)
            End If
            ' Runs last: once it has run, the condition no longer finds these articles, so any
            ' statement placed after it would change nothing.
            cl._ExecuteNonQueryParam("UPDATE ARTICOLI SET IDcategorie = @IDcategorie" & CondizioneArticoli(), parametri)
        Finally
            Cursor = Cursors.Default
        End Try
        ' Reports the count taken before the update, not the number of rows the UPDATE statements
        ' affected.
        lblConteggio.Text = "Articoli spostati: " & intNum
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
