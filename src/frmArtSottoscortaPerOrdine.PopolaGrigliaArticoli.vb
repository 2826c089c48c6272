Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgDettagli from collectionArtInSottoscorta and then refreshes column positions and
    ''' totals. Any exception is shown in a message box. The rows added before the failure stay in
    ''' the grid.
    ''' </summary>
    Sub PopolaDatagridArticoliDaOrdinare()
        Dim dgOriginaleSorgente As DataGridView = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()
            ' Lets the Attendere window paint before the grid work starts.
            Application.DoEvents()
            dgDettagli.Rows.Clear()
            ' The grid has already been cleared, so an empty or missing collection leaves it
            ' empty. The Finally block still restores the cursor and closes Attendere.
            If collectionArtInSottoscorta Is Nothing OrElse collectionArtInSottoscorta.Count = 0 Then Exit Sub

            Select Case FormPadre
                Case "Form_Documenti"
                    Dim frmDoc As Form_Documenti = TryCast(Owner, Form_Documenti)
                    If frmDoc Is Nothing Then Throw New InvalidOperationException("La form padre Form_Documenti non è disponibile.")
                    dgOriginaleSorgente = frmDoc.dgDettagli

                Case "FormSkIntervento"
                    Dim frmSK As FormSkIntervento = TryCast(Owner, FormSkIntervento)
                    If frmSK Is Nothing Then Throw New InvalidOperationException("La form padre FormSkIntervento non è disponibile.")
                    dgOriginaleSorgente = frmSK.dgDettagli

                Case "VBTouch_Screen"
                    Dim frmTouch As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
                    If frmTouch Is Nothing Then Throw New InvalidOperationException("La form padre VBTouch_Screen non è disponibile.")
                    dgOriginaleSorgente = frmTouch.dgDettagli

                Case "Form_SituazioniScorte"
                    ' No source grid exists here. Only the supplier-order branch can handle this
                    ' parent, because the copy branch throws when the grid is Nothing.
                    dgOriginaleSorgente = Nothing

                Case Else
                    Throw New InvalidOperationException("Form padre non riconosciuta: " & Mod_SqlDataHelper.SafeText(FormPadre))
            End Select

            ' Each pass adds exactly one grid row, so the output order follows the collection
            ' order.
            For Each posReale In collectionArtInSottoscorta
                'inserisco la riga nel datagrid
                'mi ciclo la collection inserisco gli articoli presenti e poi nella sub InserisciArticoloInRiga passo q.tà dell'articolo e lascio le altre variabili con i valori default
                Dim posRigaDGPerCalcolo As Integer = dgDettagli.RowCount
                ' Row index into dgOriginaleSorgente, or the article ID for Form_SituazioniScorte.
                ' For example, an item of 7 refers to source row 7 or to article 7.
                Dim intPosRigaSorgente As Integer = CInt(Mod_SqlDataHelper.DbDecimal(posReale))
                Dim intPosArticoloDaCopiareSuMov As Integer = 0
                Dim intIDFornDefaultArt As Integer = 0
                Dim intIdMagazzinoDefaultArt As Integer = 0
                Dim intIdTipologiaDefaultArt As Integer = 0
                Dim intIdTagliaMagazzinoDefaultArt As Integer = 0
                Dim intIDColoreMagazzinoDefaultArt As Integer = 0
                Dim strTagliaMagazzinoDefaultArt As String = ""
                Dim strColoreMagazzinoDefaultArt As String = ""
                Dim strLottoMagazzinoDefaultArt As String = ""
                Dim strNomeFornitore As String = ""
                Dim dataScadLottoMagazzinoDefaultArt As Date? = Nothing
                Dim dataProdLottoMagazzinoDefaultArt As Date? = Nothing
                Dim sngQtaArticoloDaCopiareSuMov As Decimal = 0

                dgDettagli.Rows.Add()

                ' Column visibility and headers are set again on every pass, so the last row
                ' decides the final layout. Both branches set the same value for every row.
                If opzOrdineFornitore.Checked = False Then
                    intTipoDocumento = 5 'documenti da fare così perchè se l'utente visualizza da magazzino senza desdifferenziare il fornitore, se poi fa il carico automatico dei documenti rimangono dei relativi con fornitore vuoto
                    'devo togliere tutte le colonne '
                    col_quantitàMinima.Visible = False
                    col_quantitàOrdinata.Visible = False
                    Quantità.HeaderText = "Qtà"
                    ' Checked per item inside the loop. A missing grid therefore fails on the
                    ' first item, after an empty row has already been added.
                    If dgOriginaleSorgente Is Nothing Then Throw New InvalidOperationException("Impossibile copiare le righe: la griglia sorgente non è disponibile.")
                    ' Rejects indices outside 0 to RowCount-1 of the source grid. For example,
                    ' with 3 source rows, index 3 throws and the outer Catch shows the message.
                    If intPosRigaSorgente < 0 OrElse intPosRigaSorgente >= dgOriginaleSorgente.RowCount Then Throw New IndexOutOfRangeException("Indice riga sorgente non valido: " & intPosRigaSorgente.ToString())

                    Dim sourceRowOriginale As DataGridViewRow = dgOriginaleSorgente.Rows(intPosRigaSorgente)
                    ' Copies by column name, not position. Source columns with no same-named
                    ' column here are skipped, and columns found only here keep their empty
                    ' values.
                    For intColonnaDGScorta = 0 To dgOriginaleSorgente.ColumnCount - 1
                        Dim colName As String = dgOriginaleSorgente.Columns(intColonnaDGScorta).Name
                        If dgDettagli.Columns.Contains(colName) Then
                            dgDettagli(colName, posRigaDGPerCalcolo).Value = Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, colName)

                            If colName = "Col_nPos" Then
                                ' Replaces the copied position with the source row index, so the
                                ' row keeps a link back to the caller's grid.
                                dgDettagli("Col_nPos", posRigaDGPerCalcolo).Value = intPosRigaSorgente
                            End If
                            If colName = "Col_SelezionaInDg" Then
                                dgDettagli("Col_SelezionaInDg", posRigaDGPerCalcolo).Value = True
                            End If
                            If colName = "ScaricaMagazzino" Then
                                ' Copied rows always start with the stock-unload flag cleared,
                                ' whatever the source had.
                                dgDettagli("ScaricaMagazzino", posRigaDGPerCalcolo).Value = False
                            End If
                        End If
                    Next


                    ' Selects the row even when the source grid had no selection column, because
                    ' the loop above only touches shared column names.
                    If dgDettagli.Columns.Contains("Col_SelezionaInDg") Then dgDettagli("Col_SelezionaInDg", posRigaDGPerCalcolo).Value = True

                    ' These values are read back from the new row, not from the source row. They
                    ' therefore reflect only columns that existed in both grids; any other column
                    ' contributes its empty value.
                    intPosArticoloDaCopiareSuMov = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "IDarticolo")))
                    intIdMagazzinoDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "colIDMagazzino")))
                    intIdTipologiaDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "IDTipologiaArt")))
                    strColoreMagazzinoDefaultArt = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "Colore"))
                    strTagliaMagazzinoDefaultArt = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "Taglia"))
                    strLottoMagazzinoDefaultArt = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "SerialeLotto"))
                    dataScadLottoMagazzinoDefaultArt = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "DataScadLotto"))
                    dataProdLottoMagazzinoDefaultArt = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "DataProdLotto"))
                    intIDFornDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(dgDettagli.Rows(posRigaDGPerCalcolo), "IdFornRiferimento")))
                    'Modifica x visualizzare la giacenza
                    If dgDettagli.Columns.Contains("Giacenza") Then
                        ' Stock on hand is looked up per article, warehouse, type, size, colour,
                        ' batch and batch dates, and supplier, with 0 as the last argument. It is
                        ' filled only in this mode and only when the grid has a Giacenza column.
                        dgDettagli("Giacenza", posRigaDGPerCalcolo).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(intPosArticoloDaCopiareSuMov, intIdMagazzinoDefaultArt, intIdTipologiaDefaultArt, strTagliaMagazzinoDefaultArt, strColoreMagazzinoDefaultArt, strLottoMagazzinoDefaultArt, dataScadLottoMagazzinoDefaultArt, dataProdLottoMagazzinoDefaultArt, intIDFornDefaultArt, 0)
                    End If
                Else
                    ' Supplier-order mode. The Quantità column is forced visible and moved to
                    ' display position 5 under the "Qtà da Ordinare" header.
                    intTipoDocumento = 4
                    Quantità.Visible = True
                    Quantità.HeaderText = "Qtà da Ordinare"
                    bitAvviSpostamentoColonne = False
                    Quantità.DisplayIndex = 5
                    bitAvviSpostamentoColonne = True
                    'devo popolare solo le colonne qtà da ordinare e rivenditore
                    If FormPadre = "Form_SituazioniScorte" Then
                        ' Here the collection item itself is the article ID. The warehouse is
                        ' looked up from the trimmed text of the owner's cmbMagazzino.
                        intPosArticoloDaCopiareSuMov = CInt(Mod_SqlDataHelper.DbDecimal(posReale))
                        ' CType throws InvalidCastException if Owner is not a
                        ' Form_SituazioniScorte. The outer Catch then reports it.
                        intIdMagazzinoDefaultArt = Mod_FunzioniSQL.SQL_RicavaIDMagazzino(Trim(CType(Owner, Form_SituazioniScorte).cmbMagazzino.Text))
                        ' Starts from a zero quantity with no size, colour, production date or
                        ' supplier.
                        sngQtaArticoloDaCopiareSuMov = 0
                        intIdTagliaMagazzinoDefaultArt = 0
                        strTagliaMagazzinoDefaultArt = ""
                        intIDColoreMagazzinoDefaultArt = 0
                        strColoreMagazzinoDefaultArt = ""
                        dataProdLottoMagazzinoDefaultArt = Nothing
                        intIDFornDefaultArt = 0
                        strNomeFornitore = ""

                    Else
                        If dgOriginaleSorgente Is Nothing Then Throw New InvalidOperationException("La griglia sorgente non è disponibile.")
                        If intPosRigaSorgente < 0 OrElse intPosRigaSorgente >= dgOriginaleSorgente.RowCount Then Throw New IndexOutOfRangeException("Indice riga sorgente non valido: " & intPosRigaSorgente.ToString())

                        Dim sourceRowOriginale As DataGridViewRow = dgOriginaleSorgente.Rows(intPosRigaSorgente)
                        intPosArticoloDaCopiareSuMov = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "IDarticolo")))
                        intIdMagazzinoDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "colIDMagazzino")))
                        ' The quantity from the caller's row becomes the quantity passed for this
                        ' row. For example, a source quantity of 4 is passed as 4, not a
                        ' difference against a minimum.
                        sngQtaArticoloDaCopiareSuMov = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "Quantità"))
                        intIdTagliaMagazzinoDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "IDTaglia")))
                        strTagliaMagazzinoDefaultArt = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "Taglia"))
                        intIDColoreMagazzinoDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "IDColore")))
                        strColoreMagazzinoDefaultArt = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "Colore"))
                        dataProdLottoMagazzinoDefaultArt = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "DataProdLotto"))
                        intIDFornDefaultArt = CInt(Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "IdFornRiferimento")))
                        ' The supplier name is taken from the source link column, along with the
                        ' supplier ID above it.
                        strNomeFornitore = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.GetGridCellValue(sourceRowOriginale, "NomeFornitoreRif"))
                    End If
                    'TOLGO QUI IL CICLO PER AVERE L'ORDINE Identico ALLA QUANTITA IN SOTTOSCORTA
                    Call InserisciArticoloInRiga(sngQtaArticoloDaCopiareSuMov, intIdMagazzinoDefaultArt, intPosArticoloDaCopiareSuMov, "", "", intIdTagliaMagazzinoDefaultArt, intIDColoreMagazzinoDefaultArt, strColoreMagazzinoDefaultArt, strTagliaMagazzinoDefaultArt, intIDFornDefaultArt, strNomeFornitore, dataProdLottoMagazzinoDefaultArt, posRigaDGPerCalcolo, posReale)

                End If

            Next

            ' Runs once after every row is in place, so the column layout and the form totals
            ' reflect the whole list.
            AggiornaPosizioneColonne("dgDettagli")
            Call CalcoloTotali()

        Catch ex As Exception
            MessageBox.Show("Si è verificato un errore durante il popolamento degli articoli da ordinare." & Environment.NewLine & Environment.NewLine & "Dettaglio tecnico: " & ex.Message, "ObveVik", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Restored here as well as after the DisplayIndex change, in case an exception
            ' happened in between.
            bitAvviSpostamentoColonne = True
            Me.Cursor = Cursors.Default
            ' Closing Attendere has its own Try, so a failure there cannot replace the original
            ' exception or stop the cursor reset.
            Try
                If Attendere IsNot Nothing AndAlso Attendere.Visible Then Attendere.Close()
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Recalculates one row from its quantity, three discounts and price. It writes the taxable
    ''' amount, tax and total, the quantity still to deliver, the discounted unit prices and the
    ''' margin, and then refreshes the form totals.
    ''' </summary>
    Sub CalcoliInDettagli(numRiga As Integer)
        Try
            Dim curCell As DataGridViewCell = dgDettagli.CurrentCell

            ' Both IDs must be numeric. A blank or DBNull cell makes the conversion throw, and
            ' none of the following steps run.
            Dim intNumArticoloInCella As Integer = CInt(dgDettagli("IDarticolo", numRiga).Value)
            Dim intIDIva As Integer = Convert.ToInt32(dgDettagli("IDCodIva", numRiga).Value)
            Dim dblQuantità, dblSconto1, dblSconto2, dblSconto3 As Decimal
            Dim sngQuantità As Single
            Dim intQtaArticoloDaConsegnare As Single
            If VerificaLunghezzaNulla.Len2(dgDettagli("Quantità", numRiga).Value) <> 0 Then

                ' A lone "," or "-" counts as 0 but stays in the cell. Empty cells, by contrast,
                ' get 0 written back into them.
                If dgDettagli("Quantità", numRiga).Value.ToString = "," Then
                    dblQuantità = 0
                ElseIf dgDettagli("Quantità", numRiga).Value.ToString = "-" Then
                    dblQuantità = 0
                Else
                    ' CDec parses with the current culture. Text that is not a number throws, and
                    ' the rest of the row is not updated.
                    dblQuantità = CDec(dgDettagli("Quantità", numRiga).Value)
                End If
            Else
                dblQuantità = 0
                dgDettagli("Quantità", numRiga).Value = dblQuantità

            End If

            If VerificaLunghezzaNulla.Len2(dgDettagli("Sconto1", numRiga).Value) <> 0 Then

                If dgDettagli("Sconto1", numRiga).Value.ToString = "," Then
                    dblSconto1 = 0
                ElseIf dgDettagli("Sconto1", numRiga).Value.ToString = "-" Then
                    dblSconto1 = 0
                Else
                    dblSconto1 = CDec(dgDettagli("Sconto1", numRiga).Value)
                End If
            Else
                dblSconto1 = 0
                dgDettagli("Sconto1", numRiga).Value = dblSconto1

            End If
            If VerificaLunghezzaNulla.Len2(dgDettagli("Sconto2", numRiga).Value) <> 0 Then

                If dgDettagli("Sconto2", numRiga).Value.ToString = "," Then
                    dblSconto2 = 0
                ElseIf dgDettagli("Sconto2", numRiga).Value.ToString = "-" Then
                    dblSconto2 = 0
                Else
                    dblSconto2 = CDec(dgDettagli("Sconto2", numRiga).Value)
                End If
            Else
                dblSconto2 = 0
                dgDettagli("Sconto2", numRiga).Value = dblSconto2

            End If
            If VerificaLunghezzaNulla.Len2(dgDettagli("Sconto3", numRiga).Value) <> 0 Then

                If dgDettagli("Sconto3", numRiga).Value.ToString = "," Then
                    dblSconto3 = 0
                ElseIf dgDettagli("Sconto3", numRiga).Value.ToString = "-" Then
                    dblSconto3 = 0
                Else
                    dblSconto3 = CDec(dgDettagli("Sconto3", numRiga).Value)
                End If
            Else
                dblSconto3 = 0
                dgDettagli("Sconto3", numRiga).Value = dblSconto3

            End If


            Dim dblprezzoUnitarioArticolo As Decimal = dgDettagli("PrzIvaEscl", numRiga).Value
            Dim bitInserimentoPrzIVato As Boolean
            ' For Form_SituazioniScorte none of these branches match, so the flag keeps its
            ' default False and the net price is used.
            If FormPadre = "Form_Documenti" Then
                bitInserimentoPrzIVato = CType(Owner, Form_Documenti).opzInsPrzIvato.Checked
            ElseIf FormPadre = "FormSkIntervento" Then
                bitInserimentoPrzIVato = CType(Owner, FormSkIntervento).opzInsPrzIvato.Checked

            ElseIf FormPadre = "VBTouch_Screen" Then
                bitInserimentoPrzIVato = CType(Owner, VBTouch_Screen).opzInsPrzIvato.Checked
            End If
            Dim sngTotImponibileRiga, sngTotImpostaRiga, sngTotImportoRiga As Decimal
            ' Net-price mode. The taxable amount comes from PrzIvaEscl with quantity and discounts
            ' applied. The tax comes from the VAT code, and the total is the two combined.
            If bitInserimentoPrzIVato = False Then
                dgDettagli("PrzUnit4dec", numRiga).Value = dblprezzoUnitarioArticolo

                sngTotImponibileRiga = CalcImportXQtaESconti(dblprezzoUnitarioArticolo, dblQuantità, dblSconto1, dblSconto2, dblSconto3, 0, 0)
                sngTotImpostaRiga = CalcImpostaRiga(intIDIva, sngTotImponibileRiga)
                sngTotImportoRiga = CalcImportoTotaleRiga(sngTotImponibileRiga, sngTotImpostaRiga)
            Else
                Dim dblprezzoIvatoArticolo As Decimal = dgDettagli("PrzIvaIncl", numRiga).Value
                sngTotImportoRiga = CalcImportXQtaESconti(dblprezzoIvatoArticolo, dblQuantità, dblSconto1, dblSconto2, dblSconto3, 0, 0)
                sngTotImponibileRiga = Modulo_IvaPredefinita.scorporoIVA(sngTotImportoRiga, intIDIva)
                ' Tax is taken as the difference, so taxable amount plus tax always equals the
                ' total. For example, if scorporoIVA returns 100 for a total of 122, the tax is
                ' 22.
                sngTotImpostaRiga = sngTotImportoRiga - sngTotImponibileRiga

            End If

            dgDettagli("TotaleImponibile", numRiga).Value = sngTotImponibileRiga
            dgDettagli("TotaleImposta", numRiga).Value = sngTotImpostaRiga
            ' Importo repeats the taxable amount and ImportoIvato repeats the total, in either
            ' price mode.
            dgDettagli("Importo", numRiga).Value = sngTotImponibileRiga
            dgDettagli("ImportoIvato", numRiga).Value = sngTotImportoRiga
            ' This form only ever sets 4 or 5, so the remaining quantity is always filled here.
            ' For example, quantity 10 with 3 already delivered gives QtaDaConsegnare 7.
            If intTipoDocumento = 4 Or intTipoDocumento = 5 Then
                sngQuantità = CSng(dgDettagli("QtaConsegnata", numRiga).Value)
                intQtaArticoloDaConsegnare = CSng(dblQuantità) - sngQuantità
                dgDettagli("QtaDaConsegnare", numRiga).Value = intQtaArticoloDaConsegnare
            End If

            'MODIFICA PER AGGIUNGERE LA COLONNA IMPONIBILE EFFETTIVO, PER VERIFICARE L'UTILE REALE.
            Dim dblQtaMateriale As Decimal = 1
            ' The discounted unit prices always start from the net price, whichever price mode was
            ' used above.
            Dim dtPrzUnitarioMateriale As Decimal = dgDettagli("PrzIvaEscl", numRiga).Value
            Dim dtPrzIvatoUnitarioMateriale As Decimal = dgDettagli("PrzIvaIncl", numRiga).Value
            Dim dblSconto1Riga As Decimal = dblSconto1
            Dim dblSconto2Riga As Decimal = dblSconto2
            Dim dblSconto3Riga As Decimal = dblSconto3
            Dim intIDIvaRiga As Decimal = dgDettagli("IDCodIva", numRiga).Value
            ' Never assigned, so the fourth and fifth discounts are always 0 in the calculations
            ' below.
            Dim dblSconto4Riga, dblSconto5Riga As Decimal
            ' A quantity of 1 turns the line calculation into a discounted unit price. The VAT
            ' code then gives the matching price including tax.
            Dim sngNewPrezzoScontato As Decimal = CalcImportXQtaESconti(dtPrzUnitarioMateriale, dblQtaMateriale, dblSconto1Riga, dblSconto2Riga, dblSconto3Riga, dblSconto4Riga, dblSconto5Riga)
            Dim sngNewImporto As Decimal = CalcImpostaRiga(intIDIvaRiga, sngNewPrezzoScontato)
            Dim sngNewPrezzoScontatoIvato As Decimal = CalcImportoTotaleRiga(sngNewPrezzoScontato, sngNewImporto)
            dgDettagli("PrzUnitScontato", numRiga).Value = sngNewPrezzoScontato
            dgDettagli("PrzUnitScontatoIvato", numRiga).Value = sngNewPrezzoScontatoIvato
            Dim intIDTipoConto As Integer
            ' Only DBNull is treated as a missing account type. Any other value goes through CInt.
            If Not IsDBNull(dgDettagli("IDTipoConto", numRiga).Value) Then
                intIDTipoConto = CInt(dgDettagli("IDTipoConto", numRiga).Value)
            Else
                intIDTipoConto = 0
            End If
            ' The margin is computed only for rows with a nonzero account type. For other rows,
            ' TotImponibileRicavo keeps whatever value it had.
            If intIDTipoConto <> 0 Then
                Dim decPrezzoAcquisto As Decimal
                If Not IsDBNull(dgDettagli("prezzoAcquisto", numRiga).Value) Then
                    decPrezzoAcquisto = dgDettagli("prezzoAcquisto", numRiga).Value
                Else
                    decPrezzoAcquisto = 0
                End If
                ' Purchase cost for the whole line. A DBNull purchase price counts as 0, so the
                ' margin then equals the full discounted amount.
                Dim decTotAcquisto As Decimal = decPrezzoAcquisto * dblQuantità
                ' Margin is the discounted net line amount minus the purchase cost. For example, a
                ' discounted amount of 100 with purchase price 6 and quantity 10 gives 100 - 60 =
                ' 40.
                Dim decImpReale As Decimal = CalcImportXQtaESconti(dtPrzUnitarioMateriale, dblQuantità, dblSconto1Riga, dblSconto2Riga, dblSconto3Riga, dblSconto4Riga, dblSconto5Riga) - decTotAcquisto
                dgDettagli("TotImponibileRicavo", numRiga).Value = decImpReale

            End If

            ' Refreshes the form totals after every single-row recalculation, so they stay in step
            ' with the edited row.
            Call CalcoloTotali()
        Catch ex As Exception

        End Try
    End Sub

End Class
