Imports System.Data.SqlClient

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    '--- Identificativi fissi del documento e delle colonne della tabella dettagli documento
    Private strDescrizioneDocumento As String

    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Sub VerificaRitAccontoSelezionata()
        ' Switches the withholding fields from opzRitenutaAcconto. When checked, it loads the
        ' percentages (defaults or stored rows), recomputes the withholding and then the payment
        ' balance. When unchecked, it blanks the fields, sets the withholding to zero and the net
        ' to the VAT-inclusive total.
        Dim dtsTabDoc As DataSet
        Dim nRighe As Integer
        Dim z As Integer
        Dim sngPercRitAcc As Single
        Dim sngPercSuImp As Single
        Dim sngPercRitAccTabParam As Single
        Dim sngPercRitAcconto As Single

        Dim nTotIvato As Decimal
        Dim nRitAccontoSuImp As Decimal

        Dim dataTabDoc As DataTable
        Dim z2 As Integer
        Dim sngPercRitAccIn As Single

        ' Convert.ToInt32 throws on empty or non-numeric text, so txtIDDoc must already hold the
        ' document ID.
        intIDDocumento = Convert.ToInt32(txtIDDoc.Text)

        If opzRitenutaAcconto.Checked = True Then

            opzRitenutaAcconto.BackColor = Color.Lavender
            dgDettagli.Columns.Item(nCol_CalcRitAcconto).Visible = True
            txtPercRitAcconto.Enabled = True
            txtPercRitAccSuImp.Enabled = True
            lblRitAccontoSuImpon.Enabled = True
            txtRitAccontoSuImp.Enabled = True
            lblNettoAPagare.Enabled = True

            ' When Registra is True the stored rows are ignored: the percentage comes from
            ' TAB_PARAMETRI and the share of taxable is 100.
            If Registra = True Then

                sngPercRitAccTabParam = CSng(cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI"))

                txtPercRitAcconto.Text = CStr(sngPercRitAccTabParam)

                txtPercRitAccSuImp.Text = String.Format("{0:N}", "100")

            Else

                ' Otherwise the stored rows decide. The loop keeps only the values of the last
                ' row; with no rows both stay 0, so the share shows as zero and the percentage
                ' falls back to TAB_PARAMETRI below.
                dtsTabDoc = MosSQL_tabelle.SQL_DSTabDocumenti(CStr(intIDDocumento))
                nRighe = dtsTabDoc.Tables(0).Rows.Count

                For z = 0 To nRighe - 1

                    ' A null share counts as 100% of the taxable amount.
                    If dtsTabDoc.Tables(0).Rows(z).Item("percSuImponRitAcc") Is DBNull.Value Then
                        sngPercSuImp = 100
                    Else
                        sngPercSuImp = dtsTabDoc.Tables(0).Rows(z).Item("percSuImponRitAcc")
                    End If


                    sngPercRitAcc = dtsTabDoc.Tables(0).Rows(z).Item("percRitAcconto")

                Next

                txtPercRitAccSuImp.Text = String.Format("{0:N}", sngPercSuImp)

                ' A stored percentage of 0 is treated as unset and replaced by the parameter-table
                ' default.
                If sngPercRitAcc = 0 Then
                    sngPercRitAcconto = CSng(cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI"))
                    txtPercRitAcconto.Text = CStr(sngPercRitAcconto)
                Else
                    ' The text ends up holding the percRitAcconto of the last row read.
                    dataTabDoc = MosSQL_tabelle.SQL_DSTabDocumenti(CStr(intIDDocumento)).Tables(0)
                    nRighe = dataTabDoc.Rows.Count

                    For z2 = 0 To nRighe - 1

                        sngPercRitAccIn = dtsTabDoc.Tables(0).Rows(z2).Item("percRitAcconto")

                    Next
                    txtPercRitAcconto.Text = sngPercRitAccIn
                End If

            End If

            ' With the percentages in place, the withholding is recomputed from the taxable and
            ' VAT-inclusive totals, and then the payment balance.
            CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)

            RicalcolaSaldoPagamenti()

        Else

            ' Withholding off: hide its detail column, disable and blank the fields, and restore
            ' the label caption.
            dgDettagli.Columns.Item(nCol_CalcRitAcconto).Visible = False
            opzRitenutaAcconto.BackColor = System.Drawing.Color.Transparent
            txtPercRitAcconto.Enabled = False
            txtPercRitAcconto.Text = vbNullString
            txtPercRitAccSuImp.Enabled = False
            txtPercRitAccSuImp.Text = vbNullString
            lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            lblRitAccontoSuImpon.Enabled = False
            txtRitAccontoSuImp.Enabled = False
            lblNettoAPagare.Enabled = False
            txtNettoAPagare.Enabled = False

            ' The withholding amount is forced to zero, using the number of decimals set for
            ' document totals.
            txtRitAccontoSuImp.Text = FormatNumber(0, ModSQL_TabParametri.SQL_intNumDecTotDoc(), , , )

            ' Because the field was just written, nRitAccontoSuImp is 0 here and the net equals
            ' the VAT-inclusive total, so a total of 1220 gives a net of 1220. An empty total
            ' counts as 0, and CDec parses with the current culture.
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                nRitAccontoSuImp = 0
            Else
                nRitAccontoSuImp = CDec(txtRitAccontoSuImp.Text)
            End If

            If Len2(txtTotIvato.Text) = 0 Then
                nTotIvato = 0
            Else
                nTotIvato = CDec(txtTotIvato.Text)
            End If

            Dim txtNettoAPagareTEMP As Decimal
            txtNettoAPagareTEMP = nTotIvato - nRitAccontoSuImp

            txtNettoAPagare.Text = FormatNumber(txtNettoAPagareTEMP, ModSQL_TabParametri.SQL_intNumDecTotDoc(), , , )


            ' The balance is recomputed from the new net amount.
            RicalcolaSaldoPagamenti()

        End If

    End Sub

    ''' <summary>
    ''' Key filter for the percentage. Digits, backspace (8), ctrl-x (24), '.' and ',' pass the
    ''' first test; every other key becomes character 0. The point is turned into a comma, and a
    ''' comma is blanked when the box is empty or already has one after the first position. Typing
    ''' 1, 2, '.', 5 gives 12,5, and a second '.' is blanked.
    ''' </summary>
    Private Sub txtPercRitAcconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercRitAcconto.KeyPress
        Dim codCarattere As Short
        'Verifica che vengano inseriti solo caratteri ammessi
        codCarattere = Asc(e.KeyChar)
        If codCarattere < 48 And codCarattere <> 24 And codCarattere <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then   '48=0   Asc(",")=44   codCarattere=8=backspace è fondamentale!
            codCarattere = 0                               '46=.                                  '24=ctrl-x   '3=ctrl-c   '22=ctrl-v  '1=ctrl-a
        ElseIf codCarattere > 57 Then                  '57=9
            codCarattere = 0
        End If
        'controllo decimali
        If e.KeyChar = "." Then codCarattere = 44                      '44=|,|    fa diventare il punto '.' in virgola ','
        If txtPercRitAcconto.TextLength = 0 And codCarattere = 44 Then codCarattere = 0 'se inizia con la virgola la annulla  '.TextLength = contatore dei caratteri
        If codCarattere = 44 And txtPercRitAcconto.Text.IndexOf(",") > 0 Then codCarattere = 0   'indexOF funziona come InStr lo cerca. se dopo ha la virgola lo deve rimuovere
        e.KeyChar = Chr(codCarattere)                  'conversione carattere dopo i controlli
    End Sub

    ''' <summary>
    ''' Clears the agent; with an empty ID, btnCalcolaProvv_Click then passes 0.
    ''' </summary>
    Private Sub lnk_AnnllaAgente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnk_AnnllaAgente.LinkClicked
        txtAgenteInModifica.Text = vbNullString
        txtIDAgente.Text = vbNullString
    End Sub

    ''' <summary>
    ''' Picks an agent from a search dialog and recomputes commissions for it. Any exception ends
    ''' the handler with a message to the user, with the fields as they were at that point.
    ''' </summary>
    Private Sub btnAgente_Click(sender As Object, e As EventArgs) Handles btnAgente.Click
        Try
            Try

                Dim strIDBanca As String
                ' intElementoSel is reset before the dialog and read after it. A value still 0
                ' means nothing was chosen, and the previous text is restored.
                intElementoSel = 0

                strIDBanca = Trim(txtAgenteInModifica.Text)

                Dim frm As New Form_RicercaNominativi()
                frm.Visualizza(Me, 0, 3)
                frm.ShowDialog()
                frm.Dispose()

                If intElementoSel = 0 Or intElementoSel = 0 Then
                    txtAgenteInModifica.Text = strIDBanca
                    Exit Sub
                End If

                Dim dataAnag As DataSet
                Dim nrowAnag As Integer
                Dim z0 As Integer
                dataAnag = ModSQL_ANAGRAFICA.SQL_DSAnagrafica(" AND IDAnagrafica = " & intElementoSel)
                nrowAnag = dataAnag.Tables(0).Rows.Count

                ' If more than one row comes back, the last one sets the ID and name.
                For z0 = 0 To nrowAnag - 1


                    txtIDAgente.Text = dataAnag.Tables(0).Rows(z0).Item("IDAnagrafica")
                    txtAgenteInModifica.Text = dataAnag.Tables(0).Rows(z0).Item("DescrizioneNominativo")

                Next

                ' Uses the chosen ID directly, not the text of txtIDAgente.
                CalcolaProvvigioniinScheda(intElementoSel)

            Catch ex As Exception
                MessageBox.Show("Errore durante la selezione dell'agente o il calcolo delle provvigioni." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore agente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Catch ex As Exception

        End Try
    End Sub

    Public Sub CaricaDatiAgente()
    End Sub

    ''' <summary>
    ''' Fills the commission fields for the given agent. When SQL_RicavapercProvvAgente returns 0 or
    ''' less, no field changes and the previous figures stay on screen.
    ''' </summary>
    Public Sub CalcolaProvvigioniinScheda(intIDAgente As Integer)
        Dim sngProvvAgente As Single

        Dim nTotProvv As Decimal

        sngProvvAgente = SQL_RicavapercProvvAgente(intIDAgente)

        If sngProvvAgente > 0 Then
            ' The taxable text must parse as Decimal in the current culture.
            nTotProvv = CalcTotProvvigione(Convert.ToDecimal(txtTotImponibile.Text), sngProvvAgente)

            Dim nTotImp As Decimal = CDec(txtTotImponibile.Text)

            ' {0:c} uses the currency format of the current culture.
            txtTotImpDocumento.Text = String.Format("{0:c}", nTotImp)
            txtTotProvvPercAgente.Text = String.Format("{0:c}", nTotProvv)
            txtPercProvvAgente.Text = Convert.ToString(sngProvvAgente) & "%"


            ' The per-article total is computed independently of the agent percentage and shown
            ' beside it.
            txtTotProvvPercArticoli.Text = String.Format("{0:c}", CalcoloProvvigioniPercArticoli())

        End If

    End Sub

    ''' <summary>
    ''' Sums the commission of each detail row using that row's own percentage. Without an As clause
    ''' it returns Object holding the Decimal total. Rows whose article ID converts to 0, such as a
    ''' Nothing value, are skipped; z starts at 0 by default and the loop stops at RowCount.
    ''' </summary>
    Public Function CalcoloProvvigioniPercArticoli()
        Dim z As Integer
        Dim nTotImpon As Decimal
        Dim nPercProvvArt As Decimal
        Dim nTotProvvigione As Decimal

        Do Until z = dgDettagli.RowCount
            If CInt(dgDettagli.Item(nCol_IDarticolo, z).Value) <> 0 Then

                nTotImpon = dgDettagli.Item(nCol_TotImponibile, z).Value
                nPercProvvArt = dgDettagli.Item(nCol_Provv, z).Value
                nTotProvvigione = nTotProvvigione + CalcTotProvvigione(nTotImpon, nPercProvvArt)
            End If
            z = z + 1
        Loop
        Return nTotProvvigione
    End Function

    ''' <summary>
    ''' An empty ID becomes 0.
    ''' </summary>
    Private Sub btnCalcolaProvv_Click(sender As Object, e As EventArgs) Handles btnCalcolaProvv.Click
        Dim intIDAgente As Integer
        If Len2(txtIDAgente.Text) = 0 Then intIDAgente = 0 Else intIDAgente = Convert.ToInt32(txtIDAgente.Text)
        CalcolaProvvigioniinScheda(intIDAgente)
    End Sub

    ''' <summary>
    ''' Sorts a 1-based Collection ascending in place. Values are copied to Temp(1..Count), leaving
    ''' Temp(0) unused, then each slot is compared with all later ones and the smaller is swapped
    ''' forward, using late-bound &lt; on Object values. Keys given at insertion are lost, since
    ''' items are re-added without a key.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)
        Dim y, Temp() As Object
        ReDim Temp(COLLDAORDINARE.Count)
        Dim i As Integer
        Dim a As Integer
        Dim nTotElem As Integer
        Dim nTotElemMinusuno As Integer
        'riempio array temp con i dati della collection
        nTotElem = COLLDAORDINARE.Count
        For i = 1 To nTotElem
            Temp(i) = COLLDAORDINARE.Item(i)
        Next
        ' UBound(Temp) equals Count, so this is Count-1; for an empty collection it is -1 and no
        ' loop runs.
        nTotElemMinusuno = UBound(Temp) - 1
        'ordinamento dell'array temp
        For i = 1 To nTotElemMinusuno
            For a = i + 1 To UBound(Temp)
                If Temp(a) < Temp(i) Then
                    y = Temp(i)
                    Temp(i) = Temp(a)
                    Temp(a) = y
                End If
            Next
        Next
        'svuoto la collection e la riempio con i dati dell'array temp ordinato
        For i = 1 To UBound(Temp)
            ' Each pass removes the front original and appends the next sorted value, so after
            ' Count passes only sorted values remain: {3,1,2} becomes {1,2,1}, then {2,1,2}, then
            ' {1,2,3}.
            COLLDAORDINARE.Remove(1)
            COLLDAORDINARE.Add(Temp(i))
        Next
    End Sub

    ''' <summary>
    ''' No Handles clause, so this and the two txtAcconto handlers below run only if attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub txtAcconto_GotFocus(sender As Object, e As EventArgs)
        VariabiliGlobali.YellowColor(txtAcconto)
    End Sub

    ''' <summary>
    ''' Normalises the advance on leaving the box. Empty stays empty (value 0); otherwise it is
    ''' parsed and reformatted with {0:N}, so 1500 becomes 1,500.00 or 1.500,00 depending on the
    ''' culture. The balance is then recomputed.
    ''' </summary>
    Private Sub txtAcconto_LostFocus(sender As Object, e As EventArgs)
        Dim nImportoAcconto As Decimal
        WhiteColor(txtAcconto)

        If Len2(txtAcconto.Text) = 0 Then

            nImportoAcconto = 0

            txtAcconto.Text = vbNullString

        Else
            nImportoAcconto = Convert.ToDecimal(txtAcconto.Text)

            txtAcconto.Text = String.Format("{0:N}", nImportoAcconto)

        End If

        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' Same key filter as txtPercRitAcconto_KeyPress, checked against txtAcconto.
    ''' </summary>
    Private Sub txtAcconto_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim codCarattere As Short
        'Verifica che vengano inseriti solo caratteri ammessi
        codCarattere = Asc(e.KeyChar)
        If codCarattere < 48 And codCarattere <> 24 And codCarattere <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then   '48=0   Asc(",")=44   codCarattere=8=backspace è fondamentale!
            codCarattere = 0                               '46=.                                  '24=ctrl-x   '3=ctrl-c   '22=ctrl-v  '1=ctrl-a
        ElseIf codCarattere > 57 Then                  '57=9
            codCarattere = 0
        End If
        'controllo decimali
        If e.KeyChar = "." Then codCarattere = 44                      '44=|,|    fa diventare il punto '.' in virgola ','
        If txtAcconto.TextLength = 0 And codCarattere = 44 Then codCarattere = 0 'se inizia con la virgola la annulla  '.TextLength = contatore dei caratteri
        If codCarattere = 44 And txtAcconto.Text.IndexOf(",") > 0 Then codCarattere = 0   'indexOF funziona come InStr lo cerca. se dopo ha la virgola lo deve rimuovere
        e.KeyChar = Chr(codCarattere)                  'conversione carattere dopo i controlli
    End Sub

    ''' <summary>
    ''' Having a handler, even an empty one, stops the grid from showing its default error dialog
    ''' when a cell value cannot be converted.
    ''' </summary>
    Private Sub dgRatePagamenti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgRatePagamenti.DataError

    End Sub
    ''' <summary>
    ''' Rebuilds the schedule only when a payment method is chosen and the document has detail rows.
    ''' With instalments already present, Yes clears them all and No keeps the ones marked paid;
    ''' with none, it simply clears.
    ''' </summary>
    Private Sub btnInsModPagDaElenco_Click(sender As Object, e As EventArgs) Handles btnInsModPagDaElenco.Click
        Dim dialresult As DialogResult

        If Len2(cmbPagamento.Text) <> 0 AndAlso dgDettagli.RowCount <> 0 Then

            If dgRatePagamenti.RowCount <> 0 Then
                dialresult = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " & vbCrLf & vbCrLf & "Si -> Cancella tutto" & vbCrLf & "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialresult = Windows.Forms.DialogResult.Yes Then
                    InserisciRateInCollection(True, True)     'cancello tutto
                ElseIf dialresult = Windows.Forms.DialogResult.No Then
                    InserisciRateInCollection(False, True)     'Non cancello quelle saldate
                End If
            Else
                InserisciRateInCollection(True, True)     'cancello tutto
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the instalment rows in dgRatePagamenti. scelta True clears all rows and False keeps
    ''' the paid ones. insDaPulsante True is the button path; False is the automatic path, which
    ''' keeps advance rows instead. The amount left is split evenly over the TabRatePagamenti rows
    ''' of the chosen method, each dated from the document date.
    ''' </summary>
    Public Sub InserisciRateInCollection(scelta As Boolean, insDaPulsante As Boolean)
        '-------------------------------------------------------------------------------------
        'inserisco rate:
        'la cerco nel db tabella tab_ratepagamenti per vedere se ci sono più rate (num rate)
        'poi divido l'importo da pagare per il num di rate e splitto (lo inserisco nella griglia)
        '-------------------------------------------------------------------------------------
        Try

            ' Evita qualsiasi import / modifica rate per i documenti che NON devono avere scadenziario attivo (e tantomeno rate effettive)
            '   3 = nota di credito
            '   4 = nota di addebito
            '   6 = preventivo
            '  10 = buono di reso
            '  13 = buono d'ordine
            If intTipoDocumento <> 2 AndAlso intTipoDocumento <> 7 AndAlso intTipoDocumento <> 9 AndAlso intTipoDocumento <> 12 AndAlso intTipoDocumento <> 8 Then
                Exit Sub
            End If

            Dim sStrAccreditoIn As String = ""
            Dim sStrModPagDes As String = ""
            Dim x_C As Integer = 0             'num rate da inserire
            Dim nIDModPagamAcconto As Integer = 0  'modalità di pagamento del documento
            Dim nIDcontobanca As Integer = 0   'Conto deposito (per i TRASFERIMENTI CA-BA)
            Dim nIDbanca As Integer = 0        'banca modalità di pagamento del documento
            Dim nAcconto As Decimal = 0        'acconto dato dal cliente
            Dim nDefImporto As Decimal = 0     'importo da suddividere in rate
            Dim nTotImportoDoc As Decimal = 0  'importo del documento
            Dim nSaldato As Decimal = 0
            Dim nImportoRata As Decimal = 0

            nTotImportoDoc = DbDecimal(txtNettoAPagare.Text)  ' importo dell'intero documento, compreso di spese d'incasso ecc.. (senza arrotondamenti)

            Dim bolGg As Boolean
            Dim nGg As Integer
            Dim dataTab As DataSet
            Dim rowModPag As DataRow
            Dim nNumRate As Integer
            Dim dataAcconto As DateTime        'data scadenza rata

            If insDaPulsante Then
                If scelta Then
                    'cancello tutto
                    dgRatePagamenti.Rows.Clear()
                Else
                    'lascio le rate saldate
                    For nRiga As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                        ' Rows are removed bottom-up so that indexes not yet visited do not shift;
                        ' the uncommitted new row is skipped because it cannot be removed.
                        If Not dgRatePagamenti.Rows(nRiga).IsNewRow AndAlso Not DbBoolean(dgRatePagamenti.Item("dgSaldato", nRiga).Value) Then
                            dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(nRiga))
                        End If
                    Next
                End If

                ' Button path: the split amount is the payment total (or the net, when withholding
                ' is on), less what was already paid if paid rows are kept. A total of 1000 with
                ' 300 paid kept leaves 700; zero or less only refreshes the balance.
                nDefImporto = DbDecimal(txtTotImportoPagamento.Text)

                If scelta Then
                    nSaldato = 0
                Else
                    nSaldato = DbDecimal(txtSaldato.Text)
                End If

                If opzRitenutaAcconto.Checked Then
                    nDefImporto = nTotImportoDoc
                End If

                nDefImporto = nDefImporto - nSaldato

                If nDefImporto <= 0 Then
                    RicalcolaSaldoPagamenti()
                    Exit Sub
                End If
            Else
                ' The automatic path runs only when Registra is True and a payment method is
                ' entered.
                If Not Registra Then
                    Exit Sub
                End If

                If Len2(cmbPagamento.Text) = 0 Then
                    Exit Sub
                End If

                'lascio gli acconti
                For nRiga As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    ' Here rows marked as advance survive and all others go.
                    If Not dgRatePagamenti.Rows(nRiga).IsNewRow AndAlso Not DbBoolean(dgRatePagamenti.Item("dgAcconto", nRiga).Value) Then
                        dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(nRiga))
                    End If
                Next

                ' The amount is the net to pay less the advance: 1220 with a 220 advance leaves
                ' 1000 to split.
                nDefImporto = DbDecimal(txtNettoAPagare.Text)
                nTotImportoDoc = DbDecimal(txtNettoAPagare.Text)
                nAcconto = DbDecimal(txtAcconto.Text)

                If opzRitenutaAcconto.Checked Then
                    nDefImporto = nTotImportoDoc
                End If

                nDefImporto = nDefImporto - nAcconto

                If nDefImporto <= 0 Then
                    RicalcolaSaldoPagamenti()
                    Exit Sub
                End If
            End If

            '----------------------------------------------------------
            ' trovo modalità pagamento e assegno il num rate
            '----------------------------------------------------------
            nIDModPagamAcconto = DbInteger(cmbPagamento.SelectedValue)

            If nIDModPagamAcconto = 0 Then
                MessageBox.Show("Selezionare una modalità di pagamento valida.", "Pagamento non valido", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                cmbPagamento.Focus()
                Exit Sub
            End If

            bolGg = False
            nGg = 0

            dataTab = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & nIDModPagamAcconto)

            If dataTab Is Nothing OrElse dataTab.Tables.Count = 0 OrElse dataTab.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("La modalità di pagamento selezionata non è stata trovata.", "Modalità pagamento", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim tabModPag As DataTable = dataTab.Tables(0)
            rowModPag = tabModPag.Rows(0)

            ' Optional columns: when one is absent, its default (empty text, no extra days) stays.
            If tabModPag.Columns.Contains("AccreditoIn") Then
                sStrAccreditoIn = SafeText(rowModPag("AccreditoIn")).Trim()
            End If
            If tabModPag.Columns.Contains("descrizione") Then
                sStrModPagDes = SafeText(rowModPag("descrizione")).Trim()
            End If
            If tabModPag.Columns.Contains("opzGiorniAdd") Then
                bolGg = DbBoolean(rowModPag("opzGiorniAdd"))
            End If
            If tabModPag.Columns.Contains("nGiorniAdd") Then
                nGg = DbInteger(rowModPag("nGiorniAdd"))
            End If

            ' The document date is re-read here, so due dates follow the current picker value.
            DataDocumento = DataDoc.Value.Date
            nIDbanca = DbInteger(txtIDBancaNs.Text)

            nIDcontobanca = cl.IDContoPerModalitàPag(nIDModPagamAcconto, nIDbanca)

            intIDCliente = DbInteger(txtIDAnagrafica.Text)
            ' The description is the document name, " N° ", the number, year and second counter
            ' fields, the customer name in brackets, " - del " and the date as dd/MM/yyyy.
            strDescrizioneDocumento = strNomeDocumento & " N° " & Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " (" & Trim(txtNomInModifica.Text) & ") - del " & DataDocumento.ToString("dd/MM/yyyy")

            ' Conteggio rapido delle rate definite in tabella TabRatePagamenti per la modalità di pagamento selezionata
            nNumRate = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & CStr(nIDModPagamAcconto), Nothing)


            ' No rows for the method: one instalment of the whole amount, due on the document
            ' date.
            If nNumRate <= 0 Then ' aggiunta codizione per avere sempre almeno una rata

                x_C = 1
                nImportoRata = nDefImporto

                dataAcconto = DataDocumento.Date
                ' The row count taken before Add is passed as the index that
                ' InserisciRateInDataGrid fills.
                Dim nRow_I As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                InserisciRateInDataGrid(nRow_I, nIDModPagamAcconto, dataAcconto, nImportoRata, sStrModPagDes, strDescrizioneDocumento, nDefImporto, sStrAccreditoIn, nIDcontobanca)

            Else
                x_C = nNumRate ' altro nome ma stesso numero

                'divido l'importo totale per il numero di rate
                nImportoRata = nDefImporto / x_C

                Dim rowTEMP As Integer = 0

                ' Ordered by days, then IDRata, so rowTEMP numbers the instalments in due-date
                ' order.
                Dim strSQLRate As String = "SELECT IDRata, nGiorniScad, IDModPagamento, PagFineMese FROM TabRatePagamenti WHERE IDModPagamento = " & CStr(nIDModPagamAcconto) & " ORDER BY nGiorniScad, IDRata"

                ' ogni riga e una rata
                Using cmdRate As SqlCommand = cl._command_for_SqlDataReader(strSQLRate)
                    ' CloseConnection makes disposing the reader close its connection.
                    Using rdrRate As SqlDataReader = cmdRate.ExecuteReader(CommandBehavior.CloseConnection)
                        While rdrRate.Read()
                            Dim nGiorniScad As Integer = DbInteger(rdrRate("nGiorniScad"))
                            Dim bolFineMese As Boolean = DbBoolean(rdrRate("PagFineMese"))

                            ' Multiples of 30 count as whole months, others as days: 60 gives two
                            ' months later, 45 gives 45 days, and 0 the document date. AddMonths
                            ' clamps to the month length, so a document on the 31st plus 30 lands
                            ' on the last day of a shorter next month.
                            If nGiorniScad > 0 AndAlso nGiorniScad Mod 30 = 0 Then
                                dataAcconto = DataDocumento.AddMonths(nGiorniScad \ 30)
                            Else
                                dataAcconto = DataDocumento.AddDays(nGiorniScad)
                            End If

                            ' End of month moves the date to that month's last day. Extra days
                            ' from opzGiorniAdd/nGiorniAdd apply only in this case, so month end
                            ' plus 10 gives the 10th of the next month.
                            If bolFineMese Then
                                dataAcconto = New DateTime(dataAcconto.Year, dataAcconto.Month, DateTime.DaysInMonth(dataAcconto.Year, dataAcconto.Month))
                                If bolGg AndAlso nGg <> 0 Then
                                    dataAcconto = dataAcconto.AddDays(nGg)
                                End If
                            End If

                            rowTEMP = rowTEMP + 1

                            Dim nImportoRataCorr As Decimal = ModuloFunzioniVarie2.CalcolaUltimaRata(x_C, rowTEMP, nImportoRata, nDefImporto)
                            Dim nRow_I As Integer = dgRatePagamenti.Rows.Count
                            dgRatePagamenti.Rows.Add()
                            InserisciRateInDataGrid(nRow_I, nIDModPagamAcconto, dataAcconto, nImportoRataCorr, sStrModPagDes, strDescrizioneDocumento, nDefImporto, sStrAccreditoIn, nIDcontobanca)
                        End While
                    End Using
                End Using

            End If

        Catch ex As Exception
            ' Rows already removed or added before the error stay in the grid.
            MessageBox.Show("Errore durante la generazione delle rate di pagamento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Adds up dgImportoRata over every row counted by RowCount, using late-bound addition on the
    ''' cell values; it returns an Object holding the Decimal sum.
    ''' </summary>
    Public Function Somma_ImportiRate()
        Dim nTotImp As Decimal
        Dim i As Integer = 0
        Do Until i = dgRatePagamenti.RowCount
            nTotImp = nTotImp + dgRatePagamenti.Item("dgImportoRata", i).Value 'sommo importi rate
            i = i + 1
        Loop
        Return nTotImp
    End Function


End Class
