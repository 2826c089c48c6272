Imports System.Data.SqlClient
Imports FidoCoreCommon.Data
Imports FidoCoreCommon.UI
Imports ObveVik.Finestra_Modale

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies a sales document's detail lines into the stock-movement table as outgoing movements,
    ''' and keeps the detail grid in step when a row's warehouse, reference supplier, VAT code,
    ''' account type or price list is changed. The grid-editing routines write both a display text
    ''' (usually with "  (Apri...)" appended) and a hidden ID column, and most then call
    ''' CalcoliInDettagli so the row totals follow the new price or rate. Quick-payment buttons pass
    ''' their Tag to InserisciPagamentorapido, which rebuilds the payment instalments through
    ''' InserisciRateInCollection. Cell formatting marks missing serial or lot numbers and tidies
    ''' numbers typed with a leading decimal comma, while row add and remove events keep the item
    ''' counter current.
    ''' </summary>
    Sub procedAggMovimenti(ByVal intIDDOc As Integer, ByVal intIDAnagrafica As Integer, ByVal strRagSocCL As String, ByVal strDescrizioneDoc As String, _
                 ByVal intIDUtenteCorrente As Integer, ByVal intIDTipoContatto As Integer, ByVal dteDataOperazione As DateTime)
        Dim strSQL As String = ""

        Try


            ' Fixed at True, so only detail lines flagged Scarica produce movements; each is
            ' recorded as an outgoing ("SCARICO") movement with Caricato 0 and Scaricato equal to
            ' the line quantity.
            Dim blnScarica As Boolean = True
            Dim strTipoMov As String = "SCARICO"
            ' One INSERT ... SELECT writes every qualifying line in a single statement, so a
            ' document with no matching lines inserts nothing and raises no error. The unit price
            ' is the list price after three cascading discounts, each applied to the result of the
            ' one before: price 100 with Sconto1 10, Sconto2 5 and Sconto3 0 gives 100 → 90 → 85.5
            ' → 85.5. The VAT-inclusive unit price adds AliquotaIVA percent to that figure, so
            ' 85.5 at 22 gives 104.31. Warehouse name and account-type description come from
            ' correlated subqueries and are NULL when no match exists. Expiry and production dates
            ' below the datetime lower-bound literal are stored as NULL.
            strSQL = "INSERT INTO MovimentazioneArticoli " & _
                    "([DataOperazione],[IDcategorie],[categoria],[IDArticolo],[CodiceArticolo],[Descrizione],[IDAnagrafica]," & _
                    "[RagSociale_DescNominativo],[Caricato],[Scaricato],[PrezzoUnitario],[IDRegistro],[Causale],[AnnoDocumento]," & _
                    "[percRicarico],[IDListino],[IDDocumento],[IDTipoDoc],[IDMagazzino],[IDArtAssemblato],[IDUtente],[IDAliqIva]," & _
                    "[AliqIva],[IDAzienda],[TipoContatto],[QtaInArrivo],[PrzUnitarioIvato]," & _
                    "[ImportoTotale],[ImportoTotIvato],[EcoContributo],[Sconto1],[Sconto2],[Sconto3],[IDDettDoc]," & _
                    "[Magazzino],[IDTipoConto],[TipologiaConto],[TipoMovimento],[SerialeLotto],[Scadenza],[IDTipologiaArticolo]," & _
                    "[IDTaglia],[Taglia],[IDColore],[Colore],[IdFornitoreRiferimento],[NomeFornitoreRiferimento],[DataProduzioneLotto],[Reso],[TotImponibileRicavo]) " & _
                    "SELECT @DataOperazione, D.IDcategorie, D.categoria, D.IDArticolo, D.CodiceArticolo, D.Descrizione, @IDAnagrafica, @RagSocCL, 0, D.Quantità, " & _
                    "((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) * " & _
                    "D.Sconto2) / 100)) - (((((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - ((D.PrezzoUnitario * " & _
                    "D.Sconto1) / 100)) * D.Sconto2) / 100))) * D.Sconto3) / 100), 0, @Causale, D.AnnoDocumento, D.percRicarico, D.Listino, D.IDDocumento, " & _
                    "D.IDTipoDocumento, D.IDMagazzino, 0, @IDUtente, D.IDCodiceIva, D.AliquotaIVA, @IDAzienda, @TipoContatto, 0, " & _
                    "(((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) * D.Sconto2) / 100)) - " & _
                    "(((((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - ((D.PrezzoUnitario * " & _
                    "D.Sconto1) / 100)) * D.Sconto2) / 100))) * D.Sconto3) / 100)) + (((((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - " & _
                    "((D.PrezzoUnitario * " & _
                    "D.Sconto1) / 100)) * D.Sconto2) / 100)) - (((((D.PrezzoUnitario - ((D.PrezzoUnitario * D.Sconto1) / 100)) - (((D.PrezzoUnitario - " & _
                    "((D.PrezzoUnitario * D.Sconto1) / 100)) * " & _
                    "D.Sconto2) / 100))) * D.Sconto3) / 100)) * D.AliquotaIVA) / 100), D.TotaleImponibile, " & _
                    "D.TotaleImponibile + D.TotaleImposta, D.EcoContributo, D.Sconto1, D.Sconto2, D.Sconto3, D.IDRiga, (SELECT M.Magazzino FROM TabMagazzini M WHERE M.IDMagazzino = D.IDMagazzino), " & _
                    "D.IDTipoConto, (SELECT TC.Tipologia FROM Tab_TipoConto TC WHERE TC.IDTipoConto = D.IDTipoConto), @TipoMovimento, " & _
                    "D.SerialeLotto, CASE WHEN D.Scadenza IS NULL THEN NULL WHEN D.Scadenza < CONVERT(datetime, '17530101', 112) THEN NULL ELSE D.Scadenza END, D.IDTipologiaArticolo, " & _
                    "D.IDTaglia, D.Taglia, D.IDColore, D.Colore, D.IdFornitoreRiferimento, D.NomeFornitoreRiferimento, CASE WHEN D.DataProduzioneLotto IS NULL THEN NULL WHEN D.DataProduzioneLotto < CONVERT(datetime, '17530101', 112) THEN NULL ELSE D.DataProduzioneLotto END, D.Reso, D.TotImponibileRicavo " & _
                    "FROM TabDocumenti_Dettaglio D " & _
                    "WHERE D.IDDocumento = @IDDocumento AND D.Scarica = @Scarica AND D.IDArticolo <> 0 AND D.IDTipologiaArticolo <> 5"

            Using cnSQL As New System.Data.SqlClient.SqlConnection(DB_connessione.strConnServer)

                Using cmSQL As New System.Data.SqlClient.SqlCommand(strSQL, cnSQL)

                    ' Only the date part is kept, so every movement from one call carries a
                    ' midnight timestamp for the operation day.
                    cmSQL.Parameters.Add("@DataOperazione", SqlDbType.DateTime).Value = dteDataOperazione.Date
                    cmSQL.Parameters.Add("@IDAnagrafica", SqlDbType.Int).Value = intIDAnagrafica
                    cmSQL.Parameters.Add("@RagSocCL", SqlDbType.NVarChar).Value = strRagSocCL
                    cmSQL.Parameters.Add("@Causale", SqlDbType.NVarChar).Value = strDescrizioneDoc
                    cmSQL.Parameters.Add("@IDUtente", SqlDbType.Int).Value = intIDUtenteCorrente
                    ' The company ID is read from form state, not from a parameter, so it must
                    ' already be set when this runs.
                    cmSQL.Parameters.Add("@IDAzienda", SqlDbType.Int).Value = intIDAziendaCorrente
                    cmSQL.Parameters.Add("@TipoContatto", SqlDbType.Int).Value = intIDTipoContatto
                    cmSQL.Parameters.Add("@TipoMovimento", SqlDbType.NVarChar).Value = strTipoMov
                    cmSQL.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDOc
                    cmSQL.Parameters.Add("@Scarica", SqlDbType.Bit).Value = blnScarica

                    cnSQL.Open()
                    cmSQL.ExecuteNonQuery()

                End Using
            End Using

        Catch ex As Exception
            ' Errors are shown together with the full SQL text and are not rethrown, so the caller
            ' carries on as if the insert had succeeded.
            MessageBox.Show("Errore in procedAggMovimenti:" & vbCrLf & ex.Message & vbCrLf & vbCrLf &
                 "SQL:" & vbCrLf & strSQL)
        End Try
    End Sub

    Sub AggiungiRigaADataset()

        Dim nrow As DataRow

        'Aggiunge questa riga al datatable

        nrow = dsDettagliEMovimenti.Tables("TabDocumenti_Dettaglio").NewRow

        ' Fixed placeholder values; the new row goes straight into the bound table, and the grid
        ' is refreshed so it appears at once.
        nrow("Descrizione") = "ALFKI"
        nrow("Quantità") = "123"

        'aggiunge la riga 
        dsDettagliEMovimenti.Tables("TabDocumenti_Dettaglio").Rows.Add(nrow)

        Me.dgDettagli.Refresh()

    End Sub

    Private Sub lnkCancellaDataSaldo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        ' Clears the balance date shown on the form; this only changes the text box.
        Me.txtDataSaldoDoc.Text = ""
    End Sub

    Private Sub linkModDataSaldoDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked

        ' Opens the balance-date dialog for the current invoice, with this form as owner.
        ' txtIDFattura must hold a whole number or CInt throws before the dialog opens.
        Dim frmFinestraImmagine As New FrmAggDataSaldoDoc
        Dim intIDFattura As Integer = CInt(txtIDFattura.Text)
        Dim dteDataSaldoDoc As String

        frmFinestraImmagine.Owner = Me

        ' "  /  /" is the text of the masked box when no date has been typed, and it is passed on
        ' as Nothing rather than as a half-empty date.
        If txtDataSaldoDoc.Text = "  /  /" Then
            dteDataSaldoDoc = Nothing
        Else
            dteDataSaldoDoc = Trim(txtDataSaldoDoc.Text)
        End If

        frmFinestraImmagine.Inizializza(Me, intIDFattura, dteDataSaldoDoc)
        frmFinestraImmagine.ShowDialog()
        frmFinestraImmagine.Dispose()

    End Sub

    ' carica da collection il pagamento rapido indicato nella posizione indicata

    Sub InserisciPagamentorapido(inIDModPag As Integer)

        ' Focus goes back to the barcode box first, so scanning can continue whatever path the
        ' method takes.
        txtBarcode.Focus()

        ' Payments are generated only for a document that has at least one detail line.
        If dgDettagli.RowCount = 0 Then
            Exit Sub
        End If


        If dgRatePagamenti.RowCount <> 0 Then

            ' Existing instalments would be replaced, so the user must confirm. The combo is set
            ' only when the user confirms, so it shows the new payment mode only with the new
            ' instalments.
            Dim result As DialogResult = MessageBox.Show("Verranno cancellati tutti i pagamenti inseriti inseriti " & vbCrLf & _
            "Vuoi proseguire?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then

                cmbPagamento.SelectedValue = inIDModPag

                ' The instalments are regenerated and the balance recalculated, as in the branch
                ' with no existing instalments.
                InserisciRateInCollection()
                RicalcolaSaldoPagamenti()

            End If

        Else

            ' With no instalments yet, there is nothing to confirm: the instalments are generated
            ' and the balance recalculated at once.
            InserisciRateInCollection()
            RicalcolaSaldoPagamenti()

        End If

    End Sub


    Private Sub btnPagRapido1_Click(sender As Object, e As EventArgs) Handles btnPagRapido1.Click

        txtBarcode.Focus()

        Try

            ' Tag holds a payment-mode ID; 0 means no quick payment is assigned to this button, so
            ' the click does nothing. Any exception raised while applying it is caught and
            ' ignored.
            If btnPagRapido1.Tag = 0 Then
                Exit Sub
            End If

            InserisciPagamentorapido(btnPagRapido1.Tag)

            txtBarcode.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPagRapido2_Click(sender As Object, e As EventArgs) Handles btnPagRapido2.Click

        txtBarcode.Focus()

        Try

            ' Same rule as the first quick-payment button: Tag 0 means the button is unassigned.
            If btnPagRapido2.Tag = 0 Then
                Exit Sub
            End If

            InserisciPagamentorapido(btnPagRapido2.Tag)

            txtBarcode.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPagRapido3_Click(sender As Object, e As EventArgs) Handles btnPagRapido3.Click

        txtBarcode.Focus()

        Try

            ' Same rule as the first quick-payment button: Tag 0 means the button is unassigned.
            If btnPagRapido3.Tag = 0 Then
                Exit Sub
            End If

            InserisciPagamentorapido(btnPagRapido3.Tag)

            txtBarcode.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnPagRapido4_Click(sender As Object, e As EventArgs) Handles btnPagRapido4.Click

        txtBarcode.Focus()

        Try

            ' Same rule as the first quick-payment button: Tag 0 means the button is unassigned.
            If btnPagRapido4.Tag = 0 Then
                Exit Sub
            End If

            InserisciPagamentorapido(btnPagRapido4.Tag)

            txtBarcode.Focus()

        Catch ex As Exception

        End Try

    End Sub

    Sub ModificaMagazzinoInDg(ByVal intIDMag As Integer, ByVal Descriz As String, numRiga As Integer)

        Try

            ' Out-of-range row indexes are ignored silently; this is the only grid-editing routine
            ' here that checks the index.
            If numRiga < 0 OrElse numRiga >= dgDettagli.RowCount Then Exit Sub

            ' ID 0 means no warehouse, and the cell gets only the generic "Magazzino  (Apri...)"
            ' prompt.
            If intIDMag = 0 Then
                dgDettagli.Item(nCol_Magazzino, numRiga).Value = "Magazzino  (Apri...)"
            Else
                dgDettagli.Item(nCol_Magazzino, numRiga).Value = Mod_SqlDataHelper.SafeText(Descriz).Trim & "  (Apri...)"
            End If
            dgDettagli.Item("colIDMagazzino", numRiga).Value = intIDMag

            'Riuso i dati della riga per la giacenza (stessa logica ricerca righe identificative, senza RicavaDatiArticolo)
            Dim tipologiaArt As Integer = Mod_SqlDataHelper.DbInteger(dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value)
            ' Size, colour, serial/lot, lot dates and reference supplier are read from the row
            ' itself, so stock is looked up for the same variant and lot in the newly chosen
            ' warehouse.
            Dim taglia As String = Mod_SqlDataHelper.SafeText(dgDettagli.Item(ncol_Taglia, numRiga).Value).Trim
            Dim colore As String = Mod_SqlDataHelper.SafeText(dgDettagli.Item(ncol_Colore, numRiga).Value).Trim
            Dim seriale As String = Mod_SqlDataHelper.SafeText(dgDettagli.Item(ncol_SerialeLotto, numRiga).Value).Trim
            Dim dtScadLotto As Date? = Mod_SqlDataHelper.ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, numRiga).Value)
            Dim dtProdLotto As Date? = Mod_SqlDataHelper.ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, numRiga).Value)
            Dim idFornRif As Integer = Mod_SqlDataHelper.DbInteger(dgDettagli.Item(ncol_IdFornRif, numRiga).Value)
            Dim idart As Integer = Mod_SqlDataHelper.DbInteger(dgDettagli.Item(nCol_IDarticolo, numRiga).Value)
            ' The stock figure is recomputed for the new warehouse; a failure in the lookup lands
            ' in the catch below after the warehouse cells have already been updated.
            dgDettagli.Item(ncol_Giacenza, numRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(idart, intIDMag, tipologiaArt,
                                taglia, colore, seriale, dtScadLotto, dtProdLotto, idFornRif, 0)

        Catch ex As Exception

            MessageBox.Show("Errore durante la modifica del magazzino in griglia." & vbCrLf & "Dettaglio errore: " & ex.Message,
                "Errore magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Sub ModificaFornitoreRifInDg(ByVal intIDFornitoreRIf As Integer, ByVal strFornitoreRif As String, numRiga As Integer)

        ' ID 0 clears the supplier name. The hidden ID column is written in both cases, and the
        ' row index must be valid because nothing here checks it.
        If intIDFornitoreRIf = 0 Then
            dgDettagli.Item("NomeFornitoreRif", numRiga).Value = ""
        Else
            dgDettagli.Item("NomeFornitoreRif", numRiga).Value = strFornitoreRif
        End If
        dgDettagli.Item("IdFornRiferimento", numRiga).Value = intIDFornitoreRIf

    End Sub

    Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Integer, ByVal DescrAliqIva As String, numRiga As Integer)

        Dim dec_IvaCalcolata As Decimal

        ' ID 0 shows a "choose rate" prompt in place of a description, and the hidden ID column is
        ' still set to 0.
        If int_IDCodIva = 0 Then
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If

        dgDettagli.Item(nCol_IDCodIva, numRiga).Value = int_IDCodIva

        'ricalcola Iva 
        dec_IvaCalcolata = CalcoloIVA(dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value, int_IDCodIva)
        ' The VAT-inclusive unit price is computed from the four-decimal net price and the new VAT
        ' code before CalcoliInDettagli runs, so the row totals use the new rate.
        dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = dec_IvaCalcolata

        CalcoliInDettagli(numRiga)

    End Sub


    Sub ModificaTipoContoInDg(ByVal intID As Integer, ByVal Descriz As String, numRiga As Integer)

        ' ID 0 shows the generic account-type prompt; the hidden ID column takes the value in both
        ' cases.
        If intID = 0 Then
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = intID

    End Sub

    Sub ModificaListiniInDg(intIDArt As Integer, int_Listino As Integer, numRiga As Integer)

        Dim dt_LisPrezzi As DataSet
        Dim dec_PrezzoSDatoLaNgc As Decimal
        Dim dec_PrezzoIvatoSDatoLaNgc As Decimal
        Dim intx As Integer


        ' Prices for this article and list are fetched first. When several rows come back, each
        ' one overwrites the same cells, so the last row wins; when none come back, the row keeps
        ' its current prices.
        dt_LisPrezzi = SQL_TabListiniPrezzi(CStr(intIDArt), CStr(int_Listino))


        'Prende i prezzi del listino scelto e li mette nei corrispondenti campi anche in colonne nascoste
        For intx = 0 To dt_LisPrezzi.Tables(0).Rows.Count - 1
            dec_PrezzoSDatoLaNgc = CDec(dt_LisPrezzi.Tables(0).Rows(intx)("Prezzo"))
            dec_PrezzoIvatoSDatoLaNgc = CDec(dt_LisPrezzi.Tables(0).Rows(intx)("PrezzoIvato"))
            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = dec_PrezzoSDatoLaNgc
            dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = dec_PrezzoSDatoLaNgc
            dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = dec_PrezzoIvatoSDatoLaNgc

        Next

        ' List 0 is shown as "Nessun Listino"; any other ID has its name looked up and the
        ' "(Apri...)" suffix added.
        If int_Listino = 0 Then
            dgDettagli.Item(ncol_ModListino, numRiga).Value = "Nessun Listino"
        Else
            dgDettagli.Item(ncol_ModListino, numRiga).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(int_Listino) & "  (Apri...)"
        End If
        dgDettagli.Item(nCol_Listino, numRiga).Value = int_Listino

        ' Totals are recalculated from the new prices before formatting, so they use the unrounded
        ' net price.
        CalcoliInDettagli(numRiga)

        'crea, mettici dentro prezzo senza iva dalla griglia dettaglio e formattalo
        Dim dec_prod As Decimal = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
        ' The net price goes through txtValoreCella and back into the grid as formatted text,
        ' rounded to the decimals set in the parameters table; after this the cell holds a string,
        ' not a Decimal.
        txtValoreCella.Text = FormatNumber(dec_prod, ModSQL_TabParametri.SQL_intNumDecPrz())
        'Rimetto nella griglia il valore formattato
        dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = FormatNumber(txtValoreCella.Text, ModSQL_TabParametri.SQL_intNumDecPrz())

    End Sub

    Function verificaInsDataScadenzaLottoSuRiga(numRiga As Integer) As Boolean

        ' Only type 2 (lot) rows are checked; every other type returns True with no check.
        If Not IsDBNull(dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value) AndAlso dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value = 2 Then
            If IsDBNull(dgDettagli.Item(ncol_IDTipologiaArt, numRiga).Value) Then
                Return True
            Else
                'Se l'articolo ha id 2 cioè è lotto, controlla la data scadenza che sia valida, altrimenti segnala errore
                If ver_InserimentoData.VerificaInserimentoData(dgDettagli.Item(ncol_DataScadLotto, numRiga).Value) = False Then
                    ' On a bad expiry date, the lot columns are made visible and the expiry cell
                    ' is selected so the user can correct it, and False tells the caller to stop.
                    MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "errore")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item(ncol_DataScadLotto, numRiga).Selected = True
                    Return False
                Else
                    Return True
                End If
            End If
        Else
            Return True
        End If

    End Function

    Private Sub dgDettagli_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting

        ' w and z are the row and column being painted; negative values belong to header cells.
        Dim w, z As Integer
        Dim bolRow As Boolean
        Dim bolCol As Boolean

        w = e.RowIndex
        z = e.ColumnIndex
        bolRow = (w >= 0)
        bolCol = (z >= 0)

        'Se la riga è maggiore di 0 e la colonna pure allora..
        If bolRow = True AndAlso bolCol = True Then

            'Variabile che contiene la riga da formattare
            Dim row As DataGridViewRow = Me.dgDettagli.Rows(w)

            ' Every painted cell resets the whole row's background, white when grid editing is on
            ' and light cyan when it is off.
            If chkAbilitaScritturaInDg.Checked = True Then
                row.DefaultCellStyle.BackColor = Color.White
            Else
                row.DefaultCellStyle.BackColor = Color.LightCyan
            End If


            'Stringa che rapresenta la colonna della cella da formattare
            Dim columnName As String = dgDettagli.Columns(z).Name

            'colora le celle relative all'importo di grigio chiaro
            dgDettagli.Rows(w).Cells("Importo").Style.BackColor = Color.Gainsboro

            'riga che mette come ricerca il tipo articolo nelal colonna IDTipologiaArt
            Dim lngIDtipologiaArt As Integer = dgDettagli.Item(ncol_IDTipologiaArt, w).Value

            'Se la tipologia articolo è Batch  cioè 3  evidenzia in giallo la colonna SerialeLotto, in rosso se seriale è a vuoto
            If lngIDtipologiaArt = 3 Then

                'Se la colonna è SerialeLotto scrivi seriale mancante e la colonna la evidenzia
                If columnName = "SerialeLotto" Then

                    ' A blank serial on a batch row is replaced by the text "Seriale mancante" in
                    ' the cell value itself, so code that reads SerialeLotto later will see that
                    ' text and not an empty value. The red text marks both a newly written and an
                    ' already written placeholder, while a real serial is shown in black.
                    If IsDBNull(dgDettagli.Item("SerialeLotto", w).Value) Or VerificaLunghezzaNulla.Len2(CType(dgDettagli.Item("SerialeLotto", w).Value, String)) = 0 Then
                        dgDettagli.Item("SerialeLotto", w).Value = "Seriale mancante"
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Red
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", w).Value <> "Seriale mancante" Then
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Black
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", w).Value = "Seriale mancante" Then
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Red
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow
                    End If

                End If


            ElseIf lngIDtipologiaArt = 2 Then
                'Se la tipologia articolo è Lotto 'controlla che SerialeLotto nel Dataset e il Lotto nella Datagrid non siano vuoti e nel caso scrivilo
                If columnName = "SerialeLotto" Then

                    ' Same handling for lot rows with the text "Lotto mancante": the placeholder
                    ' becomes the cell value and is shown in red on light yellow.
                    If IsDBNull(dgDettagli.Item("SerialeLotto", w).Value) Or VerificaLunghezzaNulla.Len2(CType(dgDettagli.Item("SerialeLotto", w).Value, String)) = 0 Then
                        dgDettagli.Item("SerialeLotto", w).Value = "Lotto mancante"
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Red
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow

                    ElseIf dgDettagli.Item("SerialeLotto", w).Value <> "Lotto mancante" Then
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Black
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", w).Value = "Lotto mancante" Then
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.ForeColor = System.Drawing.Color.Red
                        dgDettagli.Rows(w).Cells("SerialeLotto").Style.BackColor = System.Drawing.Color.LightYellow
                    End If

                End If
            End If


            If columnName = "Quantità" Then

                ' A value typed with a leading decimal comma, such as ",5", is reformatted through
                ' FormatNumber so it gets a leading zero in the cell.
                If Convert.ToString(dgDettagli.Item(nCol_Quantità, w).Value).ToString.StartsWith(",") = True Then

                    dgDettagli.Item(nCol_Quantità, w).Value = FormatNumber(dgDettagli.Item("Quantità", w).Value)

                End If

            End If


            If columnName = "Sconto1" Then

                ' Same leading-comma clean-up for the first discount percentage.
                If Convert.ToString(dgDettagli.Item(nCol_Sconto1, w).Value).ToString.StartsWith(",") = True Then

                    dgDettagli.Item(nCol_Sconto1, w).Value = FormatNumber(dgDettagli.Item(nCol_Sconto1, w).Value)

                End If

            End If


            If columnName = "Sconto2" Then

                ' Same leading-comma clean-up for the second discount percentage.
                If Convert.ToString(dgDettagli.Item(nCol_Sconto2, w).Value).ToString.StartsWith(",") = True Then

                    dgDettagli.Item(nCol_Sconto2, w).Value = FormatNumber(dgDettagli.Item(nCol_Sconto2, w).Value)

                End If

            End If


            If columnName = "Sconto3" Then

                ' Same leading-comma clean-up for the third discount percentage.
                If Convert.ToString(dgDettagli.Item(nCol_Sconto3, w).Value).ToString.StartsWith(",") = True Then

                    dgDettagli.Item(nCol_Sconto3, w).Value = FormatNumber(dgDettagli.Item(nCol_Sconto3, w).Value)

                End If

            End If

        Else
            ' Header cells are marked as formatted so the grid does no further formatting of its
            ' own on them.
            e.FormattingApplied = True
        End If


    End Sub

    Function TipologiaPagamenti_Inserita() As Boolean

        ' An empty payment-mode combo always fails, whatever instalments exist.
        If VerificaLunghezzaNulla.Len2(Me.cmbPagamento.Text) = 0 Then

            MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf &
                            "Selezionarla dal menù a tendina e rigenerare i pagamenti nella scheda: Scadenze Pagamenti", "",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False

        ElseIf Me.dgRatePagamenti.RowCount <> 0 Then

            'Controlla di modalietà di pagamento e acconto a FALSE
            If dgRatePagamenti.Item("dgIDModPagamento", 0).Value = 0 And _
               dgRatePagamenti.Item("dgAcconto", 0).Value = False Then
                MessageBox.Show("Attenzione!! Non è stata scelta la modalità di pagamento!" & vbCrLf &
                      "Selezionarla dal menù a tendina " & vbCrLf &
                    "e rigenerare i pagamenti nella scheda: Scadenze Pagamenti.", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            Return True

        Else

            ' With a mode chosen and no instalments generated yet, the check passes.
            Return True

        End If

    End Function

    Private Sub dgDettagli_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellClick

        If Me.dgDettagli.Rows.Count = 0 Then ' Se il numero delle righe è 0 , esce
            Exit Sub
        End If

        ' The row and column come from the grid's current cell, not from the event arguments.
        Dim currentRowIndex As Integer = Me.dgDettagli.CurrentRow.Index
        Dim currentColumnIndex As Integer = Me.dgDettagli.CurrentCell.ColumnIndex


        ' Only a click on the CalcRitAcconto column toggles the withholding flag, and the document
        ' totals are recalculated at once so they reflect the change.
        If dgDettagli.Rows(currentRowIndex).Cells.Item("CalcRitAcconto").ColumnIndex = currentColumnIndex Then

            'Inverte o abbassa il booleo RitAcconto
            If dgDettagli.Item("CalcRitAcconto", currentRowIndex).Value = False Then
                dgDettagli.Item("CalcRitAcconto", currentRowIndex).Value = True
            Else
                dgDettagli.Item("CalcRitAcconto", currentRowIndex).Value = False
            End If

            CalcoloTotali()

        End If

    End Sub

    Sub TotRigheInDatagrid()
        ' The count includes every grid row, so a new-row placeholder line, if the grid shows one,
        ' is counted as well.
        lblNumRighe.Text = "N.voci:  " & CStr(dgDettagli.RowCount)
    End Sub

    Private Sub dgDettagli_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        ' Keeps the item counter current when rows are added, including rows that arrive through
        ' the data binding.
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub

End Class
