''' <summary>
''' Giacenza di un articolo in ogni magazzino (caricato, scaricato, giacenza; con
''' bitDettaglioLotti anche per lotto o seriale) e, sotto, i movimenti del magazzino scelto.
''' L'apre l'inventario dalla colonna dei movimenti.
''' </summary>
Public Class MovimPerMag

    ''' <summary>
    ''' Both fields are set once in the constructor and read by each query, so they are fixed for
    ''' the life of the form.
    ''' </summary>
    ReadOnly intIDArticolo As Integer
    ReadOnly bitPerLotto As Boolean

    Public Sub New(ByVal intIDArt As Integer, ByVal bitDettaglioLotti As Boolean)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        intIDArticolo = intIDArt
        bitPerLotto = bitDettaglioLotti
    End Sub

    Private Sub MovimPerMag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        lblArticolo.Text = Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'")) & " - " & Trim(SQL_RicavaDescrizArt(intIDArticolo))
        ' The lot column of the warehouse grid is shown only when the totals are grouped by lot.
        colLottoMag.Visible = bitPerLotto
        FiltraMagazzini()
    End Sub

    Sub FiltraMagazzini()
        ' The lot column joins the GROUP BY only in lot mode; otherwise the select returns a
        ' constant '' so rows stay one per warehouse.
        Dim strLotto As String = If(bitPerLotto, ", M.SerialeLotto", "")
        ' The warehouse name comes from TabMagazzini, falling back to the name stored on the
        ' movement. Stock is loaded minus unloaded, so 10 loaded and 4 unloaded gives 6. ORDER BY
        ' 2 sorts by that name, and 3 then by lot.
        Dim strSQL As String = "SELECT M.IDMagazzino, ISNULL(T.Magazzino, M.Magazzino) AS Magazzino" & If(bitPerLotto, ", M.SerialeLotto", ", '' AS SerialeLotto") & ", " &
                               "SUM(ISNULL(M.Caricato, 0)) AS Caricato, SUM(ISNULL(M.Scaricato, 0)) AS Scaricato, " &
                               "SUM(ISNULL(M.Caricato, 0) - ISNULL(M.Scaricato, 0)) AS Giacenza " &
                               "FROM MovimentazioneArticoli M LEFT JOIN TabMagazzini T ON T.IDMagazzino = M.IDMagazzino " &
                               "WHERE M.IDArticolo = '" & intIDArticolo & "' " &
                               "GROUP BY M.IDMagazzino, ISNULL(T.Magazzino, M.Magazzino)" & strLotto & " ORDER BY 2" & If(bitPerLotto, ", 3", "")
        Dim ds As DataSet = cl._DataSet(strSQL, "MovimentazioneArticoli")
        dgMagazzini.DataSource = ds.Tables(0)

        ' The totals add up every grid row, so they cover all warehouses and lots together.
        Dim decCarico, decScarico As Decimal
        For Each r As DataRow In ds.Tables(0).Rows
            decCarico += DbDecimal(r("Caricato"))
            decScarico += DbDecimal(r("Scaricato"))
        Next
        lblTotali.Text = "Totale caricato: " & FormatNumber(decCarico, SQL_intNumDecQta) & "   scaricato: " & FormatNumber(decScarico, SQL_intNumDecQta) &
                         "   giacenza: " & FormatNumber(decCarico - decScarico, SQL_intNumDecQta)
        ' The movements grid is refreshed right after binding so it matches the current warehouse
        ' row.
        FiltraMovimenti()
    End Sub

    ''' <summary>Movimenti dell'articolo nel magazzino (e lotto) della riga corrente di dgMagazzini.</summary>
    Sub FiltraMovimenti()
        ' With no current row, such as an article with no movements, the movements grid is
        ' cleared.
        If dgMagazzini.CurrentRow Is Nothing Then
            dgMovimenti.DataSource = Nothing
            Exit Sub
        End If
        Dim strSQL As String = "SELECT DataOperazione, TipoMovimento, Causale, RagSociale_DescNominativo, SerialeLotto, Caricato, Scaricato, PrezzoUnitario " &
                               "FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArticolo & "' AND IDMagazzino = '" & DbInteger(dgMagazzini.CurrentRow.Cells("colIDMagazzino").Value) & "'"
        If bitPerLotto Then
            Dim strLotto As String = SafeText(dgMagazzini.CurrentRow.Cells("colLottoMag").Value)
            ' An empty lot in the grid selects the movements whose SerialeLotto is null or empty.
            strSQL &= If(Len2(strLotto) = 0, " AND (SerialeLotto IS NULL OR SerialeLotto = '')", " AND SerialeLotto = '" & Apici(strLotto) & "'")
        End If
        ' Newest first; movements on the same date are ordered by IDMovArticoli.
        strSQL &= " ORDER BY DataOperazione DESC, IDMovArticoli DESC"
        dgMovimenti.DataSource = cl._DataSet(strSQL, "MovimentazioneArticoli").Tables(0)
    End Sub

    Private Sub dgMagazzini_SelectionChanged(sender As Object, e As EventArgs) Handles dgMagazzini.SelectionChanged
        FiltraMovimenti()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
