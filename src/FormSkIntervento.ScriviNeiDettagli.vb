Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

#Region "Variabili a Livello FORM"

    ''' <summary>
    ''' Contact ID, recomputed from txtIDAnagrafica every time the details are saved.
    ''' </summary>
    Dim intIDAnagrafica As Integer

    ''' <summary>
    ''' Column indices into dgDettagli. The save loop reads most cells by these numbers, so each
    ''' must match the grid's column order or values land in the wrong fields. IDRiga, Col_nPos,
    ''' colIDMagazzino and TotImponibileRicavo are read by name instead.
    ''' </summary>
    Dim nCol_IDRiga As Integer
    Dim nCol_CodArticolo As Integer
    Dim nCol_categoria As Integer
    Dim nCol_UnitàM As Integer
    Dim nCol_Listino As Integer
    Dim nCol_PrzUnit4dec As Integer
    Dim nCol_Sconto1 As Integer
    Dim nCol_Sconto2 As Integer
    Dim nCol_Sconto3 As Integer
    Dim nCol_TotImponibile As Integer
    Dim nCol_TotImposta As Integer
    Dim nCol_IDCodIva As Integer
    Dim nCol_Anno As Integer
    Dim nCol_IDCategorie As Integer
    Dim nCol_Provv As Integer
    Dim nCol_percentRic As Integer
    Dim nCol_prezzoAcquisto As Integer
    Dim nCol_CalcRitAcconto As Integer
    Dim nCol_IDTipoConto As Integer
    Dim nCol_IDDocIncluso As Integer
    Dim nCol_IDTipoDocIncluso As Integer
    Dim ncol_SerialeLotto As Integer
    Dim ncol_DataScadLotto As Integer
    Dim ncol_IDTipologiaArt As Integer
    Dim ncol_Taglia As Integer
    Dim ncol_Colore As Integer
    Dim ncol_IDTaglia As Integer
    Dim ncol_IDColore As Integer
    Dim nCol_DataProdLotto As Integer  'Nota Bug 07
    Dim ncol_IdFornRif As Integer
    Dim ncol_NomeFornRif As Integer
    Dim ncol_QtaConsegnata As Integer
    Dim ncol_QtaDaConsegnare As Integer
    Dim ncol_IDCentroDiCosto As Integer
    Dim ncol_NumColli As Integer

#End Region

