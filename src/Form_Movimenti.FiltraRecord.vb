' Builds the movement list query from the search controls and loads it into the grid. FiltraRecord
' turns each filled-in criterion into an " AND ..." fragment, adds the sort, and optionally wraps
' the query in a 100-row page window before passing it to LoadData. Most search controls call
' FiltraRecord directly, and the text boxes for code and description call it through filtroTimer.
' Most of these calls are gated by bitAvviaFiltro, so nothing is filtered until Load has finished.
' SommaTotali turns the loaded rows into the quantity and amount labels, and VisualizzaDoc opens
' the document linked to the current row.
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Globalization.CultureInfo
Imports System.Reflection.Emit

Partial Public Class Form_Movimenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every criterion is appended to one StringBuilder after the fixed "M.IDMovArticoli &gt; 0"
    ''' condition, so each fragment must start with " AND". Errors are caught below and shown in a
    ''' message box, and the cursor is always restored.
    ''' </summary>
    Public Sub FiltraRecord()

        Try

            Me.Cursor = Cursors.WaitCursor

            '*******************************
            'Multimagazzino
            Dim builder As New System.Text.StringBuilder()
            Dim varTipoMov, varTipologiaConto, varSortBy, TotalCountSQL As String
            Dim IDMagazzino As Integer

            ' The combo's SelectedIndex is used only as a flag here: 0 is "Tutti i Magazzini", so
            ' no warehouse filter is added. The real warehouse ID is looked up by name further
            ' down.
            If Len2(cmbMagazzino.Text) = 0 Then IDMagazzino = 0 Else IDMagazzino = Convert.ToInt32(cmbMagazzino.SelectedIndex)

            txtIndicePrzBase.Text = CStr(IDMagazzino)

            '.....................
            'YYYYMMDD HH:MM:SS
            Dim intMese, intAnno As Integer
            intMese = DataNow.Month
            intAnno = DataNow.Year
            '******************
            Dim varData As String = FormattaDataISO((Date.Today))
            '******************
            Dim AnnoSel As Integer
            Dim IDArt As Integer


            ' An empty year becomes 0 rather than failing; cmbAnno1_KeyPress allows only digits
            ' and Backspace, so non-empty text normally converts.
            If Len2(cmbAnno1.Text) <> 0 Then
                AnnoSel = Convert.ToInt32(cmbAnno1.Text)
            Else
                AnnoSel = 0
            End If

            ' The barcode is resolved to an article ID first, and the filter compares that integer
            ' ID. It does not compare the barcode text.
            If Len2(txtBarcode.Text) <> 0 Then
                IDArt = RecuperaIDArtDaBarcode(Trim(txtBarcode.Text))
                builder.Append(String.Format(" AND M.IDArticolo = {0}", IDArt))

            End If

            If Trim(txtDescrizione.Text) <> String.Empty Then
                ' Apici is applied to the raw text before any quote is placed around it. With
                ' "vite" and the contains option the fragment becomes M.Descrizione LIKE '%vite%'.
                ' If none of the three match options is checked, nothing is added.
                Dim varDescr As String = Trim(Apici(txtDescrizione.Text))
                If opzCheiniziaPerDescr.Checked = True Then
                    builder.Append(" AND M.Descrizione LIKE " & "'" & varDescr & "%'")
                ElseIf opzCheContieneDescr.Checked = True Then
                    builder.Append(" AND M.Descrizione LIKE " & "'%" & varDescr & "%'")
                ElseIf opzUgualeDescr.Checked = True Then
                    builder.Append(" AND M.Descrizione = " & "'" & varDescr & "'")
                End If

            End If

            If Trim(txtCodArticolo.Text) <> String.Empty Then
                Dim varCodArticolo As String = Trim(Apici(txtCodArticolo.Text))
                If opzCheIniziaPerCodArt.Checked = True Then
                    builder.Append(" AND M.CodiceArticolo LIKE " & "'" & varCodArticolo & "%'")
                ElseIf opzCheContieneCodArt.Checked = True Then
                    builder.Append(" AND M.CodiceArticolo LIKE " & "'%" & varCodArticolo & "%'")
                ElseIf opzUgualeACodArt.Checked = True Then
                    builder.Append(" AND M.CodiceArticolo = " & "'" & varCodArticolo & "'")
                End If
            End If

            ' Causale is always matched as "contains", and it has no option buttons.
            If Trim(txtCausale.Text) <> String.Empty Then
                Dim varDescdoc As String = Trim(Apici(txtCausale.Text))
                builder.Append(" AND M.Causale LIKE " & "'%" & varDescdoc & "%'")
            End If

            ' The opening parenthesis is closed here only when finished-product components are not
            ' requested; otherwise the OR clause below closes it. For example, "L1" with prefix
            ' and components gives " AND (M.SerialeLotto LIKE 'L1%' OR M.SerialeLottoPadre LIKE
            ' 'L1%')".
            If Trim(txtLottoSeriale.Text) <> String.Empty Then
                If opzCheiniziaPer_SerialeLotto.Checked = True Then
                    builder.Append(" AND (M.SerialeLotto LIKE '" & Trim(Apici(txtLottoSeriale.Text)) & "%'" & If(opzMostraComponProdottoFinito.Checked, "", ")"))
                ElseIf opzUgualeA_SerialeLotto.Checked = True Then
                    builder.Append(" AND (M.SerialeLotto = " & "'" & Trim(Apici(txtLottoSeriale.Text)) & "'" & If(opzMostraComponProdottoFinito.Checked, "", ")"))
                End If

                If opzMostraComponProdottoFinito.Checked = True Then
                    If opzCheiniziaPer_SerialeLotto.Checked = True Then
                        builder.Append(" OR M.SerialeLottoPadre LIKE '" & Trim(Apici(txtLottoSeriale.Text)) & "%')")
                    ElseIf opzUgualeA_SerialeLotto.Checked = True Then
                        builder.Append(" OR M.SerialeLottoPadre = " & "'" & Trim(Apici(txtLottoSeriale.Text)) & "')")
                    End If

                End If

            End If

            Dim IDConto As Integer
            ' An empty box means no account filter; a non-numeric value makes CInt throw, and the
            ' Catch reports it.
            If Len2(txtIDConto.Text) = 0 Then IDConto = 0 Else IDConto = CInt(txtIDConto.Text)
            If IDConto <> 0 Then builder.Append(String.Format(" AND M.IDTipoConto = '{0}'", IDConto))

            Dim IDAnagr As Integer
            If Len2(txtIDAnagr.Text) = 0 Then IDAnagr = 0 Else IDAnagr = CInt(txtIDAnagr.Text)
            If IDAnagr <> 0 Then builder.Append(String.Format(" AND M.IDAnagrafica = {0}", IDAnagr))

            ' The category text is matched as a prefix, so a partial name typed in the combo also
            ' filters.
            If Trim(cmbCategoria.Text) <> String.Empty Then builder.Append(" AND M.categoria LIKE " & "'" & Trim(Apici(cmbCategoria.Text)) & "%'")

            ' Each checked period option appends its own date fragment. The current-day and
            ' current-month fragments use today's date and the intAnno and intMese values read
            ' above.
            If opzGiornoCorr.Checked Then
                builder.Append(FiltroDataGiorno("M.DataOperazione", DateTime.Today))
            End If

            If opzMeseCorrente.Checked = True Then
                builder.Append(FiltroDataMese("M.DataOperazione", intAnno, intMese))
            End If

            If opzAnno.Checked = True Then
                ' Uses the year from cmbAnno1; with an empty year box AnnoSel is 0.
                builder.Append(String.Format(" AND DATEPART(YEAR, M.DataOperazione) = {0}", AnnoSel))
            End If

            ' DataInizio and DataFine are kept as the start date and the day after the end date,
            ' but the SQL fragment is built from the picker values directly.
            If opzDate.Checked = True Then
                DataInizio = dteDataInizio.Value.Date
                DataFine = dteDataFine.Value.Date.AddDays(1)
                builder.Append(FiltroDataDaA("M.DataOperazione", dteDataInizio.Value, dteDataFine.Value))
            End If

            If opzFinoAllaData.Checked Then
                Dim DataFinoAllaData As Date = dteDataFine.Value.Date
                builder.Append(FiltroDataFinoA("M.DataOperazione", DataFinoAllaData))
            End If

            ' Looks up the warehouse ID by the displayed name, because the combo holds names only.
            If IDMagazzino <> 0 Then

                Dim IDMag As Integer

                IDMag = SQL_RicavaIDMagazzino(Trim(cmbMagazzino.Text))

                builder.Append(String.Format(" AND M.IDMagazzino = {0} ", IDMag))

            End If

            ' When neither option is checked (load and unload together), no movement-type
            ' condition is added.
            If opzSoloCarico.Checked = True Then
                varTipoMov = "CARICO"
                builder.Append(" AND M.TipoMovimento = " & "'" & varTipoMov & "'")
            ElseIf opzSoloScarico.Checked = True Then
                varTipoMov = "SCARICO"
                builder.Append(" AND M.TipoMovimento = " & "'" & varTipoMov & "'")
            End If

            'Aggiunta 05/08/2023 per spostamento dello stock
            If chkSpostamentoMerce.Checked Then
                builder.Append(" AND M.TipologiaConto = 'Spostamento Merce' ")
            End If

            If Trim(txtNOteMovimento.Text) <> String.Empty Then
                builder.Append(" AND M.Note LIKE " & "'%" & Trim(Apici(txtNOteMovimento.Text)) & "%'")
            End If

            '*******************************
            'Questo dato nn è visualizzabile da nessuna parte , lo tengo unicamente ,come mio Tracciatore
            If Len2(txtPostazioneVendita.Text) <> 0 Then builder.Append(" AND M.IDCassa LIKE " & "'" & Trim(Apici(txtPostazioneVendita.Text)) & "%'")
            '*******************************
            If Trim(txtCodMultiplo.Text) <> String.Empty Then
                ' The multiple-code filter reuses the article-code match mode options and tests
                ' the joined ARTICOLI table (alias A).
                If opzCheIniziaPerCodArt.Checked Then
                    builder.Append(" AND A.CodiceMultiplo LIKE " & "'" & Trim(Apici(txtCodMultiplo.Text)) & "%'")
                ElseIf opzCheContieneCodArt.Checked Then
                    builder.Append(" AND A.CodiceMultiplo LIKE " & "'%" & Trim(Apici(txtCodMultiplo.Text)) & "%'")
                ElseIf opzUgualeACodArt.Checked Then
                    builder.Append(" AND A.CodiceMultiplo = " & "'" & Trim(Apici(txtCodMultiplo.Text)) & "'")
                End If
            End If

            '******************************************************************************************
            Dim idx As Integer = Convert.ToInt32(cmbOrdinaPer.SelectedIndex)
            ' Only indexes 0, 1 and 4 have their own sort; every other index falls back to
            ' ascending operation date.
            Select Case idx
                Case 0
                    varSortBy = " ORDER BY M.DataOperazione"
                Case 1
                    varSortBy = " ORDER BY M.DataOperazione DESC"
                Case 4
                    varSortBy = " ORDER BY M.RagSociale_DescNominativo"
                Case Else
                    varSortBy = " ORDER BY M.DataOperazione"
            End Select
            '*******************************************************************************************

            If chkAttivaPaginazione.Checked = True Then

                ' Pages are 100 rows each. With lblPageStart showing 2, Rig0 is 101 and Rig1 is
                ' 200. The label text is converted to a number implicitly.
                Dim Rig0 As Integer = CInt((lblPageStart.Text * 100) - 100 + 1)
                Dim Rig1 As Integer = CInt(lblPageStart.Text * 100)
                ' The CTE numbers the filtered rows with ROW_NUMBER over the chosen ORDER BY, and
                ' the outer query keeps only the current page's range, in that order.
                TotalCountSQL = "WITH Results_CTE AS
            (
                SELECT M.*, A.CodiceMultiplo AS CodMultiplo_Articolo, A.Peso AS Peso_Articolo, ROW_NUMBER() OVER (" & varSortBy & ") AS RowNum
                FROM MovimentazioneArticoli M
                INNER JOIN ARTICOLI AS A ON M.IDArticolo = A.IDArticolo
               WHERE M.IDMovArticoli > 0 " & builder.ToString().Substring(0) & " )
            
                SELECT *
                FROM Results_CTE
                 WHERE RowNum BETWEEN " & Rig0 & " AND " & Rig1 & " 
                ORDER BY RowNum
                "
            Else
                ' Without pagination, the explicit column list plus the two ARTICOLI columns are
                ' read, with the sort appended at the end.
                TotalCountSQL = " SELECT  M.IDMovArticoli, M.DataOperazione, M.IDArticolo, M.CodiceArticolo, M.Descrizione, M.RagSociale_DescNominativo, M.Caricato, M.Scaricato, M.PrezzoUnitario, M.PrzUnitarioIvato, M.Sconto1, M.Sconto2, M.Sconto3, M.PrzAcqScontato, M.PrzAcqScontatoIvato, M.Causale, M.ImportoTotale, M.ImportoTotIvato, M.IDDocumento, M.IDTipoDoc, M.IDDettDoc, M.IDMagazzino, M.Magazzino, M.IDArtAssemblato,  M.IDUtente, M.IDAliqIva, M.AliqIva, M.IDTipoConto, M.TipoMovimento, M.SerialeLotto, M.Scadenza, M.IDTipologiaArticolo, M.TipologiaConto, M.DataFattFornitore, M.NumFattFornitore, M.Note, M.IDCassa, A.CodiceMultiplo AS CodMultiplo_Articolo, A.Peso AS Peso_Articolo " &
                      " FROM  MovimentazioneArticoli AS M INNER JOIN ARTICOLI AS A ON M.IDArticolo = A.IDArticolo " &
                      " WHERE M.IDMovArticoli > 0 " & builder.ToString().Substring(0) & varSortBy
            End If

            '******************************************************************************************
            '*******************************
            ' eseguo una copia della stringa sql, e del filtro senza l'ordinamento,per ricavare i totali
            'ottengo titto tranne Order By che mi interessa ,cosi assieme ai parametri che so già , eseguo una query 
            'per ricavare i totali
            Dim FiltrOrder As String

            ' The filter without ORDER BY is passed to LoadData as its third argument, next to the
            ' full query.
            FiltrOrder = builder.ToString().Substring(0)

            '
            LoadData(TotalCountSQL, DB_connessione.strConnServer(), FiltrOrder)

            '******************************************************************************************

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            ' The cursor is restored before the message box, so the user is not left with a wait
            ' cursor after a failure.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)

            If VerificaFormAperto("Attendere") = True Then
                Me.Cursor = Cursors.Default
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Guarded so that setting SelectedIndex = 0 during Load does not trigger a query.
    ''' </summary>
    Private Sub cmbOrdinaPer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOrdinaPer.SelectedIndexChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Rounds up to whole 100-row pages: 250 records give 3 pages, and 0 records give 0.
    ''' </summary>
    Private Sub CountRows(TotRecord As Integer)
        pageRows = Math.Ceiling(TotRecord / 100)
        lblTotRows.Text = CStr(pageRows)
    End Sub

    ''' <summary>
    ''' Sums the rows of the dataset that is passed in, not of the grid, into six quantity totals
    ''' and four amount totals, keyed by the pair TipologiaConto / TipoMovimento.
    ''' </summary>
    Sub SommaTotali(ByVal DSFiltraMovimenti As DataSet)

        Dim TotCaricoAcquistato As Decimal
        Dim TotScaricoVenduto As Decimal
        Dim TotCaricoSpostamento As Decimal
        Dim TotScaricoSpostamento As Decimal
        Dim TotCaricoRett As Decimal
        Dim TotScaricoRett As Decimal

        Dim TotAcquisto As Decimal
        Dim TotVenduto As Decimal
        Dim TotAcquistoNonIvato As Decimal
        Dim TotVendutoNonIvato As Decimal

        Dim TipoMov, TipoCont As String


        ' Rows whose pair matches no branch are left out of all the totals. The string comparisons
        ' are exact, so a differently written account type is not counted.
        For i = 0 To DSFiltraMovimenti.Tables(0).Rows.Count - 1

            TipoCont = DSFiltraMovimenti.Tables(0).Rows(i)("TipologiaConto").ToString
            TipoMov = DSFiltraMovimenti.Tables(0).Rows(i)("TipoMovimento").ToString

            'Qta Caricata e scaricata per acquistato e venduto

            If TipoCont = "Costo" And TipoMov = "CARICO" Then
                TotCaricoAcquistato += DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")
                TotAcquisto += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                TotAcquistoNonIvato += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf TipoCont = "Ricavo" And TipoMov = "SCARICO" Then
                TotScaricoVenduto += DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")
                TotVenduto += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                TotVendutoNonIvato += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf TipoCont = "Costo" And TipoMov = "SCARICO" Then
                TotScaricoVenduto += DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")
                TotAcquisto += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                TotAcquistoNonIvato += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf TipoCont = "Ricavo" And TipoMov = "CARICO" Then
                TotCaricoAcquistato += DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")
                TotVenduto += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotale")
                TotVendutoNonIvato += DSFiltraMovimenti.Tables(0).Rows(i)("ImportoTotIvato")
            ElseIf TipoCont = "Spostamento Merce" And TipoMov = "CARICO" Then
                TotCaricoSpostamento += DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")
            ElseIf TipoCont = "Spostamento Merce" And TipoMov = "SCARICO" Then
                TotScaricoSpostamento += DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")
            ElseIf TipoCont = "Rettifica quantità" And TipoMov = "SCARICO" Then
                TotScaricoRett += DSFiltraMovimenti.Tables(0).Rows(i)("Scaricato")

            ElseIf TipoCont = "Rettifica quantità" And TipoMov = "CARICO" Then
                TotCaricoRett += DSFiltraMovimenti.Tables(0).Rows(i)("Caricato")


            End If

        Next

        ' Quantities use SQL_intNumDecQta decimals. btStampa_Click later reads these label texts
        ' back as Decimals for the report.
        lblQtaCaricataAcquistata.Text = FormatNumber(TotCaricoAcquistato, SQL_intNumDecQta)
        lblQtaCaricataPerSpostamento.Text = FormatNumber(TotCaricoSpostamento, SQL_intNumDecQta)
        lblQtaScaricataVenduta.Text = FormatNumber(TotScaricoVenduto, SQL_intNumDecQta)
        lblQtaScaricataPerSpostamento.Text = FormatNumber(TotScaricoSpostamento, SQL_intNumDecQta)
        lblQtaCaricataPerRettifica.Text = FormatNumber(TotCaricoRett, SQL_intNumDecQta)
        lblQtaScaricataPerRettifica.Text = FormatNumber(TotScaricoRett, SQL_intNumDecQta)

        'Importi 
        If opzInsPrzIvato.Checked = False Then
            lblTotaleVenduto.Text = Format(TotVenduto, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
            lblTotaleCosto.Text = Format(TotAcquisto, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
        Else
            lblTotaleVenduto.Text = Format(TotVendutoNonIvato, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
            lblTotaleCosto.Text = Format(TotAcquistoNonIvato, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
        End If

    End Sub

    ''' <summary>
    ''' Restarting the timer on each keystroke delays filtering until typing pauses;
    ''' filtroTimer_Tick stops the timer and runs FiltraRecord once.
    ''' </summary>
    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged
        If bitAvviaFiltro Then
            filtroTimer.Stop()
            filtroTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' The barcode, unlike code and description, filters on every change without the timer.
    ''' </summary>
    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged
        If bitAvviaFiltro Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged
        If bitAvviaFiltro Then
            filtroTimer.Stop()
            filtroTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Refilters only after Load has set bitAvviaFiltro.
    ''' </summary>
    Private Sub cmbNominativo_SelectedIndexChanged(sender As Object, e As EventArgs)

        If bitAvviaFiltro Then
            FiltraRecord()
        End If

    End Sub

    Private Sub cmbNominativo_TextChanged(sender As Object, e As EventArgs)
        If bitAvviaFiltro Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Both the selection and the typed text refilter, so a category can be picked from the list or
    ''' typed as a prefix.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub txtLottoSeriale_TextChanged(sender As Object, e As EventArgs) Handles txtLottoSeriale.TextChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Year changes made through the list refilter here. Typed text is only handled by
    ''' cmbAnno1_TextChanged, which refills an empty year.
    ''' </summary>
    Private Sub cmbAnno1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectedIndexChanged
        If bitAvviaFiltro Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Same highlight pattern as the period options: the chosen movement-type button is blue with
    ''' white text and the other two are reset, then the grid refilters at once.
    ''' </summary>
    Private Sub opzCaricoEScarico_Click(sender As Object, e As EventArgs) Handles opzCaricoEScarico.Click
        opzCaricoEScarico.BackColor = Color.FromArgb(44, 149, 207)
        opzCaricoEScarico.ForeColor = Color.White
        opzSoloCarico.BackColor = Color.Transparent
        opzSoloCarico.ForeColor = Color.Black
        opzSoloScarico.BackColor = Color.Transparent
        opzSoloScarico.ForeColor = Color.Black
        FiltraRecord()
    End Sub

    Private Sub opzSoloCarico_Click(sender As Object, e As EventArgs) Handles opzSoloCarico.Click
        opzCaricoEScarico.BackColor = Color.Transparent
        opzCaricoEScarico.ForeColor = Color.Black
        opzSoloCarico.BackColor = Color.FromArgb(44, 149, 207)
        opzSoloCarico.ForeColor = Color.White
        opzSoloScarico.BackColor = Color.Transparent
        opzSoloScarico.ForeColor = Color.Black
        FiltraRecord()
    End Sub

    Private Sub opzSoloScarico_Click(sender As Object, e As EventArgs) Handles opzSoloScarico.Click
        opzCaricoEScarico.BackColor = Color.Transparent
        opzCaricoEScarico.ForeColor = Color.Black
        opzSoloCarico.BackColor = Color.Transparent
        opzSoloCarico.ForeColor = Color.Black
        opzSoloScarico.BackColor = Color.FromArgb(44, 149, 207)
        opzSoloScarico.ForeColor = Color.White
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Stores the selected index, 0 for all warehouses, in txtIndicePrzBase, in the same way
    ''' FiltraRecord does.
    ''' </summary>
    Private Sub cmbMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectedIndexChanged

        Dim IDMagazzino As Integer

        If Len2(cmbMagazzino.Text) = 0 Then
            IDMagazzino = 0
        Else
            IDMagazzino = Convert.ToInt32(cmbMagazzino.SelectedIndex)
        End If

        txtIndicePrzBase.Text = CStr(IDMagazzino)

        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Switching the lot match mode refilters even with an empty lot box; in that case FiltraRecord
    ''' adds no lot condition.
    ''' </summary>
    Private Sub opzCheiniziaPer_SerialeLotto_Click(sender As Object, e As EventArgs) Handles opzCheiniziaPer_SerialeLotto.Click
        FiltraRecord()
    End Sub

    Private Sub opzUgualeA_SerialeLotto_Click(sender As Object, e As EventArgs) Handles opzUgualeA_SerialeLotto.Click
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Shows a fixed explanation of what the totals include.
    ''' </summary>
    Private Sub lblInfoTotali_Click(sender As Object, e As EventArgs)
        Dim info As String = "I Totali visualizzati sono relativi ai documenti (acquisto\vendita) saldati e non saldati"
        MessageBox.Show(info, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Focus highlighting, as for the other search boxes.
    ''' </summary>
    Private Sub txtNOteMovimento_GotFocus(sender As Object, e As EventArgs) Handles txtNOteMovimento.GotFocus
        YellowColor(txtNOteMovimento)
    End Sub

    Private Sub txtNOteMovimento_LostFocus(sender As Object, e As EventArgs) Handles txtNOteMovimento.LostFocus
        WhiteColor(txtNOteMovimento)
    End Sub

    Private Sub txtNOteMovimento_TextChanged(sender As Object, e As EventArgs) Handles txtNOteMovimento.TextChanged
        If bitAvviaFiltro Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Rows with no linked document (IDDocumento 0) get a GhostWhite Causale cell. Header rows have
    ''' index -1 and are skipped.
    ''' </summary>
    Private Sub dgMovimenti_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgMovimenti.CellFormatting

        Dim indiceRiga As Integer = e.RowIndex

        ' Controlla se l'indice della riga è valido
        If indiceRiga >= 0 Then
            Dim row As DataGridViewRow = dgMovimenti.Rows(indiceRiga)

            If CInt(dgMovimenti("IDDocumento", indiceRiga).Value) = 0 Then
                dgMovimenti.Rows(indiceRiga).Cells("Causale").Style.BackColor = Color.GhostWhite
                dgMovimenti.Rows(indiceRiga).Cells("Causale").Style.ForeColor = Color.Black
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only rows with a positive document ID open anything. The current row index is saved so that
    ''' the same position can be selected again after the list is refiltered.
    ''' </summary>
    Private Sub dgMovimenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMovimenti.CellDoubleClick

        Dim row, IDDoc As Integer

        row = dgMovimenti.CurrentCell.RowIndex
        IDDoc = dgMovimenti("IDDocumento", row).Value

        'apro un documento solo se contiene un IDDoc , così , devo ancora verificare che sia o siano stati  caricati o Scaricati su uno o + magazzini
        If IDDoc > 0 Then

            'Devo salvare il Rowindex per riportarmice quando torno indietro nella form originaria di partenza
            Dim mRowIndex As Integer
            mRowIndex = dgMovimenti.CurrentRow.Index

            VisualizzaDoc(IDDoc)
            FiltraRecord()

            ' Row 0 is deselected first because a fresh load can leave it selected, and then the
            ' saved index is selected again.
            dgMovimenti.Rows(0).Selected = False
            dgMovimenti.Rows(mRowIndex).Selected = True

        End If

    End Sub

    ''' <summary>
    ''' Opens the linked document with the opener that matches the IDTipoDoc read from the current
    ''' grid row, while the Attendere form and the wait cursor are shown.
    ''' </summary>
    Public Sub VisualizzaDoc(ByVal intIDDoc As Integer)

        '****************************
        If dgMovimenti.RowCount = 0 Then
            MessageBox.Show("Nessun documento da modificare!")
            Exit Sub
        End If
        '****************************

        Dim row, IDTipoDoc, idCol As Integer
        Dim varTipoFatt As String = vbNullString
        idCol = dgMovimenti.CurrentCell.ColumnIndex
        row = dgMovimenti.CurrentRow.Index
        ' The document type comes from the current row, so the caller's intIDDoc should belong to
        ' that same row.
        IDTipoDoc = dgMovimenti("IDTipoDoc", row).Value()

        '*****************************
        If intIDDoc = 0 Then
            MessageBox.Show("Selezionare un documento!")
            Exit Sub
        End If

        row = dgMovimenti.CurrentRow.Index
        Me.Cursor = Cursors.WaitCursor
        Attendere.Show()

        Select Case IDTipoDoc

            ' Type 2 first looks up the invoice type and passes it on; types with no case of their
            ' own go to the sales document opener in the same way as type 12.
            Case 12
                ApriDocumentoDiVendita(Me, intIDDoc, IDTipoDoc, Nothing)

            Case 2
                varTipoFatt = SQL_RicavaTipoFatt(intIDDoc)
                ApriDocumentoDiVendita(Me, intIDDoc, IDTipoDoc, varTipoFatt)

            Case 8
                ApriVenditaBanco(Me, intIDDoc)

            Case 10
                ApriRegFattCarico(Me, intIDDoc, IDTipoDoc)

            Case 15
                ApriMovCaricoNonFiscale(Me, intIDDoc, IDTipoDoc)

            Case 11
                ApriDDTDaFornitore(Me, intIDDoc)

            Case 3
                ApriFatturaFornitore(Me, intIDDoc) 'fattura diversa da ddt comprende bolle di acq e ricevimento

            Case 13
                ApriRegNotaAccFornitore(Me, intIDDoc)

            Case 16
                ApriSkIntervento(Me, intIDDoc, IDTipoDoc)

            Case 17
                ApriResoDaCliente(Me, intIDDoc, IDTipoDoc)

            Case 20
                ApriDocSpostamentoMagazzino(Me, intIDDoc, False)

            Case 21
                ApriDocScarico_NonFiscale(Me, intIDDoc, IDTipoDoc)

            Case Else
                ApriDocumentoDiVendita(Me, intIDDoc, IDTipoDoc, Nothing)

        End Select

        Me.Cursor = Cursors.Default
        Attendere.Close()

    End Sub

    ''' <summary>
    ''' Highlights the category combo while it has focus.
    ''' </summary>
    Private Sub cmbCategoria_GotFocus(sender As Object, e As EventArgs) Handles cmbCategoria.GotFocus
        YellowColor(cmbCategoria)
    End Sub

    Private Sub cmbCategoria_LostFocus(sender As Object, e As EventArgs) Handles cmbCategoria.LostFocus
        WhiteColor(cmbCategoria)
    End Sub

    ''' <summary>
    ''' This handler is bound through Handles to GotFocus and applies the same yellow highlight.
    ''' </summary>
    Private Sub txtLottoSeriale_GotFocus1(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub

End Class
