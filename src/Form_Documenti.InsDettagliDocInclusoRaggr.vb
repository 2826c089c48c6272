Imports Newtonsoft.Json
Imports System.Text


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ' nomi delle colonne della Datagrid


    ''' <summary>
    ''' Appends one dgDettagli row for each row of DSDettagli.Tables(0), in source order, and always
    ''' runs CalcoliInDettagli on each new row. Once every row is loaded it calls
    ''' GetCodificaFattPA("TD24"), but only when intIDTipoDocIncluso is 1, intTipoDocumento is 2 and
    ''' strTipoFatt is not "FNDA". RicalcolaSaldoPagamenti then runs in every case, even when the
    ''' table is empty and no row was added. Several columns are read without a DBNull check
    ''' (CodiceArticolo, Descrizione, UnitàMisura, IDCodiceIva, AliquotaIVA, Listino, the prices,
    ''' discounts and totals, IDMagazzino), so the query behind DSDettagli must return values for
    ''' them.
    ''' </summary>
    Public Sub SQL_InsDettagliDocInclusoRaggr(ByVal DSDettagli As DataSet, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)

        ' fa il raggruppamento dei dettagli
        ' le fatture allegate ad una fatturazione immediata di riferimento possono contenere dello stesso articolo più volte
        ' oppure possono contenere articoli con lo stesso prezzo e relative aliquote
        ' quindi è necessario raggruppare in modo da non visualizzare tante righe uguali ma mostrare quelle raggruppate
        ' immaginiamo che tre DDT hanno un articolo con prezzo e aliquote identici
        ' l'utente vuole vedere un'unica riga
        ' stessa cosa in caso di tre fatture immediate identiche allegate
        ' 09-2021

        Dim intiColSomma As Integer
        Dim intIDRiga As Integer
        Dim strCodArt As String
        Dim strDescrArt As String
        Dim intIDArt As Integer 'codice desunto dall'archivio
        Dim strCategoria As String
        Dim intIDCategorie As Integer
        Dim strUndMis As String
        Dim intIDCodIva As Integer
        Dim sngAliqIva As Single
        Dim sngQtaDDT As Single
        Dim sngPrzUnit As Decimal
        Dim sngSconto1 As Single
        Dim sngSconto2 As Single
        Dim sngSconto3 As Single
        Dim decTotaleImponibile As Decimal
        Dim decTotaleImposta As Decimal
        Dim sngPrzAcq As Single
        Dim sngProvv As Single
        Dim bCalcRitAcc As Boolean
        Dim bScarica As Boolean
        Dim intIDMag As Integer
        Dim intIDTipoConto As Integer
        Dim intTipoArt As Integer
        Dim intIDCentroDiCosto As Integer
        Dim strSerLotto As String
        Dim datScadLotto As String
        Dim datProduzLotto As String
        Dim decTotImpRicavo As Decimal
        Dim nNumColli As Integer

        ' One pass per source row, with no merging of rows that repeat: three identical source
        ' rows give three grid rows.
        For nRiga = 0 To DSDettagli.Tables(0).Rows.Count - 1

            ' A missing package count is shown as 0 rather than left empty.
            If DSDettagli.Tables(0).Rows(nRiga).Item("NumColli") Is DBNull.Value Then
                nNumColli = 0
            Else
                nNumColli = DSDettagli.Tables(0).Rows(nRiga).Item("NumColli")
            End If

            ' Stays 0 for every row, so the nCol_IDDocumento cell of each appended row is 0, just
            ' like nCol_IDRiga.
            intIDRiga = 0
            ' The Scarica flag is read only for included types 1, 8, 14 and 16; for other types
            ' the source table need not have that column.
            If (intIDTipoDocIncluso = 1 Or intIDTipoDocIncluso = 8 Or intIDTipoDocIncluso = 14 Or intIDTipoDocIncluso = 16) Then
                bScarica = DSDettagli.Tables(0).Rows(nRiga).Item("Scarica")
            ElseIf (intIDTipoDocIncluso = 6) Then

            End If

            strCodArt = DSDettagli.Tables(0).Rows(nRiga).Item("CodiceArticolo")
            If DSDettagli.Tables(0).Rows(nRiga).Item("Categoria") Is DBNull.Value Then
                strCategoria = ""
            Else
                strCategoria = DSDettagli.Tables(0).Rows(nRiga).Item("Categoria")
            End If
            strDescrArt = DSDettagli.Tables(0).Rows(nRiga).Item("Descrizione")
            ' An id of 0 later drives several choices: the edit icon, and blank price-list,
            ' warehouse and price-history cells.
            If DSDettagli.Tables(0).Rows(nRiga).Item("IDarticolo") Is DBNull.Value Then
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(nRiga).Item("IDarticolo")
            End If
            strUndMis = DSDettagli.Tables(0).Rows(nRiga).Item("UnitàMisura")
            intIDCodIva = DSDettagli.Tables(0).Rows(nRiga).Item("IDCodiceIva")
            sngAliqIva = DSDettagli.Tables(0).Rows(nRiga).Item("AliquotaIVA")
            ' For included types 4 and 5 the grid quantity comes from QtaDaConsegnare; every other
            ' type uses Quantità.
            If (intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5) Then
                sngQtaDDT = DSDettagli.Tables(0).Rows(nRiga).Item("QtaDaConsegnare")
            Else
                sngQtaDDT = DSDettagli.Tables(0).Rows(nRiga).Item("Quantità")
            End If
            ' The price list id goes both to the nCol_Listino cell and to SQL_ricavaPercRic; when
            ' it is 0 the list column reads "Nessun Listino".
            Dim intIDListino As Integer = DSDettagli.Tables(0).Rows(nRiga).Item("Listino")

            sngPrzUnit = DSDettagli.Tables(0).Rows(nRiga).Item("PrezzoUnitario")
            sngSconto1 = DSDettagli.Tables(0).Rows(nRiga).Item("Sconto1")
            sngSconto2 = DSDettagli.Tables(0).Rows(nRiga).Item("Sconto2")
            sngSconto3 = DSDettagli.Tables(0).Rows(nRiga).Item("Sconto3")

            ' The stored totals are copied as they are; CalcoliInDettagli, called at the end of
            ' the row, works on the row after all cells are filled.
            decTotaleImponibile = DSDettagli.Tables(0).Rows(nRiga).Item("TotaleImponibile")
            decTotaleImposta = DSDettagli.Tables(0).Rows(nRiga).Item("TotaleImposta")
            sngPrzAcq = DSDettagli.Tables(0).Rows(nRiga).Item("PrezzoAcquisto")
            sngProvv = DSDettagli.Tables(0).Rows(nRiga).Item("Provvigione")
            ' A missing withholding flag counts as False, so the checkbox cell always gets a
            ' Boolean.
            If DSDettagli.Tables(0).Rows(nRiga).Item("CalcRitAcconto") Is DBNull.Value Then
                bCalcRitAcc = False
            Else
                bCalcRitAcc = DSDettagli.Tables(0).Rows(nRiga).Item("CalcRitAcconto")
            End If
            intIDMag = DSDettagli.Tables(0).Rows(nRiga).Item("IDMagazzino")

            If DSDettagli.Tables(0).Rows(nRiga).Item("IDCategorie") Is DBNull.Value Then
                intIDCategorie = 0
            Else
                intIDCategorie = DSDettagli.Tables(0).Rows(nRiga).Item("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(nRiga).Item("IDTipoConto") Is DBNull.Value Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(nRiga).Item("IDTipoConto")
            End If

            If DSDettagli.Tables(0).Rows(nRiga).Item("IDTipologiaArticolo") Is DBNull.Value Then
                intTipoArt = 0
            Else
                intTipoArt = DSDettagli.Tables(0).Rows(nRiga).Item("IDTipologiaArticolo")
            End If

            If DSDettagli.Tables(0).Rows(nRiga).Item("SerialeLotto") Is DBNull.Value Then
                strSerLotto = ""
            Else
                strSerLotto = DSDettagli.Tables(0).Rows(nRiga).Item("SerialeLotto")
            End If


            ' Lot dates are kept as strings; a DBNull date becomes Nothing, so the grid cell is
            ' left without a value rather than set to an empty string.
            If DSDettagli.Tables(0).Rows(nRiga).Item("Scadenza") Is DBNull.Value Then
                datScadLotto = Nothing
            Else
                datScadLotto = DSDettagli.Tables(0).Rows(nRiga).Item("Scadenza")
            End If

            If DSDettagli.Tables(0).Rows(nRiga).Item("DataProduzioneLotto") Is DBNull.Value Then
                datProduzLotto = Nothing
            Else
                datProduzLotto = DSDettagli.Tables(0).Rows(nRiga).Item("DataProduzioneLotto")
            End If

            If DSDettagli.Tables(0).Rows(nRiga).Item("IDCentroDicosto") Is DBNull.Value Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = DSDettagli.Tables(0).Rows(nRiga).Item("IDCentroDicosto")
            End If

            ' The markup percentage is looked up again from the article and its price list rather
            ' than read from the source row, then converted to Single for the nCol_percentRic
            ' cell.
            Dim sngPercRic As Single = Convert.ToSingle(Mod_FunzioniSQL.SQL_ricavaPercRic(intIDArticolo, intIDListino))

            'carico per il successivo calcolo durante l'emissione
            If DSDettagli.Tables(0).Rows(nRiga).Item("TotImponibileRicavo") Is DBNull.Value Then
                decTotImpRicavo = 0
            Else
                decTotImpRicavo = DSDettagli.Tables(0).Rows(nRiga).Item("TotImponibileRicavo")
            End If

            'carico il rif. del documento di provenienza
            Dim intIDDoc_OrigineOrdine As Integer
            ' Origin references depend on the included type: for type 5 the included document
            ' becomes the order reference and the delivery reference is 0; for type 1 the included
            ' document becomes the delivery reference and the order reference is read from the
            ' row's IDOrigineOrdine, with DBNull giving 0.
            Dim intIDDoc_OrigineDDT As Integer
            If intIDTipoDocIncluso = 5 Then  'proveniente da Ordine
                intIDDoc_OrigineOrdine = intIDDocIncluso
                intIDDoc_OrigineDDT = 0
            ElseIf intIDTipoDocIncluso = 1 Then  'proveniente da Fattura Immediata (caso di fattura allegata alla Fattura Immediata principale)
                intIDDoc_OrigineDDT = intIDDocIncluso

                If DSDettagli.Tables(0).Rows(nRiga).Item("IDOrigineOrdine") Is DBNull.Value Then
                    intIDDoc_OrigineOrdine = 0
                Else
                    intIDDoc_OrigineOrdine = DSDettagli.Tables(0).Rows(nRiga).Item("IDOrigineOrdine")
                End If
            End If

            ' RowCount is read before Rows.Add and used as the index of the row being appended:
            ' with three rows already in the grid, the new row's cells are written at index 3.
            intiColSomma = dgDettagli.RowCount

            dgDettagli.Rows.Add()

            ' Article type 99 rows always get 0 in both origin columns, whatever the included
            ' document type.
            If intTipoArt = 99 Then

                dgDettagli.Item("IDOrigineDDT", intiColSomma).Value = 0
                dgDettagli.Item("IDOrigineOrdine", intiColSomma).Value = 0

            Else

                dgDettagli.Item("IDOrigineDDT", intiColSomma).Value = intIDDoc_OrigineDDT
                dgDettagli.Item("IDOrigineOrdine", intiColSomma).Value = intIDDoc_OrigineOrdine

            End If

            dgDettagli.Item(nCol_IDRiga, intiColSomma).Value = 0
            dgDettagli.Item(nCol_IDDocumento, intiColSomma).Value = intIDRiga
            ' Example: txtNumDoc "12", txtNumerazAnno "/A" and an empty cmbNr2 give "12/A".
            dgDettagli.Item(nCol_NumDoc, intiColSomma).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)

            dgDettagli.Item(nCol_CodArticolo, intiColSomma).Value = strCodArt
            dgDettagli.Item(nCol_categoria, intiColSomma).Value = strCategoria
            dgDettagli.Item(nCol_Descrizione, intiColSomma).Value = strDescrArt

            dgDettagli.Item(nCol_UnitàM, intiColSomma).Value = strUndMis

            dgDettagli.Item(nCol_Listino, intiColSomma).Value = intIDListino

            ' Icon choice: with article id 0, type 99 or type 0 gets the disabled icon; id 0 with
            ' type 5, and any row with a non-zero id, gets the enabled one.
            If intIDArticolo = 0 And intTipoArt = 5 Then
                dgDettagli.Item("col_ModArticolo", intiColSomma).Value = My.Resources.edita_InRiga
            ElseIf intIDArticolo = 0 And intTipoArt = 99 Then
                dgDettagli.Item("col_ModArticolo", intiColSomma).Value = My.Resources.edita_InRigaDIsabled
            ElseIf intIDArticolo = 0 And intTipoArt = 0 Then
                dgDettagli.Item("col_ModArticolo", intiColSomma).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", intiColSomma).Value = My.Resources.edita_InRiga
            End If

            ' Rows of type 99 leave the VAT, cost centre and account type texts empty; every other
            ' row gets either a prompt text or a description, each followed by "  (Apri...)".
            If intTipoArt <> 99 Then

                If intIDCodIva = 0 Then
                    dgDettagli.Item(nCol_AliquotaIVA, intiColSomma).Value = "Selezionare Aliquota"
                Else
                    dgDettagli.Item(nCol_AliquotaIVA, intiColSomma).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(intIDCodIva).ToString & "  (Apri...)"
                End If


                ' Cost centre 0 shows a generic prompt; otherwise the description is looked up by
                ' id in TabRifCodici and trimmed before the suffix is added.
                If intIDCentroDiCosto = 0 Then
                    dgDettagli.Item(ncol_CentroDiCosto, intiColSomma).Value = "Centri di Costo  (Apri...)"
                Else
                    Dim strSQL As String
                    strSQL = "SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDiCosto & "'"
                    Dim txtCentroDiCosto As String = Trim(cl.sqlScalar_str(strSQL))
                    dgDettagli.Item(ncol_CentroDiCosto, intiColSomma).Value = txtCentroDiCosto & "  (Apri...)"
                End If


                ' Same pattern for the account type: id 0 gives a prompt, otherwise the trimmed
                ' Tab_TipoConto description is shown.
                If intIDTipoConto = 0 Then
                    dgDettagli.Item(ncol_TipoConto, intiColSomma).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim strSQL As String
                    strSQL = "SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"
                    Dim txttipoConto As String = Trim(cl.sqlScalar_str(strSQL))
                    dgDettagli.Item(ncol_TipoConto, intiColSomma).Value = txttipoConto & "  (Apri...)"
                End If

            Else
                dgDettagli.Item(nCol_AliquotaIVA, intiColSomma).Value = ""
                dgDettagli.Item(ncol_CentroDiCosto, intiColSomma).Value = ""
                dgDettagli.Item(ncol_TipoConto, intiColSomma).Value = ""
            End If
            ' Price list, warehouse and price-history cells are filled only for rows tied to an
            ' article; free rows with id 0 get empty strings in all three.
            If intIDArticolo <> 0 Then


                If intIDListino = 0 Then
                    dgDettagli.Item(ncol_ModListino, intiColSomma).Value = "Nessun Listino"
                Else
                    ' The display column ncol_ModListino holds the price list name, while
                    ' nCol_Listino keeps the numeric id set earlier.
                    dgDettagli.Item(ncol_ModListino, intiColSomma).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intIDListino) & "  (Apri...)"
                End If

                ' Warehouse 0 shows a generic prompt; otherwise the name is looked up in
                ' TabMagazzini, trimmed and given the suffix.
                If intIDMag = 0 Then
                    dgDettagli.Item(nCol_Magazzino, intiColSomma).Value = "Magazzino  (Apri...)"
                Else
                    Dim strSQL As String
                    strSQL = "SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMag & "'"
                    Dim txtMag As String = Trim(cl.sqlScalar_str(strSQL))
                    dgDettagli.Item(nCol_Magazzino, intiColSomma).Value = txtMag & "  (Apri...)"
                End If

                dgDettagli.Item(nCol_StoricoPrz, intiColSomma).Value = "Storico Prezzi"
            Else
                dgDettagli.Item(ncol_ModListino, intiColSomma).Value = ""
                dgDettagli.Item(nCol_StoricoPrz, intiColSomma).Value = ""
                dgDettagli.Item(nCol_Magazzino, intiColSomma).Value = ""
            End If

            ' The numeric ids are stored in their own cells, separate from the display texts, and
            ' are written even when the display cell was left empty.
            dgDettagli.Item(ncol_IDCentroDiCosto, intiColSomma).Value = intIDCentroDiCosto
            dgDettagli.Item("colIDMagazzino", intiColSomma).Value = intIDMag
            dgDettagli.Item("TotImponibileRicavo", intiColSomma).Value = decTotImpRicavo


            ' The quantity is stored as text, formatted with the number of decimals returned by
            ' SQL_intNumDecQta: 2.5 with three decimals becomes 2.500, written in the current
            ' culture's number format.
            dgDettagli.Item(nCol_Quantità, intiColSomma).Value = System.Convert.ToString(FormatNumber(sngQtaDDT, ModSQL_TabParametri.SQL_intNumDecQta()))
            dgDettagli.Item(ncol_NumColli, intiColSomma).Value = nNumColli
            ' The same unit price goes into both the four-decimal column and the VAT-excluded
            ' column.
            dgDettagli.Item(nCol_PrzUnit4dec, intiColSomma).Value = sngPrzUnit
            dgDettagli.Item(nCol_PrzIvaEscl, intiColSomma).Value = sngPrzUnit

            ' The VAT-included price is worked out from the unit price and the row's VAT code id,
            ' not from the AliquotaIVA value read earlier.
            dgDettagli.Item(ncol_PrzIvaIncl, intiColSomma).Value = Modulo_IvaPredefinita.CalcoloIVA(sngPrzUnit, intIDCodIva)


            dgDettagli.Item(nCol_Sconto1, intiColSomma).Value = sngSconto1
            dgDettagli.Item(nCol_Sconto2, intiColSomma).Value = sngSconto2
            dgDettagli.Item(nCol_Sconto3, intiColSomma).Value = sngSconto3
            dgDettagli.Item(nCol_TotImponibile, intiColSomma).Value = decTotaleImponibile
            dgDettagli.Item(nCol_TotImposta, intiColSomma).Value = decTotaleImposta
            dgDettagli.Item(nCol_IDarticolo, intiColSomma).Value = intIDArticolo
            dgDettagli.Item(nCol_IDCodIva, intiColSomma).Value = intIDCodIva
            dgDettagli.Item(nCol_Anno, intiColSomma).Value = intAnnoDocumento
            dgDettagli.Item(nCol_IDCategorie, intiColSomma).Value = intIDCategorie
            dgDettagli.Item(nCol_Provv, intiColSomma).Value = sngProvv
            dgDettagli.Item(nCol_percentRic, intiColSomma).Value = sngPercRic
            dgDettagli.Item(nCol_prezzoAcquisto, intiColSomma).Value = sngPrzAcq
            dgDettagli.Item(nCol_CalcRitAcconto, intiColSomma).Value = bCalcRitAcc
            dgDettagli.Item(nCol_IDTipoConto, intiColSomma).Value = intIDTipoConto
            dgDettagli.Item(nCol_IDDocIncluso, intiColSomma).Value = intIDDocIncluso
            dgDettagli.Item(nCol_IDTipoDocIncluso, intiColSomma).Value = intIDTipoDocIncluso

            ' The ScaricaMagazzino cell gets the opposite of the source's Scarica value: True in
            ' the source gives False here.
            If bScarica = True Then
                dgDettagli.Item(nCol_ScaricaMagazzino, intiColSomma).Value = False
            Else
                dgDettagli.Item(nCol_ScaricaMagazzino, intiColSomma).Value = True
            End If

            ' Both formatting calls get the index of the new row; the lot formatting also needs
            ' the article type, while the lot values themselves are written only after these
            ' calls.
            FormattaCellaLottiEScadenze(intiColSomma, intTipoArt)

            FormattaCellaPrezziEImporti(intiColSomma)

            dgDettagli.Item(ncol_SerialeLotto, intiColSomma).Value = strSerLotto
            dgDettagli.Item(ncol_DataScadLotto, intiColSomma).Value = datScadLotto
            dgDettagli.Item(ncol_IDTipologiaArt, intiColSomma).Value = intTipoArt
            dgDettagli.Item(nCol_DataProdLotto, intiColSomma).Value = datProduzLotto

            ' Runs last for the row, after every cell above has been written, so it works with the
            ' complete set of row values.
            CalcoliInDettagli(intiColSomma)

            intiColSomma = intiColSomma + 1

        Next

        ' RICAVO L'AMMONTARE DELLA CODIFICA DOCUMENTO FATTURA PUBBLICA
        If intIDTipoDocIncluso = 1 And intTipoDocumento = 2 AndAlso strTipoFatt <> "FNDA" Then
            '25 11 2021
            GetCodificaFattPA("TD24")
        End If
        '25 11 2021
        RicalcolaSaldoPagamenti()

    End Sub

End Class
