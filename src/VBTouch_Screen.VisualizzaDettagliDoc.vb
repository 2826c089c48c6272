Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes into dgDettagli used by both methods below. As Integer fields they start at
    ''' 0, so any index never assigned addresses the grid's first column.
    ''' </summary>
    Private nCol_IDRiga As Integer
    Private nCol_IDDocumento As Integer
    Private nCol_NumDoc As Integer
    Private nCol_CodArticolo As Integer
    Private nCol_Descrizione As Integer
    Private nCol_UnitàM As Integer
    Private nCol_AliquotaIVA As Integer
    Private nCol_Quantità As Integer
    Private nCol_Listino As Integer
    Private nCol_PrzUnit4dec As Integer
    Private nCol_PrzIvaEscl As Integer
    ''' <summary>
    ''' Holds the VAT-inclusive unit price, which is derived at load time rather than read from the
    ''' record.
    ''' </summary>
    Private ncol_PrzIvaIncl As Integer
    Private nCol_Sconto1 As Integer
    Private nCol_Sconto2 As Integer
    Private nCol_Sconto3 As Integer
    Private nCol_TotImponibile As Integer
    Private nCol_TotImposta As Integer
    Private nCol_IDarticolo As Integer
    Private nCol_IDCodIva As Integer
    Private nCol_Anno As Integer
    Private nCol_IDCategorie As Integer
    ''' <summary>
    ''' Net and VAT-inclusive row amounts, read by ScriviDescrizioneDisplay for the large display
    ''' label.
    ''' </summary>
    Private nCol_Importo As Integer
    Private ncol_ImportoIvato As Integer
    Private nCol_Provv As Integer
    Private nCol_percentRic As Integer
    Private nCol_prezzoAcquisto As Integer
    Private ncol_przAcquistoIvato As Integer
    Private nCol_CalcRitAcconto As Integer
    ''' <summary>
    ''' Holds the warehouse name shown to the user; the numeric warehouse id goes to the column
    ''' named "colIDMagazzino".
    ''' </summary>
    Private nCol_Magazzino As Integer
    Private nCol_IDTipoConto As Integer
    ''' <summary>
    ''' Text column paired with nCol_IDTipoConto, which holds the account-type id.
    ''' </summary>
    Private ncol_TipoConto As Integer
    Private nCol_IDDocIncluso As Integer
    Private nCol_IDTipoDocIncluso As Integer
    Private nCol_ScaricaMagazzino As Integer
    Private ncol_Giacenza As Integer
    Private ncol_NumReparto As Integer
    Private ncol_IDTipologiaArt As Integer
    Private ncol_SerialeLotto As Integer
    Private ncol_DataScadLotto As Integer
    Private ncol_Taglia As Integer
    Private ncol_Colore As Integer
    Private ncol_IDTaglia As Integer
    Private ncol_IDColore As Integer
    ''' <summary>
    ''' Text column showing the price-list name, while nCol_Listino keeps the numeric price-list id.
    ''' </summary>
    Private ncol_ModListino As Integer
    Private nCol_DataProdLotto As Integer
    Private ncol_IdFornRif As Integer
    Private ncol_NomeFornRif As Integer
    Private ncol_reso As Integer

    '#######################################################################################################
    '-- ELENCO DELLE PROCEDURE POST CARICAMENTO DETTAGLIATO DI UN DOCUMENTO COMMERCIALE PRECEDENTEMENTE SALVATO
    '#######################################################################################################

    Public Sub SQLvisDettDocCaricato(ByVal intIDDoc As Integer)
        ' Loads every saved line of document intIDDoc and appends one grid row per record after
        ' any rows already in dgDettagli, which is not cleared first. If any step throws, the loop
        ' stops, a message box reports the error, and rows added before the failure stay in the
        ' grid.
        Try
            ' A zero or negative document id returns before any query is built, so the grid is
            ' left untouched.
            If intIDDoc <= 0 Then
                Exit Sub
            End If

            ' Paired with ResumeLayout in the Finally block, so layout is resumed even when a
            ' lookup or conversion throws partway through the rows.
            dgDettagli.SuspendLayout()

            Dim sSQL As String

            ' Rows come back in their saved nPos order, with IDRiga breaking ties between lines
            ' that share the same position.
            sSQL = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & intIDDoc & " ORDER BY nPos, IDRiga"

            ' With CommandBehavior.CloseConnection, closing the reader at the end of the inner
            ' Using also closes the command's connection, so both Using blocks must stay nested in
            ' this order.
            Using cmd As SqlClient.SqlCommand = cl._command_for_SqlDataReader(sSQL)
                Using sqlReader As SqlClient.SqlDataReader = cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)
                    ' Each record is read fully into typed locals first, then written cell by cell
                    ' into a single new grid row.
                    Do While sqlReader.Read

                        ' nPos is written through the column name "Col_nPos", not through a stored
                        ' index field like the other values.
                        Dim nPos As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "nPos"))

                        '---------------------------------------------------------------------------------------------------
                        Dim sNumDoc As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "NumeroDocumento")).Trim
                        ' Every field goes through the Mod_SqlDataHelper conversions, and all text
                        ' fields are trimmed, so the grid receives typed values rather than raw
                        ' reader objects.
                        Dim nIDRiga As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDRiga"))
                        Dim nIDDocumento As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDDocumento"))
                        Dim sCodArticolo As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "CodiceArticolo")).Trim
                        Dim sDescrizione As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "Descrizione")).Trim
                        Dim sUnitàMisura As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "UnitàMisura")).Trim
                        Dim nIDarticolo As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDarticolo"))
                        Dim nIDCodIva As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDCodiceIva"))
                        Dim nQuantità As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "Quantità"))
                        Dim nListino As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "Listino"))
                        Dim nPrzUnit As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "PrezzoUnitario"))
                        Dim nSconto1 As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "Sconto1"))
                        Dim nSconto2 As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "Sconto2"))
                        Dim nSconto3 As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "Sconto3"))
                        Dim nTotImpon As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "TotaleImponibile"))
                        Dim nTotImposta As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "TotaleImposta"))
                        Dim nTotImponibRic As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "TotImponibileRicavo"))
                        Dim nPrezzoAcq As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "PrezzoAcquisto"))
                        Dim nProvv As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "Provvigione"))
                        Dim nPercentRic As Decimal = Mod_SqlDataHelper.DbDecimal(Mod_SqlDataHelper.ReaderValue(sqlReader, "percRicarico"))
                        Dim bCalcRitAcconto As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.ReaderValue(sqlReader, "CalcRitAcconto"))
                        Dim bScaricaMag As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.ReaderValue(sqlReader, "Scarica"))
                        Dim nIDMagazzino As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDMagazzino"))
                        Dim nIDCategorie As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDCategorie"))
                        Dim nIDTipoConto As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDTipoConto"))
                        Dim nIDDocIncluso As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDDocIncluso"))
                        Dim nIDTipoDocIncluso As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDTipoDocIncluso"))
                        Dim nIDTipologiaArt As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDTipologiaArticolo"))
                        Dim sSerialeLotto As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "SerialeLotto")).Trim
                        ' Expiry and production dates are nullable. They are reduced to their date
                        ' part, and otherwise stay Nothing in Object variables, so an empty cell
                        ' and an absent filter reach the grid and the stock query alike.
                        Dim dteDataLotto As Date? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.ReaderValue(sqlReader, "Scadenza"))
                        Dim dteDataProdLotto As Date? = Mod_SqlDataHelper.ToNullableDate(Mod_SqlDataHelper.ReaderValue(sqlReader, "DataProduzioneLotto"))
                        Dim visDataScadLotto As Object = Nothing
                        Dim visDataProdLotto As Object = Nothing
                        If dteDataLotto.HasValue Then visDataScadLotto = dteDataLotto.Value.Date
                        If dteDataProdLotto.HasValue Then visDataProdLotto = dteDataProdLotto.Value.Date
                        Dim nNumReparto As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "NumReparto"))
                        Dim nIDTaglia As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDTaglia"))
                        Dim nIDColore As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IDColore"))
                        Dim sTagliaArticolo As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "Taglia")).Trim
                        Dim sColoreArticolo As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "Colore")).Trim
                        Dim nIdFornRif As Integer = Mod_SqlDataHelper.DbInteger(Mod_SqlDataHelper.ReaderValue(sqlReader, "IdFornitoreRiferimento"))
                        Dim sNomeFornRif As String = Mod_SqlDataHelper.SafeText(Mod_SqlDataHelper.ReaderValue(sqlReader, "NomeFornitoreRiferimento")).Trim
                        Dim bReso As Boolean = Mod_SqlDataHelper.DbBoolean(Mod_SqlDataHelper.ReaderValue(sqlReader, "Reso"))

                        ' The new row's index is the row count before Rows.Add appends. For
                        ' example, with three rows already shown, the new line becomes row 3. This
                        ' holds while the grid shows no user-add placeholder row.
                        Dim countABancoDGR As Integer = dgDettagli.RowCount
                        dgDettagli.Rows.Add()

                        dgDettagli.Item("Col_nPos", countABancoDGR).Value = nPos
                        dgDettagli.Item(nCol_IDRiga, countABancoDGR).Value = nIDRiga
                        dgDettagli.Item(nCol_IDDocumento, countABancoDGR).Value = nIDDocumento
                        dgDettagli.Item(nCol_NumDoc, countABancoDGR).Value = sNumDoc
                        dgDettagli.Item(nCol_CodArticolo, countABancoDGR).Value = sCodArticolo
                        dgDettagli.Item(nCol_Descrizione, countABancoDGR).Value = sDescrizione
                        dgDettagli.Item(nCol_UnitàM, countABancoDGR).Value = sUnitàMisura
                        dgDettagli.Item(nCol_Quantità, countABancoDGR).Value = nQuantità

                        ' Rows whose IDTipologiaArt is 99 get blank VAT and account-type cells.
                        ' Every other row gets descriptive text ending in "Apri...".
                        If nIDTipologiaArt <> 99 Then

                            ' A VAT code id of 0 shows a prompt asking the user to pick a rate
                            ' instead of a rate description.
                            If nIDCodIva = 0 Then
                                dgDettagli.Item(nCol_AliquotaIVA, countABancoDGR).Value = "Selezionare Aliquota"
                            Else
                                ' The rate text comes from Mod_TabCodiciIva.SQL_RicavaDescrIva for
                                ' the stored VAT code id; the numeric id itself is written later
                                ' to nCol_IDCodIva.
                                dgDettagli.Item(nCol_AliquotaIVA, countABancoDGR).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(nIDCodIva).ToString & "  " & Chr(40) & "Apri..." & Chr(41)
                            End If

                            ' With no account type stored, the cell shows a generic "Tipo di
                            ' Conto" label rather than a looked-up description.
                            If nIDTipoConto = 0 Then
                                dgDettagli.Item(ncol_TipoConto, countABancoDGR).Value = "Tipo di Conto  " & Chr(40) & "Apri..." & Chr(41)
                            Else
                                ' The description is read from Tab_TipoConto with one scalar query
                                ' per row, and the result is trimmed before the "Apri..." suffix
                                ' is added.
                                Dim sDescrizioneTipoConto As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & nIDTipoConto)).Trim
                                dgDettagli.Item(ncol_TipoConto, countABancoDGR).Value = sDescrizioneTipoConto & "  " & Chr(40) & "Apri..." & Chr(41)
                            End If

                        Else

                            ' For these rows both text cells are set to empty strings rather than
                            ' left unassigned.
                            dgDettagli.Item(nCol_AliquotaIVA, countABancoDGR).Value = ""
                            dgDettagli.Item(ncol_TipoConto, countABancoDGR).Value = ""

                        End If

                        ' Price list, warehouse and location text are filled only for lines tied
                        ' to an article id. Lines with article id 0 get empty price-list and
                        ' warehouse cells, and their location cell is never written.
                        If nIDarticolo <> 0 Then

                            ' Listino 0 shows "Nessun Listino". Any other value is resolved to a
                            ' name through ModSQL_TabListiniDescrizione.RicavaNomeListino.
                            If nListino = 0 Then
                                dgDettagli.Item(ncol_ModListino, countABancoDGR).Value = "Nessun Listino"
                            Else
                                dgDettagli.Item(ncol_ModListino, countABancoDGR).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(nListino) & "  " & Chr(40) & "Apri..." & Chr(41)
                            End If

                            ' A warehouse id of 0 shows the generic "Magazzino" label. Otherwise
                            ' the warehouse name is read from TabMagazzini, one query per row.
                            If nIDMagazzino = 0 Then
                                dgDettagli.Item(nCol_Magazzino, countABancoDGR).Value = "Magazzino  " & Chr(40) & "Apri..." & Chr(41)
                            Else
                                Dim sDescrizioneMag As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & nIDMagazzino)).Trim
                                dgDettagli.Item(nCol_Magazzino, countABancoDGR).Value = sDescrizioneMag & "  " & Chr(40) & "Apri..." & Chr(41)
                            End If

                            ' The location is asked for by article and warehouse, even when the
                            ' warehouse id is 0.
                            Dim sUbicazione As String = Mod_FunzioniSQL.FiltraUbicazione(nIDarticolo, nIDMagazzino)
                            dgDettagli.Item("colUbicazioneMag", countABancoDGR).Value = sUbicazione

                        Else

                            dgDettagli.Item(ncol_ModListino, countABancoDGR).Value = ""
                            dgDettagli.Item(nCol_Magazzino, countABancoDGR).Value = ""

                        End If

                        ' The id columns are written after both branches and unconditionally, so
                        ' hidden ids always carry the stored values even where the matching text
                        ' cells were left blank.
                        dgDettagli.Item("colIDMagazzino", countABancoDGR).Value = nIDMagazzino
                        dgDettagli.Item(nCol_IDTipoConto, countABancoDGR).Value = nIDTipoConto
                        dgDettagli.Item(nCol_IDCodIva, countABancoDGR).Value = nIDCodIva
                        dgDettagli.Item(nCol_Listino, countABancoDGR).Value = nListino
                        ' Both unit-price columns receive the stored price unchanged. The
                        ' VAT-inclusive price is derived from that price and the row's VAT code id
                        ' through Modulo_IvaPredefinita.CalcoloIVA.
                        dgDettagli.Item(nCol_PrzUnit4dec, countABancoDGR).Value = nPrzUnit 'Riporto la cifra esatta "senza arrotondamento"
                        dgDettagli.Item(nCol_PrzIvaEscl, countABancoDGR).Value = nPrzUnit
                        dgDettagli.Item(ncol_PrzIvaIncl, countABancoDGR).Value = Modulo_IvaPredefinita.CalcoloIVA(nPrzUnit, nIDCodIva)

                        dgDettagli.Item(nCol_Sconto1, countABancoDGR).Value = nSconto1
                        dgDettagli.Item(nCol_Sconto2, countABancoDGR).Value = nSconto2
                        dgDettagli.Item(nCol_Sconto3, countABancoDGR).Value = nSconto3
                        dgDettagli.Item(nCol_TotImponibile, countABancoDGR).Value = nTotImpon
                        dgDettagli.Item(nCol_TotImposta, countABancoDGR).Value = nTotImposta
                        dgDettagli.Item(nCol_IDarticolo, countABancoDGR).Value = nIDarticolo
                        ' The year comes from the form field intAnnoDocumento, not from the
                        ' record, so every row loaded in one call gets the same year.
                        dgDettagli.Item(nCol_Anno, countABancoDGR).Value = intAnnoDocumento
                        dgDettagli.Item(nCol_IDCategorie, countABancoDGR).Value = nIDCategorie
                        dgDettagli.Item(nCol_Provv, countABancoDGR).Value = nProvv
                        dgDettagli.Item(nCol_percentRic, countABancoDGR).Value = nPercentRic
                        dgDettagli.Item(nCol_prezzoAcquisto, countABancoDGR).Value = nPrezzoAcq
                        ' The VAT-inclusive purchase price is derived from the stored purchase
                        ' price and the same VAT code id as the sale price.
                        dgDettagli.Item(ncol_przAcquistoIvato, countABancoDGR).Value = Modulo_IvaPredefinita.CalcoloIVA(nPrezzoAcq, nIDCodIva) 'NON ARROTONDARE

                        dgDettagli.Item(nCol_CalcRitAcconto, countABancoDGR).Value = bCalcRitAcconto
                        dgDettagli.Item(nCol_IDTipoConto, countABancoDGR).Value = nIDTipoConto
                        dgDettagli.Item(nCol_IDDocIncluso, countABancoDGR).Value = nIDDocIncluso
                        dgDettagli.Item(nCol_IDTipoDocIncluso, countABancoDGR).Value = nIDTipoDocIncluso
                        dgDettagli.Item(nCol_ScaricaMagazzino, countABancoDGR).Value = bScaricaMag
                        dgDettagli.Item(ncol_NumReparto, countABancoDGR).Value = nNumReparto
                        dgDettagli.Item(ncol_SerialeLotto, countABancoDGR).Value = sSerialeLotto
                        ' Receives Nothing when the record has no expiry date, so the cell stays
                        ' empty instead of holding a default date.
                        dgDettagli.Item(ncol_DataScadLotto, countABancoDGR).Value = visDataScadLotto
                        dgDettagli.Item(ncol_IDTipologiaArt, countABancoDGR).Value = nIDTipologiaArt
                        dgDettagli.Item(ncol_IDTaglia, countABancoDGR).Value = nIDTaglia
                        dgDettagli.Item(ncol_IDColore, countABancoDGR).Value = nIDColore
                        dgDettagli.Item(ncol_Colore, countABancoDGR).Value = sColoreArticolo
                        dgDettagli.Item(ncol_Taglia, countABancoDGR).Value = sTagliaArticolo
                        dgDettagli.Item(ncol_IdFornRif, countABancoDGR).Value = nIdFornRif
                        dgDettagli.Item(ncol_NomeFornRif, countABancoDGR).Value = sNomeFornRif
                        dgDettagli.Item(nCol_DataProdLotto, countABancoDGR).Value = visDataProdLotto
                        dgDettagli.Item(ncol_reso, countABancoDGR).Value = bReso
                        ' Like nPos, this value is written through the column name
                        ' "TotImponibileRicavo" rather than an index field.
                        dgDettagli.Item("TotImponibileRicavo", countABancoDGR).Value = nTotImponibRic

                        '-- RICAVAMENTO GIACENZE ARTICOLO
                        dgDettagli.Item(ncol_Giacenza, countABancoDGR).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(nIDarticolo, nIDMagazzino, nIDTipologiaArt, sTagliaArticolo, sColoreArticolo, sSerialeLotto, visDataScadLotto, visDataProdLotto, nIdFornRif, 0)

                        ' Runs after every cell of the row, stock included, has been filled.
                        ' ScriviDescrizioneDisplay reads nCol_Importo and ncol_ImportoIvato, which
                        ' this loop never writes, so it must run after this call for the shown
                        ' amounts to reflect the row.
                        CalcoliInDettagli(countABancoDGR)
                        ' Called with the new row's index before the display text is written, so
                        ' the last loaded line is the one handled last.
                        SelezionaRigaInserita(countABancoDGR)

                        '-- SCRIVO DESCRIZIONE COMPLETA PER IL VISORE DEL DOC. COMMERCIALE
                        Call ScriviDescrizioneDisplay(countABancoDGR)
                    Loop
                End Using
            End Using
        Catch ex As Exception
            ' The message carries only ex.Message. Leaving the Catch disposes the reader and,
            ' through CloseConnection, its connection.
            MessageBox.Show("Errore durante il caricamento del dettaglio del documento." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore vendita a banco", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            dgDettagli.ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the two-line customer display for row NumRiga. The upper label shows the description
    ''' cut to 29 characters, then quantity times price, the first discount when it is not zero, and
    ''' the department number. The large label shows the row amount in currency format. The
    ''' opzInsPrzIvato checkbox decides whether the price and amount shown are VAT-inclusive or
    ''' VAT-exclusive.
    ''' </summary>
    Public Sub ScriviDescrizioneDisplay(ByVal NumRiga As Integer)

        ' Only an empty grid is checked here; NumRiga itself is not range-checked against the row
        ' count.
        If dgDettagli.RowCount = 0 Then Exit Sub

        ' A description that is DBNull or Nothing leaves both display labels with whatever text
        ' they already held.
        Dim checkDescriz As Object = dgDettagli.Item(nCol_Descrizione, NumRiga).Value
        If IsDBNull(checkDescriz) Then Exit Sub
        If IsNothing(checkDescriz) Then Exit Sub

        Dim sDescr As String = dgDettagli.Item(nCol_Descrizione, NumRiga).Value
        ' Quantity is held as Single, so the value shown on the display follows Single formatting
        ' rather than the Decimal held in the grid.
        Dim nQtà As Single

        ' A cell holding only a comma or only a minus sign counts as quantity zero. Any other
        ' value is converted implicitly from the cell object.
        If dgDettagli.Item(nCol_Quantità, NumRiga).Value.ToString = "," Then
            nQtà = 0
        ElseIf dgDettagli.Item(nCol_Quantità, NumRiga).Value.ToString = "-" Then
            nQtà = 0
        Else
            nQtà = dgDettagli.Item(nCol_Quantità, NumRiga).Value
        End If

        ' sng3 holds only the first discount, so Sconto2 and Sconto3 never appear on the display.
        Dim sng3 As Single

        Dim nPrzEscl As Decimal
        ' Same rule as the quantity: a lone comma or minus sign in the VAT-exclusive price counts
        ' as zero.
        If dgDettagli.Item(nCol_PrzIvaEscl, NumRiga).Value.ToString = "," Then
            nPrzEscl = 0
        ElseIf dgDettagli.Item(nCol_PrzIvaEscl, NumRiga).Value.ToString = "-" Then
            nPrzEscl = 0
        Else
            nPrzEscl = dgDettagli.Item(nCol_PrzIvaEscl, NumRiga).Value
        End If

        Dim nPrzIvato As Decimal

        ' The same lone comma or minus rule applies to the VAT-inclusive price.
        If dgDettagli.Item(ncol_PrzIvaIncl, NumRiga).Value.ToString = "," Then
            nPrzIvato = 0
        ElseIf dgDettagli.Item(ncol_PrzIvaIncl, NumRiga).Value.ToString = "-" Then
            nPrzIvato = 0
        Else
            nPrzIvato = dgDettagli.Item(ncol_PrzIvaIncl, NumRiga).Value
        End If

        sng3 = dgDettagli.Item(nCol_Sconto1, NumRiga).Value
        ' Both amounts are converted straight from the cells with no comma or minus handling, so
        ' they must already hold numeric values.
        Dim CurrValue As Decimal = dgDettagli.Item(nCol_Importo, NumRiga).Value  'Importo imponibile
        Dim CurrValue2 As Decimal = dgDettagli.Item(ncol_ImportoIvato, NumRiga).Value 'Importo ivato
        ' The department number is appended to the upper label as "Rep." followed by this value.
        Dim nReparto As Integer = dgDettagli.Item(ncol_NumReparto, NumRiga).Value

        Dim sPrzEscl As String = String.Format("{0:C}", nPrzEscl)
        Dim sPrzIva As String = String.Format("{0:C}", nPrzIvato)

        '-- Accorcio descrizioni troppo lunghe per la corretta visualizzazione del Display
        If sDescr.Length > 29 Then
            ' Longer descriptions keep only their first 29 characters; for example, a 40-character
            ' description loses its last 11.
            sDescr = sDescr.Substring(0, 29)
        End If

        ' When checked, the unit price and the row total shown both come from the VAT-inclusive
        ' columns.
        If opzInsPrzIvato.Checked = True Then  'Visualizzo elemento su display con prezzi comprensivi di iva
            ' With no first discount the "Sc." part is omitted. For example, description "FILTRO
            ' OLIO", quantity 2, price 12.5, two decimals and department 1 give "2 x 12.50 Rep.1",
            ' in the current culture's digits. A 10 percent discount makes it "2 x 12.50 Sc. 10%
            ' Rep.1".
            If sng3 = 0 Then
                ' The number of decimals for the unit price comes from
                ' ModSQL_TabParametri.SQL_intNumDecTotDoc, not from the currency format.
                txtDisplayDescr.Text = sDescr & vbNewLine & nQtà & " x " & FormatNumber(nPrzIvato, ModSQL_TabParametri.SQL_intNumDecTotDoc) & " Rep." & nReparto
            Else : txtDisplayDescr.Text = sDescr & vbNewLine & nQtà & " x " & FormatNumber(nPrzIvato, ModSQL_TabParametri.SQL_intNumDecTotDoc) & " Sc. " & sng3 & "%" & " Rep." & nReparto
            End If
            ' The large label shows the VAT-inclusive row amount in the current culture's currency
            ' format.
            txtDisplay.Text = String.Format("{0:C}", CurrValue2)
        Else

            ' Same layout as the VAT-inclusive branch, but built from the VAT-exclusive unit
            ' price.
            If sng3 = 0 Then
                txtDisplayDescr.Text = sDescr & vbNewLine & nQtà & " x " & FormatNumber(nPrzEscl, ModSQL_TabParametri.SQL_intNumDecTotDoc) & " Rep." & nReparto
            Else : txtDisplayDescr.Text = sDescr & vbNewLine & nQtà & " x " & FormatNumber(nPrzEscl, ModSQL_TabParametri.SQL_intNumDecTotDoc) & " Sc. " & sng3 & "%" & " Rep." & nReparto
            End If
            ' The large label shows the net row amount read from nCol_Importo.
            txtDisplay.Text = String.Format("{0:C}", CurrValue)

        End If

    End Sub

End Class
