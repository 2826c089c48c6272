Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, a non-batch, non-kit article always gets its own new row, even if the grid
    ''' already has rows and the increment setting is on.
    ''' </summary>
    Public bitArticoloReso As Boolean

    ''' <summary>
    ''' When True, a non-batch, non-kit article is added as a new row without consulting the
    ''' increment setting.
    ''' </summary>
    Public bitmodificaInRiga As Boolean

#Region "Procedure Articoli, Lotti e Seriali in Riga"
    ''' <summary>
    ''' Entry point when the user adds an article: reads its type from the database and sends batch
    ''' articles to the expiry-first batch insertion or the picker form, type 3 to the picker with
    ''' quantity 1, and kits and generic articles to a new row or to an increment of a matching row.
    ''' </summary>
    Public Sub VerificaTipologiaArt(intIDArt As Integer, intIDMagazzino As Integer, QtaInsArticolo As Single, bitPrzManualePulsanti As Boolean, ValprzImponManPulsanti As Decimal)
        Try
            ' An ID of 0 means no article was chosen; the method stops before any database call.
            If intIDArt = 0 Then
                MessageBoxAutoClose.Show("Inserire l'Articolo correttamente!", "Attenzione")
                Exit Sub
            End If

            ' Type 2 is a batch article, 5 a kit; any value not tested below goes to the generic
            ' branch.
            Dim IdTipoArt As Integer = SQL_RicavaIDTipologiaArticolo(intIDArt)
            ' A null expiry, passed as the expiry date of kit and generic rows, which have no
            ' batch.
            Dim dataVuota As Date?
            dataVuota = Nothing

            ' No production date for kit and generic rows; batch rows get theirs from the batch
            ' detail query.
            Dim DataProdLotto As Date? = Nothing

            'Verifica se l'articolo è di tipo lotto
            If IdTipoArt = 2 Then
                'Verifica se sono presenti dei lotti, altrimenti rimanda a form carico o form seriali lotti
                If VerifcaEsistenzaLottiDisponibili(intIDArt) = False Then
                    ' With no batch rows the article is never inserted; Yes only opens the stock
                    ' load form, and both answers leave the method.
                    If MessageBox.Show("Nessun Lotto disponibile per questo articolo. " & vbCrLf & "Si desidera caricare un nuovo lotto?" & vbCrLf & vbCrLf & "(Scegliere 'NO' per uscire)", "Attenzione: Lotto/seriale non disponibile:", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        ' The load form gets the article, the supplier stored on the article and
                        ' the chosen warehouse.
                        AperturaForm.visCarico(Me, intIDArt, 0, SQL_RecuperaIDFornitoreInTabArticoli(intIDArt), intIDMagazzino)
                    End If
                    Exit Sub
                End If


                'Verifica quali lotti proporre (scadenza immediata, altrimenti procede con scelta da maschera)
                If verificaProponiLottoConScadImmed() = False Then
                    ' When the setting to use the nearest-expiry batch is off, choosing batches
                    ' and inserting rows is left to the picker form.
                    AperturaForm.visCaricaSerialiLotto(Me, intIDArt, IdTipoArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo) 'Fa la verifica del tipo di articolo tra Lotto e Matricola
                Else
                    ' Stock of the article in the chosen warehouse over all its batches, used only
                    ' to warn before the automatic insertion.
                    Dim giacenzaDisp As Decimal = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, IdTipoArt, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 0)
                    ' Example: 10 requested with 6 in stock shows the three-way prompt; 10
                    ' requested with 12 in stock goes straight to the insertion.
                    If giacenzaDisp < Convert.ToDecimal(QtaInsArticolo) Then 'Se la quantità inserita è superiore alla giacenza, l'articolo viene inserito ad una quantità = giacenza. Come se fosse un articolo generico
                        Dim risposta As DialogResult = MessageBox.Show("Attenzione la quantità inserita è superiore alla giacenza, " & vbCrLf & "verrà inserita la quantità disponibile in magazzino. " & vbCrLf & vbCrLf & "Selezionare " &
                                                                   vbCrLf & "SI -> Continua" &
                                                                   vbCrLf & "NO -> Carica lotti in magazzino " &
                                                                   vbCrLf & "ANNULLA -> Annulla l'operazione",
                                                                   My.Application.Info.Title,
                                                                   MessageBoxButtons.YesNoCancel,
                                                                   MessageBoxIcon.Question)


                        'Se viene cliccato su cancel, annulla l'operazione
                        If risposta = DialogResult.Cancel Then
                            ' Cancel leaves without inserting anything.
                            Exit Sub
                        End If

                        'Se viene scelto no continua, se viene scelto si, verrà inserita automatica la giacenza come quantità.
                        If risposta = DialogResult.No Then
                            ' No opens the load form instead of inserting; the user must add the
                            ' article again after loading.
                            AperturaForm.visCarico(Me, intIDArt, 0, SQL_RecuperaIDFornitoreInTabArticoli(intIDArt), intIDMagazzino)
                            Exit Sub
                        End If
                    End If

                    'Inserisce i lotti con scadenza odierna fino al raggiungimento della quantità inserita
                    InserisciLottiConScadImmediata(intIDArt, IdTipoArt, QtaInsArticolo, intIDMagazzino)
                End If
            ElseIf IdTipoArt = 3 Then
                ' Type 3 always opens the picker with quantity 1, whatever quantity the user
                ' typed.
                AperturaForm.visCaricaSerialiLotto(Me, intIDArt, IdTipoArt, intTipoDocumento, intIDMagazzino, 1)
            ElseIf IdTipoArt = 5 Then 'Articoli Kit
                'Inserisce i componenti del kit
                If dgDettagli.RowCount = 0 Then
                    ' First row of the document: nothing can be incremented, so a new row is
                    ' always created.
                    InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, 0, "", DataProdLotto)
                Else
                    ' The shop setting decides whether a repeated article raises the quantity of a
                    ' matching row or gets a row of its own.
                    If verificaIncremQtaNeiDoc() = True Then
                        ' The Single quantity is passed as a Decimal, so fractional amounts
                        ' such as 2.5 are kept.
                        VerificaArticoloInDatagrid(intIDArt, Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, bitPrzManualePulsanti, ValprzImponManPulsanti, 0, "")
                    Else
                        InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, 0, "", DataProdLotto)
                    End If
                End If
            Else
                'Carica nel campo idfornitore rif e ragione sociale del fornitore riferimento (serve se in DDT dev'essere inserito un prodotto già acquistato da fornitore per rendere la lavorazione conto terzi)
                Dim intIdFornitoreRif As Integer = cl._sqlScalar_int("SELECT IDAnagraficaFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
                ' The supplier name is read as text and trimmed; SafeText is applied before Trim.
                Dim strNomeFornitoreRif As String = SafeText(cl.sqlScalar_str("SELECT UltimoFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt)).Trim()

                'INSERISCE L'ARTICOLO E GLI AGGIORNA LE VARIABILI GLOBALI

                If dgDettagli.RowCount = 0 Then 'Se non è presente nessuna riga inserita
                    ' The branch order matters: an empty grid, then a return article, then the
                    ' increment setting (only when not editing a row); editing a row always adds a
                    ' new one.
                    InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, intIdFornitoreRif, strNomeFornitoreRif, DataProdLotto)
                ElseIf bitArticoloReso = True Then    'Se è un articolo al reso allora inserisce l'articolo come riga e non incrementa la quantità dell'articolo
                    InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, intIdFornitoreRif, strNomeFornitoreRif, DataProdLotto)
                ElseIf Me.bitmodificaInRiga = False Then ' SE NON è in modifica in Riga (rientra anche nel caso di riga vuota) VERIFICA POI L'IMPOSTAZIONE PERSONALIZZATA CHE RIGUARDA L'INCREMENTO DELL'ARTICOLO IN DOCUMENTO
                    If verificaIncremQtaNeiDoc() = True Then
                        VerificaArticoloInDatagrid(intIDArt, Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, bitPrzManualePulsanti, ValprzImponManPulsanti, intIdFornitoreRif, strNomeFornitoreRif)
                    Else
                        InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, intIdFornitoreRif, strNomeFornitoreRif, DataProdLotto)
                    End If
                Else
                    InserisciArticoloInRiga(Convert.ToDecimal(QtaInsArticolo), intIDMagazzino, intIDArt, bitPrzManualePulsanti, ValprzImponManPulsanti, Nothing, dataVuota, 0, 0, Nothing, Nothing, intIdFornitoreRif, strNomeFornitoreRif, DataProdLotto)
                End If
            End If

        Catch ex As Exception
            ' Any database or grid error ends up here; rows inserted before the error stay in the
            ' grid.
            MessageBox.Show("Errore durante la verifica della tipologia articolo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore articolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Puts the cursor back to normal on every exit path, including the early Exit Sub
            ' calls.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' True when the grouped batch query returns at least one row; it uses the same arguments as
    ''' the list walked by InserisciLottiConScadImmediata, so both see the same batches.
    ''' </summary>
    Public Function VerifcaEsistenzaLottiDisponibili(intIDArt As Integer) As Boolean
        ' Reads Tables(0) directly, so a result with no table raises an error instead of returning
        ' False.
        If DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, 1).Tables(0).Rows.Count = 0 Then
            Return False 'Non ci sono Lotti/seriali disponibili
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Spreads the requested quantity over batch rows in query order, one document row per batch
    ''' detail, until the quantity is reached or the batches run out. Example: 10 requested, batch A
    ''' has 4 and batch B has 8: A gets a row of 4, 6 remain, B gets a row of 6 and the method
    ''' returns.
    ''' </summary>
    Public Sub InserisciLottiConScadImmediata(intIDArt As Integer, intIDTipologiaArt As Integer, QtaInsDaUtente As Single, intIDMagazzino As Integer)
        Try
            Dim strSerialeLotto As String = ""
            Dim dataScadLotto As Date? = Nothing

            Dim intIDFornRif As Integer = 0
            Dim strFornitoreRif As String = ""

            Dim dataProduzioneLotto As Date? = Nothing
            Dim giacenzaLotto As Decimal = 0
            Dim qtaRestante As Decimal = 0

            Dim qtaInseritaTot As Decimal = 0

            ' Asks the query to group the batches, so the outer loop sees each batch code once.
            Dim bitRaggruppaLotti As Integer = 1


            ' The order of these rows decides which batches are used first.
            Dim dsLotti = DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, bitRaggruppaLotti)

            ' No batches: nothing is inserted and no message is shown; the wait cursor has not
            ' been set yet.
            If dsLotti Is Nothing OrElse dsLotti.Tables.Count = 0 OrElse dsLotti.Tables(0).Rows.Count = 0 Then Exit Sub

            ' Reset in Finally, which runs even on the early returns from the loops.
            Me.Cursor = Cursors.WaitCursor

            ' Outer loop over batch codes; the inner loop over their detail rows does the
            ' insertion.
            For i As Integer = 0 To dsLotti.Tables(0).Rows.Count - 1
                strSerialeLotto = SafeText(dsLotti.Tables(0).Rows(i)("SerialeLotto")).Trim()
                ' Recomputed from the running total, so it is never left at the value the inner
                ' loop assigned to it.
                qtaRestante = Convert.ToDecimal(QtaInsDaUtente) - qtaInseritaTot

                ' Stops once the request is covered, for example after the last detail row of a
                ' batch has used up the remaining quantity.
                If qtaRestante <= 0 Then Exit For
                'Carica i vari lotti/scadenze con quantità = alla qta da inserire, fino a che non si raggiunge la quantità inserita
                Dim dsDettagliLotti = DSLOttiSeriali(intIDArt, "", False, strSerialeLotto, "", Nothing, 2, 0, False, 0)

                ' A batch code whose detail query returns no rows is skipped, and the next code is
                ' tried.
                If dsDettagliLotti IsNot Nothing AndAlso dsDettagliLotti.Tables.Count <> 0 AndAlso
                    dsDettagliLotti.Tables(0).Rows.Count <> 0 Then

                    ' Each detail row (a separate expiry, production date or reference supplier
                    ' under the same code) becomes a document row of its own.
                    For y = 0 To dsDettagliLotti.Tables(0).Rows.Count - 1
                        With dsDettagliLotti.Tables(0).Rows(y)

                            ' Replaces the grouped code with the code of the detail row, which is
                            ' passed with every insertion below.
                            strSerialeLotto = SafeText(.Item("SerialeLotto")).Trim()
                            dataProduzioneLotto = ToNullableDate(.Item("DataProduzioneLotto"))
                            dataScadLotto = ToNullableDate(.Item("Scadenza"))
                            intIDFornRif = DbInteger(.Item("IdFornitoreRiferimento"))
                            strFornitoreRif = SafeText(.Item("NomeFornitoreRiferimento")).Trim()
                            giacenzaLotto = DbDecimal(.Item("Giacenza"))

                            ' Detail rows with zero or negative stock never produce a document
                            ' row.
                            If giacenzaLotto <= 0 Then Continue For

                            'Calcola la quantità da inserire in Riga, se è uguale esatto alla giacenza rimanente sul lotto, inserisce tutta la quantità rimanente altrimenti quella presente nel lotto

                            If qtaRestante <= giacenzaLotto Then 'Se la quantità da inserire in riga (quella che rimane da inserire) è <= alla giacenza nel lotto, inserisce la quantità da inserire (il resto inserito in precedenza è avvenuto nei vari cicli while senza un limite di quantità)
                                'Inserisce la qta rimanente lotto e le variabili globali
                                'qtaRestante<=giacenzaLotto
                                If dgDettagli.RowCount = 0 Then
                                    ' The last portion, for example 6 out of a batch holding 8,
                                    ' goes into a new row because the grid is empty.
                                    InserisciArticoloInRiga(qtaRestante, intIDMagazzino, intIDArt, False, 0, strSerialeLotto, dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                Else
                                    If verificaIncremQtaNeiDoc() = True Then
                                        ' With incrementing on, the portion may be added to an
                                        ' existing row for the same article and batch data instead
                                        ' of creating a new row.
                                        VerificaArticoloSerialeLottoInDatagrid(intIDArt, qtaRestante, intIDMagazzino, strSerialeLotto, dataScadLotto, intIDTipologiaArt, intTipoDocumento, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                    Else
                                        InserisciArticoloInRiga(qtaRestante, intIDMagazzino, intIDArt, False, 0, strSerialeLotto, dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                    End If
                                End If
                                ' Leaves the whole method, not just the loops, because the request
                                ' is now fully covered.
                                Exit Sub 'Ha inserito la qta rimanente e le collection globali. Esce
                            Else    'qtaRestante>giacenzaLotto
                                'Inserisce quantità = alla giacenza dal lotto e le variabili

                                qtaRestante = giacenzaLotto
                                ' qtaRestante now holds the whole stock of this detail row, which
                                ' is the quantity of this row; it is set back to the true
                                ' remainder below.
                                If dgDettagli.RowCount = 0 Then
                                    InserisciArticoloInRiga(qtaRestante, intIDMagazzino, intIDArt, False, 0, strSerialeLotto, dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                Else
                                    If verificaIncremQtaNeiDoc() = True Then
                                        VerificaArticoloSerialeLottoInDatagrid(intIDArt, qtaRestante, intIDMagazzino, strSerialeLotto, dataScadLotto, intIDTipologiaArt, intTipoDocumento, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                    Else
                                        InserisciArticoloInRiga(qtaRestante, intIDMagazzino, intIDArt, False, 0, strSerialeLotto, dataScadLotto, 0, 0, Nothing, Nothing, intIDFornRif, strFornitoreRif, dataProduzioneLotto)
                                    End If
                                End If

                                ' Only quantities taken from stock are added to the total; the
                                ' final portion leaves through the Exit Sub above.
                                qtaInseritaTot = qtaInseritaTot + qtaRestante
                                ' Example: 10 requested, 4 taken so far, so 6 remain for the next
                                ' detail row or batch.
                                qtaRestante = Convert.ToDecimal(QtaInsDaUtente) - qtaInseritaTot

                                ' Exits when the stock of a row matched the remainder exactly;
                                ' otherwise the next detail row or batch is tried.
                                If qtaRestante <= 0 Then Exit Sub 'se la qta rimanente supera 0 inserisce il lotto successivo
                            End If

                        End With
                    Next
                End If
            Next
        Catch ex As Exception
            ' Rows inserted before the error remain in the grid.
            MessageBox.Show("Errore durante l'inserimento dei lotti con scadenza immediata." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore lotti/scadenze", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Fills the existing grid row intRiga with a chosen serial or batch: quantity, warehouse,
    ''' batch data, reference supplier and computed stock; it then recalculates and selects the row.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(QtaInsArticolo As Single, intIDMagazzino As Integer, intIDArt As Integer, strSerialeLotto As String, dataScadenzaLotto As Date?, ValintIDFornRif As Integer, ValstrFornRif As String, dataProduzioneLotto As Date?, intRiga As Integer)
        Try
            ' The article type is read again from ARTICOLI and stored in the row; it also drives
            ' the cell formatting.
            Dim ValIntTipoArt As Integer = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
            ' The quantity is written first and then used by the calculation at the end.
            dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo
            'Verifica Magazzino:
            If intIDMagazzino = 0 Then
                ' A warehouse ID of 0 falls back to the default warehouse in TAB_PARAMETRI, and to
                ' 1 when that is also 0.
                Dim intIDMagPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                If intIDMagPredef <> 0 Then
                    intIDMagazzino = intIDMagPredef
                Else
                    intIDMagazzino = 1
                End If
            End If
            ' The warehouse name is looked up with the final ID, so a row always shows the
            ' warehouse actually used.
            Dim strMagazzino As String = SafeText(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino)).Trim()
            dgDettagli(nCol_Magazzino, intRiga).Value = strMagazzino & "  (" & "Apri..." & ")"
            dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino
            ' Formatting runs before the batch and price values are written into the row.
            FormattaCellaLottiEScadenze(intRiga, ValIntTipoArt)
            FormattaCellaPrezziEImporti(intRiga)
            dgDettagli(ncol_SerialeLotto, intRiga).Value = SafeText(strSerialeLotto).Trim()
            ' Only the date part is stored; with no expiry the cell receives Nothing.
            dgDettagli(ncol_DataScadLotto, intRiga).Value = If(dataScadenzaLotto.HasValue, dataScadenzaLotto.Value.Date, CType(Nothing, Object))
            dgDettagli(ncol_IDTipologiaArt, intRiga).Value = ValIntTipoArt
            ' The supplier cells are addressed by column name, the other cells through the index
            ' fields.
            dgDettagli("IdFornRiferimento", intRiga).Value = ValintIDFornRif
            dgDettagli("NomeFornitoreRif", intRiga).Value = SafeText(ValstrFornRif).Trim()
            dgDettagli("DataProdLotto", intRiga).Value = If(dataProduzioneLotto.HasValue, dataProduzioneLotto.Value.Date, CType(Nothing, Object))

            'Copia giacenza e nel caso di lotto la data di scadenza nella quinta cella colonna Giacenza
            dgDettagli(ncol_Giacenza, intRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, ValIntTipoArt, Nothing, Nothing, SafeText(strSerialeLotto).Trim(), dataScadenzaLotto, dataProduzioneLotto, ValintIDFornRif, 0)

            'Richiama la procedura di calcolo
            CalcoliInDettagli(intRiga)
            ' Selects the filled row after the calculation, once its values are final.
            SelezionaRigaInserita(intRiga)

            'CONTROLLA CHE LA COLLECTION CONTENGA UN ELEMENTO OSIA CHE VI SIA STATO INSERITO L'ARTICOLO. SE LA COLLECTION RISULTA VUOTA IL CONTATORE INFATTI NON VIENE INCREMENTATO E L'ARTICOLO AI FINI DI INSERIMENTO RIMANE (INVISIBILE) NELLA RIGA CORRENTE
            If CollectionArtInDoc.Count > 0 Then
                intRiga = intRiga + 1
            End If
        Catch ex As Exception
            ' Cells written before the error keep their values in the row.
            MessageBox.Show("Errore durante l'inserimento dell'articolo seriale in riga." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore articolo seriale", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
