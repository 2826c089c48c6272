Imports ClosedXML.Excel

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carica il documento necessario, recuperando tutti i dettagli associati all'ID documento.
    ''' </summary>
    ''' <param name="intIDDoc">ID del documento da caricare.</param>
    ''' <remarks>Questa subroutine carica un documento in base all'ID fornito, popolando il datagrid con i dettagli del documento e aggiornando i totali associati.</remarks>
    Sub SQLvisDettDocCaricato(intIDDoc As Integer)
        ' Index of the grid row being filled; it is set from RowCount just before each Rows.Add,
        ' so new rows are appended after any rows already in the grid.
        Dim i As Integer = 0
        Dim StrSQL As String
        ' Rows are filtered by the numeric document ID and sorted by nPos, so the grid shows lines
        ' in their saved position order.
        StrSQL = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & intIDDoc & _
            "ORDER BY nPos"
        ' With CloseConnection the underlying connection closes when this reader is closed.
        Dim dbRead As SqlClient.SqlDataReader = cl._command_for_SqlDataReader(StrSQL).ExecuteReader(CommandBehavior.CloseConnection)
        Dim intNumPos As Integer
        Dim intIDRiga As Integer
        Dim strNumeroDocumento As String
        Dim strCodiceArticolo As String
        Dim strDescrizione As String
        Dim intIDArticolo As Integer
        Dim strUnitàMisura As String
        Dim intIDAliquota As Integer
        Dim sngAliquotaIVA As Single
        Dim sngQuantità As Single
        Dim sngQtaConsegnata As Single
        Dim sngQtaDaConsegnare As Single
        Dim sngNumColli As Single
        Dim strListino As String
        Dim intListino As Integer
        Dim decPrezzoUnitario As Decimal
        Dim sngSconto1 As Single
        Dim sngSconto2 As Single
        Dim sngSconto3 As Single
        Dim decTotaleImponibile As Decimal
        Dim decTotaleImposta As Decimal
        Dim intIDMagazzino As Integer
        Dim sngProvvigione As Single
        Dim sngPrezzoAcquisto As Single
        Dim boolScarica As Boolean
        Dim boolCalcRitAcconto As Boolean
        Dim IDTipoContoOmaggio As Integer
        Dim IDDocumentodiAcquisto As Integer
        Dim IDTipoDocumentodiAcquisto As Integer
        Dim IDTipologiaArt_Letto As Integer
        Dim Lotto As String
        ' Nullable so that a missing expiry date stays empty instead of becoming a default Date.
        Dim Scadenza As Date? = Nothing
        Dim IDCategoria As Integer
        Dim PercRic As Single
        Dim IDTaglia As Integer
        Dim IDColore As Integer
        Dim Colore As String
        Dim Taglia As String
        Dim dataProdLotto As Date? = Nothing
        Dim IDFornitoreRif As Integer
        Dim FornitoreRif As String
        Dim IDCentroDiCosto As Integer
        ' These accumulators are declared outside the loop so that they carry running totals
        ' across all rows of the document.
        Dim TotImponibileRicavo As Decimal
        Dim Costo As Decimal
        Dim TotVenduto As Decimal
        Dim Ricavo As Decimal
        Dim TotQtà As Single

        Do While dbRead.Read
            ' A NULL position is loaded as 0 rather than left empty.
            If dbRead.Item("nPos") Is DBNull.Value Then
                intNumPos = 0
            Else
                intNumPos = dbRead.Item("nPos")
            End If
            intIDRiga = dbRead.Item("IDRiga")
            ' The parameter is overwritten with the row's own IDDocumento, which matches the WHERE
            ' filter, or with 0 when that column is NULL.
            intIDDoc = IIf(dbRead.Item("IDDocumento") Is DBNull.Value, 0, dbRead.Item("IDDocumento"))
            strNumeroDocumento = IIf(dbRead.Item("NumeroDocumento") Is DBNull.Value, "", dbRead.Item("NumeroDocumento"))
            strCodiceArticolo = dbRead.Item("CodiceArticolo").ToString
            strDescrizione = dbRead.Item("Descrizione").ToString
            intIDArticolo = IIf(dbRead.Item("IDarticolo") Is DBNull.Value, 0, dbRead.Item("IDarticolo"))
            strUnitàMisura = dbRead.Item("UnitàMisura").ToString
            intIDAliquota = IIf(dbRead.Item("IDCodiceIva") Is DBNull.Value, 0, dbRead.Item("IDCodiceIva"))
            sngAliquotaIVA = dbRead.Item("AliquotaIVA")
            sngQuantità = dbRead.Item("Quantità")
            sngQtaConsegnata = IIf(dbRead.Item("QtaConsegnata") Is DBNull.Value, 0, dbRead.Item("QtaConsegnata"))
            sngQtaDaConsegnare = IIf(dbRead.Item("QtaDaConsegnare") Is DBNull.Value, 0, dbRead.Item("QtaDaConsegnare"))
            sngNumColli = IIf(dbRead.Item("NumColli") Is DBNull.Value, 0, dbRead.Item("NumColli")) 'controllare se si tratta fi float o int
            strListino = IIf(dbRead.Item("Categoria") Is DBNull.Value, "", dbRead.Item("Categoria"))
            intListino = IIf(dbRead.Item("Listino") Is DBNull.Value, 0, dbRead.Item("Listino"))
            decPrezzoUnitario = dbRead.Item("PrezzoUnitario")
            sngSconto1 = IIf(dbRead.Item("Sconto1") Is DBNull.Value, 0, dbRead.Item("Sconto1"))
            sngSconto2 = IIf(dbRead.Item("Sconto2") Is DBNull.Value, 0, dbRead.Item("Sconto2"))
            sngSconto3 = IIf(dbRead.Item("Sconto3") Is DBNull.Value, 0, dbRead.Item("Sconto3"))
            decTotaleImponibile = dbRead.Item("TotaleImponibile")
            decTotaleImposta = dbRead.Item("TotaleImposta")
            intIDMagazzino = IIf(dbRead.Item("IDMagazzino") Is DBNull.Value, 0, dbRead.Item("IDMagazzino"))
            sngPrezzoAcquisto = dbRead.Item("PrezzoAcquisto")
            sngProvvigione = dbRead.Item("Provvigione")
            boolCalcRitAcconto = IIf(dbRead.Item("CalcRitAcconto") Is DBNull.Value, 0, dbRead.Item("CalcRitAcconto"))
            ' intTipoDocumento does not change inside the loop. For the listed types the Scarica
            ' column is read on every row; for any other type boolScarica is never assigned and
            ' stays False for every row.
            Select Case intTipoDocumento
                Case 1, 2, 7, 12, 16 'qui sotto viene poi "filtrato" per caricare il formato corretto del datagrid
                    boolScarica = dbRead.Item("Scarica")
                Case Else
            End Select

            ' IDTipologiaArticolo drives several later branches: 99 is handled as a descriptive
            ' row, and 5 and 99 are both left out of the quantity total.
            IDTipologiaArt_Letto = IIf(dbRead.Item("IDTipologiaArticolo") Is DBNull.Value, 0, dbRead.Item("IDTipologiaArticolo"))
            Lotto = IIf(dbRead.Item("SerialeLotto") Is DBNull.Value, "", dbRead.Item("SerialeLotto"))
            Scadenza = ToNullableDate(ReaderValue(dbRead, "Scadenza"))
            IDCategoria = IIf(dbRead.Item("IDCategorie") Is DBNull.Value, 0, dbRead.Item("IDCategorie"))
            IDTipoContoOmaggio = IIf(dbRead.Item("IDTipoConto") Is DBNull.Value, 0, dbRead.Item("IDTipoConto"))
            IDDocumentodiAcquisto = IIf(dbRead.Item("IDDocIncluso") Is DBNull.Value, 0, dbRead.Item("IDDocIncluso"))
            IDTipoDocumentodiAcquisto = IIf(dbRead.Item("IDTipoDocIncluso") Is DBNull.Value, 0, dbRead.Item("IDTipoDocIncluso"))
            IDTaglia = IIf(dbRead.Item("IDTaglia") Is DBNull.Value, 0, dbRead.Item("IDTaglia"))
            IDColore = IIf(dbRead.Item("IDColore") Is DBNull.Value, 0, dbRead.Item("IDColore"))
            Taglia = dbRead.Item("Taglia").ToString
            Colore = dbRead.Item("Colore").ToString
            dataProdLotto = ToNullableDate(ReaderValue(dbRead, "DataProduzioneLotto"))
            IDFornitoreRif = IIf(dbRead.Item("IdFornitoreRiferimento") Is DBNull.Value, 0, dbRead.Item("IdFornitoreRiferimento"))
            FornitoreRif = IIf(dbRead.Item("NomeFornitoreRiferimento") Is DBNull.Value, "", dbRead.Item("NomeFornitoreRiferimento"))
            IDCentroDiCosto = IIf(dbRead.Item("IDCentroDicosto") Is DBNull.Value, 0, dbRead.Item("IDCentroDicosto"))

            'aggiungo la riga al datagrid
            PercRic = SQL_ricavaPercRic(intIDArticolo, intListino)
            ' Read from the database and stored on the row; it takes no part in the totals
            ' computed below.
            TotImponibileRicavo = IIf(dbRead.Item("TotImponibileRicavo") Is DBNull.Value, 0, dbRead.Item("TotImponibileRicavo"))

            i = dgDettagli.RowCount
            dgDettagli.Rows.Add()


            dgDettagli.Item("Col_nPos", i).Value = intNumPos
            dgDettagli.Item(nCol_IDRiga, i).Value = intIDRiga
            dgDettagli.Item(nCol_IDDocumento, i).Value = intIDDoc
            dgDettagli.Item(nCol_NumDoc, i).Value = strNumeroDocumento
            dgDettagli.Item(nCol_CodArticolo, i).Value = strCodiceArticolo
            dgDettagli.Item(nCol_categoria, i).Value = strListino
            dgDettagli.Item(nCol_Descrizione, i).Value = strDescrizione
            dgDettagli.Item(nCol_UnitàM, i).Value = strUnitàMisura
            dgDettagli.Item(nCol_Quantità, i).Value = sngQuantità
            dgDettagli.Item(ncol_QtaConsegnata, i).Value = sngQtaConsegnata
            dgDettagli.Item(ncol_QtaDaConsegnare, i).Value = sngQtaDaConsegnare
            dgDettagli.Item(nCol_Listino, i).Value = intListino
            If sngNumColli <> 0 Then dgDettagli.Item(ncol_NumColli, i).Value = sngNumColli

            If intIDArticolo = 0 Then
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRiga
            End If

            'controlliamo se si tratta di una riga normale o descrittiva
            If IDTipologiaArt_Letto = 99 Or intIDArticolo = 0 Then
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", i).Value = My.Resources.edita_InRiga
            End If
            If IDTipologiaArt_Letto <> 99 Then 'qui carichiamo tutti i tipi di riga tranne quella descrittiva
                ' An IVA code ID of 0 shows a prompt instead of a description; otherwise the
                ' description is looked up and given the "(Apri...)" suffix.
                If intIDAliquota = 0 Then
                    dgDettagli.Item(nCol_AliquotaIVA, i).Value = "Selezionare Aliquota"
                Else
                    dgDettagli.Item(nCol_AliquotaIVA, i).Value = SQL_RicavaDescrIva(intIDAliquota).ToString & "  (Apri...)"
                End If

                If IDCentroDiCosto = 0 Then
                    dgDettagli.Item(ncol_CentroDiCosto, i).Value = "Centri di Costo  (Apri...)"
                Else
                    ' The cost-centre description is read with a per-row scalar query; an ID of 0
                    ' skips the lookup and shows placeholder text.
                    Dim CentroDiCosto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & IDCentroDiCosto & "'"))
                    dgDettagli.Item(ncol_CentroDiCosto, i).Value = CentroDiCosto & "  (Apri...)"
                End If
                dgDettagli.Item(ncol_IDCentroDiCosto, i).Value = IDCentroDiCosto

                If intIDArticolo <> 0 Then
                    dgDettagli.Item(nCol_StoricoPrz, i).Value = "Storico Prezzi"
                End If

                If IDTipoContoOmaggio = 0 Then
                    dgDettagli.Item(ncol_TipoConto, i).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim TipoConto As String
                    TipoConto = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & IDTipoContoOmaggio))
                    dgDettagli.Item(ncol_TipoConto, i).Value = TipoConto & "  (Apri...)"
                End If
            Else 'in questo caso è una riga descrittiva, e quindi riempiamo solo le colonne disponibili
                dgDettagli.Item(nCol_AliquotaIVA, i).Value = ""
                dgDettagli.Item(nCol_StoricoPrz, i).Value = ""
                dgDettagli.Item(ncol_CentroDiCosto, i).Value = ""
            End If

            ' Price list, warehouse and location cells are filled only for rows linked to an
            ' article; rows with article ID 0 get empty strings.
            If intIDArticolo <> 0 Then
                If intListino = 0 Then
                    dgDettagli.Item(ncol_ModListino, i).Value = "Nessun Listino"
                Else
                    dgDettagli.Item(ncol_ModListino, i).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intListino) & "  (Apri...)"
                End If

                If intIDMagazzino = 0 Then
                    dgDettagli.Item(nCol_Magazzino, i).Value = "Magazzino  (Apri...)"
                Else
                    Dim NomeMagazzino As String
                    NomeMagazzino = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))
                    dgDettagli.Item(nCol_Magazzino, i).Value = NomeMagazzino & "  (Apri...)"
                End If
                ' The location depends on both the article and the row's warehouse, so it is
                ' resolved per row, even when the warehouse ID is 0.
                Dim Ubicazione As String = FiltraUbicazione(intIDArticolo, intIDMagazzino)
                dgDettagli.Item("colUbicazioneMag", i).Value = Ubicazione

                dgDettagli.Item(nCol_StoricoPrz, i).Value = "Storico Prezzi"
            Else
                dgDettagli.Item(ncol_ModListino, i).Value = ""
                dgDettagli.Item(nCol_StoricoPrz, i).Value = ""
                dgDettagli.Item(nCol_Magazzino, i).Value = ""

            End If

            '********LOTTI E SERIALI ******************************
            dgDettagli.Item(nCol_PrzUnit4dec, i).Value = decPrezzoUnitario
            ' The stored unit price goes unchanged into both the 4-decimal column and the
            ' VAT-excluded column. The VAT-included price is computed from it using the row's IVA
            ' code ID.
            dgDettagli.Item(nCol_PrzIvaEscl, i).Value = decPrezzoUnitario
            dgDettagli.Item(ncol_PrzIvaIncl, i).Value = CalcoloIVA(decPrezzoUnitario, intIDAliquota)
            dgDettagli.Item(nCol_Sconto1, i).Value = sngSconto1
            dgDettagli.Item(nCol_Sconto2, i).Value = sngSconto2
            dgDettagli.Item(nCol_Sconto3, i).Value = sngSconto3

            dgDettagli.Item(nCol_TotImponibile, i).Value = decTotaleImponibile
            dgDettagli.Item(nCol_TotImposta, i).Value = decTotaleImposta

            dgDettagli.Item(nCol_IDarticolo, i).Value = intIDArticolo
            dgDettagli.Item(nCol_IDCodIva, i).Value = intIDAliquota
            dgDettagli.Item(nCol_Anno, i).Value = intAnnoDocumento
            dgDettagli.Item(nCol_IDCategorie, i).Value = IDCategoria

            dgDettagli.Item(nCol_Provv, i).Value = sngProvvigione
            dgDettagli.Item(nCol_percentRic, i).Value = PercRic
            dgDettagli.Item(nCol_prezzoAcquisto, i).Value = sngPrezzoAcquisto
            ' The purchase price gets the same VAT treatment as the selling price, using the row's
            ' IVA code and not a separate purchase code.
            dgDettagli.Item(ncol_przAcquistoIvato, i).Value = CalcoloIVA(sngPrezzoAcquisto, intIDAliquota)
            dgDettagli.Item(nCol_CalcRitAcconto, i).Value = boolCalcRitAcconto
            dgDettagli.Item(nCol_IDTipoConto, i).Value = IDTipoContoOmaggio

            dgDettagli.Item(nCol_IDDocIncluso, i).Value = IDDocumentodiAcquisto
            dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value = IDTipoDocumentodiAcquisto
            ' For document types outside the ones listed above, this is always False.
            dgDettagli.Item(nCol_ScaricaMagazzino, i).Value = boolScarica

            dgDettagli.Item(ncol_SerialeLotto, i).Value = Lotto
            ' Casting Nothing to Object makes the If result type Object, so a missing date leaves
            ' the cell empty. Without the cast, Nothing would be inferred as a Date and show the
            ' minimum date value.
            dgDettagli.Item(ncol_DataScadLotto, i).Value = If(Scadenza.HasValue, Scadenza.Value.Date, CType(Nothing, Object))
            dgDettagli.Item(ncol_IDTipologiaArt, i).Value = IDTipologiaArt_Letto

            dgDettagli.Item(ncol_IDTaglia, i).Value = IDTaglia
            dgDettagli.Item(ncol_IDColore, i).Value = IDColore
            dgDettagli.Item(ncol_Colore, i).Value = Colore
            dgDettagli.Item(ncol_Taglia, i).Value = Taglia

            dgDettagli.Item(ncol_IdFornRif, i).Value = IDFornitoreRif
            dgDettagli.Item(ncol_NomeFornRif, i).Value = FornitoreRif
            dgDettagli.Item(nCol_DataProdLotto, i).Value = If(dataProdLotto.HasValue, dataProdLotto.Value.Date, CType(Nothing, Object))


            dgDettagli.Item("colIDMagazzino", i).Value = intIDMagazzino
            ' Stock is looked up for every row, including rows with article ID 0 or warehouse ID
            ' 0.
            dgDettagli.Item(ncol_Giacenza, i).Value = SQL_RicavaGiacenzaArticolo(intIDArticolo, intIDMagazzino)
            dgDettagli.Item("TotImponibileRicavo", i).Value = TotImponibileRicavo

            ' The number of decimals comes from settings and is read on each call; for example, 3
            ' gives format "N3", so 12.5 is shown as 12.500.
            dgDettagli.Item(nCol_PrzIvaEscl, i).Style.Format = "N" & SQL_intNumDecPrz().ToString
            dgDettagli.Item(ncol_PrzIvaIncl, i).Style.Format = "N" & SQL_intNumDecPrz().ToString
            dgDettagli.Item(nCol_TotImponibile, i).Style.Format = "N" & SQL_intNumDecTotDoc().ToString
            ' Importo is stored as preformatted text rather than as a number, rounded to the
            ' document-total decimals.
            dgDettagli.Item(nCol_Importo, i).Value = FormatNumber(decTotaleImponibile, SQL_intNumDecTotDoc)
            dgDettagli.Item(ncol_ImportoIvato, i).Value = FormatNumber(CalcImportoTotaleRiga(decTotaleImponibile, decTotaleImposta), SQL_intNumDecTotDoc)


            'CALCOLO DEI TOTALI
            'Se il tipo documento è documento manuale di vendita
            If IDTipoContoOmaggio <> 0 Then

                Dim ImportoCosto As Decimal
                ' The values are read back from the grid cells just filled, not from the reader
                ' variables; a DBNull cell counts as 0.
                If Not IsDBNull(dgDettagli.Item(nCol_prezzoAcquisto, i).Value) Then
                    ImportoCosto = dgDettagli.Item(nCol_prezzoAcquisto, i).Value
                Else
                    ImportoCosto = 0
                End If
                Dim Qta As Decimal
                If Not IsDBNull(dgDettagli.Item("Quantità", i).Value) Then
                    Qta = dgDettagli.Item("Quantità", i).Value
                Else
                    Qta = 0
                End If
                Costo = Costo + (ImportoCosto * Qta)

                ' No DBNull guard here: the taxable-total cell was filled from the reader a few
                ' lines above.
                TotVenduto += dgDettagli.Item(nCol_TotImponibile, i).Value
            End If

            Dim Qta1 As Single
            ' Labour rows (type 5) and descriptive rows (type 99) add 0. Example: quantities 2
            ' (type 1), 3 (type 5) and 1 (type 99) give a total quantity of 2.
            If Not IDTipologiaArt_Letto = 5 And Not IDTipologiaArt_Letto = 99 Then
                Qta1 = dgDettagli.Item("Quantità", i).Value
            Else
                Qta1 = 0
            End If
            TotQtà += Qta1
            i = i + 1
        Loop
        dbRead.Close()
        ' Extra expenses from the form are added to the sold total once, after the loop, so they
        ' are never multiplied per row.
        Dim SpeseAggiuntive As Decimal
        SpeseAggiuntive = DbDecimal(txtImportoSpese.Text)
        TotVenduto += SpeseAggiuntive
        ' Margin equals sold minus cost. Example: sold 80 plus expenses 10 gives 90, cost 50 gives
        ' a margin of 40, and the percentage is 40 / 90 × 100 = 44.44%.
        Ricavo = TotVenduto - Costo
        Dim TotPercRIcavo As Decimal
        ' Decimal division by zero would throw, so an empty or zero-valued document shows 0%
        ' instead.
        If TotVenduto <> 0 Then
            TotPercRIcavo = Ricavo / TotVenduto * 100
        Else
            TotPercRIcavo = 0
        End If
        txtTotVenduto.Text = FormatNumber(TotVenduto, SQL_intNumDecTotDoc)
        txtTotCosto.Text = FormatNumber(Costo, SQL_intNumDecTotDoc)
        txtTotRicavo.Text = FormatNumber(Ricavo, SQL_intNumDecTotDoc)

        ' The margin percentage is always shown with two decimals, regardless of the
        ' document-total decimal setting.
        txtTotPercRIcavo.Text = FormatNumber(TotPercRIcavo, 2) & "%"

        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(TotQtà, SQL_intNumDecQta)

        ' Both branches recompute the payment balance; when withholding is enabled it is
        ' calculated first from the displayed taxable and VAT-included totals, so the balance uses
        ' the updated figures.
        If opzRitenutaAcconto.Checked Then
            CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
            RicalcolaSaldoPagamenti()
        Else
            RicalcolaSaldoPagamenti()
        End If
    End Sub

    ''' <summary>
    ''' Subroutine per la verifica della tipologia dell'articolo.
    ''' </summary>
    ''' <param name="intIDArt">ID dell'articolo da verificare.</param>
    ''' <param name="intIDMagazzino">ID del magazzino associato.</param>
    ''' <param name="QtaInsArticolo">Quantità dell'articolo inserito.</param>
    ''' <remarks>
    ''' Questa subroutine verifica la tipologia di un articolo e, se necessario, esegue azioni specifiche in base alla tipologia.
    ''' </remarks>
    Sub VerificaTipologiaArt(intIDArt As Integer, intIDMagazzino As Integer, QtaInsArticolo As Single)
        'recuperiamo la tipologia dell'articolo appena inserito
        Dim intIDTipologiaArt As Integer
        ' Never assigned in this method, so every InserisciArticoloInRiga call below receives an
        ' empty date.
        Dim datData As Date? = Nothing

        ' An article ID of 0 stops the insert and returns focus to the description box; the jump
        ' target and the cursor reset below are not reached.
        If intIDArt = 0 Then
            MessageBoxAutoClose.Show("Inserire l'Articolo correttamente!", "attenzione")
            txtDescrArticolo.Focus()
            Exit Sub
        End If
        ' DbInteger turns the looked-up type into an Integer; any value other than 2, 3 or 5 falls
        ' into Case Else.
        intIDTipologiaArt = DbInteger(SQL_RicavaIDTipologiaArticolo(intIDArt))

        Select Case intIDTipologiaArt
            Case 2 'se si tratta di un prodotto serializzato verifichiamo quali seriali abbiamo a disposizione e visualizziamo una maschera x la ricerca di esse
                ' For these document types a serialised article must be tied to an existing lot or
                ' serial. Other document types insert the row directly.
                If intTipoDocumento = 1 Or intTipoDocumento = 2 Or intTipoDocumento = 7 Or intTipoDocumento = 12 Then
                    If VerifcaEsistenzaLottiDisponibili(intIDArt) = False Then
                        ' Comparing with 6 means the Yes button (DialogResult.Yes). Yes opens the
                        ' stock-load form with the article's supplier; No jumps to the label at
                        ' the end of the method.
                        If MessageBox.Show("Nessun Lotto disponibile per questo articolo. " & vbCrLf & _
                                           "Si desidera caricare un nuovo lotto?" & vbCrLf & vbCrLf & _
                                           "(Scegliere 'NO' per uscire)", "Attenzione: Lotto/seriale non disponibile:", _
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Information) = 6 Then
                            AperturaForm.visCarico(Me, DbInteger(intIDArt), 0, DbInteger(SQL_RecuperaIDFornitoreInTabArticoli(intIDArt)), intIDMagazzino)
                        Else
                            ' The jump lands after the cursor reset, so the cursor is left as it
                            ' is.
                            GoTo EsceDalladdArticolo
                        End If
                        ' After the load form opens, the method ends without adding a row.
                        Exit Sub
                    End If
                    ' When the immediate-expiry option is off, the serial/lot selection form takes
                    ' over the insert. When it is on, lots are inserted automatically after a
                    ' stock check.
                    If verificaProponiLottoConScadImmed() = False Then
                        AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)
                    Else 'se proponi lotto è abilitata
                        ' The dialog appears only when stock is below the requested quantity. For
                        ' example, stock 3 against quantity 5 triggers it, while stock 5 against
                        ' quantity 5 does not.
                        If SQL_RicavaGiacenzaArticolo(intIDArt, intIDMagazzino) < QtaInsArticolo Then 'facciamo comparire il messaggio di continuare o caricare lotto
                            Dim decisione As DialogResult
                            decisione = System.Windows.Forms.MessageBox.Show("Attenzione la quantità inserita è superiore alla giacenza, " & vbCrLf & _
                                                                             "verrà inserita la quantità disponibile in magazzino. " & vbCrLf & vbCrLf & _
                                                                             "Selezionare " & vbCrLf & _
                                                                             "SI -> Continua" & vbCrLf & _
                                                                             "NO -> Carica lotti in magazzino " & vbCrLf & _
                                                                             "ANNULLA -> Annulla l'operazione", My.Application.Info.Title, _
                                                                             MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                            ' Yes falls through to the automatic lot insert; Cancel ends the
                            ' method; No opens the stock-load form instead.
                            If decisione = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            If decisione = Windows.Forms.DialogResult.No Then
                                AperturaForm.visCarico(Me, DbInteger(intIDArt), 0, DbInteger(SQL_RecuperaIDFornitoreInTabArticoli(intIDArt)), intIDMagazzino)
                                Exit Sub
                            End If
                        End If
                        'qui dobbiamo recuperare il numero seriale disponibile, controllare se è presente la scadenza della merce, prename dalla data corrente + x giorni, e lo carichiamo a stock zero
                        InserisciLottiConScadImmediata(intIDArt, intIDTipologiaArt, QtaInsArticolo, intIDMagazzino)
                    End If
                Else
                    ' With an empty grid there is no existing row to check, so a new row is always
                    ' added. Unlike the other cases, this branch does not consult
                    ' bitmodificaInRiga.
                    If dgDettagli.RowCount = 0 Then
                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                    Else
                        ' When the setting returns True, the article and quantity go to
                        ' VerificaArticoloInDatagrid instead of directly creating a new row.
                        If verificaIncremQtaNeiDoc() = True Then
                            VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")
                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                        End If
                    End If

                End If

            Case 3 'è stato inserito un prodotto di tipo lotto
                ' For the same document types as case 2, lot articles always open the serial/lot
                ' selection form, with no availability pre-check.
                If intTipoDocumento = 1 Or intTipoDocumento = 2 Or intTipoDocumento = 7 Or intTipoDocumento = 12 Then 'caso di carico magazzino con un prodotto di tipo lotto
                    AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)
                Else
                    If dgDettagli.RowCount = 0 Then
                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                    Else
                        ' Right after an in-row edit the quantity-increment path is skipped and a
                        ' new row is always added.
                        If Not bitmodificaInRiga Then 'se non è stata appena modificata una riga(per inserire articolo da barcode)
                            If verificaIncremQtaNeiDoc() = True Then
                                VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")
                            Else
                                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                            End If
                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                        End If
                    End If
                End If

            ' Labour rows follow the same insert-or-increment logic as lot articles outside
            ' loading documents, and always pass supplier 0 and an empty supplier name.
            Case 5 'Se si tratta di un manodopera non viene caricato il magazzino ma non gestiamo seriali o lotti
                If dgDettagli.RowCount = 0 Then
                    InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                Else
                    If Not bitmodificaInRiga Then 'se non è stata appena modificata una riga(per inserire articolo da barcode)
                        If verificaIncremQtaNeiDoc() = True Then
                            VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")
                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                        End If
                    Else
                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", datData)
                    End If
                End If

            Case Else 'gli altri tipi di articoli
                ' Only this case reads the article's supplier ID and last supplier name and passes
                ' them on; the serial, lot and labour cases pass 0 and "".
                Dim intIDFornitore As Integer = cl._sqlScalar_int("SELECT IDAnagraficaFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
                Dim UltimoFornit As String = cl.sqlScalar_str("SELECT UltimoFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt).ToString
                If dgDettagli.RowCount = 0 Then
                    InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, intIDFornitore, UltimoFornit, datData)
                Else
                    If Not bitmodificaInRiga Then 'se non è stata appena modificata una riga(per inserire articolo da barcode)
                        If verificaIncremQtaNeiDoc() = True Then
                            VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, intIDFornitore, UltimoFornit)
                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, intIDFornitore, UltimoFornit, datData)
                        End If
                    Else
                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, intIDFornitore, UltimoFornit, datData)
                    End If
                End If
        End Select

        ' This line is reached only when a Select branch completes without exiting; early Exit Sub
        ' paths and the GoTo skip it.
        Me.Cursor = Cursors.Default
EsceDalladdArticolo:
    End Sub

End Class
