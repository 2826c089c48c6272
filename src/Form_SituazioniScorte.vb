' Lists the articles whose stock is at or below their minimum and lets the user tick some of them
' to hand on to the supplier-order form. Load fills the two filter combos and runs
' FiltraSituazioneScorte once, and only then turns on bitAvviaFiltro, so that later filter changes
' reload the list. FiltraSituazioneScorte builds a single SQL query that joins per-article stock
' and quantity on order, then adds two computed columns in memory. ArticoliSelezionati reads the
' ticked IDs back from the grid. btnOrdine passes those IDs to frmArtSottoscortaPerOrdine and
' reloads the list when that dialog closes.
Imports System.Text

''' <summary>
''' Articoli sotto scorta: quelli con scorta minima (ARTICOLI.QtàMinima) la cui giacenza nel
''' magazzino scelto (o in tutti) è inferiore, o anche pari, alla scorta minima. Mostra quanto è già
''' in ordine ai fornitori e quanto ordinare. Gli articoli spuntati si annotano nel file degli
''' articoli da ordinare (Mod_AnnotaArtInEsaurimento) o passano a frmArtSottoscortaPerOrdine, che
''' genera gli ordini ai fornitori e poi richiama FiltraSituazioneScorte.
''' </summary>
Public Class Form_SituazioniScorte

    Const TUTTI_I_MAGAZZINI As String = "Tutti i magazzini"

    ''' <summary>
    ''' Stays False while Load fills the combos, which can raise their change events; Filtri_Changed
    ''' ignores events until it is True, so the query does not run against half-filled filters.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean

    Private Sub Form_SituazioniScorte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()

        ' Elenco con la voce "tutti" in testa; frmArtSottoscortaPerOrdine legge il magazzino dal testo.
        PopolaCmbConTutti(cmbMagazzino, SQL_DSTabMagazzini(Nothing).Tables("TabMagazzini"), "Magazzino", "IDMagazzino", TUTTI_I_MAGAZZINI)

        PopolaCmbConTutti(cmbCategoria, SQL_DSTabCATEGORIE(Nothing).Tables("CATEGORIE"), "categoria", "IDcategorie", "Tutte le categorie")

        ' The list is loaded explicitly before the flag is raised, so the first load happens
        ' exactly once.
        FiltraSituazioneScorte()
        bitAvviaFiltro = True
    End Sub

    ''' <summary>Ricarica l'elenco degli articoli sotto scorta con i filtri correnti.</summary>
    Public Sub FiltraSituazioneScorte()
        ' A value of 0 means no filter, so stock and quantities on order are then summed over
        ' every warehouse.
        Dim intIDMag As Integer = DbInteger(cmbMagazzino.SelectedValue)
        Dim intIDCateg As Integer = DbInteger(cmbCategoria.SelectedValue)

        Dim sb As New StringBuilder
        sb.Append("SELECT A.IDArticolo, A.CodiceArticolo, A.Descrizione, C.categoria, A.UltimoFornitore, ISNULL(A.QtàMinima, 0) AS QtaMinima, ")
        sb.Append("ISNULL(A.QtàRiordino, 0) AS QtaRiordino, ISNULL(G.Giacenza, 0) AS Giacenza, ISNULL(O.QtaOrdinata, 0) AS QtaOrdinata ")
        sb.Append("FROM ARTICOLI A LEFT JOIN CATEGORIE C ON C.IDcategorie = A.IDcategorie ")
        ' Stock is all loaded quantity minus all unloaded quantity per article. An article with no
        ' movements gets no G row, and the outer ISNULL turns its stock into 0.
        sb.Append("LEFT JOIN (SELECT IDArticolo, SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) AS Giacenza FROM MovimentazioneArticoli")
        If intIDMag <> 0 Then sb.Append(" WHERE IDMagazzino = '" & intIDMag & "'")
        sb.Append(" GROUP BY IDArticolo) G ON G.IDArticolo = A.IDArticolo ")
        ' Sums the quantity still to be delivered on detail rows of document type '4', filtered by
        ' the same warehouse as the stock.
        sb.Append("LEFT JOIN (SELECT IDarticolo, SUM(ISNULL(QtaDaConsegnare, 0)) AS QtaOrdinata FROM TabDocumenti_Dettaglio WHERE IDTipoDocumento = '4'")
        If intIDMag <> 0 Then sb.Append(" AND IDMagazzino = '" & intIDMag & "'")
        sb.Append(" GROUP BY IDarticolo) O ON O.IDarticolo = A.IDArticolo ")
        ' Articles without a positive minimum are excluded, otherwise every such article with zero
        ' stock would match the "equal" test. With minimum 10, stock 10 is listed only when
        ' chkAncheUguale is checked, and stock 7 is always listed.
        sb.Append("WHERE ISNULL(A.QtàMinima, 0) > 0")
        If chkAncheUguale.Checked Then
            sb.Append(" AND ISNULL(G.Giacenza, 0) <= ISNULL(A.QtàMinima, 0)")
        Else
            sb.Append(" AND ISNULL(G.Giacenza, 0) < ISNULL(A.QtàMinima, 0)")
        End If
        If intIDCateg <> 0 Then sb.Append(" AND A.IDcategorie = '" & intIDCateg & "'")
        If Len2(txtCerca.Text) <> 0 Then
            Dim strCerca As String = Apici(Trim(txtCerca.Text))
            ' The description matches anywhere in the text, while the code must start with the
            ' typed text.
            sb.Append(" AND (A.Descrizione LIKE '%" & strCerca & "%' OR A.CodiceArticolo LIKE '" & strCerca & "%')")
        End If
        sb.Append(" ORDER BY A.Descrizione")

        Dim dt As DataTable = cl._DataSet(sb.ToString, "ARTICOLI").Tables(0)
        ' These two columns exist only in memory and are never written back.
        dt.Columns.Add("Seleziona", GetType(Boolean))
        dt.Columns.Add("QtaDaOrdinare", GetType(Decimal))
        For Each r As DataRow In dt.Rows
            r("Seleziona") = False
            ' Il lotto di riordino dell'articolo, se c'è; altrimenti quanto manca alla scorta minima oltre a quanto è già in ordine.
            Dim decDaOrdinare As Decimal = DbDecimal(r("QtaRiordino"))
            ' With no reorder lot, minimum 10, stock 3 and 4 already on order gives 3. If 8 were
            ' on order, the result would be 10-3-8 = -1, clipped to 0. A reorder lot of 12 is used
            ' as it is, whatever the other figures.
            If decDaOrdinare <= 0 Then decDaOrdinare = Math.Max(0D, DbDecimal(r("QtaMinima")) - DbDecimal(r("Giacenza")) - DbDecimal(r("QtaOrdinata")))
            r("QtaDaOrdinare") = decDaOrdinare
        Next
        ' Clears the Added and Modified states left by filling the computed columns.
        dt.AcceptChanges()
        dgArticoli.DataSource = dt
        lblNumRec.Text = "Articoli: " & dt.Rows.Count
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectedIndexChanged, cmbCategoria.SelectedIndexChanged,
        txtCerca.TextChanged, chkAncheUguale.CheckedChanged
        If bitAvviaFiltro Then FiltraSituazioneScorte()
    End Sub

    ''' <summary>ID degli articoli spuntati, nell'ordine dell'elenco.</summary>
    Function ArticoliSelezionati() As Collection
        ' Commits a checkbox still being edited, so the last tick is counted.
        dgArticoli.EndEdit()
        Dim coll As New Collection
        For Each riga As DataGridViewRow In dgArticoli.Rows
            If DbBoolean(riga.Cells("colSeleziona").Value) Then coll.Add(DbInteger(riga.Cells("colIDArticolo").Value))
        Next
        Return coll
    End Function

    Private Sub dgArticoli_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgArticoli.CurrentCellDirtyStateChanged
        ' Commits checkbox changes immediately instead of only when the cell loses focus, so ticks
        ' reach the DataTable straight away.
        If dgArticoli.IsCurrentCellDirty Then dgArticoli.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub btnSelezionaTutti_Click(sender As Object, e As EventArgs) Handles btnSelezionaTutti.Click
        InvertiSelezioneTutti(TryCast(dgArticoli.DataSource, DataTable))
    End Sub

    Private Sub btnAnnota_Click(sender As Object, e As EventArgs) Handles btnAnnota.Click
        If dgArticoli.CurrentRow Is Nothing Then Exit Sub
        ' Uses the current row, not the ticked rows, and passes the stock as a Single.
        RegAnnotaArticoloInEseurimento(SafeText(dgArticoli.CurrentRow.Cells("colDescrizione").Value), CSng(DbDecimal(dgArticoli.CurrentRow.Cells("colGiacenza").Value)))
    End Sub

    Private Sub btnOrdine_Click(sender As Object, e As EventArgs) Handles btnOrdine.Click
        Dim coll As Collection = ArticoliSelezionati()
        If coll.Count = 0 Then
            MessageBoxAutoClose.Show("Spuntare gli articoli da ordinare", "Attenzione")
            Exit Sub
        End If
        Dim frm As New frmArtSottoscortaPerOrdine With {
            .Owner = Me,
            .intIDDoc_Fattura_Vbanco_Origine = 0,
            .intAnnoDocumento = Date.Today.Year,
            .intIDTipoDoc_Fattura_Vbanco = 0,
            .collectionArtInSottoscorta = coll,
            .FormPadre = Name
        }
        frm.ShowDialog()
        ' Reloads after the modal dialog, so newly placed orders update QtaOrdinata and
        ' QtaDaOrdinare.
        FiltraSituazioneScorte()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
