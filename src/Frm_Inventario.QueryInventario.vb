Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Threading
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class Frm_Inventario
    Inherits System.Windows.Forms.Form

    ' Messo qui solo per visualizzarlo, è una colonna nascosta messa sul dgInventario
    ''' <summary>
    ''' Restores every filter to its default: the current year and date from DataNow, all article
    ''' types, MODALITA_VALORIZZAZIONE_GESTIONALE with CRITERIO_ULTIMO_COSTO, and the first
    ''' warehouse entry, which PopolaSceltaMagazzini fills with "Tutti i Magazzini". The index is
    ''' set only when the list has items, because setting SelectedIndex 0 on an empty ComboBox
    ''' throws.
    ''' </summary>
    Private Sub PulisciCampi()
        cmbCategoria.Text = Nothing
        cmbFornitore.Text = Nothing
        txtCodArticolo.Text = Nothing
        txtDescrizione.Text = Nothing
        txtBarcode.Text = Nothing
        cmbAnno1.Text = DataNow.Year.ToString
        dteDataFine.Value = DataNow.Date
        cmbTipologiaArticolo.Text = "Visualizza Tutti"
        cmbTipoInventario.Text = MODALITA_VALORIZZAZIONE_GESTIONALE
        cmbValorizzazione.Text = CRITERIO_ULTIMO_COSTO
        If cmbMagazzino.Items.Count > 0 Then
            cmbMagazzino.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Each filter field is passed to YellowColor when it gets focus and to WhiteColor when it
    ''' loses it, so the field being edited stands out.
    ''' </summary>
    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub
    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub
    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub
    Private Sub txtBarcodeLostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
    End Sub
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub
    Private Sub cmbCategoria_GotFocus(sender As Object, e As EventArgs) Handles cmbCategoria.GotFocus
        YellowColor(cmbCategoria)
    End Sub

    Private Sub cmbCategoria_LostFocus(sender As Object, e As EventArgs) Handles cmbCategoria.LostFocus
        WhiteColor(cmbCategoria)
    End Sub

    Private Sub cmbFornitore_GotFocus(sender As Object, e As EventArgs) Handles cmbFornitore.GotFocus
        YellowColor(cmbFornitore)
    End Sub

    Private Sub cmbFornitore_LostFocus(sender As Object, e As EventArgs) Handles cmbFornitore.LostFocus
        WhiteColor(cmbFornitore)
    End Sub
    Private Sub cmbAnno1_GotFocus(sender As Object, e As EventArgs) Handles cmbAnno1.GotFocus
        YellowColor(cmbAnno1)
    End Sub

    Private Sub cmbAnno1_LostFocus(sender As Object, e As EventArgs) Handles cmbAnno1.LostFocus
        WhiteColor(cmbAnno1)
    End Sub
    ''' <summary>
    ''' Index 0 is always the "Tutti i Magazzini" entry and real warehouses follow it, so
    ''' RicavaIDMagazzinoSelezionato can treat index 0 as "no warehouse filter". Warehouse names are
    ''' trimmed here because that function looks the ID up again by the trimmed text.
    ''' </summary>
    Private Sub PopolaSceltaMagazzini()

        cmbMagazzino.Items.Clear()
        cmbMagazzino.Items.Add("Tutti i Magazzini")
        Dim dsMAG As DataSet = SQL_DSTabMagazzini(Nothing)
        If dsMAG IsNot Nothing AndAlso dsMAG.Tables.Count <> 0 Then

            For Each rw As DataRow In dsMAG.Tables(0).Rows
                cmbMagazzino.Items.Add(SafeText(rw("Magazzino")).Trim())

            Next
        End If

    End Sub

    ''' <summary>
    ''' Binds the suppliers, taken as ANAGRAFICA rows with TipoContatto 2 that are not disabled,
    ''' sorted by name. ValueMember is IDAnagrafica, so CostruisciFiltriArticolo can read the
    ''' supplier ID from SelectedValue. If the query returns no table, the previous binding stays in
    ''' place.
    ''' </summary>
    Private Sub PopolacmbFornitore()
        Dim strSQL As String = "SELECT DescrizioneNominativo, " &
                    "IDAnagrafica FROM ANAGRAFICA " &
                    "WHERE TipoContatto = 2 " &
                    "AND ISNULL(bitDisabilita, 0) = 0 " &
                    "ORDER BY DescrizioneNominativo"
        Dim ds As DataSet = cl._DataSet(strSQL, "ANAGRAFICA")
        If ds IsNot Nothing AndAlso ds.Tables.Count <> 0 Then
            cmbFornitore.DataSource = ds.Tables("ANAGRAFICA")
            cmbFornitore.DisplayMember = "DescrizioneNominativo"
            cmbFornitore.ValueMember = "IDAnagrafica"
        End If
    End Sub
    ''' <summary>
    ''' Loads the current company's categories plus the shared ones whose IDAzienda is NULL.
    ''' ValueMember is IDcategorie, which CostruisciFiltriArticolo reads back as the category
    ''' filter.
    ''' </summary>
    Private Sub PopolaCategorie()
        Dim ds As DataSet = cl._DataSet("SELECT IDcategorie, categoria FROM CATEGORIE " &
                                        $"WHERE IDAzienda = {intIDAziendaCorrente} OR IDAzienda IS NULL " &
                                        "ORDER BY categoria", "CATEGORIE")
        If ds IsNot Nothing AndAlso ds.Tables.Count <> 0 Then
            cmbCategoria.DataSource = ds.Tables("CATEGORIE")
            cmbCategoria.DisplayMember = "categoria"
            cmbCategoria.ValueMember = "IDcategorie"
        End If
    End Sub
    ''' <summary>
    ''' Delegates to FiltraRecordAsync and passes on whether the current page should be kept.
    ''' </summary>
    Private Sub FiltraRecord(Optional mantieniPaginaCorrente As Boolean = False)
        FiltraRecordAsync(mantieniPaginaCorrente)
    End Sub
    ''' <summary>
    ''' Builds a single SQL statement as a chain of CTEs: Giacenze sums stock up to the reference
    ''' date, optional CostoMedio computes the weighted average cost, CostiScelti attaches the
    ''' chosen unit cost, Valorizzate multiplies stock by cost, and Filtrate applies the stock
    ''' condition. The final SELECT also returns grand totals on every row. It reads
    ''' _dataRiferimentoInventario, so that field must be set before this is called.
    ''' </summary>
    Private Function CostruisciQueryInventario(applicaPaginazione As Boolean) As String
        Dim idMagazzinoSelezionato As Integer = RicavaIDMagazzinoSelezionato()
        Dim paginaCorrente As Integer = RicavaPaginaCorrente()
        Dim filtroArticolo As String = CostruisciFiltriArticolo()
        Dim filtroDataCorrente As New System.Text.StringBuilder()
        ' Company and date conditions for the movements that form the stock. Movements with a NULL
        ' IDAzienda count for every company.
        filtroDataCorrente.Append($" AND (MA.IDAzienda = {intIDAziendaCorrente} OR MA.IDAzienda IS NULL)")
        filtroDataCorrente.Append(FiltroDataFinoA("MA.DataOperazione", _dataRiferimentoInventario))

        ' Zero means all warehouses. Only the stock sum is narrowed to one warehouse; the cost
        ' lookups on MA2 and MA3 further down never filter by warehouse.
        If idMagazzinoSelezionato > 0 Then
            filtroDataCorrente.Append($" AND MA.IDMagazzino = {idMagazzinoSelezionato}")
        End If
        ' The same company and date limits, written against the MA2 alias for the CostoMedio CTE
        ' and the MA3 alias for the last-cost lookup, so no cost comes from a load made after the
        ' reference date.
        Dim filtroDataStorico As New System.Text.StringBuilder()
        filtroDataStorico.Append($" AND (MA2.IDAzienda = {intIDAziendaCorrente} OR MA2.IDAzienda IS NULL)")
        filtroDataStorico.Append(FiltroDataFinoA("MA2.DataOperazione", _dataRiferimentoInventario))

        Dim filtroDataUltimoCarico As New System.Text.StringBuilder()
        filtroDataUltimoCarico.Append($" AND (MA3.IDAzienda = {intIDAziendaCorrente} OR MA3.IDAzienda IS NULL)")
        filtroDataUltimoCarico.Append(FiltroDataFinoA("MA3.DataOperazione", _dataRiferimentoInventario))

        ' Lot and serial articles share one breakdown (serial/lot plus expiry), and
        ' size-and-colour articles have their own. Any other type gives one row per article.
        Dim tipoArticoloLotto As Boolean = Me.cmbTipologiaArticolo.Text = "Articolo Con Lotti/Scadenze" OrElse
                                            Me.cmbTipologiaArticolo.Text = "Articolo con Numero Seriale"
        Dim tipoArticoloVarianti As Boolean = Me.cmbTipologiaArticolo.Text = "Articolo Taglie e Colori"
        ' By default these columns are NULL casts, so Giacenze always exposes SerialeLotto,
        ' Scadenza, Taglia and Colore. CostiScelti and the final SELECT name them unconditionally
        ' and would fail without them.
        Dim campiLotto As String = ", CAST(NULL AS nvarchar(50)) AS SerialeLotto, CAST(NULL AS datetime) AS Scadenza"
        Dim campiVariante As String = ", CAST(NULL AS nvarchar(50)) AS Taglia, CAST(NULL AS nvarchar(100)) AS Colore"
        Dim campiLottoMagCorrente As String = ", CAST(NULL AS nvarchar(50)) AS SerialeLotto, CAST(NULL AS datetime) AS Scadenza"
        Dim campiVarianteMagCorrente As String = ", CAST(NULL AS nvarchar(50)) AS Taglia, CAST(NULL AS nvarchar(100)) AS Colore"
        Dim campiGroupLotto As String = String.Empty
        Dim campiGroupVariante As String = String.Empty
        Dim joinLottoVarianteNumeroCarichi As String = String.Empty
        Dim joinCostoMedioFiltrate As String = String.Empty
        Dim campiFinaliLottoVariante As String = String.Empty

        ' In lot mode the stock is grouped per lot and expiry. The cost joins then match on these
        ' same columns, so each lot gets its own cost. NULL expiries are mapped to a fixed
        ' sentinel date and NULL lots to an empty string, so that NULL matches NULL in the join.
        If tipoArticoloLotto Then
            campiLotto = ", MA.SerialeLotto AS SerialeLotto, MA.Scadenza AS Scadenza"
            campiLottoMagCorrente = ", MA2.SerialeLotto AS SerialeLotto, MA2.Scadenza AS Scadenza"
            campiGroupLotto = ", MA.SerialeLotto, MA.Scadenza"
            campiGroupVariante = ", MA2.SerialeLotto, MA2.Scadenza"
            ' joinLottoVarianteNumeroCarichi matches CostoMedio rows (CM) to the stock row, and
            ' joinCostoMedioFiltrate narrows the MA3 loads inside the last-cost apply.
            joinLottoVarianteNumeroCarichi = " AND ISNULL(CM.SerialeLotto, '') = ISNULL(G.SerialeLotto, '') AND ISNULL(CM.Scadenza, CONVERT(datetime, '19000101', 112)) = ISNULL(G.Scadenza, CONVERT(datetime, '19000101', 112))"
            joinCostoMedioFiltrate = " AND ISNULL(MA3.SerialeLotto, '') = ISNULL(G.SerialeLotto, '') AND ISNULL(MA3.Scadenza, CONVERT(datetime, '19000101', 112)) = ISNULL(G.Scadenza, CONVERT(datetime, '19000101', 112))"
            ' These columns are added to the final ORDER BY so paging stays deterministic when one
            ' article spans several rows.
            campiFinaliLottoVariante += ", SerialeLotto, Scadenza"
        End If

        ' Size and colour columns are appended with += so they build on the lot parts. In practice
        ' the two modes exclude each other because they come from different type names.
        If tipoArticoloVarianti Then
            campiVariante = ", MA.Taglia AS Taglia, MA.Colore AS Colore"
            campiVarianteMagCorrente = ", MA2.Taglia AS Taglia, MA2.Colore AS Colore"
            campiGroupLotto += ", MA.Taglia, MA.Colore"
            campiGroupVariante += ", MA2.Taglia, MA2.Colore"
            joinLottoVarianteNumeroCarichi += " AND ISNULL(CM.Taglia, '') = ISNULL(G.Taglia, '') AND ISNULL(CM.Colore, '') = ISNULL(G.Colore, '')"
            joinCostoMedioFiltrate += " AND ISNULL(MA3.Taglia, '') = ISNULL(G.Taglia, '') AND ISNULL(MA3.Colore, '') = ISNULL(G.Colore, '')"
            campiFinaliLottoVariante += ", Taglia, Colore"
        End If

        ' cmpDestraGiacenza feeds the Giacenze SELECT. The MagCorrente variant feeds CostoMedio,
        ' which must expose the same breakdown columns for the join to work.
        Dim cmpDestraGiacenza As String = campiLotto & campiVariante
        Dim campiDestraGiacenzaMagCorrente As String = campiLottoMagCorrente & campiVarianteMagCorrente
        ' Every mode except MODALITA_GIACENZA_FISICA values the stock. In physical mode both unit
        ' costs stay at zero and no cost CTE or join is produced.
        Dim tipoInventarioCorrente As Boolean = Me.cmbTipoInventario.Text.Trim <> MODALITA_GIACENZA_FISICA
        Dim criterioCostoMedio As Boolean = tipoInventarioCorrente AndAlso Me.cmbValorizzazione.Text.Trim = CRITERIO_COSTO_MEDIO
        Dim joinCostoMedio As String = String.Empty
        Dim joinUltimoCosto As String = String.Empty
        ' Defaults for physical mode: zero costs, and the supplier comes from the article record.
        Dim campoCostoScontatoSelezionato As String = "CAST(0 AS decimal(18, 6)) AS PrzAcqScontato"
        Dim campoCostoScontatoIvatoSelezionato As String = "CAST(0 AS decimal(18, 6)) AS PrzAcqScontatoIvato"
        Dim fornitoreRiferimentoSelezionato As String = "G.IDAnagraficaFornitore"
        Dim ultimoFornitoreSelezionato As String = "G.UltimoFornitore"

        If criterioCostoMedio Then
            ' The weighted average is the total amount of all qualifying loads divided by the
            ' total quantity loaded. For example, 10 units for 50 plus 30 units for 210 give 260 /
            ' 40 = 6.5. NULLIF makes a zero quantity give NULL instead of a division error, and
            ' ISNULL in CostiScelti then turns it into 0. The leading comma lets this text slot in
            ' as an extra CTE.
            joinCostoMedio = $",
CostoMedio AS
(
    SELECT
        MA2.IDArticolo
        {campiDestraGiacenzaMagCorrente},
        CAST(SUM(ISNULL(MA2.ImportoTotale, 0)) /
             NULLIF(SUM(ISNULL(MA2.Caricato, 0)), 0) AS decimal(18, 6)) AS PrzAcqScontato,
        CAST(SUM(ISNULL(MA2.ImportoTotIvato, 0)) /
             NULLIF(SUM(ISNULL(MA2.Caricato, 0)), 0) AS decimal(18, 6)) AS PrzAcqScontatoIvato
    FROM MovimentazioneArticoli MA2
    WHERE MA2.TipoMovimento = 'CARICO'
      AND MA2.TipologiaConto IN (N'Costo', N'Attività')
      AND ISNULL(MA2.Caricato, 0) > 0
      {filtroDataStorico}
    GROUP BY MA2.IDArticolo {campiGroupVariante}
)"
            ' A LEFT JOIN keeps articles that had no qualifying load before the reference date;
            ' their cost becomes 0.
            joinUltimoCosto = $"LEFT JOIN CostoMedio CM
    ON CM.IDArticolo = G.IDArticolo {joinLottoVarianteNumeroCarichi}"
            campoCostoScontatoSelezionato = "ISNULL(CM.PrzAcqScontato, 0) AS PrzAcqScontato"
            campoCostoScontatoIvatoSelezionato = "ISNULL(CM.PrzAcqScontatoIvato, 0) AS PrzAcqScontatoIvato"
        ElseIf tipoInventarioCorrente Then
            'CRITERIO_ULTIMO_COSTO
            joinUltimoCosto = $"OUTER APPLY
(
    SELECT TOP (1)
        CAST(COALESCE(NULLIF(MA3.PrzAcqScontato, 0),
                      NULLIF(MA3.PrezzoUnitario, 0),
                      MA3.ImportoTotale / NULLIF(MA3.Caricato, 0),
                      0) AS decimal(18, 6)) AS PrzAcqScontato,
        CAST(COALESCE(NULLIF(MA3.PrzAcqScontatoIvato, 0),
                      NULLIF(MA3.PrzUnitarioIvato, 0),
                      MA3.ImportoTotIvato / NULLIF(MA3.Caricato, 0),
                      0) AS decimal(18, 6)) AS PrzAcqScontatoIvato,
        MA3.IdFornitoreRiferimento,
        MA3.NomeFornitoreRiferimento
    FROM MovimentazioneArticoli MA3
    WHERE MA3.IDArticolo = G.IDArticolo
      AND MA3.TipoMovimento = 'CARICO'
      AND MA3.TipologiaConto IN (N'Costo', N'Attività')
      AND ISNULL(MA3.Caricato, 0) > 0
      {filtroDataUltimoCarico}
      {joinCostoMedioFiltrate}
    ORDER BY MA3.DataOperazione DESC, MA3.IDMovArticoli DESC
) UC"
            campoCostoScontatoSelezionato = "ISNULL(UC.PrzAcqScontato, 0) AS PrzAcqScontato"
            campoCostoScontatoIvatoSelezionato = "ISNULL(UC.PrzAcqScontatoIvato, 0) AS PrzAcqScontatoIvato"
            ' With last cost, the supplier shown is the one referenced on that load. It falls back
            ' to the article's own supplier when the load has none, and an empty name counts as
            ' missing.
            fornitoreRiferimentoSelezionato = "COALESCE(UC.IdFornitoreRiferimento, G.IDAnagraficaFornitore)"
            ultimoFornitoreSelezionato = "COALESCE(NULLIF(UC.NomeFornitoreRiferimento, ''), G.UltimoFornitore)"
        End If
        ' The stock condition is applied in Filtrate, before the window totals, so the counts and
        ' sums reflect it.
        Dim filtroGiacenza As String = CostruisciCondizioneGiacenza()
        ' For example, with 50 rows per page, page 3 gives OFFSET 100. Page 1 or lower gives 0.
        Dim offsetStart As Integer = Math.Max(0, (paginaCorrente - 1) * INVENTARIO_RIGHE_PER_PAGINA)
        Dim paginazioneSql As String = String.Empty

        ' Paging needs both the argument and the checkbox. Otherwise the whole filtered set is
        ' returned.
        If applicaPaginazione AndAlso chkAttivaPaginazione.Checked Then
            paginazioneSql = $" OFFSET {offsetStart} ROWS FETCH NEXT {INVENTARIO_RIGHE_PER_PAGINA} ROWS ONLY"
        End If
        ' When valuation is off, joinCostoMedio is empty and the line below it holds only a comma,
        ' which still correctly separates Giacenze from CostiScelti. The INNER JOIN means an
        ' article with no movement up to the reference date does not appear at all. Stock is
        ' loaded minus unloaded, with NULL counted as 0; for example, 10 loaded and 3 unloaded
        ' give 7. The window totals are evaluated before OFFSET/FETCH, so every returned row
        ' carries totals for the whole filtered set, not just the page. SQL Server requires an
        ' ORDER BY for OFFSET.
        Return $"
WITH Giacenze AS
(
    SELECT
        A.IDArticolo,
        A.IDcategorie,
        A.IDAnagraficaFornitore,
        A.UltimoFornitore,
        C.categoria,
        A.CodiceArticolo,
        A.Barcode,
        A.IDTipologiaArticolo,
        A.Descrizione,
        A.UM,
        CAST({idMagazzinoSelezionato} AS int) AS IDMagazzino,
        MAX(MA.DataOperazione) AS DataOperazione,
        SUM(ISNULL(MA.Caricato, 0) - ISNULL(MA.Scaricato, 0)) AS Giacenza
        {cmpDestraGiacenza}
    FROM ARTICOLI A
    INNER JOIN MovimentazioneArticoli MA
        ON MA.IDArticolo = A.IDArticolo
    LEFT JOIN CATEGORIE C
        ON C.IDcategorie = A.IDcategorie
    WHERE A.IDAzienda = {intIDAziendaCorrente}
      {filtroDataCorrente}
      {filtroArticolo}
    GROUP BY
        A.IDArticolo,
        A.IDcategorie,
        A.IDAnagraficaFornitore,
        A.UltimoFornitore,
        C.categoria,
        A.CodiceArticolo,
        A.Barcode,
        A.IDTipologiaArticolo,
        A.Descrizione,
        A.UM
        {campiGroupLotto}
)
{joinCostoMedio},
CostiScelti AS
(
    SELECT
        G.IDArticolo,
        G.IDcategorie,
        {fornitoreRiferimentoSelezionato} AS IDAnagraficaFornitore,
        {ultimoFornitoreSelezionato} AS UltimoFornitore,
        G.categoria,
        G.CodiceArticolo,
        G.Barcode,
        G.IDTipologiaArticolo,
        G.Descrizione,
        G.UM,
        G.DataOperazione,
        G.Giacenza,
        G.SerialeLotto,
        G.Scadenza,
        G.Taglia,
        G.Colore,
        G.IDMagazzino,
        {campoCostoScontatoSelezionato},
        {campoCostoScontatoIvatoSelezionato}
    FROM Giacenze G
    {joinUltimoCosto}
),
Valorizzate AS
(
    SELECT
        CS.*,
        CAST(CS.Giacenza * CS.PrzAcqScontato AS decimal(38, 6)) AS Valore_Totale,
        CAST(CS.Giacenza * CS.PrzAcqScontatoIvato AS decimal(38, 6)) AS Valore_TotaleIvato
    FROM CostiScelti CS
),
Filtrate AS
(
    SELECT *
    FROM Valorizzate
    WHERE 1 = 1
      {filtroGiacenza}
)
SELECT
    IDArticolo,
    IDcategorie,
    IDAnagraficaFornitore,
    UltimoFornitore,
    categoria,
    CodiceArticolo,
    Barcode,
    IDTipologiaArticolo,
    Descrizione,
    UM,
    DataOperazione,
    Giacenza,
    Taglia,
    Colore,
    SerialeLotto,
    Scadenza,
    PrzAcqScontato,
    PrzAcqScontatoIvato,
    Valore_Totale,
    Valore_TotaleIvato,
    IDMagazzino,
    COUNT(*) OVER() AS TotaleFiltrati,
    SUM(Giacenza) OVER() AS TotaleGiacenza,
    SUM(Valore_Totale) OVER() AS TotaleValore,
    SUM(Valore_TotaleIvato) OVER() AS TotaleValoreIvato
FROM Filtrate
ORDER BY Descrizione, CodiceArticolo, IDArticolo {campiFinaliLottoVariante}
{paginazioneSql};"
    End Function
    ''' <summary>
    ''' Returns extra WHERE conditions on ARTICOLI (alias A), each starting with " AND". Empty
    ''' fields add nothing. It also writes the resolved supplier and category IDs into
    ''' txtIDFornitore and txtIDCategoria, or "0" when no filter is active.
    ''' </summary>
    Private Function CostruisciFiltriArticolo() As String
        Dim sql As New System.Text.StringBuilder()

        ' Both a text and a bound SelectedValue are needed; text typed without picking an item
        ' does not filter. An ID of 0 or less is recorded but adds no condition.
        If Len2(cmbFornitore.Text) <> 0 AndAlso cmbFornitore.SelectedValue IsNot Nothing Then
            Dim idFornitore As Integer = DbInteger(cmbFornitore.SelectedValue)
            txtIDFornitore.Text = idFornitore.ToString()
            If idFornitore > 0 Then
                sql.Append($" AND A.IDAnagraficaFornitore = {idFornitore}")
            End If
        Else
            txtIDFornitore.Text = "0"
        End If

        If Len2(cmbCategoria.Text) <> 0 AndAlso cmbCategoria.SelectedValue IsNot Nothing Then
            Dim idCategoria As Integer = DbInteger(cmbCategoria.SelectedValue)
            txtIDCategoria.Text = idCategoria.ToString()
            If idCategoria > 0 Then
                sql.Append($" AND A.IDcategorie = {idCategoria}")
            End If
        Else
            txtIDCategoria.Text = "0"
        End If

        ' "Visualizza Tutti" and an empty text skip this filter. Only a non-negative ID returned
        ' by RIcavaIDTipologiaArt adds a condition.
        If Me.cmbTipologiaArticolo.Text <> "Visualizza Tutti" AndAlso Len2(cmbTipologiaArticolo.Text) <> 0 Then
            Dim idTipoArt As Integer = RIcavaIDTipologiaArt(cmbTipologiaArticolo.Text.Trim())
            If idTipoArt >= 0 Then
                sql.Append($" AND A.IDTipologiaArticolo = {idTipoArt}")
            End If
        End If

        ' The description text goes through Apici before being placed inside a SQL literal. The
        ' three option buttons choose starts-with, contains or equals; if none is checked, no
        ' condition is added.
        Dim descr As String = Apici(SafeText(txtDescrizione.Text).Trim())
        If Len2(descr) <> 0 Then
            If Me.opzCheiniziaPerDescr.Checked Then
                sql.Append($" AND A.Descrizione LIKE '{descr}%'")
            ElseIf Me.opzCheContieneDescr.Checked Then
                sql.Append($" AND A.Descrizione LIKE '%{descr}%'")
            ElseIf Me.opzUgualeDescr.Checked Then
                sql.Append($" AND A.Descrizione = '{descr}'")
            End If
        End If

        ' The code also matches CodiceArtSostituito, so searching by a replaced code still finds
        ' the current article.
        Dim codArt As String = Apici(SafeText(txtCodArticolo.Text).Trim())
        If Len2(codArt) <> 0 Then
            If Me.opzCheIniziaPerCodArt.Checked Then
                sql.Append($" AND (A.CodiceArticolo LIKE '{codArt}%' OR A.CodiceArtSostituito LIKE '{codArt}%')")
            ElseIf Me.opzCheContieneCodArt.Checked Then
                sql.Append($" AND (A.CodiceArticolo LIKE '%{codArt}%' OR A.CodiceArtSostituito LIKE '%{codArt}%')")
            ElseIf Me.opzUgualeACodArt.Checked Then
                sql.Append($" AND (A.CodiceArticolo = '{codArt}' OR A.CodiceArtSostituito = '{codArt}')")
            End If
        End If

        ' The barcode is turned into a single article ID with RecuperaIDArtDaBarcode and matched
        ' exactly, whatever ID comes back.
        If Len2(txtBarcode.Text) <> 0 Then
            Dim idBarcode As Integer = RecuperaIDArtDaBarcode(txtBarcode.Text.Trim())
            sql.Append($" AND A.IDArticolo = {idBarcode}")
        End If

        Return sql.ToString()
    End Function
    ''' <summary>
    ''' Maps the stock filter combo to a condition on the computed Giacenza column. Unknown or empty
    ''' text means no condition.
    ''' </summary>
    Private Function CostruisciCondizioneGiacenza() As String
        Select Case cmbFiltraGiacenza.Text.Trim()
            Case "> 0" : Return " AND Giacenza > 0"
            Case ">= 0" : Return " AND Giacenza >= 0"
            Case "= 0" : Return " AND Giacenza = 0"
            Case "< 0" : Return " AND Giacenza < 0"
            Case "<= 0" : Return " AND Giacenza <= 0"
            Case Else : Return String.Empty
        End Select
    End Function
    ''' <summary>
    ''' Chooses the inventory cut-off date from the period mode in txtFiltraPeriodo. As a side
    ''' effect it sets strPeriodoDiRiferimento and shows the date in lblDate. The previous-month
    ''' case steps back one day from the 1st of the current month, so any day in March yields the
    ''' last day of February.
    ''' </summary>
    Private Function RicavaDataRiferimentoInventario() As DateTime
        Dim dataRiferimento As DateTime
        Select Case txtFiltraPeriodo.Text.Trim()
            Case "FiltraFinoAlMeseScorso"
                Dim oggi As DateTime = Date.Today
                Dim primoGiornoMese As DateTime = New DateTime(oggi.Year, oggi.Month, 1)
                dataRiferimento = primoGiornoMese.AddDays(-1)
                strPeriodoDiRiferimento = "Fino al mese precedente " & dataRiferimento.ToString("dd/MM/yyyy")

            Case "FiltraFinoAllaData"
                dataRiferimento = dteDataFine.Value.Date
                strPeriodoDiRiferimento = "Fino alla data " & dataRiferimento.ToString("dd/MM/yyyy")

            Case "FiltraFinoAllAnno"
                Dim anno As Integer
                ' An unparsable year or one below 1900 or above 9999 falls back to the current
                ' year, which is written back into cmbAnno1 so the screen matches the date used.
                ' The cut-off is then 31 December of that year.
                If Not Integer.TryParse(cmbAnno1.Text, anno) OrElse anno < 1900 OrElse anno > 9999 Then
                    anno = Date.Today.Year
                    cmbAnno1.Text = anno.ToString()
                End If
                dataRiferimento = New DateTime(anno, 12, 31)
                strPeriodoDiRiferimento = "Fino all'anno " & anno.ToString()

            ' Any unrecognised mode, including an empty one, cuts off at today.
            Case Else
                dataRiferimento = Date.Today
                strPeriodoDiRiferimento = "Fino ad oggi " & dataRiferimento.ToString("dd/MM/yyyy")
        End Select
        lblDate.Visible = True
        lblDate.Text = "fino al " & dataRiferimento.ToString("dd/MM/yyyy")
        Return dataRiferimento
    End Function
    ''' <summary>
    ''' Index 0 ("Tutti i Magazzini") or no selection (-1) returns 0, which
    ''' CostruisciQueryInventario reads as all warehouses. Otherwise the ID is looked up by the
    ''' trimmed name. Either way the result is mirrored into txtIndicePrzBase.
    ''' </summary>
    Private Function RicavaIDMagazzinoSelezionato() As Integer
        If Me.cmbMagazzino.SelectedIndex <= 0 OrElse Len2(cmbMagazzino.Text) = 0 Then
            ' Tutti i magazzini
            Me.txtIndicePrzBase.Text = "0"
            Return 0
        Else
            Dim idMagazzinoSelezionato As Integer = SQL_RicavaIDMagazzino(cmbMagazzino.Text.Trim())
            txtIndicePrzBase.Text = idMagazzinoSelezionato.ToString()
            Return idMagazzinoSelezionato
        End If
    End Function
    ''' <summary>
    ''' The page number is read back from lblPageStart. Text that does not parse, and values below
    ''' 1, become page 1, so the computed OFFSET is never negative.
    ''' </summary>
    Private Function RicavaPaginaCorrente() As Integer
        Dim paginaCorrente As Integer
        If Not Integer.TryParse(lblPageStart.Text, paginaCorrente) OrElse paginaCorrente < 1 Then
            paginaCorrente = 1
        End If
        Return paginaCorrente
    End Function
    ''' <summary>
    ''' Relabels the cost and value columns to match the chosen criterion and mode. In physical
    ''' stock mode it exits before touching any header. The last-cost header shows
    ''' _dataRiferimentoInventario, so call this after that date is set.
    ''' </summary>
    Private Sub AggiornaIntestazioniValorizzazione()
        Dim modalitaInventario As String = Me.cmbTipoInventario.Text.Trim
        If modalitaInventario = MODALITA_GIACENZA_FISICA Then Exit Sub
        If Me.cmbValorizzazione.Text.Trim() = CRITERIO_COSTO_MEDIO Then
            Me.dgInventario.Columns(nCol_PrzAcqScontato).HeaderText = CRITERIO_COSTO_MEDIO
            Me.dgInventario.Columns(nCol_PrzAcqScontatoIvato).HeaderText = "Costo medio ponderato ivato"
        Else
            'CRITERIO_ULTIMO_COSTO
            Me.dgInventario.Columns(nCol_PrzAcqScontato).HeaderText = "Ultimo costo acquisto al " & _dataRiferimentoInventario.ToString("dd/MM/yyyy")
            Me.dgInventario.Columns(nCol_PrzAcqScontatoIvato).HeaderText = "Ultimo costo acquisto ivato"
        End If
        ' Il totale cambia in base alla modalità passata dall'utente
        If modalitaInventario = MODALITA_INVENTARIO_CONTABILE Then
            Me.dgInventario.Columns(nCol_Valore_Totale).HeaderText = "Valore inventario contabile"
            Me.dgInventario.Columns(nCol_Valore_TotaleIvato).HeaderText = "Valore contabile ivato"
        Else
            Me.dgInventario.Columns(nCol_Valore_Totale).HeaderText = "Valore gestionale"
            Me.dgInventario.Columns(nCol_Valore_TotaleIvato).HeaderText = "Valore gestionale ivato"
        End If
    End Sub
    ''' <summary>
    ''' Resets the four summary fields, then fills them either from the window-total columns on the
    ''' first row or, if the table lacks them, by summing the rows it holds. An empty or Nothing
    ''' table leaves all totals at zero.
    ''' </summary>
    Private Sub AggiornaRiepilogoDaDataTable(dt As DataTable)
        _totaleFiltratiInventario = 0
        _totaleGiacenzaInventario = 0D
        _totaleValoreInventario = 0D
        _totaleValoreIvatoInventario = 0D

        If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
            Dim row As DataRow = dt.Rows(0)
            ' Every row carries the same window totals, so the first row holds the figures for the
            ' whole filtered set even when only one page was fetched.
            If dt.Columns.Contains("TotaleFiltrati") Then
                _totaleFiltratiInventario = DbInteger(row("TotaleFiltrati"))
                _totaleGiacenzaInventario = DbDecimal(row("TotaleGiacenza"))
                _totaleValoreInventario = DbDecimal(row("TotaleValore"))
                _totaleValoreIvatoInventario = DbDecimal(row("TotaleValoreIvato"))
            Else
                ' This fallback can only count and sum the rows actually present in the table.
                For Each riga As DataRow In dt.Rows
                    _totaleFiltratiInventario += 1
                    _totaleGiacenzaInventario += DbDecimal(riga("Giacenza"))
                    _totaleValoreInventario += DbDecimal(riga("Valore_Totale"))
                    _totaleValoreIvatoInventario += DbDecimal(riga("Valore_TotaleIvato"))
                Next
            End If
        End If
    End Sub
End Class