#Region "Scrive Dettagli Documento"

    ''' <summary>
    ''' Saves each grid row as one detail line of document intIDDoc, in grid order. It then reloads
    ''' the line IDs into the grid, records the stock movement for the whole document and refreshes
    ''' the stock totals. Cell values are read as they stand, so editing must be finished before the
    ''' call.
    ''' </summary>
    Sub ScriviNeiDettagli(intIDDoc As Integer)
        ' The picker text is converted implicitly to Date. This registration date is passed only
        ' to the stock-movement procedure.
        Dim DataReg As Date = DataDoc.Text

        Dim sStatoDoc As String
        Dim strCodArt As String
        Dim strCategoria As String
        Dim strDescriz As String
        Dim strUnMis As String
        Dim lngQuantita As Single
        Dim intListino As Integer
        Dim decPrzUnit As Decimal
        Dim decSconto1 As Single
        Dim decSconto2 As Single
        Dim decSconto3 As Single
        Dim decImponibile As Decimal
        Dim decImposta As Decimal
        Dim intIDArticolo As Integer
        Dim intCodIVA As Integer
        Dim intAnnoArticolo As Integer
        Dim intIDCategorie As Integer
        Dim sngAliqIva As Decimal
        Dim sngProvv As Single
        Dim sngPercentRic As Single 'percentuale ricarico
        Dim decPrzAcquisto As Decimal
        Dim boolCalcolaRitAcconto As Boolean
        Dim intMagazzino As Integer
        Dim intTipoConto As Integer
        Dim IDDocIncluso As Integer
        Dim intTipoDocIncluso As Integer
        Dim boolScaricaMagazzino As Boolean
        Dim TipoContatto As Integer            'Colonna D TABELLA DOCUMENTI
        Dim NomeInModifica As String
        ' Holds the connected user's numeric ID, which is passed to the movement procedure as
        ' Username.
        Dim Username = VariabiliGlobali.intIDUtenteConnesso
        Dim strNomeDocC As String
        Dim strNumDocC As String
        Dim strSerialeLotto As String
        Dim DataScadenzaLotto As Date?
        Dim DataFineContratto As Date? 'questa campo non e' usato nel caso degli interventi, a noi serve solo la variabile

        Dim intIDTipologiaArt As Integer
        Dim nColTaglia As String
        Dim nColColore As String
        Dim FornRif As Integer
        Dim NomeFornRif As String
        Dim QtaConsegnata As Single
        Dim QtaDaConsegnare As Single
        Dim IDCentroDiCosto As Integer
        ' These three values are fixed and sent with every line: no revenue split, percentage 0
        ' and no purchase reference.
        Dim ScorporoRicavo As Boolean = False
        Dim Percentuale_Ricavo As Integer = 0
        Dim IDRiferimentoAcquisto As String = Nothing
        Dim dccTotImponibileRicavo As Decimal
        Dim numColli As Single

        NomeInModifica = Trim(txtNomInModifica.Text)
        ' Example: with number "15", year suffix "A" and an empty cmbNr2, the title reads
        ' strNomeDocumento followed by " N° 15A del " and the date text.
        strNomeDocC = strNomeDocumento & " N° " & Trim(txtNumDoc.Text) _
        & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " del " & DataDoc.Text

        ' An empty ID or "0" means no contact. Any other text must parse as an integer, or
        ' Convert.ToInt32 throws before any line is saved.
        If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then
            intIDAnagrafica = 0
        Else
            intIDAnagrafica = Convert.ToInt32(txtIDAnagrafica.Text)
        End If

        ' When there is no contact, type 0 is used and no database lookup is made.
        If intIDAnagrafica = 0 Then
            TipoContatto = 0
        Else
            TipoContatto = SQL_RicavaTipoContatto(intIDAnagrafica)
        End If

        ' Built from the same parts as the title but with no separators, e.g. "15A" for the
        ' example above.
        strNumDocC = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)

        Dim i As Integer
        Dim IDRigaNew As Integer 'ID Nuovo Particolare Per Update
        Dim sizeID As Integer
        Dim colorIDNum As Integer
        Dim nPos As Integer
        ' *** CICLO DI REGISTRAZIONE ***
        For i = 0 To dgDettagli.RowCount - 1
            'Nota Bug 07
            Dim DataProdottoLotti As Date?

            ' For a line not yet saved the cell is DBNull, so IDRigaNew becomes Nothing, which is
            ' 0 for an Integer. Both branches assign the value, so no row inherits the previous
            ' row's ID.
            If IsDBNull(dgDettagli("IDRiga", i).Value) = False Then
                IDRigaNew = dgDettagli("IDRiga", i).Value
            Else
                IDRigaNew = Nothing
            End If

            ' A missing position gives nPos as Nothing, which is 0.
            If IsDBNull(dgDettagli("Col_nPos", i).Value) Then
                nPos = Nothing
            Else
                nPos = dgDettagli("Col_nPos", i).Value
            End If

            ' Every cell below follows the same rule: when Len2 reports zero length, a fixed
            ' default is used, so a blank cell is never converted to a number or a date.
            If Len2(dgDettagli(nCol_CodArticolo, i).Value) = 0 Then
                strCodArt = ""
            Else
                strCodArt = dgDettagli(nCol_CodArticolo, i).Value
            End If

            If Len2(dgDettagli(nCol_categoria, i).Value) = 0 Then
                strCategoria = ""
            Else
                strCategoria = dgDettagli(nCol_categoria, i).Value
            End If

            If Len2(dgDettagli(nCol_Descrizione, i).Value) = 0 Then
                strDescriz = ""
            Else
                strDescriz = dgDettagli(nCol_Descrizione, i).Value
            End If

            If Len2(dgDettagli(nCol_UnitàM, i).Value) = 0 Then
                strUnMis = ""
            Else
                strUnMis = dgDettagli(nCol_UnitàM, i).Value
            End If

            If Len2(dgDettagli(nCol_Quantità, i).Value) = 0 Then
                lngQuantita = 0
            Else
                lngQuantita = dgDettagli(nCol_Quantità, i).Value
            End If


            ' An empty price-list cell falls back to list 1, not 0 like the other numeric cells.
            If Len2(dgDettagli(nCol_Listino, i).Value) = 0 Then
                intListino = 1
            Else
                intListino = dgDettagli(nCol_Listino, i).Value
            End If


            ' Unit price column that keeps four decimal places.
            If Len2(dgDettagli(nCol_PrzUnit4dec, i).Value) = 0 Then
                decPrzUnit = 0
            Else
                decPrzUnit = dgDettagli(nCol_PrzUnit4dec, i).Value
            End If

            If Len2(dgDettagli(nCol_Sconto1, i).Value) = 0 Then
                decSconto1 = 0
            Else
                decSconto1 = dgDettagli(nCol_Sconto1, i).Value
            End If

            If Len2(dgDettagli(nCol_Sconto2, i).Value) = 0 Then
                decSconto2 = 0
            Else
                decSconto2 = dgDettagli(nCol_Sconto2, i).Value
            End If

            If Len2(dgDettagli(nCol_Sconto3, i).Value) = 0 Then
                decSconto3 = 0
            Else
                decSconto3 = dgDettagli(nCol_Sconto3, i).Value
            End If

            If Len2(dgDettagli(nCol_TotImponibile, i).Value) = 0 Then
                decImponibile = 0
            Else
                decImponibile = dgDettagli(nCol_TotImponibile, i).Value
            End If

            If Len2(dgDettagli(nCol_TotImposta, i).Value) = 0 Then
                decImposta = 0
            Else
                decImposta = dgDettagli(nCol_TotImposta, i).Value
            End If

            If Len2(dgDettagli(nCol_IDarticolo, i).Value) = 0 Then
                intIDArticolo = 0
            Else
                intIDArticolo = dgDettagli(nCol_IDarticolo, i).Value
            End If

            ' Year is read with no empty-cell fallback, so this column must hold a number on every
            ' row.
            intAnnoArticolo = dgDettagli(nCol_Anno, i).Value

            If Len2(dgDettagli(nCol_IDCategorie, i).Value) = 0 Then
                intIDCategorie = 0
            Else
                intIDCategorie = dgDettagli(nCol_IDCategorie, i).Value
            End If

            ' The VAT code must also hold a number on every row. The rate sent with the line is
            ' looked up from this code through SQL_RicavaAliqIva, not read from the grid.
            intCodIVA = dgDettagli(nCol_IDCodIva, i).Value
            sngAliqIva = SQL_RicavaAliqIva(intCodIVA)

            If Len2(dgDettagli(nCol_Provv, i).Value) = 0 Then
                sngProvv = 0
            Else
                sngProvv = dgDettagli(nCol_Provv, i).Value
            End If

            If Len2(dgDettagli(nCol_percentRic, i).Value) = 0 Then
                sngPercentRic = 0
            Else
                sngPercentRic = dgDettagli(nCol_percentRic, i).Value
            End If

            If Len2(dgDettagli(nCol_prezzoAcquisto, i).Value) = 0 Then
                decPrzAcquisto = 0
            Else
                decPrzAcquisto = dgDettagli(nCol_prezzoAcquisto, i).Value
            End If


            If Len2(dgDettagli(nCol_CalcRitAcconto, i).Value) = 0 Then
                boolCalcolaRitAcconto = False
            Else
                boolCalcolaRitAcconto = dgDettagli(nCol_CalcRitAcconto, i).Value
            End If

            ' Warehouse is read by column name, not by index.
            If Len2(dgDettagli("colIDMagazzino", i).Value) = 0 Then
                intMagazzino = 0
            Else
                intMagazzino = dgDettagli("colIDMagazzino", i).Value
            End If

            If Len2(dgDettagli(nCol_IDTipoConto, i).Value) = 0 Then
                intTipoConto = 0
            Else
                intTipoConto = dgDettagli(nCol_IDTipoConto, i).Value
            End If

            If Len2(dgDettagli(nCol_IDDocIncluso, i).Value) = 0 Then
                IDDocIncluso = 0
            Else
                IDDocIncluso = dgDettagli(nCol_IDDocIncluso, i).Value
            End If

            If Len2(dgDettagli(nCol_IDTipoDocIncluso, i).Value) = 0 Then
                intTipoDocIncluso = 0
            Else
                intTipoDocIncluso = dgDettagli(nCol_IDTipoDocIncluso, i).Value
            End If

            If Len2(dgDettagli(nCol_ScaricaMagazzino, i).Value) = 0 Then
                boolScaricaMagazzino = False
            Else
                boolScaricaMagazzino = dgDettagli(nCol_ScaricaMagazzino, i).Value
            End If


            ' Lot serial is tested for DBNull rather than with Len2, so DBNull becomes Nothing
            ' while an empty string is passed through unchanged.
            If Not IsDBNull(dgDettagli(ncol_SerialeLotto, i).Value) Then
                strSerialeLotto = dgDettagli(ncol_SerialeLotto, i).Value
            Else
                strSerialeLotto = Nothing
            End If

            ' ToNullableDate turns the lot expiry and production cells into nullable dates, so the
            ' save call can receive no date.
            DataScadenzaLotto = ToNullableDate(dgDettagli(ncol_DataScadLotto, i).Value)
            'Nota Bug 07
            DataProdottoLotti = ToNullableDate(dgDettagli(nCol_DataProdLotto, i).Value)
            DataFineContratto = Nothing

            If Not IsDBNull(dgDettagli(ncol_NumColli, i).Value) Then
                numColli = dgDettagli(ncol_NumColli, i).Value
            Else
                numColli = 0
            End If

            ' An empty supplier cell gives supplier ID 0.
            If Len2(dgDettagli(ncol_IdFornRif, i).Value) <> 0 Then
                FornRif = dgDettagli(ncol_IdFornRif, i).Value
            Else
                FornRif = 0
            End If

            ' For supplier name, DBNull becomes an empty string.
            If Not IsDBNull(dgDettagli(ncol_NomeFornRif, i).Value) Then
                NomeFornRif = dgDettagli(ncol_NomeFornRif, i).Value
            Else
                NomeFornRif = ""
            End If

            If Len2(dgDettagli(ncol_IDTipologiaArt, i).Value) = 0 Then
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = dgDettagli(ncol_IDTipologiaArt, i).Value
            End If

            ' For size and colour text, DBNull becomes an empty string.
            If Not IsDBNull(dgDettagli(ncol_Taglia, i).Value) Then
                nColTaglia = dgDettagli(ncol_Taglia, i).Value
            Else
                nColTaglia = ""
            End If

            If Not IsDBNull(dgDettagli(ncol_Colore, i).Value) Then
                nColColore = dgDettagli(ncol_Colore, i).Value
            Else
                nColColore = ""
            End If

            ' Size and colour IDs fall back to 0 when empty.
            If Len2(dgDettagli(ncol_IDTaglia, i).Value) = 0 Then
                sizeID = 0
            Else
                sizeID = dgDettagli(ncol_IDTaglia, i).Value
            End If

            If Len2(dgDettagli(ncol_IDColore, i).Value) = 0 Then
                colorIDNum = 0
            Else
                colorIDNum = dgDettagli(ncol_IDColore, i).Value
            End If

            ' Delivered and still-to-deliver quantities default to 0 when empty.
            If Len2(dgDettagli(ncol_QtaConsegnata, i).Value) = 0 Then
                QtaConsegnata = 0
            Else
                QtaConsegnata = dgDettagli(ncol_QtaConsegnata, i).Value
            End If

            If Len2(dgDettagli(ncol_QtaDaConsegnare, i).Value) = 0 Then
                QtaDaConsegnare = 0
            Else
                QtaDaConsegnare = dgDettagli(ncol_QtaDaConsegnare, i).Value
            End If

            If Len2(dgDettagli(ncol_IDCentroDiCosto, i).Value) = 0 Then
                IDCentroDiCosto = 0
            Else
                IDCentroDiCosto = dgDettagli(ncol_IDCentroDiCosto, i).Value
            End If

            ' Revenue taxable amount is read by column name and defaults to 0.
            If Len2(dgDettagli("TotImponibileRicavo", i).Value) = 0 Then
                dccTotImponibileRicavo = 0
            Else
                dccTotImponibileRicavo = dgDettagli("TotImponibileRicavo", i).Value
            End If

            ' Positional call with literal 0s and Falses in fixed slots, so the argument order
            ' must match SQL_RegistraDettagliDoc exactly. The line ID and position are passed near
            ' the end as IDRigaNew and nPos.
            SQL_RegistraDettagliDoc(intIDDoc, intTipoDocumento, strNumDocC, strCodArt, strDescriz, _
                                    strCategoria, strUnMis, sngAliqIva, lngQuantita, intListino,
                                    decPrzUnit, 0, decSconto1, decSconto2, decSconto3,
                                    decImposta, decImponibile, intIDArticolo, intCodIVA, intAnnoArticolo,
                                    intIDCategorie, sngPercentRic, decPrzAcquisto, sngProvv, boolCalcolaRitAcconto,
                                    intMagazzino, intTipoConto, IDDocIncluso, intTipoDocIncluso, boolScaricaMagazzino, False, strSerialeLotto, DataScadenzaLotto, intIDTipologiaArt,
                                    0, sizeID, colorIDNum, nColTaglia, nColColore, FornRif, NomeFornRif, DataProdottoLotti, QtaConsegnata, QtaDaConsegnare,
                                    IDCentroDiCosto, False, numColli, ScorporoRicavo, dccTotImponibileRicavo, intIDAnagrafica, Percentuale_Ricavo, IDRiferimentoAcquisto, DataFineContratto, 0, 0, IDRigaNew, nPos, False)

        Next i

        ' Runs only after every row has been saved, so the grid holds database line IDs before the
        ' movement and stock totals are processed.
        AggiornaIDRiga()

        ' Example: intTipoDocumento 12 gives "CARICO"; any other type gives "SCARICO".
        sStatoDoc = If(intTipoDocumento = 12, "CARICO", "SCARICO")

        ' Called once per document, not once per line, with the status, contact, title, user,
        ' contact type and registration date computed above.
        ModSQL_AggDocumenti.procedAggMovimenti_SkIntervento(intIDDoc, sStatoDoc, intIDAnagrafica,
            NomeInModifica, strNomeDocC, Username, TipoContatto, DataReg)

        ' Order matters: totals are recomputed after the movements are recorded, and the next call
        ' works on those refreshed totals.
        SQL_AggiornaGiacenzaTotale()
        SQL_AggiornaaZeroArticoliConQtaNegativa()
    End Sub

