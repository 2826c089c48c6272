Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by FindCodeArt from the exact article code match and then handed to
    ''' VerificaTipologiaArt; the barcode and lot paths use their own local ids instead.
    ''' </summary>
    Dim intIDArticolo As Integer
    ''' <summary>
    ''' Emptied at the start of both instalment generators, so it must already hold a Collection
    ''' instance before either runs or Clear throws.
    ''' </summary>
    Dim ScadenzePagamenti As New Collection

    Friend WithEvents checkClienteLibero As CheckBox

    ''' <summary>
    ''' Builds nothing itself: it filters keys and, on Enter, runs the two lookups in a fixed order,
    ''' barcode table first and article code second, so a code present in both tables is always
    ''' resolved as a barcode with its variant and pack quantity.
    ''' </summary>
    Private Sub VBTouch_Screen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        Dim key As Int16
        ' Asc gives the character code of the pressed key, which is then compared against Enter,
        ' Backspace and the accepted range.
        key = Asc(e.KeyChar)

        ' With the free customer box ticked every key except Enter returns here before the tab is
        ' even checked.
        If key <> Keys.Enter AndAlso checkClienteLibero.Checked Then Exit Sub

        ' Tab names are compared as literal strings, so renaming either tab page in the designer
        ' silently lets keys through on it; on these two tabs even Enter does nothing.
        Select Case TabConfigurazione.SelectedTab.Name
            Case "TabPageDatiCliente"
                Exit Sub
            Case "TabPageNoteDoc"
                Exit Sub
            Case Else
                'Altrimenti metto il case codice articolo nel txtBarcode

                If key < 48 And (key <> 13 And key <> 8) Then ' solo numeri e ENTER e BACKSPACE 
                    key = 0
                End If

                ' Codes above 122 are zeroed the same way, so they too can never trigger a lookup.
                If key > 122 Then
                    key = 0
                End If

                ' RIMETTO IL TASTO PREMUTO 
                Dim conlettere As String
                conlettere = e.KeyChar ' il tasto premuto puo essere lettera o numero 


                If key = 13 Then ' QUI RICONOSCE IL TASTO INVIO
                    ' FindCodeBar also returns False after it has shown an error box for an
                    ' exception, so in that case the article code search still runs on the same
                    ' text.
                    If Me.FindCodeBar Then
                        ' Codice a barre trovato articolo scaricato
                        Me.txtBarcode.Text = Nothing
                        Me.txtBarcode.Focus()
                    ElseIf Me.FindCodeArt() Then 'cercando in vecchia tabella si inizializzano le variabili globali
                        ' Codice articolo trovato e scaricato puo essere lettere o numeri
                        Me.txtBarcode.Text = Nothing
                        Me.txtBarcode.Focus()
                    Else
                        ' The code is left in txtBarcode on failure, so the operator can correct
                        ' it rather than retype it.
                        Me.txtDisplayDescr.Text = "ARTICOLO NON TROVATO!"
                    End If
                End If

        End Select

    End Sub


#Region " Finca Articolo N° Collection "


#End Region

#Region " Funzioni Ricerca ed Inserimento da Barcode "
    ''' <summary>
    ''' Exact match on the article code adds quantity 1 through VerificaTipologiaArt and returns
    ''' True; a code that only matches as a prefix opens the article selection form filtered by the
    ''' typed text and returns False, so the caller also shows the not found message in that case.
    ''' </summary>
    Public Function FindCodeArt() As Boolean
        Dim LETTERE As String = Trim(Me.txtBarcode.Text)
        ' Convert.ToInt32 turns a missing selection (Nothing) into 0, so the selection form
        ' receives price list 0 when no list is chosen.
        Dim intIDListino As Integer = Convert.ToInt32(Me.cmbListino.SelectedValue)

        If Not Mod_FunzioniSQL.SQL_VerEsistenzaCodArt(Trim(LETTERE), Nothing, Nothing) Then
            If Mod_FunzioniSQL.SQL_VerEsistenzaCodArtCheIniziaPer(Trim(LETTERE)) Then
                AperturaForm.visArtInSelArt(Me, Me.intTipoDocumento, Me.opzInsPrzIvato.Checked, intIDListino, LETTERE, Nothing)
            End If
        Else
            Me.intIDArticolo = Mod_FunzioniSQL.SQL_RicavaIDDaCodArt(Trim(LETTERE))
            ' Every Enter adds exactly one unit; this path has no way to change the quantity.
            Dim qta As Single = 1
            Dim intIDMagazzino As Integer = CInt(Me.cmbMagazzino.SelectedValue)
            Me.VerificaTipologiaArt(Me.intIDArticolo, intIDMagazzino, qta, False, 0D)
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Three outcomes: a known barcode adds its article (with size and colour when it has a
    ''' colour), a code with serial/lot and expiry markers adds the lot's article, anything else
    ''' returns False so FindCodeArt can try the same text.
    ''' </summary>
    Public Function FindCodeBar() As Boolean
        Try
            ' The customer check runs on every call, including when the barcode box turns out to
            ' be empty.
            Me.VerificaInserimentoCliente(Me.txtIDCliente.Text)

            ' Empty or blank input returns False before any query, so FindCodeArt gets the text
            ' next.
            If VerificaLunghezzaNulla.Len2(Me.txtBarcode.Text) = 0 Then Return False

            Dim codiceLetto As String = Mod_SqlDataHelper.SafeText(Me.txtBarcode.Text).Trim()
            If codiceLetto = "" Then Return False

            '--- barcode presente nella tabella dei barcode e varianti ---
            If Mod_GestBarcodeEVarianti.SQL_verEsistenzaBarcode(codiceLetto, Nothing) Then
                Me.txtDisplayDescr.Text = ""
                Dim intIDMagazzino As Integer = Mod_SqlDataHelper.DbInteger(Me.cmbMagazzino.SelectedValue)
                Dim qta As Single = 1
                Dim intIDColore As Integer = 0
                Dim intIDTaglia As Integer = 0
                Dim intIDArtBarcode As Integer = 0
                Dim strColore As String = ""
                Dim strTaglia As String = ""

                ' Every returned row is read and each overwrites the previous values, so with
                ' several rows the last one wins; the quantity and the size/colour strings are not
                ' reset between rows, so a pack count from an earlier row survives a later row
                ' whose NPezzi is 0.
                Dim dsBarcode As DataSet = Mod_GestBarcodeEVarianti.DsQueryUnioneBarcode(codiceLetto, Nothing)
                If dsBarcode IsNot Nothing AndAlso dsBarcode.Tables.Count > 0 AndAlso dsBarcode.Tables(0).Rows.Count > 0 Then
                    Dim dtBarcode As DataTable = dsBarcode.Tables(0)
                    For Each drBarcode As DataRow In dtBarcode.Rows
                        If dtBarcode.Columns.Contains("IDArticolo") Then intIDArtBarcode = Mod_SqlDataHelper.DbInteger(drBarcode("IDArticolo"))
                        If dtBarcode.Columns.Contains("IDColore") Then intIDColore = Mod_SqlDataHelper.DbInteger(drBarcode("IDColore"))

                        ' Size and colour are taken only when the row has a colour, so a row with
                        ' size but no colour is treated as a plain article.
                        If intIDColore <> 0 Then
                            If dtBarcode.Columns.Contains("IDTaglia") Then intIDTaglia = Mod_SqlDataHelper.DbInteger(drBarcode("IDTaglia"))
                            If dtBarcode.Columns.Contains("Colore") Then strColore = Mod_SqlDataHelper.SafeText(drBarcode("Colore")).Trim()
                            If dtBarcode.Columns.Contains("Taglia") Then strTaglia = Mod_SqlDataHelper.SafeText(drBarcode("Taglia")).Trim()
                        End If

                        If dtBarcode.Columns.Contains("NPezzi") Then
                            Dim nPezzi As Decimal = Mod_SqlDataHelper.DbDecimal(drBarcode("NPezzi"))
                            ' A pack count of 6 makes one scan add 6 units; 0 or a negative value
                            ' keeps the default of 1.
                            If nPezzi > 0 Then qta = CSng(nPezzi)
                        End If
                    Next
                End If

                ' A barcode that exists but yields no article id returns False here, which also
                ' skips the serial/lot parsing below.
                If intIDArtBarcode = 0 Then Return False

                ' Colour variants go straight to InserisciArticoloInRiga with their ids and texts;
                ' plain articles go through VerificaTipologiaArt instead, the same route
                ' FindCodeArt uses.
                If intIDColore <> 0 Then
                    Me.InserisciArticoloInRiga(CDec(qta), intIDMagazzino, intIDArtBarcode, False, 0D, Nothing, Nothing, intIDTaglia, intIDColore, strColore, strTaglia, 0, "", Nothing)
                Else
                    Me.VerificaTipologiaArt(intIDArtBarcode, intIDMagazzino, qta, False, 0D)
                End If

                Me.txtBarcode.Text = ""
                Me.txtBarcode.Focus()
                Return True
            End If

            '--- codice con seriale/lotto (21) e scadenza (17) ---
            If Not Mod_CreaFileConfig._CaricoScaricoRapidoArtSeriale() Then Return False
            ' Both markers must be present in the text, and lot parsing runs only while the
            ' configuration flag is on.
            If Not codiceLetto.Contains("(21)") OrElse Not codiceLetto.Contains("(17)") Then Return False

            Me.txtDisplayDescr.Text = ""
            Dim posSeriale As Integer = codiceLetto.IndexOf("(21)")
            Dim posScadenza As Integer = codiceLetto.IndexOf("(17)")
            ' The serial must come before the expiry marker, otherwise the substring below would
            ' have a negative length.
            If posSeriale < 0 OrElse posScadenza <= posSeriale Then Return False

            ' The serial is the text between the two markers, each of which is 4 characters long:
            ' for "(21)AB12(17)..." posSeriale is 0 and posScadenza is 8, giving length 8 - 4 = 4
            ' and serial "AB12".
            Dim lunghSeriale As Integer = posScadenza - (posSeriale + 4)
            If lunghSeriale <= 0 Then Return False

            Dim strSerialeLotto As String = codiceLetto.Substring(posSeriale + 4, lunghSeriale).Trim()
            ' At least six characters must follow the expiry marker; anything after those six is
            ' ignored.
            If codiceLetto.Length - (posScadenza + 4) < 6 Then Return False

            ' The six characters are read as two digits each for year, month and day, in that
            ' order, with 2000 added to the year.
            Dim strScadenza As String = codiceLetto.Substring(posScadenza + 4, 6)
            Dim anno As Integer = Mod_SqlDataHelper.DbInteger(strScadenza.Substring(0, 2))
            Dim mese As Integer = Mod_SqlDataHelper.DbInteger(strScadenza.Substring(2, 2))
            Dim giorno As Integer = Mod_SqlDataHelper.DbInteger(strScadenza.Substring(4, 2))
            Dim dataScadenza As Date?
            Try
                ' An impossible date, such as month 13 or day 00, makes the Date constructor
                ' throw; the catch turns it into Nothing, so the code is rejected below instead of
                ' aborting the whole lookup.
                dataScadenza = New Date(2000 + anno, mese, giorno)
            Catch
                dataScadenza = Nothing
            End Try

            If strSerialeLotto = "" OrElse Not dataScadenza.HasValue Then Return False

            ' The expiry date is passed as text through CStr, so its format follows the current
            ' culture.
            Dim numLotti As Integer = Mod_FunzioniSQL.ContaNumLottiSeriali(strSerialeLotto, 3, 0, CStr(dataScadenza.Value))
            ' For document type 2 the count is forced to 1, so the lot is accepted even when no
            ' lots were counted.
            If Me.intTipoDocumento = 2 Then numLotti = 1
            If numLotti <= 0 Then Return False

            Dim idArtLotto As Integer = 0
            Dim idFornitore As Integer = 0
            Dim nomeFornitore As String = ""
            Dim dataProduzione As Date? = Nothing

            ' The most recent movement carrying this serial, by highest IDMovArticoli, supplies
            ' the article, the reference supplier and the production date; the serial is passed as
            ' a parameter, not concatenated into the text.
            Dim sqlLotto As String = " SELECT TOP 1  IDArticolo, IdFornitoreRiferimento, NomeFornitoreRiferimento, DataProduzioneLotto  FROM MovimentazioneArticoli  WHERE SerialeLotto = @SerialeLotto  ORDER BY IDMovArticoli DESC "
            Dim dsLotto As New DataSet()
            Using cmdLotto As SqlCommand = cl._command_for_SqlDataReader(sqlLotto)
                cmdLotto.Parameters.AddWithValue("@SerialeLotto", Trim(strSerialeLotto))
                ' CloseConnection makes disposing the reader also close the connection the command
                ' opened.
                Using readerLotto As SqlDataReader = cmdLotto.ExecuteReader(CommandBehavior.CloseConnection)
                    dsLotto.Load(readerLotto, LoadOption.OverwriteChanges, "MovimentazioneArticoli")
                End Using
            End Using

            If dsLotto.Tables.Count > 0 AndAlso dsLotto.Tables(0).Rows.Count > 0 Then
                Dim drLotto As DataRow = dsLotto.Tables(0).Rows(0)
                idArtLotto = Mod_SqlDataHelper.DbInteger(drLotto("IDArticolo"))
                idFornitore = Mod_SqlDataHelper.DbInteger(drLotto("IdFornitoreRiferimento"))
                nomeFornitore = Mod_SqlDataHelper.SafeText(drLotto("NomeFornitoreRiferimento")).Trim()
                If dsLotto.Tables(0).Columns.Contains("DataProduzioneLotto") Then dataProduzione = Mod_SqlDataHelper.ToNullableDate(drLotto("DataProduzioneLotto"))
            End If

            ' A serial with no recorded movement cannot be tied to an article, so the code is
            ' rejected.
            If idArtLotto = 0 Then Return False

            Dim idMagazzinoLotto As Integer = Mod_SqlDataHelper.DbInteger(Me.cmbMagazzino.SelectedValue)
            Dim qtaLotto As Single = 1
            ' An empty detail grid gets the row inserted directly; otherwise the lot goes through
            ' VerificaArticoloSerialeLottoInDatagrid with quantity 1, the same lot data and the
            ' document type.
            If Me.dgDettagli.RowCount = 0 Then
                Me.InserisciArticoloInRiga(CDec(qtaLotto), idMagazzinoLotto, idArtLotto, False, 0D, strSerialeLotto, dataScadenza, 0, 0, Nothing, Nothing, idFornitore, nomeFornitore, dataProduzione)
            Else
                Me.VerificaArticoloSerialeLottoInDatagrid(idArtLotto, 1D, idMagazzinoLotto, strSerialeLotto, dataScadenza, 3, Me.intTipoDocumento, idFornitore, nomeFornitore, dataProduzione)
            End If

            Me.txtBarcode.Text = ""
            Me.txtBarcode.Focus()
            Return True

        Catch ex As Exception
            MessageBox.Show("Errore durante la ricerca del barcode." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore barcode", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub dgRatePagamenti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)

    End Sub

    ''' <summary>
    ''' Nothing is generated without a payment method text or without detail rows; when instalments
    ''' already exist, Yes regenerates from scratch and No keeps the settled rows and spreads only
    ''' the remaining amount.
    ''' </summary>
    Private Sub btnInsModPagDaElenco_Click(sender As Object, e As EventArgs)
        Me.txtBarcode.Focus()
        If VerificaLunghezzaNulla.Len2(Me.cmbPagamento.Text) = 0 Then Exit Sub
        If dgDettagli.RowCount = 0 Then Exit Sub
        If dgRatePagamenti.RowCount <> 0 Then
            Dim scelta As DialogResult = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " & vbCrLf & vbCrLf & "Si -> Cancella tutto" & vbCrLf & "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If scelta = DialogResult.Yes Then
                Me.InserisciRateInCollectionDaPulsante(True)
            ElseIf scelta = DialogResult.No Then
                Me.InserisciRateInCollectionDaPulsante(False)
            End If
        Else
            Me.InserisciRateInCollectionDaPulsante(True)
        End If
        Me.txtBarcode.Focus()
    End Sub

    ''' <summary>
    ''' With scelta True the grid is emptied; with False only rows not flagged dgSaldato are
    ''' removed, walking backwards so each removal does not shift rows not yet visited, and skipping
    ''' the new row placeholder, which cannot be removed.
    ''' </summary>
    Public Sub InserisciRateInCollectionDaPulsante(scelta As Boolean)
        Try
            If scelta Then
                dgRatePagamenti.Rows.Clear()
            Else
                For jy As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    If dgRatePagamenti.Rows(jy).IsNewRow = False Then
                        If Mod_SqlDataHelper.DbBoolean(dgRatePagamenti("dgSaldato", jy).Value) = False Then
                            dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(jy))
                        End If
                    End If
                Next
            End If
            ' The collection is only emptied here; instalments are written to the grid, not to
            ' this collection.
            Me.ScadenzePagamenti.Clear()
            Dim AccreditoSuConto As String = ""
            Dim TipoModPagamento As String = ""
            Dim DescrRataSuCreditore As String = ""
            Dim NumRate As Integer = 0
            Dim intIDModPagamento As Integer = 0
            Dim intIDConto As Integer = 0
            Dim importoSaldato As Decimal = 0
            Dim TotPagamenti As Decimal = 0
            Dim ImportoRata As Decimal = 0
            If scelta Then
                importoSaldato = 0
            Else
                ' Keeping settled rows subtracts their sum from the total: a total of 1000 with
                ' 300 settled leaves 700 to spread over new instalments.
                importoSaldato = Mod_SqlDataHelper.DbDecimal(Me.txtSaldato.Text)
            End If
            TotPagamenti = Mod_SqlDataHelper.DbDecimal(Me.txtTotImportoPagamento.Text)
            TotPagamenti -= importoSaldato 'tolgo il saldato nella rate saldate

            ' Nothing left to spread, e.g. 500 total with 500 settled, only recomputes the balance
            ' and adds no rows.
            If TotPagamenti <= 0 Then
                Me.RicalcolaSaldoPagamenti()
                Exit Sub
            End If

            intIDModPagamento = Mod_SqlDataHelper.DbInteger(Me.cmbPagamento.SelectedValue)
            ' With no method id the routine stops after the grid has already been trimmed, leaving
            ' only the kept rows.
            If intIDModPagamento = 0 Then Exit Sub

            Dim giorniPostFine As Integer = 0
            Dim opzgiornipostFineAttivo As Boolean = False

            ' The method row supplies the credit account text, the description and the optional
            ' extra days after month end; each optional column is checked first, so a missing one
            ' leaves the default False or 0.
            Dim dsModPag As DataSet = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & intIDModPagamento)
            If dsModPag IsNot Nothing AndAlso dsModPag.Tables.Count > 0 AndAlso dsModPag.Tables(0).Rows.Count > 0 Then
                Dim drModPag As DataRow = dsModPag.Tables(0).Rows(0)
                AccreditoSuConto = Mod_SqlDataHelper.SafeText(drModPag("AccreditoIn")).Trim()
                TipoModPagamento = Mod_SqlDataHelper.SafeText(drModPag("descrizione")).Trim()

                If dsModPag.Tables(0).Columns.Contains("opzGiorniAdd") Then opzgiornipostFineAttivo = Mod_SqlDataHelper.DbBoolean(drModPag("opzGiorniAdd"))
                If dsModPag.Tables(0).Columns.Contains("nGiorniAdd") Then giorniPostFine = Mod_SqlDataHelper.DbInteger(drModPag("nGiorniAdd"))
            End If

            '--- IMPORTANTE ---
            'ottiene la data del documento
            Me.DataDocumento = Me.DataDoc.Value.Date

            '--- prende l'id del conto per la modalità di pagamento selezionata ---
            intIDConto = Me.IDContoPerModalitàPag(intIDModPagamento)

            '--- prende l'id del cliente del documento ---
            Me.intIDCliente = Mod_SqlDataHelper.DbInteger(Me.txtIDCliente.Text)

            Dim strDescrDoc As String = ModSQL_AggDocumenti.DSFiltraDescrDocumento(Me.intTipoDocumento)
            ' The "/" in the custom date format is the culture's date separator, so the text can
            ' show a different separator on other cultures.
            DescrRataSuCreditore = strDescrDoc & " N° " & Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text) & " (" & Trim(Me.txtCliente.Text) & ") - del " & Me.DataDocumento.ToString("dd/MM/yyyy")

            '--- Verifica se ci sono delle rate salvate nel database relativamente al modalità di pagamento e le aggiunge
            Dim countRateDB As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & intIDModPagamento)

            ' A method with no instalment definitions gets a single instalment for the whole
            ' amount, due on the document date.
            If countRateDB <= 0 Then
                NumRate = 1
                ImportoRata = TotPagamenti
                Dim DataScadTemp As Date = Me.DataDocumento.Date
                Dim nextRateRow As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                Me.InserisciRateInDataGrid(nextRateRow, intIDModPagamento, DataScadTemp, ImportoRata, TipoModPagamento, DescrRataSuCreditore, TotPagamenti, AccreditoSuConto, intIDConto)
            Else
                NumRate = countRateDB
                ' The amount is split evenly as Decimal, e.g. 700 over 3 gives 233.333...; each
                ' row's actual amount comes from CalcolaUltimaRata, which receives the count, the
                ' 1-based position, this base amount and the total.
                ImportoRata = TotPagamenti / NumRate


                Dim iCalcolate As Integer = 0

                ' Rows come back ordered by days and then IDRata, so instalments are appended in
                ' due order and the last row read is the one with position NumRate.
                Dim sqlTextCalcola As String = "SELECT IDRata, nGiorniScad, IDModPagamento, PagFineMese " &
                              "FROM TabRatePagamenti " &
                              "WHERE IDModPagamento = " & intIDModPagamento &
                              " ORDER BY nGiorniScad, IDRata"

                Using cmd As SqlCommand = cl._command_for_SqlDataReader(sqlTextCalcola)
                    Using reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                        While reader.Read()

                            Dim CgiorniScad As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(reader, "nGiorniScad"))
                            Dim CopzFineMese As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.ReaderValue(reader, "PagFineMese"))
                            Dim DataDocTMP As Date

                            ' Multiples of 30 days count as whole calendar months: 60 gives
                            ' AddMonths(2), which clamps to month end (the 31st plus one month may
                            ' land on the 30th); 45 adds 45 days and 0 keeps the document date.
                            If CgiorniScad > 0 AndAlso CgiorniScad Mod 30 = 0 Then
                                DataDocTMP = Me.DataDocumento.AddMonths(CgiorniScad \ 30)
                            Else
                                DataDocTMP = Me.DataDocumento.AddDays(CgiorniScad)
                            End If

                            If CopzFineMese Then

                                ' End of month moves the date to the last day of its month; the
                                ' optional extra days are added after that, so month end plus 10
                                ' lands on the 10th of the following month.
                                DataDocTMP = New Date(DataDocTMP.Year, DataDocTMP.Month, Date.DaysInMonth(DataDocTMP.Year, DataDocTMP.Month))

                                If opzgiornipostFineAttivo AndAlso Not giorniPostFine = 0 Then
                                    DataDocTMP = DataDocTMP.AddDays(giorniPostFine)
                                End If


                            End If

                            iCalcolate += 1

                            Dim importoRataBase As Decimal = ModuloFunzioniVarie2.CalcolaUltimaRata(NumRate, iCalcolate, ImportoRata, TotPagamenti)

                            ' The index is read before Add and passed to InserisciRateInDataGrid
                            ' to fill the row added on the next line.
                            Dim nextRateRow As Integer = dgRatePagamenti.Rows.Count 'riprende la prox. riga per ogni riga data sempre per sicurezza la riga dal dgcontrol e funziona perfnt

                            dgRatePagamenti.Rows.Add()

                            Me.InserisciRateInDataGrid(nextRateRow, intIDModPagamento, DataDocTMP, importoRataBase, TipoModPagamento, DescrRataSuCreditore, TotPagamenti, AccreditoSuConto, intIDConto)


                        End While
                    End Using
                End Using

            End If


        Catch ex As Exception
            MessageBox.Show("Errore durante la generazione delle rate da pulsante." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#Region " ++ Funzioni per generazione della date in base alla data del documento ++ "
    ''' <summary>
    ''' Same generation as InserisciRateInCollectionDaPulsante, with the same due date and amount
    ''' rules, but gated by Registra and always spreading the whole total, since importoSaldato
    ''' stays 0 here.
    ''' </summary>
    Public Sub InserisciRateInCollection()
        Try
            If Me.Registra = False Then Exit Sub

            For jy As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti.Rows(jy).IsNewRow = False Then
                    If Mod_SqlDataHelper.DbBoolean(dgRatePagamenti("dgAcconto", jy).Value) = False Then
                        dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(jy))
                    End If
                End If
            Next
            ' The grid is emptied entirely at this point, so every instalment is regenerated
            ' whatever its dgAcconto flag.
            dgRatePagamenti.Rows.Clear()
            Me.ScadenzePagamenti.Clear()
            Dim AccreditoSuConto As String = ""
            Dim TipoModPagamento As String = ""
            Dim DescrRataSuCreditore As String = ""
            Dim NumRate As Integer = 0
            Dim intIDModPagamento As Integer = 0
            Dim intIDConto As Integer = 0
            Dim importoSaldato As Decimal = 0
            Dim TotPagamenti As Decimal = 0
            Dim ImportoRata As Decimal = 0
            TotPagamenti = Mod_SqlDataHelper.DbDecimal(Me.txtTotImportoPagamento.Text)
            TotPagamenti -= importoSaldato 'tolgo il saldato nella rate saldate

            ' A zero or negative total only recomputes the balance, leaving the grid empty.
            If TotPagamenti <= 0 Then
                Me.RicalcolaSaldoPagamenti()
                Exit Sub
            End If

            intIDModPagamento = Mod_SqlDataHelper.DbInteger(Me.cmbPagamento.SelectedValue)
            If intIDModPagamento = 0 Then Exit Sub

            Dim giorniPostFine As Integer = 0
            Dim opzgiornipostFineAttivo As Boolean = False

            Dim dsModPag As DataSet = ModSQL_TabModalitaPagamento.SQL_DSTabModalitaPagamento("WHERE IDModPagamento = " & intIDModPagamento)
            If dsModPag IsNot Nothing AndAlso dsModPag.Tables.Count > 0 AndAlso dsModPag.Tables(0).Rows.Count > 0 Then
                Dim drModPag As DataRow = dsModPag.Tables(0).Rows(0)
                AccreditoSuConto = Mod_SqlDataHelper.SafeText(drModPag("AccreditoIn")).Trim()
                TipoModPagamento = Mod_SqlDataHelper.SafeText(drModPag("descrizione")).Trim()

                If dsModPag.Tables(0).Columns.Contains("opzGiorniAdd") Then opzgiornipostFineAttivo = Mod_SqlDataHelper.DbBoolean(drModPag("opzGiorniAdd"))
                If dsModPag.Tables(0).Columns.Contains("nGiorniAdd") Then giorniPostFine = Mod_SqlDataHelper.DbInteger(drModPag("nGiorniAdd"))
            End If

            '--- IMPORTANTE ---
            'ottiene la data del documento
            Me.DataDocumento = Me.DataDoc.Value.Date

            '--- prende l'id del conto per la modalità di pagamento selezionata ---
            intIDConto = Me.IDContoPerModalitàPag(intIDModPagamento)

            '--- prende l'id del cliente del documento ---
            Me.intIDCliente = Mod_SqlDataHelper.DbInteger(Me.txtIDCliente.Text)

            Dim strDescrDoc As String = ModSQL_AggDocumenti.DSFiltraDescrDocumento(Me.intTipoDocumento)
            DescrRataSuCreditore = strDescrDoc & " N° " & Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text) & " (" & Trim(Me.txtCliente.Text) & ") - del " & Me.DataDocumento.ToString("dd/MM/yyyy")

            '--- Verifica se ci sono delle rate salvate nel database relativamente al modalità di pagamento e le aggiunge
            Dim countRateDB As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabRatePagamenti WHERE IDModPagamento = " & intIDModPagamento)

            If countRateDB <= 0 Then
                NumRate = 1
                ImportoRata = TotPagamenti
                Dim DataScadTemp As Date = Me.DataDocumento.Date
                Dim nextRateRow As Integer = dgRatePagamenti.Rows.Count
                dgRatePagamenti.Rows.Add()
                Me.InserisciRateInDataGrid(nextRateRow, intIDModPagamento, DataScadTemp, ImportoRata, TipoModPagamento, DescrRataSuCreditore, TotPagamenti, AccreditoSuConto, intIDConto)
            Else
                NumRate = countRateDB
                ImportoRata = TotPagamenti / NumRate


                Dim iCalcolate As Integer = 0

                Dim sqlTextCalcola As String = "SELECT IDRata, nGiorniScad, IDModPagamento, PagFineMese " &
                              "FROM TabRatePagamenti " &
                              "WHERE IDModPagamento = " & intIDModPagamento &
                              " ORDER BY nGiorniScad, IDRata"

                Using cmd As SqlCommand = cl._command_for_SqlDataReader(sqlTextCalcola)
                    Using reader As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                        While reader.Read()

                            Dim CgiorniScad As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(reader, "nGiorniScad"))
                            Dim CopzFineMese As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.ReaderValue(reader, "PagFineMese"))
                            Dim DataDocTMP As Date

                            If CgiorniScad > 0 AndAlso CgiorniScad Mod 30 = 0 Then
                                DataDocTMP = Me.DataDocumento.AddMonths(CgiorniScad \ 30)
                            Else
                                DataDocTMP = Me.DataDocumento.AddDays(CgiorniScad)
                            End If

                            If CopzFineMese Then

                                DataDocTMP = New Date(DataDocTMP.Year, DataDocTMP.Month, Date.DaysInMonth(DataDocTMP.Year, DataDocTMP.Month))

                                If opzgiornipostFineAttivo AndAlso Not giorniPostFine = 0 Then
                                    DataDocTMP = DataDocTMP.AddDays(giorniPostFine)
                                End If


                            End If

                            iCalcolate += 1

                            Dim importoRataBase As Decimal = ModuloFunzioniVarie2.CalcolaUltimaRata(NumRate, iCalcolate, ImportoRata, TotPagamenti)

                            Dim nextRateRow As Integer = dgRatePagamenti.Rows.Count 'riprende la prox. riga per ogni riga data sempre per sicurezza la riga dal dgcontrol e funziona perfnt

                            dgRatePagamenti.Rows.Add()

                            Me.InserisciRateInDataGrid(nextRateRow, intIDModPagamento, DataDocTMP, importoRataBase, TipoModPagamento, DescrRataSuCreditore, TotPagamenti, AccreditoSuConto, intIDConto)


                        End While
                    End Using
                End Using

            End If


        Catch ex As Exception
            MessageBox.Show("Errore durante la generazione delle rate di pagamento." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore rate pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Copies the items into a 1-based array (slot 0 stays Nothing), exchange-sorts them ascending
    ''' with a late-bound less-than, then removes the first item and appends the next sorted one
    ''' Count times; {3,1,2} goes {1,2,1} then {2,1,2} then {1,2,3}.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)


        Dim i As Integer, j As Integer
        Dim Temp As Object

        Dim arrNew() As Object
        ' The array has Count + 1 slots so the indices match the collection's 1-based indices; an
        ' empty collection gives UBound 0 and no loop runs.
        ReDim arrNew(COLLDAORDINARE.Count)
        For i = 1 To COLLDAORDINARE.Count
            arrNew(i) = COLLDAORDINARE(i)

        Next


        For i = 1 To UBound(arrNew) - 1
            For j = (i + 1) To UBound(arrNew)
                ' Comparison is late-bound on Object, so items must be mutually comparable;
                ' mixing, for example, numbers and non-numeric text can throw at this line.
                If arrNew(j) < arrNew(i) Then
                    Temp = arrNew(i)
                    arrNew(i) = arrNew(j)
                    arrNew(j) = Temp
                End If
            Next j
        Next i

        For i = 1 To UBound(arrNew)
            ' Removing item 1 and appending keeps the count constant; after Count rounds every
            ' original item has been removed and only the sorted ones remain.
            COLLDAORDINARE.Remove(1)
            COLLDAORDINARE.Add(arrNew(i))

        Next

    End Sub

#End Region

    ''' <summary>
    ''' Adds the dgImportoRata value of every grid row into a Decimal; with no As clause the
    ''' function returns Object boxing that Decimal.
    ''' </summary>
    Public Function Somma_ImportiRate()
        Dim importoTot As Decimal
        For i As Integer = 0 To dgRatePagamenti.RowCount - 1
            ' Each cell value is Object and is added late-bound, so a cell holding non-numeric
            ' text throws here.
            importoTot += dgRatePagamenti.Item("dgImportoRata", i).Value
        Next
        Return importoTot
    End Function

End Class
