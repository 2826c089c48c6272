Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns one article into a line of the service job sheet grid. It reads the article with a
    ''' single ARTICOLI query and works out the VAT rate, price list, prices and discounts, using a
    ''' ClassUltimoPrezzo object for the prices. It then writes every column of dgDettagli, either
    ''' on a newly added row or on the row being edited. Cells are addressed through the nCol_/ncol_
    ''' integer fields, so those must hold valid column indexes before the method runs. Manual
    ''' prices come from insPrzManuale and the two stored manual values, and edit-in-place mode
    ''' comes from bitmodificaInRiga with numRIgaDaMdificare. Once the row is complete,
    ''' CalcoliInDettagli computes it and SelezionaRigaInserita selects it.
    ''' </summary>
    Private Col_InsQtà As String
    Private Col_InsPrzImp As String
    Private Col_InsPrzIvato As String
    Private Col_InsSc1 As String
    Private Col_InsSc2 As String
    Private Col_InsSc3 As String
    Public numRIgaDaMdificare As Integer
    'ID colonne DATAGRID
    Private ncol_Giacenza As Integer

#Region "iNSERISCI ARTICOLI IN RIGA"

    ''' <summary>
    ''' Fills or adds one grid row for article intIDArt. QtaInsArticolo can be replaced by the
    ''' article's stored quantity, and intIDMagazzino by the article's or the default warehouse.
    ''' Lot, size, colour and reference-supplier values are copied into the row unchanged, apart
    ''' from the lot dates.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(ByVal QtaInsArticolo As Single, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, _
                                       ByVal strSerialeLOtto As String, ByVal dataScadLottoObj As Object, ByVal intIDTaglia As Integer,
                                        ByVal intIDColore As Integer, strCOlore As String, ByVal strTaglia As String,
                                       ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal dataProdLottoObj As Object)


        ' The lot dates arrive as Object and are converted to nullable dates; when the conversion
        ' yields Nothing, the grid cell receives Nothing.
        Dim dataScadLotto As DateTime? = Mod_SqlDataHelper.ToNullableDate(dataScadLottoObj)
        Dim dataProdLotto As DateTime? = Mod_SqlDataHelper.ToNullableDate(dataProdLottoObj)

        ' Only the date part is kept, so the time of day never reaches the scadenza or produzione
        ' cells.
        Dim objDataScad As Object = If(dataScadLotto Is Nothing, Nothing, CObj(dataScadLotto.Value.Date))

        Dim objDataProd As Object = If(dataProdLotto Is Nothing, Nothing, CObj(dataProdLotto.Value.Date))

        Dim percentRic As Single
        Dim dbNumRecord As SqlDataReader


        Dim CodArticolo As String
        Dim Descrizione As String
        Dim UM As String
        Dim IDMagazzinoPredef As Integer
        Dim szQuery As String

        Dim strNumeroDocumento As String
        Dim intAliquotaIVA As Integer
        Dim categoria As String

        Dim intIDListino As Integer


        Dim intIDCentriCosto As Integer

        Dim dblPrzAcquisto As Decimal
        Dim dblprzAcquistoIvato As Decimal
        Dim dblProvvigione As Single
        Dim sconto1 As Single
        Dim sconto2 As Single
        Dim Sconto3 As Single

        Dim intIDCategorie As Integer

        Dim IDTipoConto As Integer
        Dim IDContoAcquisti As Integer

        Dim InsUbicazione As String
        Dim intRigaCorrente As Integer
        ' Zero for either combo means no price list or no cost centre; the branches further down
        ' show placeholder text instead of a description in that case.
        intIDListino = Mod_SqlDataHelper.DbInteger(cmbListino.SelectedValue)
        intIDCentriCosto = Mod_SqlDataHelper.DbInteger(cmbCentriDiCosto.SelectedValue)

        ' The document number is the concatenation of three trimmed texts, so "12", "A" and ""
        ' give "12A".
        strNumeroDocumento = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
        intIDCliente = Mod_SqlDataHelper.DbInteger(txtIDAnagrafica.Text)
        DataDocumento = DataDoc.Value.Date
        intAnnoDocumento = Mod_SqlDataHelper.DbInteger(DataDocumento.Year)

        ' The fixed article columns are followed by the six configurable Col_Ins* columns;
        ' intIDArt is an Integer, so the WHERE clause always holds a number.
        szQuery = "SELECT IDTipologiaArticolo, IDMagazzinoAssociato, CodiceArticolo,  Descrizione, UM, IDcategorie, Provvigione, IDContoAcquisti, IDContoVendita, IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato ,Sc1Forn, Sc2Forn, Sc3Forn, PrzAcqScontato, PrzAcqScontatoIvato  , " &
            Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 &
             ", " & Col_InsSc2 & ", " & Col_InsSc3 &
            " FROM ARTICOLI WHERE IDArticolo = " & intIDArt

        ' Because of CloseConnection, closing the reader at the end of the method also closes its
        ' connection.
        dbNumRecord = cl._command_for_SqlDataReader(szQuery).ExecuteReader(System.Data.CommandBehavior.CloseConnection)
        Try

        ' The body runs once per returned row, so when no article matches, the grid is left
        ' untouched.
        While dbNumRecord.Read

            ' IDTipoConto actually receives the article type (IDTipologiaArticolo). Further down
            ' it is compared with ENUM_TIPOARTICOLO.Manodopera and written to ncol_IDTipologiaArt.
            IDTipoConto = dbNumRecord("IDTipologiaArticolo")
            CodArticolo = Trim(dbNumRecord("CodiceArticolo"))
            Descrizione = Trim(dbNumRecord("Descrizione"))
            UM = Trim(dbNumRecord("UM"))


            intIDCategorie = dbNumRecord("IDcategorie")
            If dbNumRecord("IDMagazzinoAssociato") Is DBNull.Value Then
                IDMagazzinoPredef = 0
            Else
                IDMagazzinoPredef = dbNumRecord("IDMagazzinoAssociato")
            End If


            If dbNumRecord("Provvigione") Is DBNull.Value Then
                dblProvvigione = 0
            Else
                dblProvvigione = dbNumRecord("Provvigione")
            End If
            categoria = Mod_FunzioniSQL.SQL_RicavacategoriaXID(intIDCategorie)


            ' A null or zero sales account falls back to IDContoVend from TAB_PARAMETRI. The
            ' result is stored in IDContoAcquisti, and that value is what fills the account
            ' columns.
            If dbNumRecord("IDContoVendita") Is DBNull.Value OrElse dbNumRecord("IDContoVendita") = 0 Then
                IDContoAcquisti = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)

            Else
                IDContoAcquisti = Trim(dbNumRecord("IDContoVendita"))
            End If
            Dim intIDFornitore As Integer
            If dbNumRecord("IDAnagraficaFornitore") Is DBNull.Value Then

            Else
                intIDFornitore = dbNumRecord("IDAnagraficaFornitore")
            End If


            ' A missing discounted purchase price, net or VAT-inclusive, is stored as 0.
            If dbNumRecord("PrzAcqScontato") Is DBNull.Value Then
                dblPrzAcquisto = 0
            Else
                dblPrzAcquisto = dbNumRecord("PrzAcqScontato")

            End If

            If dbNumRecord("PrzAcqScontatoIvato") Is DBNull.Value Then
                dblprzAcquistoIvato = 0
            Else
                dblprzAcquistoIvato = dbNumRecord("PrzAcqScontatoIvato")

            End If

            ' If the customer's SelezionataIVA flag is set, the customer's default VAT code is
            ' used. Otherwise the code comes from the TabListiniPrezzi entry for this article and
            ' the selected price list.
            Dim artSelezionaIVA As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente)
            If artSelezionaIVA = True Then
                intAliquotaIVA = SQL_IvaPredefinitaCliente(intIDCliente)
            Else
                intAliquotaIVA = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt & " AND IDListino = " & intIDListino, Nothing)

            End If
            SQL_RicavaAliqIva(intAliquotaIVA)

            percentRic = SQL_ricavaPercRic(intIDArt, intIDListino)


            ' The price object is given the document, customer, article, VAT and price-list
            ' context. ValorizzaPrezzi then reads from the same open reader, so it must be called
            ' while the reader is still positioned on this article's row.
            Dim prz As New ClassUltimoPrezzo()

            prz.IntTipoDocumento = intTipoDocumento
            prz.IntIDCliente = Mod_SqlDataHelper.DbInteger(Me.txtIDAnagrafica.Text)
            prz.IntIDFornitore = Mod_SqlDataHelper.DbInteger(Me.txtIDAnagrafica.Text)
            prz.IntIDArticolo = intIDArt
            prz.BitIVAPredefinita = artSelezionaIVA
            prz.IntIDCIva = intAliquotaIVA
            prz.IntIDListino = intIDListino
            prz.StrDescrizione = Descrizione

            prz.ValorizzaPrezzi(dbNumRecord)
            Dim prezzoTotale4dec As Decimal = prz.ValprzUnit
            Dim prezzoTotaleIvato As Decimal = prz.ValprzUnitIvato

            sconto1 = CSng(prz.Valsconto1)
            sconto2 = CSng(prz.Valsconto2)
            Sconto3 = CSng(prz.Valsconto3)
            Descrizione = prz.StrDescrizione
            ' When the customer flag is off, the VAT code chosen by the price object replaces the
            ' price-list code; when it is on, the customer's code is kept.
            If artSelezionaIVA = False Then
                intAliquotaIVA = prz.IntIDCIva
            End If


            'VERIFICO SE IL PRODOTTO NON DEVA ESSERE ASSOCIATO AD UN PREZZO MANUALE
            If insPrzManuale = True Then
                ' An empty text box gives 0; otherwise the value stored in
                ' valPrz4decManuale_textBox is used, so typing "15" leaves 15 only if that field
                ' was set to 15.
                If VerificaLunghezzaNulla.Len2(txtPrezzo.Text) = 0 Then
                    prezzoTotale4dec = 0
                Else

                    If valPrz4decManuale_textBox = 0 Then
                        prezzoTotale4dec = 0
                    Else
                        prezzoTotale4dec = Mod_SqlDataHelper.DbDecimal(valPrz4decManuale_textBox)
                    End If
                End If

                If VerificaLunghezzaNulla.Len2(txtPrezzoIvato.Text) = 0 Then
                    prezzoTotaleIvato = 0
                Else
                    prezzoTotaleIvato = Mod_SqlDataHelper.DbDecimal(valPrzManualeIvato)
                End If

            End If

            ' For a new line the index is read before Rows.Add, so with 3 existing rows the line
            ' is written at index 3. Both CollectionArtInDoc branches end up with the same
            ' RowCount value.
            If bitmodificaInRiga = True Then
                intRigaCorrente = numRIgaDaMdificare
            Else
                If CollectionArtInDoc.Count = 0 Then
                    intRigaCorrente = 0
                    intRigaCorrente = dgDettagli.RowCount
                Else
                    intRigaCorrente = dgDettagli.RowCount

                End If

                dgDettagli.Rows.Add()
            End If


            ' The display format is "N" plus the configured number of price decimals, for example
            ' "N2" when SQL_intNumDecPrz returns 2.
            dgDettagli(nCol_PrzIvaEscl, intRigaCorrente).Style.Format = "N" & SQL_intNumDecPrz().ToString
            dgDettagli(ncol_PrzIvaIncl, intRigaCorrente).Style.Format = "N" & SQL_intNumDecPrz().ToString


            dgDettagli(nCol_IDDocumento, intRigaCorrente).Value = intIDDocumento
            dgDettagli(nCol_NumDoc, intRigaCorrente).Value = strNumeroDocumento

            dgDettagli(nCol_CodArticolo, intRigaCorrente).Value = CodArticolo
            dgDettagli(nCol_Descrizione, intRigaCorrente).Value = Descrizione
            dgDettagli(nCol_categoria, intRigaCorrente).Value = categoria

            dgDettagli(nCol_UnitàM, intRigaCorrente).Value = UM

            dgDettagli(nCol_StoricoPrz, intRigaCorrente).Value = "Storico Prezzi"
            ' VAT fallback: if no code came from the customer, price list or price object, the
            ' article's own IDCodiceIva is tried. If that is also 0, the cell shows a prompt
            ' asking the user to select a rate.
            If intAliquotaIVA = 0 Then
                intAliquotaIVA = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt, Nothing)
            End If
            If intAliquotaIVA = 0 Then
                dgDettagli(nCol_AliquotaIVA, intRigaCorrente).Value = "Selezionare Aliquota"
            Else
                dgDettagli(nCol_AliquotaIVA, intRigaCorrente).Value = SQL_RicavaDescrIva(intAliquotaIVA).ToString & "  (Apri...)"
            End If

            ' The list ID goes in the Listino column, and the readable name with the "(Apri...)"
            ' marker goes in ncol_ModListino.
            dgDettagli(nCol_Listino, intRigaCorrente).Value = intIDListino
            If intIDListino = 0 Then
                dgDettagli(ncol_ModListino, intRigaCorrente).Value = "Nessun Listino"
            Else
                dgDettagli(ncol_ModListino, intRigaCorrente).Value = ModSQL_TabListiniDescrizione.RicavaNomeListino(intIDListino) & "  (Apri...)"
            End If

            ' With no cost centre the cell still shows a clickable label, and its ID column
            ' receives 0.
            If intIDCentriCosto = 0 Then
                dgDettagli(Me.ncol_CentroDiCosto, intRigaCorrente).Value = "Centri di Costo  (Apri...)"
            Else
                Dim cdc As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID = " & intIDCentriCosto))
                dgDettagli(Me.ncol_CentroDiCosto, intRigaCorrente).Value = cdc & "  (Apri...)"

            End If
            dgDettagli(Me.ncol_IDCentroDiCosto, intRigaCorrente).Value = intIDCentriCosto
            dgDettagli(Me.nCol_IDTipoConto, intRigaCorrente).Value = Mod_SqlDataHelper.DbInteger(IDContoAcquisti)
            ' The account ID is always written; its description is looked up in Tab_TipoConto only
            ' when the ID is non-zero.
            If IDContoAcquisti = 0 Then
                dgDettagli(Me.ncol_TipoConto, intRigaCorrente).Value = "Tipo di Conto  (Apri...)"
            Else
                Dim descrConto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & IDContoAcquisti))
                dgDettagli(Me.ncol_TipoConto, intRigaCorrente).Value = descrConto & "  (Apri...)"

            End If
            ' When this configuration option is on, the article's stored quantity, prices and
            ' discounts override the values computed so far, but only when they are non-zero. A
            ' stored quantity of 2 replaces a passed 1, while a stored 0 or null keeps the 1.
            ' Because this block runs after the manual-price block, a non-zero stored price also
            ' overrides a manually typed one.
            If Mod_CreaFileConfig._VisStatoCheckBox("chkInsValoriInCella", "selezionaArt") = True Then
                Dim insQtà As Decimal
                If dbNumRecord(Col_InsQtà) Is DBNull.Value Then
                    insQtà = 0
                Else
                    insQtà = dbNumRecord(Col_InsQtà)

                End If
                If insQtà <> 0 Then
                    QtaInsArticolo = insQtà
                End If

                Dim insPrzImp As Decimal
                If dbNumRecord(Col_InsPrzImp) Is DBNull.Value Then
                    insPrzImp = 0
                Else
                    insPrzImp = dbNumRecord(Col_InsPrzImp)

                End If
                If insPrzImp <> 0 Then
                    prezzoTotale4dec = insPrzImp
                End If

                Dim insPrzIvato As Decimal
                If dbNumRecord(Col_InsPrzIvato) Is DBNull.Value Then
                    insPrzIvato = 0
                Else
                    insPrzIvato = dbNumRecord(Col_InsPrzIvato)

                End If
                If insPrzIvato <> 0 Then
                    prezzoTotaleIvato = insPrzIvato
                End If


                Dim ins1 As Decimal
                If dbNumRecord(Col_InsSc1) Is DBNull.Value Then
                    ins1 = 0
                Else
                    ins1 = dbNumRecord(Col_InsSc1)

                End If
                If ins1 <> 0 Then
                    sconto1 = ins1
                End If


                Dim ins2 As Decimal
                If dbNumRecord(Col_InsSc2) Is DBNull.Value Then
                    ins2 = 0
                Else
                    ins2 = dbNumRecord(Col_InsSc2)

                End If
                If ins2 <> 0 Then
                    sconto2 = ins2
                End If
                Dim ins3 As Decimal
                If dbNumRecord(Col_InsSc3) Is DBNull.Value Then
                    ins3 = 0
                Else
                    ins3 = dbNumRecord(Col_InsSc3)

                End If
                If ins3 <> 0 Then
                    Sconto3 = ins3
                End If



            End If
            ' From here on, the final values, whether computed, manual or overridden, are written
            ' into the row.
            dgDettagli(nCol_Quantità, intRigaCorrente).Value = QtaInsArticolo

            dgDettagli(nCol_PrzUnit4dec, intRigaCorrente).Value = prezzoTotale4dec
            ' The same net price fills both the four-decimal column and the VAT-excluded column;
            ' only the second was given the price-decimals display format above.
            dgDettagli(nCol_PrzIvaEscl, intRigaCorrente).Value = prezzoTotale4dec
            dgDettagli(ncol_PrzIvaIncl, intRigaCorrente).Value = prezzoTotaleIvato

            dgDettagli(nCol_Sconto1, intRigaCorrente).Value = sconto1
            dgDettagli(nCol_Sconto2, intRigaCorrente).Value = sconto2
            dgDettagli(nCol_Sconto3, intRigaCorrente).Value = Sconto3

            dgDettagli(nCol_IDarticolo, intRigaCorrente).Value = intIDArt

            dgDettagli(nCol_IDCodIva, intRigaCorrente).Value = intAliquotaIVA
            dgDettagli(nCol_Anno, intRigaCorrente).Value = intAnnoDocumento

            dgDettagli(nCol_IDCategorie, intRigaCorrente).Value = intIDCategorie
            dgDettagli(nCol_Provv, intRigaCorrente).Value = dblProvvigione

            dgDettagli(nCol_percentRic, intRigaCorrente).Value = percentRic

            dgDettagli(nCol_prezzoAcquisto, intRigaCorrente).Value = dblPrzAcquisto


            dgDettagli(ncol_przAcquistoIvato, intRigaCorrente).Value = dblprzAcquistoIvato

            ' The withholding-tax flag on the row mirrors the form's opzRitenutaAcconto checkbox
            ' at the time of insertion.
            If opzRitenutaAcconto.Checked = True Then
                dgDettagli(nCol_CalcRitAcconto, intRigaCorrente).Value = True
            Else
                dgDettagli(nCol_CalcRitAcconto, intRigaCorrente).Value = False
            End If
            dgDettagli(Me.nCol_IDTipoConto, intRigaCorrente).Value = Mod_SqlDataHelper.DbInteger(IDContoAcquisti)

            ' Stock is discharged only when the form option is checked and the article type is not
            ' labour (Manodopera).
            If opzMovimentaMagazzinoSK.Checked = True Then
                If IDTipoConto = ENUM_TIPOARTICOLO.Manodopera Then
                    dgDettagli(Me.nCol_ScaricaMagazzino, intRigaCorrente).Value = False

                Else
                    dgDettagli(Me.nCol_ScaricaMagazzino, intRigaCorrente).Value = True

                End If

            Else
                dgDettagli(Me.nCol_ScaricaMagazzino, intRigaCorrente).Value = False

            End If
            ' Warehouse choice: the article's associated warehouse beats the one passed in. If
            ' neither is set, the TAB_PARAMETRI default is used, and if that is 0 too, warehouse
            ' 1. For example, passing 0 with no associated warehouse and a default of 0 gives 1.
            If intIDArt <> 0 Then
                If IDMagazzinoPredef <> 0 Then
                    intIDMagazzino = IDMagazzinoPredef

                End If

                If intIDMagazzino = 0 Then
                    Dim IDMag As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                    If IDMag <> 0 Then
                        intIDMagazzino = IDMag
                    Else
                        intIDMagazzino = 1
                    End If
                    Dim strMagazzino As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))

                    dgDettagli(nCol_Magazzino, intRigaCorrente).Value = strMagazzino & "  (Apri...)"
                Else
                    Dim strMagazzino As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino))

                    dgDettagli(nCol_Magazzino, intRigaCorrente).Value = strMagazzino & "  (Apri...)"
                End If
            Else

                ' With article ID 0 the price-history and warehouse link cells are blanked, but
                ' the warehouse ID, location and stock are still written below.
                dgDettagli(nCol_StoricoPrz, intRigaCorrente).Value = ""
                dgDettagli(nCol_Magazzino, intRigaCorrente).Value = ""
            End If

            ' Written after the warehouse choice, so the ID column always matches the warehouse
            ' whose name is shown.
            dgDettagli("colIDMagazzino", intRigaCorrente).Value = intIDMagazzino

            ' Location and stock are looked up for the final warehouse, not for the one passed in.
            InsUbicazione = FiltraUbicazione(intIDArt, intIDMagazzino)
            dgDettagli("colUbicazioneMag", intRigaCorrente).Value = InsUbicazione
            dgDettagli(Me.ncol_Giacenza, intRigaCorrente).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticolo(intIDArt, intIDMagazzino)

            ' Formatting is applied using the article type, before the lot and size values below
            ' are stored in the row.
            FormattaCellaLottiEScadenze(intRigaCorrente, IDTipoConto)
            FormattaCellaPrezziEImporti(intRigaCorrente)


            dgDettagli(Me.ncol_SerialeLotto, intRigaCorrente).Value = strSerialeLOtto
            dgDettagli(Me.ncol_DataScadLotto, intRigaCorrente).Value = objDataScad

            dgDettagli(Me.ncol_IDTipologiaArt, intRigaCorrente).Value = IDTipoConto

            dgDettagli(Me.ncol_IDTaglia, intRigaCorrente).Value = intIDTaglia
            dgDettagli(Me.ncol_IDColore, intRigaCorrente).Value = intIDColore

            dgDettagli(Me.ncol_Colore, intRigaCorrente).Value = strCOlore
            dgDettagli(Me.ncol_Taglia, intRigaCorrente).Value = strTaglia

            dgDettagli(Me.ncol_IdFornRif, intRigaCorrente).Value = ValintIDFornRif
            dgDettagli(Me.ncol_NomeFornRif, intRigaCorrente).Value = ValstrFornRif

            dgDettagli(Me.nCol_DataProdLotto, intRigaCorrente).Value = objDataProd


            ' CalcoliInDettagli is called only after every cell of the row has been written, so it
            ' works on the completed line before SelezionaRigaInserita selects it.
            CalcoliInDettagli(intRigaCorrente)

            SelezionaRigaInserita(intRigaCorrente)


            If CollectionArtInDoc.Count > 0 Then

                intRigaCorrente = intRigaCorrente + 1
            End If
        End While
        Finally
        ' Closing the reader also closes its connection, because it was opened with
        ' CommandBehavior.CloseConnection.
        dbNumRecord.Close()
        End Try
    End Sub

#End Region

End Class