#End Region

#Region "Aggiorna IDRiga"
    ''' <summary>
    ''' Reads the line IDs of the document in txtIDDoc, ordered by npos, and writes them into grid
    ''' rows 0, 1, 2 and so on. This relies on the grid rows being in the same order as npos and on
    ''' there being no more database lines than grid rows, or the grid index goes out of range.
    ''' </summary>
    Sub AggiornaIDRiga()
        ' Without a document ID there is nothing to reload.
        If Len2(txtIDDoc.Text) = 0 Then
            Exit Sub
        End If
        Dim intIDDoc As Integer
        Dim intIDRiga As Integer
        Dim intRiga As Integer

        intIDDoc = Convert.ToInt32(txtIDDoc.Text)
        Dim strSQL = "SELECT IDRiga FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" _
            & intIDDoc & "' Order By npos"
        Dim dttDett As SqlClient.SqlDataReader
        ' CloseConnection ties the connection's lifetime to the reader, so closing the reader also
        ' closes the connection.
        dttDett = cl._command_for_SqlDataReader(strSQL).ExecuteReader(CommandBehavior.CloseConnection)
        Try
            While dttDett.Read
                intIDRiga = dttDett("IDRiga")
                ' Example: lines with IDs 51, 52 and 53 in npos order fill the IDRiga cells of grid
                ' rows 0, 1 and 2.
                dgDettagli(nCol_IDRiga, intRiga).Value = intIDRiga
                intRiga += 1
            End While
        Finally
            dttDett.Close()
        End Try
    End Sub

#End Region

End Class
