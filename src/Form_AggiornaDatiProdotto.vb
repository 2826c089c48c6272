''' <summary>
''' Aggiornamento in blocco degli articoli spuntati nell'elenco articoli (CollElemSelezionati, gli
''' ID degli articoli): ogni dato con la casella spuntata (categoria, codice IVA, fornitore,
''' magazzino associato, marca, unità di misura, scorta minima, quantità di riordino) prende in
''' tutti il valore indicato. Alla fine l'elenco del chiamante viene ricaricato.
''' </summary>
Public Class Form_AggiornaDatiProdotto

    ''' <summary>
    ''' Article IDs, each converted with DbInteger. If this is Nothing or empty, btnAggiorna does
    ''' nothing.
    ''' </summary>
    Public CollElemSelezionati As Collection

    Private Sub Form_AggiornaDatiProdotto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        Dim intNum As Integer = If(CollElemSelezionati Is Nothing, 0, CollElemSelezionati.Count)
        lblInfo.Text = "Articoli selezionati: " & intNum & ". Spuntare i dati da aggiornare."

        Lega(cmbCategoria, SQL_DSTabCATEGORIE(Nothing).Tables("CATEGORIE"), "categoria", "IDcategorie")
        Lega(cmbCodiceIva, SQL_DSTabellaCodiciIva(Nothing).Tables("TabellaCodiciIva"), "Descrizione", "IDCodiceIva")
        ' Suppliers are contacts with TipoContatto 2 or with bitFornitore set. ISNULL treats a
        ' null flag as not set.
        Lega(cmbFornitore, cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA WHERE TipoContatto = 2 OR ISNULL(bitFornitore, 0) = 1 ORDER BY DescrizioneNominativo", "ANAGRAFICA").Tables(0),
             "DescrizioneNominativo", "IDAnagrafica")
        Lega(cmbMagazzino, SQL_DSTabMagazzini(Nothing).Tables("TabMagazzini"), "Magazzino", "IDMagazzino")
    End Sub

    Sub Lega(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal strTesto As String, ByVal strValore As String)
        cmb.DataSource = dt
        cmb.DisplayMember = strTesto
        cmb.ValueMember = strValore
        ' Starting with no selection means a ticked combo left unchosen has SelectedValue Nothing,
        ' and Assegnazioni skips it.
        cmb.SelectedIndex = -1
    End Sub

    ''' <summary>Assegnazioni (colonna = @parametro) dei dati spuntati, con i loro valori.</summary>
    Function Assegnazioni(ByVal parametri As Dictionary(Of String, Object)) As List(Of String)
        ' Each clause added here must use a parameter name that is added to parametri in the same
        ' block.
        Dim lista As New List(Of String)
        If chkCategoria.Checked AndAlso cmbCategoria.SelectedValue IsNot Nothing Then
            lista.Add("IDcategorie = @IDcategorie")
            parametri.Add("@IDcategorie", DbInteger(cmbCategoria.SelectedValue))
        End If
        If chkCodiceIva.Checked AndAlso cmbCodiceIva.SelectedValue IsNot Nothing Then
            Dim intIDIva As Integer = DbInteger(cmbCodiceIva.SelectedValue)
            lista.Add("IDCodiceIva = @IDCodiceIva")
            lista.Add("AliquotaIva = @AliquotaIva")
            ' Recalculated in SQL from each article's own PrezzoFornitore. For example 10 at rate
            ' 22 gives 10 * 122 / 100 = 12.2, rounded to SQL_intNumDecPrz decimals. A null
            ' supplier price gives 0.
            lista.Add("PrezzoFornitoreIvato = ROUND(ISNULL(PrezzoFornitore, 0) * (100 + @AliquotaIva) / 100, @Decimali)")
            parametri.Add("@IDCodiceIva", intIDIva)
            parametri.Add("@AliquotaIva", SQL_RicavaAliqIva(intIDIva))
            parametri.Add("@Decimali", SQL_intNumDecPrz)
        End If
        If chkFornitore.Checked AndAlso cmbFornitore.SelectedValue IsNot Nothing Then
            lista.Add("IDAnagraficaFornitore = @IDFornitore")
            lista.Add("UltimoFornitore = @UltimoFornitore")
            parametri.Add("@IDFornitore", DbInteger(cmbFornitore.SelectedValue))
            ' Stores the supplier name as shown in the combo.
            parametri.Add("@UltimoFornitore", Trim(cmbFornitore.Text))
        End If
        If chkMagazzino.Checked AndAlso cmbMagazzino.SelectedValue IsNot Nothing Then
            lista.Add("IDMagazzinoAssociato = @IDMagazzino")
            parametri.Add("@IDMagazzino", DbInteger(cmbMagazzino.SelectedValue))
        End If
        ' Text fields have no empty check, so a ticked empty box writes an empty string to every
        ' article.
        If chkMarca.Checked Then
            lista.Add("MarcaArticolo = @Marca")
            parametri.Add("@Marca", Trim(txtMarca.Text))
        End If
        If chkUM.Checked Then
            lista.Add("UM = @UM")
            parametri.Add("@UM", Trim(txtUM.Text))
        End If
        If chkScortaMinima.Checked Then
            lista.Add("[QtàMinima] = @QtaMinima")
            parametri.Add("@QtaMinima", CSng(DbDecimal(txtScortaMinima.Text)))
        End If
        If chkQtaRiordino.Checked Then
            lista.Add("[QtàRiordino] = @QtaRiordino")
            parametri.Add("@QtaRiordino", CSng(DbDecimal(txtQtaRiordino.Text)))
        End If
        Return lista
    End Function

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        If CollElemSelezionati Is Nothing OrElse CollElemSelezionati.Count = 0 Then Exit Sub
        Dim parametri As New Dictionary(Of String, Object)
        Dim lista As List(Of String) = Assegnazioni(parametri)
        If lista.Count = 0 Then
            MessageBoxAutoClose.Show("Spuntare almeno un dato da aggiornare e indicarne il valore", "Attenzione")
            Exit Sub
        End If
        If MessageBox.Show("Aggiornare " & CollElemSelezionati.Count & " articoli?", "Aggiorna dati articoli", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' With category and brand ticked, this builds "UPDATE ARTICOLI SET IDcategorie =
        ' @IDcategorie, MarcaArticolo = @Marca WHERE IDArticolo = @IDArticolo".
        Dim strSQL As String = "UPDATE ARTICOLI SET " & String.Join(", ", lista) & " WHERE IDArticolo = @IDArticolo"
        pbAggiornamento.Maximum = CollElemSelezionati.Count
        pbAggiornamento.Value = 0
        Cursor = Cursors.WaitCursor
        Try
            For Each id As Object In CollElemSelezionati
                ' The indexer adds @IDArticolo on the first pass and replaces it after that, so
                ' one dictionary serves every article. If a statement throws, the articles already
                ' done stay updated and the form stays open.
                parametri("@IDArticolo") = DbInteger(id)
                cl._ExecuteNonQueryParam(strSQL, parametri)
                pbAggiornamento.Value += 1
            Next
        Finally
            Cursor = Cursors.Default
        End Try

        ' The calling list is reloaded only when the owner is an Elenco_Articoli.
        If TypeOf Owner Is Elenco_Articoli Then CType(Owner, Elenco_Articoli).FiltraRecord()
        MessageBoxAutoClose.Show("Articoli aggiornati: " & CollElemSelezionati.Count, "Aggiorna dati articoli")
        Close()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
