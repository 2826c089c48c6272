Imports System.Data.SqlClient

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'Indici delle colonne del Datagrid

    'Carica le rige di dettaglio di un Record in tabella fatture
    Public Sub SQLvisDettDocCaricato(intIDDoc As Integer)
        'La SELECT prende anche Quanto già consegnata e Qta rimanente da consegnare
        Try
            ' Each detail record is read into these locals first and then written into a new
            ' grid row. A missing value becomes 0 or "" through the DBNull checks below.
            Dim intIDRiga As Integer
            Dim strNumeroDoc As String
            Dim strCodArticolo As String
            Dim strCategoria As String
            Dim strDescrizione As String
            Dim strUnitàMisura As String
            Dim intAliqIVA As Integer
            Dim sngAliquotaIVA As Single
            Dim sngQuantitàDoc As Single
            Dim sngQtaConsegnata As Single
            Dim sngQtaDaConsegnare As Single
            Dim decPrzUnitario As Decimal
            Dim sngSconto1 As Single
            Dim sngSconto2 As Single
            Dim sngSconto3 As Single
            Dim decImponibile As Decimal
            Dim decImportoTassa As Decimal
            Dim intIDMagazzino As Integer
            Dim BitCarMag As Boolean
            Dim intIDTipoArt As Integer
            Dim strIDSerialeLotto As String
            Dim intIDCatArt As Integer
            Dim intIDTipoConto As Integer
            Dim intIDDocIncluso As Integer
            Dim intIDTipoDocIncluso As Integer
            Dim intIDTaglia As Integer
            Dim intIDColore As Integer
            Dim strTaglia As String
            Dim strColore As String
            ' Running total of counted quantities across all rows. It starts at 0 from the VB
            ' default and is only written to lblTotQta after the loop ends.
            Dim sngQtaTest As Single
            Dim intCentrodicosto As Integer

            ' i is reset to dgDettagli.RowCount before each Rows.Add. Its starting value and
            ' the increment at the end of the loop therefore do not decide where a row is
            ' written.
            Dim i As Integer

            i = 0

            Dim objReader As SqlDataReader

            Dim strSelect As String

            ' Nullable dates let a NULL lot date leave the grid cell empty instead of holding
            ' a default Date value.
            Dim ScadLottotmp As Date? = Nothing
            Dim ProdLottotmp As Date? = Nothing

            ' Reads every column of every detail row for the document. The document ID is
            ' formatted into the SQL text. Because of SELECT *, every column name read below
            ' must exist in TabDocumenti_Dettaglio.
            strSelect = "SELECT * FROM TabDocumenti_Dettaglio " &
                      String.Format("WHERE IDDocumento = {0} ORDER BY IDDocumento", intIDDoc)

            ' How much of the current row's quantity counts toward the total: the row
            ' quantity, or 0 for excluded tipologie.
            Dim nTotqtaRitorno As Single

            ' CommandBehavior.CloseConnection ties the connection to the reader, so closing
            ' the reader also closes the connection.
            objReader = cl._command_for_SqlDataReader(strSelect).ExecuteReader(CommandBehavior.CloseConnection)
            Try
            Do While objReader.Read

                ' IDRiga has no DBNull check. A NULL here makes the conversion throw, and the
                ' Catch block stops the load with the rows already added still in the grid.
                intIDRiga = objReader.Item("IDRiga")
                ' Overwrites the intIDDoc parameter with the row's own IDDocumento. Because of
                ' the WHERE clause, this is the same value unless the column is NULL, in which
                ' case it becomes 0.
                If objReader.Item("IDDocumento") Is DBNull.Value Then intIDDoc = 0 Else intIDDoc = objReader.Item("IDDocumento")
                If objReader.Item("NumeroDocumento") Is DBNull.Value Then strNumeroDoc = "" Else strNumeroDoc = objReader.Item("NumeroDocumento")
                strCodArticolo = objReader.Item("CodiceArticolo").ToString

                If objReader("Categoria") Is DBNull.Value Then strCategoria = "" Else strCategoria = objReader("Categoria")

                strDescrizione = objReader.Item("Descrizione").ToString
                ' Writes the form-level intIDArticolo field, not a local. After loading it
                ' holds the last row's item ID, or 0 if that row had none.
                If objReader("IDarticolo") Is DBNull.Value Then intIDArticolo = 0 Else intIDArticolo = objReader("IDarticolo")
                strUnitàMisura = objReader.Item("UnitàMisura").ToString
                If objReader("IDCodiceIva") Is DBNull.Value Then intAliqIVA = 0 Else intAliqIVA = objReader("IDCodiceIva")
                ' AliquotaIVA, Quantità, PrezzoUnitario, TotaleImponibile, TotaleImposta and
                ' Carica are converted without DBNull checks. A NULL in any of them throws
                ' into the Catch block.
                sngAliquotaIVA = objReader.Item("AliquotaIVA")
                sngQuantitàDoc = objReader.Item("Quantità")
                If objReader.Item("QtaConsegnata") IsNot DBNull.Value Then
                    sngQtaConsegnata = objReader.Item("QtaConsegnata")
                End If
                If objReader.Item("QtaDaConsegnare") IsNot DBNull.Value Then
                    sngQtaDaConsegnare = objReader.Item("QtaDaConsegnare")
                End If
                decPrzUnitario = CDec(objReader.Item("PrezzoUnitario"))
                If objReader("Sconto1") Is DBNull.Value Then sngSconto1 = 0 Else sngSconto1 = objReader("Sconto1")
                If objReader("Sconto2") Is DBNull.Value Then sngSconto2 = 0 Else sngSconto2 = objReader("Sconto2")
                If objReader("Sconto3") Is DBNull.Value Then sngSconto3 = 0 Else sngSconto3 = objReader("Sconto3")

                decImponibile = CDec(objReader.Item("TotaleImponibile"))

                decImportoTassa = CDec(objReader.Item("TotaleImposta"))
                If objReader("IDMagazzino") Is DBNull.Value Then intIDMagazzino = 0 Else intIDMagazzino = objReader("IDMagazzino")
                BitCarMag = objReader.Item("Carica")

                If objReader("IDTipologiaArticolo") Is DBNull.Value Then intIDTipoArt = 0 Else intIDTipoArt = objReader("IDTipologiaArticolo")
                If objReader("SerialeLotto") Is DBNull.Value Then strIDSerialeLotto = "" Else strIDSerialeLotto = objReader("SerialeLotto")
                ' The DBNull test comes first so that ToNullableDate is only called for rows
                ' that actually have an expiry date.
                If objReader("Scadenza") Is DBNull.Value Then
                    ScadLottotmp = Nothing
                Else
                    ScadLottotmp = ToNullableDate(ReaderValue(objReader, "Scadenza"))
                End If
                If objReader("DataProduzioneLotto") Is DBNull.Value Then
                    ProdLottotmp = Nothing
                Else
                    ProdLottotmp = ToNullableDate(ReaderValue(objReader, "DataProduzioneLotto"))
                End If

                If objReader("IDCategorie") Is DBNull.Value Then intIDCatArt = 0 Else intIDCatArt = objReader("IDCategorie")

                If objReader("IDTipoConto") Is DBNull.Value Then intIDTipoConto = 0 Else intIDTipoConto = objReader("IDTipoConto")
                If objReader("IDDocIncluso") Is DBNull.Value Then intIDDocIncluso = 0 Else intIDDocIncluso = objReader("IDDocIncluso")
                If objReader("IDTipoDocIncluso") Is DBNull.Value Then intIDTipoDocIncluso = 0 Else intIDTipoDocIncluso = objReader("IDTipoDocIncluso")

                If objReader("IDTaglia") Is DBNull.Value Then intIDTaglia = 0 Else intIDTaglia = objReader("IDTaglia")
                If objReader("IDColore") Is DBNull.Value Then intIDColore = 0 Else intIDColore = objReader("IDColore")
                strTaglia = objReader.Item("Taglia").ToString
                strColore = objReader.Item("Colore").ToString

                If objReader("IDCentroDicosto") Is DBNull.Value Then intCentrodicosto = 0 Else intCentrodicosto = objReader("IDCentroDicosto")

                'Inserisce i valori
                i = dgDettagli.RowCount
                ' i was set to RowCount just before this Add, so the new row sits at index i.
                ' For example, with 3 rows already present, the new row is index 3 and its
                ' nRiga cell shows 3, because numbering starts at 0.
                dgDettagli.Rows.Add()

                dgDettagli("nRiga", i).Value = i
                dgDettagli("IDRiga", i).Value = intIDRiga
                dgDettagli("IDFattura", i).Value = intIDDoc
                dgDettagli(nCol_NumDoc, i).Value = strNumeroDoc
                dgDettagli(nCol_CodArticolo, i).Value = strCodArticolo
                dgDettagli(nCol_categoria, i).Value = strCategoria
                dgDettagli(nCol_Descrizione, i).Value = strDescrizione
                dgDettagli(nCol_UnitàM, i).Value = strUnitàMisura

                dgDettagli(nCol_IDTipoConto, i).Value = intIDTipoConto

                ' Item ID 0 marks a line with no item behind it, so its edit image is shown
                ' disabled.
                If intIDArticolo = 0 Then
                    dgDettagli("col_ModArticolo", i).Value = My.Resources.edita_InRigaDIsabled
                Else
                    dgDettagli("col_ModArticolo", i).Value = My.Resources.edita_InRiga
                End If

                ' Rows of tipologia 99 get no VAT, cost-centre or tipo-conto link text. Their
                ' VAT and cost-centre cells are blanked, and the tipo-conto and cost-centre ID
                ' cells are not written for them.
                If intIDTipoArt <> 99 Then
                    ' An IDCodiceIva of 0 shows a prompt text in place of a VAT description.
                    If intAliqIVA = 0 Then
                        dgDettagli(nCol_AliquotaIVA, i).Value = "Selezionare Aliquota  (Apri...)"
                    Else
                        dgDettagli(nCol_AliquotaIVA, i).Value = SQL_RicavaDescrIva(intAliqIVA).ToString & "  (Apri...)"
                    End If

                    If intCentrodicosto = 0 Then
                        dgDettagli(ncol_CentroDiCosto, i).Value = "Centri di Costo  (Apri...)"
                    Else
                        Dim strCDC As String
                        ' Runs one scalar query per row to get the cost-centre description.
                        ' The result is passed through SafeText and trimmed before the link
                        ' suffix is added.
                        strCDC = SafeText(cl.sqlScalar_str(String.Format("SELECT Descrizione FROM TabRifCodici WHERE ID = {0}", intCentrodicosto))).Trim
                        dgDettagli(ncol_CentroDiCosto, i).Value = strCDC & "  (Apri...)"
                    End If

                    ' The cost-centre ID is kept in its own cell, separate from the text
                    ' shown, even when it is 0.
                    dgDettagli(ncol_IDCentroDiCosto, i).Value = intCentrodicosto

                    If intIDTipoConto = 0 Then
                        dgDettagli(ncol_TipoConto, i).Value = "Tipo di Conto  (Apri...)"
                    Else
                        Dim strTipoConto As String
                        ' Same per-row lookup pattern as the cost centre, this time against
                        ' Tab_TipoConto.
                        strTipoConto = SafeText(cl.sqlScalar_str(String.Format("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = {0}", intIDTipoConto))).Trim
                        dgDettagli(ncol_TipoConto, i).Value = strTipoConto & "  (Apri...)"
                    End If
                Else

                    dgDettagli(nCol_AliquotaIVA, i).Value = ""
                    dgDettagli(ncol_CentroDiCosto, i).Value = ""

                End If

                'INSERISCE PREZZO DI ACQUISTO SE PRESENTE
                Dim decPrezzoAcquisto As Decimal
                ' A NULL purchase price is stored as 0, so the VAT-inclusive purchase price
                ' below is computed from 0.
                If objReader.Item("PrezzoAcquisto") Is DBNull.Value Then
                    decPrezzoAcquisto = 0
                Else
                    decPrezzoAcquisto = objReader.Item("PrezzoAcquisto")
                End If

                dgDettagli("PrzUnitarioAcquisto", i).Value = decPrezzoAcquisto

                dgDettagli("PrzUnitarioAcquistoivato", i).Value = CalcoloIVA(decPrezzoAcquisto, intAliqIVA)

                dgDettagli(nCol_Quantità, i).Value = sngQuantitàDoc
                ' The same saved unit price fills both the four-decimal price column and the
                ' VAT-excluded price column. The VAT-inclusive price is derived from it on the
                ' next assignment.
                dgDettagli(nCol_PrzUnit4dec, i).Value = decPrzUnitario
                dgDettagli(ncol_PrzIvaEscl, i).Value = decPrzUnitario

                dgDettagli(ncol_PrzIvaIncl, i).Value = CalcoloIVA(decPrzUnitario, intAliqIVA)

                dgDettagli(nCol_Sconto1, i).Value = sngSconto1
                dgDettagli(nCol_Sconto2, i).Value = sngSconto2
                dgDettagli(nCol_Sconto3, i).Value = sngSconto3
                dgDettagli(nCol_TotImponibile, i).Value = decImponibile
                dgDettagli(nCol_TotImposta, i).Value = decImportoTassa
                dgDettagli(nCol_IDarticolo, i).Value = intIDArticolo
                dgDettagli(nCol_IDCodIva, i).Value = intAliqIVA
                dgDettagli(nCol_Anno, i).Value = intAnnoDocumento
                dgDettagli(nCol_IDCategorie, i).Value = intIDCatArt

                ' The warehouse link only appears on rows with an item. Lines with item ID 0
                ' get a blank cell, even if a warehouse ID is stored.
                If intIDArticolo <> 0 Then
                    If intIDMagazzino = 0 Then
                        dgDettagli(nCol_Magazzino, i).Value = "Magazzino  (Apri...)"
                    Else
                        Dim StrNomeMag As String
                        StrNomeMag = SafeText(cl.sqlScalar_str(String.Format("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = {0}", intIDMagazzino))).Trim
                        dgDettagli(nCol_Magazzino, i).Value = StrNomeMag & "  (Apri...)"
                    End If
                Else
                    dgDettagli(nCol_Magazzino, i).Value = ""
                End If

                dgDettagli(nCol_IDDocIncluso, i).Value = intIDDocIncluso
                dgDettagli(nCol_IDTipoDocIncluso, i).Value = intIDTipoDocIncluso
                dgDettagli(nCol_CaricaMagazzino, i).Value = BitCarMag
                dgDettagli(nCol_SerialeLotto, i).Value = strIDSerialeLotto
                ' CType(Nothing, Object) makes both branches of If() type Object. Otherwise
                ' the result would type as Date, and a missing expiry would become the default
                ' Date value instead of an empty cell.
                dgDettagli(ncol_DataScadLotto, i).Value = If(ScadLottotmp.HasValue, ScadLottotmp.Value.Date, CType(Nothing, Object))

                dgDettagli(nCol_DataProdLotto, i).Value = If(ProdLottotmp.HasValue, ProdLottotmp.Value.Date, CType(Nothing, Object))

                dgDettagli(nCol_IDTipologiaArt, i).Value = intIDTipoArt
                dgDettagli(ncol_IDTaglia, i).Value = intIDTaglia
                dgDettagli(ncol_IDColore, i).Value = intIDColore

                dgDettagli(ncol_Colore, i).Value = strColore
                dgDettagli(ncol_Taglia, i).Value = strTaglia

                ' The raw warehouse ID goes into colIDMagazzino, while the warehouse name goes
                ' into the link column above.
                dgDettagli("colIDMagazzino", i).Value = intIDMagazzino

                Dim Ubicazioneprodotto As String
                ' The location and the stock are looked up for every row, including rows where
                ' the item or warehouse ID is 0.
                Ubicazioneprodotto = FiltraUbicazione(intIDArticolo, intIDMagazzino)
                dgDettagli("colUbicazioneMag", i).Value = Ubicazioneprodotto

                ' The warehouse ID is passed as a string, for example 4 becomes "4".
                dgDettagli(ncol_Giacenza, i).Value = SQL_RicavaGiacenzaArticolo(intIDArticolo, CStr(intIDMagazzino))

                ' The number formats are built per cell from the configured decimal counts.
                ' For example, a price precision of 4 gives format "N4", so 12.5 is shown as
                ' 12.5000.
                dgDettagli(ncol_PrzIvaEscl, i).Style.Format = "N" & SQL_intNumDecPrz()
                dgDettagli(ncol_PrzIvaIncl, i).Style.Format = "N" & SQL_intNumDecPrz()
                dgDettagli(nCol_TotImponibile, i).Style.Format = "N" & SQL_intNumDecTotDoc()
                ' Importo and the VAT-inclusive amount get strings from FormatNumber, not
                ' numbers. Code that reads these cells back gets text rounded to the
                ' document-total precision.
                dgDettagli(nCol_Importo, i).Value = FormatNumber(decImponibile, SQL_intNumDecTotDoc)
                ' The VAT-inclusive row amount is built from the stored taxable total and the
                ' stored VAT total, not from the unit price.
                dgDettagli(ncol_ImportoIvato, i).Value = FormatNumber(CalcImportoTotaleRiga(decImponibile, decImportoTassa), SQL_intNumDecTotDoc)

                If intIDTipoConto <> 0 Then
                    If Not IsDBNull(dgDettagli("Quantità", i).Value) Then
                        Dim decImportoMargine As Decimal
                        decImportoMargine = CDec(dgDettagli("Quantità", i).Value)
                    End If
                End If

                ' Quantities of tipologia 5 and 99 are left out of the total. The value is
                ' read back from the Quantità cell. For example, rows of tipologia 1, 5 and 1
                ' with quantities 2, 1 and 3 give a total of 5.
                If Not (intIDTipoArt = 5) And Not (intIDTipoArt = 99) Then
                    nTotqtaRitorno = CSng(dgDettagli("Quantità", i).Value)

                Else
                    nTotqtaRitorno = 0

                End If
                sngQtaTest = sngQtaTest + nTotqtaRitorno
                i = i + 1

            Loop
            Finally
                objReader.Close()
            End Try

            ' Only reached if every row loaded without an exception. With no detail rows, the
            ' label shows a total of 0.
            lblTotQta.Text = "Tot. Qtà: " & FormatNumber(sngQtaTest, SQL_intNumDecQta())

            ' Called only after the whole grid is filled and the label updated. An exception
            ' earlier in the load skips it.
            RicalcolaSaldoPagamenti()
        Catch ex As Exception
            ' The error is shown and not rethrown. Any rows added before the failure stay in
            ' the grid.
            MessageBox.Show("Errore durante il caricamento del dettaglio documento fornitore." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore dettagli documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Decides what happens to a newly chosen item. Item ID 0 is rejected. Tipologia 2 and 3
    ''' open lot or serial selection, which receives the document type, warehouse and quantity.
    ''' Any other tipologia is either inserted as a new row or handed to
    ''' VerificaArticoloInDatagrid, depending on the grid contents, the edit flag and
    ''' verificaIncremQtaNeiDoc.
    ''' </summary>
    Public Sub VerificaTipologiaArt(intIDArt As Integer, intIDMagazzino As Integer, QtaInsArticolo As Single)
        Try
            ' ID 0 means no item was chosen. A message is shown, focus goes back to the
            ' description box, and nothing is added.
            If intIDArt = 0 Then
                MessageBoxAutoClose.Show("Inserire l'Articolo correttamente!", "attenzione")
                txtDescrArticolo.Focus()
                Exit Sub
            Else
                Dim intIDTipologiaArt As Integer
                ' The tipologia is looked up fresh from the item ID and passed through
                ' DbInteger before it is compared.
                intIDTipologiaArt = DbInteger(SQL_RicavaIDTipologiaArticolo(intIDArt))
                If intIDTipologiaArt = 2 Then
                    ' Tipologie 2 and 3 make the same call. The tipologia value is passed
                    ' along, so the opened form gets the distinction.
                    AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)
                ElseIf intIDTipologiaArt = 3 Then 'MATRICOLA SERIALE
                    AperturaForm.visCaricaSerialiLotto(Me, intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)
                Else
                    ' An empty grid cannot already hold this item, so the item is inserted
                    ' directly without any duplicate check.
                    If dgDettagli.RowCount = 0 Then
                        ' The quantity is converted from Single to Decimal, so 1.5 becomes
                        ' 1.5D. The trailing arguments are all Nothing, 0 or "", just as in
                        ' the other two direct-insert calls.
                        InserisciArticoloInRiga(CDec(QtaInsArticolo), intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", Nothing) 'Inserisce una Nuova Riga
                    Else
                        If bitmodificaInRiga = False Then
                            ' The existing grid rows are only checked when not editing a row
                            ' and verificaIncremQtaNeiDoc returns True. Otherwise the item
                            ' always gets a new row.
                            If verificaIncremQtaNeiDoc() = True Then
                                VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino)
                            Else
                                InserisciArticoloInRiga(CDec(QtaInsArticolo), intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", Nothing)
                            End If

                        Else
                            InserisciArticoloInRiga(CDec(QtaInsArticolo), intIDMagazzino, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, "", Nothing)
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors from the lookup or from the selection call are shown and not propagated.
            ' The grid keeps whatever state it reached.
            MessageBox.Show("Errore durante la verifica della tipologia articolo." & vbCrLf & ex.Message, "Errore articolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
