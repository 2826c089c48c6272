Imports System.Data.SqlClient

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one document line for an article and has the cells filled in several stages. It reads
    ''' the article's master row, resolves the VAT code, gets prices and discounts from
    ''' ClassUltimoPrezzo, and lets manual entry, edit mode or the article's own insertion defaults
    ''' override them. It then fills the descriptive, account, warehouse and lot cells. Last, it
    ''' runs the formatting routines, CalcoliInDettagli and SelezionaRigaInserita on that row. Any
    ''' exception is shown in a message box and is not rethrown, so callers get no signal that the
    ''' insert failed.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(
        ByVal QtaInsArticolo As Decimal,
        ByVal intIDMagazzino As Integer,
        ByVal intIDArt As Integer,
        ByVal strSerialeLOtto As String,
        ByVal dataScadenzaLottoObj As Object,
        ByVal intIDTaglia As Integer,
        ByVal intIDColore As Integer,
        ByVal strCOlore As String,
        ByVal strTaglia As String,
        ByVal ValintIDFornRif As Integer,
        ByVal ValstrFornRif As String,
        ByVal dataProdLottoObj As Object)
        '
        Try
            Dim strNumDocumento As String
            Dim intIdFornitore As Integer
            Dim intIDcategorie As Integer
            Dim int_ContoAcquisti As Integer
            Dim strCategoria As String
            Dim inserimValoriCella As Boolean
            Dim intIDnewRighInserita As Integer
            Dim decPrzImp As Decimal
            Dim decPrzIvato As Decimal
            Dim decSconto1 As Decimal
            Dim decSconto2 As Decimal
            Dim decSconto3 As Decimal
            Dim strDescrizioneProdot As String
            Dim strUM As String
            Dim intIDTipologiaArt As Integer
            Dim IntIDCentroDiCosto As Integer
            Dim strCodiceArticolo As String
            Dim intIDMagazzinoAssociato As Integer

            ' The lot dates arrive as Object so callers can pass Nothing. They become Date? here,
            ' and only their date part is written to the lot cells further down, or Nothing when
            ' there is no value.
            Dim dataScadenza As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenzaLottoObj)
            Dim dataProduzione As Date? = Mod_SqlDataHelper.ToNullableDate(dataProdLottoObj)

            ' The document number shown on each line joins the trimmed number and the trimmed
            ' suffix from cmbNr2, with no separator. For example "125" and "/A" give "125/A".
            strNumDocumento = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)

            intIdFornitore = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
            IntIDCentroDiCosto = Mod_SqlDataHelper.DbInteger(cmbCentriDiCosto.SelectedValue)

            ' DataDocumento and intAnnoDocumento are form-level fields, so this call also
            ' refreshes them for the rest of the form. The year is stamped into the nCol_Anno cell
            ' of the row.
            DataDocumento = dteDataRegDoc.Value.Date
            intAnnoDocumento = Mod_SqlDataHelper.DbInteger(DataDocumento.Year)

            ' Besides the master data, the query reads the columns whose names are held in
            ' Col_InsQtà, Col_InsPrzImp, Col_InsPrzIvato and Col_InsSc1..3. These are the
            ' per-article insertion defaults applied later when chkInsValoriInCella is on. The
            ' article ID is an Integer, so it is interpolated straight into the text.
            Dim sqlSelect As String = "SELECT IDTipologiaArticolo, IDMagazzinoAssociato, " &
                "CodiceArticolo, " &
                " Descrizione, UM, IDcategorie, Provvigione, IDContoAcquisti, IDContoVendita, " &
                "IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato ," &
                "Sc1Forn, Sc2Forn, Sc3Forn, PrzAcqScontato, PrzAcqScontatoIvato  , " & Col_InsQtà & ", " & Col_InsPrzImp &
                ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & $" FROM ARTICOLI WHERE IDArticolo = {intIDArt}"

            Dim cmdArticolo As SqlCommand = cl._command_for_SqlDataReader(sqlSelect)
            ' CommandBehavior.CloseConnection ties the connection's lifetime to this reader.
            ' ClassUltimoPrezzo.ValorizzaPrezzi also reads its current row.
            Using rArticoli As SqlDataReader = cmdArticolo.ExecuteReader(CommandBehavior.CloseConnection)
            Dim intIDCodiceIva As Integer

            Dim intRiga As Integer
            Dim IntCodiceIva As Integer

            Dim intTipiPagamento As Integer
            Dim intLIstinoCliente As Integer
            ' IDArticolo selects a single article, so the body normally runs once. If no row
            ' matches, no line is added and no message is shown.
            While rArticoli.Read = True
                ' These values are cast and trimmed without DBNull checks, so a null type, code,
                ' description, UM or category ends in the catch block's error message.
                intIDTipologiaArt = rArticoli("IDTipologiaArticolo")

                strCodiceArticolo = Trim(rArticoli("CodiceArticolo"))

                strDescrizioneProdot = Trim(rArticoli("Descrizione"))
                strUM = Trim(rArticoli("UM"))

                intIDcategorie = rArticoli("IDcategorie")
                strCategoria = SQL_RicavacategoriaXID(intIDcategorie)

                If rArticoli("IDMagazzinoAssociato") Is DBNull.Value Then
                    intIDMagazzinoAssociato = 0
                Else
                    intIDMagazzinoAssociato = rArticoli("IDMagazzinoAssociato")
                End If
                ' When the article has no purchase account, or has account 0, the line falls back
                ' to the shop-wide IDContoAcq in TAB_PARAMETRI.
                If rArticoli("IDContoAcquisti") Is DBNull.Value OrElse rArticoli("IDContoAcquisti") = 0 Then
                    int_ContoAcquisti = cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI")
                Else
                    int_ContoAcquisti = Trim(rArticoli("IDContoAcquisti"))
                End If
                If Not rArticoli("IDAnagraficaFornitore") Is DBNull.Value Then
                    Dim intIDAnagraficaFornitore As Integer = rArticoli("IDAnagraficaFornitore")
                End If

                ' The VAT source depends on this flag. A supplier flagged for default VAT imposes
                ' its own ANAGRAFICA code; otherwise the article's code is used.
                Dim blnIvaPredefNOmin As Boolean =
                    SQL_VerifIvaPredefNominativo(intIdFornitore)

                If blnIvaPredefNOmin = True Then
                    intIDCodiceIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ANAGRAFICA " &
                            $"WHERE IDAnagrafica = {intIdFornitore}")
                Else
                    intIDCodiceIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI " &
                            $"WHERE IDArticolo = {intIDArt}")
                End If

                'Eseguo comando per ricercare eventuali prezzi ad hoc
                'da inserire nella nuova riga
                'Esempio Cliente/Listino o fornitore
                'Primo livello intIDCliente
                'se diverso da 0 allora ricerca per intIDCliente
                '-----------------------------------------------
                Dim objUltimoPrezzo As New ClassUltimoPrezzo
                ' Both the customer and supplier IDs are set to the supplier, and the price list
                ' is 0. Its results replace prices, discounts and description. The VAT code it
                ' returns is only taken when the supplier has no default VAT, so a supplier's code
                ' always wins over it.
                With objUltimoPrezzo
                    .IntTipoDocumento = intTipoDocumento
                    .IntIDCliente = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
                    .IntIDFornitore = Mod_SqlDataHelper.DbInteger(txtIDFornitore.Text)
                    .IntIDArticolo = intIDArt
                    .BitIVAPredefinita = blnIvaPredefNOmin
                    .IntIDCIva = intIDCodiceIva
                    .IntIDListino = 0
                    .StrDescrizione = strDescrizioneProdot

                    .ValorizzaPrezzi(rArticoli)

                    decPrzImp = .ValprzUnit
                    decPrzIvato = .ValprzUnitIvato

                    decSconto1 = .Valsconto1
                    decSconto2 = .Valsconto2
                    decSconto3 = .Valsconto3

                    strDescrizioneProdot = .StrDescrizione 'la descrizione in tal caso la aggiorniamo

                    If blnIvaPredefNOmin = False Then
                        intIDCodiceIva = .IntIDCIva
                    End If

                End With
                '--------------------------------------------
                If insPrzManuale = True Then
                    ' In manual mode the taxable price comes from the 4-decimal field txtPrz4Dec,
                    ' and only when both txtPrezzo and txtPrz4Dec are non-empty; otherwise it is
                    ' 0. An empty gross field assigns Nothing, which in a Decimal is 0.
                    If Len2(txtPrezzo.Text) = 0 Then
                        decPrzImp = 0.0
                    Else
                        If Len2(txtPrz4Dec.Text) = 0 Then
                            decPrzImp = 0.0
                        Else
                            decPrzImp = Mod_SqlDataHelper.DbDecimal(txtPrz4Dec.Text)
                        End If
                    End If
                    If Len2(txtPrezzoIvato.Text) = 0 Then
                        decPrzIvato = Nothing
                    Else
                        decPrzIvato = Mod_SqlDataHelper.DbDecimal(txtPrezzoIvato.Text)
                    End If
                End If
                'leggo aliquota Iva
                Dim Aliq_IVA As Double = SQL_RicavaAliqIva(intIDCodiceIva)

                strCategoria = SQL_RicavacategoriaXID(intIDcategorie)

                ' In edit mode no row is added and the existing row numRIgaDaMdificare is
                ' overwritten. For every document type except 17, this discards any manual or
                ' ClassUltimoPrezzo prices in favour of the article's supplier prices. Discounts
                ' are taken from the form's valSc1Forn..valSc3Forn, passed through FormatNumber
                ' with 2 decimals.
                If bitmodificaInRiga Then
                    'se sto modificando la riga
                    intRiga = numRIgaDaMdificare

                    If intTipoDocumento = 17 Then
                        'Se offerta a fornitore non modifichiamo nessun prezzo
                    Else
                        If rArticoli("PrezzoFornitore") Is DBNull.Value Then
                            decPrzImp = 0.0
                        Else
                            decPrzImp = rArticoli("PrezzoFornitore") '17 PrzUnit4dec
                        End If
                        If rArticoli("PrezzoFornitoreIvato") Is DBNull.Value Then
                            decPrzIvato = 0.0
                        Else
                            decPrzIvato = rArticoli("PrezzoFornitoreIvato") '18 PrzIvato
                        End If

                        decSconto1 = FormatNumber(valSc1Forn, 2)
                        decSconto2 = FormatNumber(valSc2Forn, 2)
                        decSconto3 = FormatNumber(valSc3Forn, 2)
                    End If
                Else
                    'se sto inserendo una nuova riga
                    If CollectionArtInDoc.Count = 0 Then
                        intRiga = 0
                        intRiga = dgDettagli.RowCount

                    Else
                        ' RowCount is read before Rows.Add, so it is the index of the row about to
                        ' be appended. For example, with 4 lines the new row is index 4.
                        intRiga = dgDettagli.RowCount
                    End If
                    dgDettagli.Rows.Add()
                End If


                ' The nRiga cell holds the same zero-based index used to address the row, and
                ' IDFattura ties the line to the current delivery note intIDBollaAcq.
                dgDettagli("nRiga", intRiga).Value = intRiga

                dgDettagli("IDFattura", intRiga).Value = intIDBollaAcq

                dgDettagli(nCol_NumDoc, intRiga).Value = strNumDocumento

                dgDettagli(nCol_CodArticolo, intRiga).Value = strCodiceArticolo

                dgDettagli(nCol_categoria, intRiga).Value = strCategoria

                dgDettagli(nCol_Descrizione, intRiga).Value = strDescrizioneProdot

                dgDettagli(nCol_UnitàM, intRiga).Value = strUM

                ' VAT fallback chain: if neither the supplier nor the price lookup produced a
                ' code, the article's own code is read again. If that is also 0, the cell shows a
                ' prompt instead of a description. Cells ending in "  (Apri...)" are display text
                ' beside a hidden ID column.
                If intIDCodiceIva = 0 Then
                    intIDCodiceIva = cl._sqlScalar_int(
                        $"SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = {intIDArt}")

                End If
                If intIDCodiceIva = 0 Then
                    dgDettagli(nCol_AliquotaIVA, intRiga).Value = "Selezionare Aliquota"
                Else
                    dgDettagli(nCol_AliquotaIVA, intRiga).Value = SQL_RicavaDescrIva(intIDCodiceIva).ToString & "  (Apri...)"
                End If

                ' The cost-centre ID from the combo is stored even when it is 0. In that case only
                ' the placeholder text is shown, and no description is looked up in TabRifCodici.
                dgDettagli(ncol_IDCentroDiCosto, intRiga).Value = IntIDCentroDiCosto
                Dim strCentroDiCosto As String
                If IntIDCentroDiCosto = 0 Then
                    dgDettagli(ncol_CentroDiCosto, intRiga).Value = "Centri di Costo  (Apri...)"
                Else
                    strCentroDiCosto = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Descrizione FROM TabRifCodici WHERE ID = {IntIDCentroDiCosto}")).Trim()
                    dgDettagli(ncol_CentroDiCosto, intRiga).Value = strCentroDiCosto & "  (Apri...)"
                End If

                ' The purchase account resolved above goes into the hidden ID column. Its
                ' description comes from Tab_TipoConto, or a placeholder when the account is 0.
                dgDettagli(nCol_IDTipoConto, intRiga).Value = Mod_SqlDataHelper.DbInteger(int_ContoAcquisti)
                Dim strTipoConto As String
                If int_ContoAcquisti = 0 Then
                    dgDettagli(ncol_TipoConto, intRiga).Value = "Tipo di Conto  (Apri...)"
                Else
                    strTipoConto = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = {int_ContoAcquisti}")).Trim()
                    dgDettagli(ncol_TipoConto, intRiga).Value = strTipoConto & "  (Apri...)"
                End If

                ' When the chkInsValoriInCella option is on, each non-null, non-zero insertion
                ' default on the article overrides the value computed so far; zero or null leaves
                ' it alone. For example, Col_InsQtà = 5 with a caller quantity of 1 gives 5, while
                ' Col_InsQtà = 0 keeps 1. The same applies to both prices and the three discounts.
                inserimValoriCella = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")
                If inserimValoriCella Then
                    'inleggere qta su anagrafica articoli
                    'inserire qta,importo,prezzo
                    If rArticoli(Col_InsQtà) Is DBNull.Value Then
                        Dim mDouQta As Decimal = 0.0
                    Else
                        Dim mDouQta As Decimal = rArticoli(Col_InsQtà)
                        If mDouQta <> 0 Then QtaInsArticolo = mDouQta
                    End If
                    'se non è 0 allora forzo qta
                    If rArticoli(Col_InsPrzImp) Is DBNull.Value Then
                        Dim mDouPrezzo As Decimal = 0.0
                    Else
                        Dim mDouPrezzo As Decimal = rArticoli(Col_InsPrzImp)
                        If mDouPrezzo <> 0 Then decPrzImp = mDouPrezzo
                    End If
                    'se non è 0 allora forzo qta
                    If rArticoli(Col_InsPrzIvato) Is DBNull.Value Then
                        Dim mDouPrzIvato As Decimal = 0.0
                    Else
                        Dim mDouPrzIvato As Decimal = rArticoli(Col_InsPrzIvato)
                        If mDouPrzIvato <> 0 Then decPrzIvato = mDouPrzIvato
                    End If
                    'se diverso da 0 allora forzo qta

                    If rArticoli(Col_InsSc1) Is DBNull.Value Then
                        Dim mDouSconto1 As Decimal = 0.0
                    Else
                        Dim mDouSconto1 As Decimal = rArticoli(Col_InsSc1)
                        If mDouSconto1 <> 0 Then decSconto1 = mDouSconto1
                    End If
                    If rArticoli(Col_InsSc2) Is DBNull.Value Then
                        Dim mDouSconto2 As Decimal = 0.0
                    Else
                        Dim mDouSconto2 As Decimal = rArticoli(Col_InsSc2)
                        If mDouSconto2 <> 0 Then decSconto2 = mDouSconto2
                    End If

                    If rArticoli(Col_InsSc3) Is DBNull.Value Then
                        Dim mDouSconto3 As Decimal = 0.0
                    Else
                        Dim mDouSconto3 As Decimal = rArticoli(Col_InsSc3)
                        If mDouSconto3 <> 0 Then decSconto3 = mDouSconto3
                    End If

                End If

                ' colCheckListino marks lines whose price came from manual entry or from the
                ' article defaults, and only for a real article (ID not 0).
                If insPrzManuale = True Or inserimValoriCella = True Then
                    If intIDArt <> 0 Then dgDettagli("colCheckListino", intRiga).Value = True
                End If

                dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo
                ' The same taxable price goes into both the 4-decimal unit price and the
                ' VAT-excluded price columns. The gross price is kept separately.
                dgDettagli(nCol_PrzUnit4dec, intRiga).Value = decPrzImp
                dgDettagli(ncol_PrzIvaEscl, intRiga).Value = decPrzImp
                dgDettagli(ncol_PrzIvaIncl, intRiga).Value = decPrzIvato

                dgDettagli(nCol_Sconto1, intRiga).Value = decSconto1
                dgDettagli(nCol_Sconto2, intRiga).Value = decSconto2
                dgDettagli(nCol_Sconto3, intRiga).Value = decSconto3

                dgDettagli(nCol_IDarticolo, intRiga).Value = intIDArt
                dgDettagli(nCol_IDCodIva, intRiga).Value = intIDCodiceIva
                dgDettagli(nCol_Anno, intRiga).Value = intAnnoDocumento
                dgDettagli(nCol_IDCategorie, intRiga).Value = intIDcategorie

                'Assegniamo il magazzino predefinito del fornitore
                'Dobbiamo vedere se inserire la condizione distinta come
                'abbiamo fatto in passato Condizione: abilitata
                'da parametri gestione.
                '-------------
                If intIDArt <> 0 Then
                    ' Warehouse precedence: the article's associated warehouse beats the caller's.
                    ' When the result is 0, the TAB_PARAMETRI default is used, and warehouse 1
                    ' when that is 0 too. For example, caller 3 with article 0 gives 3, caller 3
                    ' with article 5 gives 5, and all zero gives 1.
                    If intIDMagazzinoAssociato <> 0 Then
                        intIDMagazzino = intIDMagazzinoAssociato
                    End If

                    If intIDMagazzino = 0 Then
                        Dim intIDMagPreferenziale As Integer =
                            cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI")
                        If intIDMagPreferenziale <> 0 Then
                            intIDMagazzino = intIDMagPreferenziale
                        Else
                            intIDMagazzino = 1
                        End If

                        Dim strMagazzino As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = {intIDMagazzino}")).Trim()

                        dgDettagli(nCol_Magazzino, intRiga).Value = strMagazzino & "  (Apri...)"
                    Else
                        Dim strMagazzino As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = {intIDMagazzino}")).Trim()
                        dgDettagli(nCol_Magazzino, intRiga).Value = strMagazzino & "  (Apri...)"
                    End If
                Else
                    ' A line without an article (ID 0) gets a blank warehouse text, yet
                    ' colIDMagazzino below still receives the incoming warehouse ID.
                    dgDettagli(nCol_Magazzino, intRiga).Value = ""
                End If
                ' This final warehouse ID is the one used for the location filter and the stock
                ' figure that follow.
                dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino

                'Aggiungiamo in griglia l'ubicazione predefinita di
                'magazzino, che andrebbe aggiornata in base alla selezione
                'dell'articolo nella form della griglia. Ma in generale è
                'molto complesso pensare di poter modificare il magazzino
                'del documento e la ubicazione nella griglia.

                Dim strFiltroCodMagMov As String = FiltraUbicazione(intIDArt, intIDMagazzino)

                dgDettagli("colUbicazioneMag", intRiga).Value = strFiltroCodMagMov

                ' The load-stock flag of each new line mirrors the form-level
                ' opzMovimentaMagazzino option at insertion time.
                If opzMovimentaMagazzino.Checked = True Then
                    dgDettagli(nCol_CaricaMagazzino, intRiga).Value = True
                Else
                    dgDettagli(nCol_CaricaMagazzino, intRiga).Value = False
                End If

                dgDettagli(ncol_Giacenza, intRiga).Value = SQL_RicavaGiacenzaArticolo(intIDArt, intIDMagazzino)

                ' Formatting runs with the article type before the lot and serial values are
                ' written into the row.
                FormattaCellaLottiEScadenze(intRiga, intIDTipologiaArt)

                FormattaCellaPrezziEImporti(intRiga)

                dgDettagli(nCol_SerialeLotto, intRiga).Value = strSerialeLOtto
                ' Only the date part of the lot dates is stored; an absent date leaves the cell
                ' Nothing.
                dgDettagli(ncol_DataScadLotto, intRiga).Value = If(dataScadenza.HasValue, CType(dataScadenza.Value.Date, DateTime?), Nothing)
                dgDettagli(nCol_DataProdLotto, intRiga).Value = If(dataProduzione.HasValue, CType(dataProduzione.Value.Date, DateTime?), Nothing)

                dgDettagli(nCol_IDTipologiaArt, intRiga).Value = intIDTipologiaArt

                dgDettagli(ncol_IDTaglia, intRiga).Value = intIDTaglia
                dgDettagli(ncol_IDColore, intRiga).Value = intIDColore
                dgDettagli(ncol_Colore, intRiga).Value = strCOlore
                dgDettagli(ncol_Taglia, intRiga).Value = strTaglia

                ' Totals are computed only after quantity, prices, discounts and VAT code are all
                ' in the row, so CalcoliInDettagli sees the final values. The row is then
                ' selected.
                CalcoliInDettagli(intRiga)

                SelezionaRigaInserita(intRiga)

                If CollectionArtInDoc.Count > 0 Then
                    intRiga += 1
                End If
            End While
            End Using

        Catch ex As System.Exception
            MessageBox.Show("Errore durante l'inserimento dell'articolo in riga." & vbCrLf & ex.Message, "Errore articolo", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Updates an existing row, given by intRiga, for an additional serial or lot. It never adds a
    ''' row and leaves prices, discounts and VAT untouched. It rewrites quantity, warehouse (same
    ''' default chain as above, but without the article's associated warehouse), lot data and
    ''' article type, then recalculates and selects the row. Errors go to a message box.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(
        ByVal QtaInsArticolo As Decimal,
        ByVal intIDMagazzino As Integer,
        ByVal intIDArt As Integer,
        ByVal strSerialeLOtto As String,
        ByVal dataScadenzaLottoObj As Object,
        ByVal ValintIDFornRif As Integer,
        ByVal ValstrFornRif As String,
        ByVal dataProdLottoObj As Object,
        ByVal intRiga As Integer)

        Try

            ' The article type is read again from ARTICOLI because FormattaCellaLottiEScadenze
            ' needs it for the row.
            Dim intIDTipologiaArt As Integer = cl._sqlScalar_int(
                $"SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = {intIDArt}")
            Dim dataScadenza As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenzaLottoObj)
            Dim dataProduzione As Date? = Mod_SqlDataHelper.ToNullableDate(dataProdLottoObj)

            dgDettagli(nCol_Quantità, intRiga).Value = QtaInsArticolo

            ' A warehouse of 0 falls back to the TAB_PARAMETRI default, then to warehouse 1.
            If intIDMagazzino = 0 Then
                Dim intIDMagPreferenziale As Integer =
                            cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI")
                If intIDMagPreferenziale <> 0 Then
                    intIDMagazzino = intIDMagPreferenziale
                Else
                    intIDMagazzino = 1
                End If

                Dim strMagazzino As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = {intIDMagazzino}")).Trim()

                dgDettagli(nCol_Magazzino, intRiga).Value = strMagazzino & "  (Apri...)"
            Else
                Dim strMagazzino As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                        $"SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = {intIDMagazzino}")).Trim()
                dgDettagli(nCol_Magazzino, intRiga).Value = strMagazzino & "  (Apri...)"
            End If
            dgDettagli("colIDMagazzino", intRiga).Value = intIDMagazzino

            FormattaCellaLottiEScadenze(intRiga, intIDTipologiaArt)
            FormattaCellaPrezziEImporti(intRiga)

            dgDettagli(nCol_SerialeLotto, intRiga).Value = strSerialeLOtto
            dgDettagli(ncol_DataScadLotto, intRiga).Value = If(dataScadenza.HasValue, CType(dataScadenza.Value.Date, DateTime?), Nothing)
            dgDettagli(nCol_IDTipologiaArt, intRiga).Value = intIDTipologiaArt


            dgDettagli("DataProdLotto", intRiga).Value = If(dataProduzione.HasValue, CType(dataProduzione.Value.Date, DateTime?), Nothing)

            ' Recalculation follows the quantity change so the row totals match the new quantity.
            CalcoliInDettagli(intRiga)
            SelezionaRigaInserita(intRiga)

            If CollectionArtInDoc.Count > 0 Then
                intRiga += 1
            End If

        Catch ex As System.Exception
            MessageBox.Show("Errore durante l'inserimento dell'articolo seriale in riga." & vbCrLf & ex.Message, "Errore seriale", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    'verifico la presenza di un articolo lotto con lo stesso doc in riga
    Public Sub VerificaArticoloSerialeLottoInDatagrid(intIDArt As Integer,
                                           ByVal qtaDaInserire As Decimal,
                                           ByVal intIDMag As Integer,
                                           ByVal strNumSerialeLotto As String,
                                           Optional dataScadenzaLottoObj As Object = Nothing,
                                           Optional ByVal intIDTipologiaArt As Integer = Nothing,
                                           Optional ByVal intIDTipo_Doc As Integer = Nothing,
                                           Optional dataProdLottoObj As Object = Nothing)
        ' Merges a scanned serial or lot into the existing line when one already matches article,
        ' warehouse and serial/lot; otherwise a new line is added. The candidate row comes from
        ' RilevaNumRigaArtSerialeLottoIns, and its values are compared again here before any merge
        ' happens.
        Try
            Dim nRiga As Integer = 0
            Dim intIDCli As Integer = 0
            Dim intIDMagFinale As Integer = 0
            Dim qtaInDatagrid As Single
            Dim prezzoInDatagrid As Decimal

            Dim strSerialeRiga As String

            ' intIDCli receives the row's article ID, and with the warehouse ID and serial below
            ' it forms the three-way match test.
            nRiga = RilevaNumRigaArtSerialeLottoIns(intIDArt, intIDMag, strNumSerialeLotto)
            'prendo il valore dell'IDart
            intIDCli = dgDettagli.Item(nCol_IDarticolo, nRiga).Value

            intIDMagFinale = dgDettagli.Item("colIDMagazzino", nRiga).Value

            prezzoInDatagrid = dgDettagli.Item(nCol_PrzUnit4dec, nRiga).Value

            'leggiamo il serial number della riga per successive verifiche
            strSerialeRiga = dgDettagli.Item(nCol_SerialeLotto, nRiga).Value

            If intIDArt = intIDCli And intIDMag = intIDMagFinale And
                strNumSerialeLotto = strSerialeRiga Then
                ' On a match, type 2 does not merge; it calls InserisciArticoloInRiga for the new
                ' serial and writes the matched row's own quantity back unchanged. Type 3 asks for
                ' confirmation: Yes adds the quantities (for example 2 + 1 = 3), and No leaves the
                ' row untouched. Any other type keeps the quantity but still refreshes the load
                ' flag and totals.
                qtaInDatagrid = dgDettagli.Item(nCol_Quantità, nRiga).Value
                If intIDTipologiaArt = 2 Then
                    'voglio continuare ad inserire un altro serial number 
                    InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, dataScadenzaLottoObj, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, dataProdLottoObj)
                ElseIf intIDTipologiaArt = 3 Then
                    If MessageBox.Show("Seriali caricati più di una volta! " & vbCrLf &
                    "Vuoi procedere comunque?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        qtaInDatagrid += qtaDaInserire
                    Else
                        Exit Sub
                    End If
                End If

                dgDettagli.Item(nCol_Quantità, nRiga).Value = qtaInDatagrid

                ' The load-stock flag is reset from opzMovimentaMagazzino on the merged row too,
                ' so it follows the option's current state rather than the one at first insertion.
                If opzMovimentaMagazzino.Checked = True Then
                    dgDettagli(nCol_CaricaMagazzino, nRiga).Value = True
                Else
                    dgDettagli(nCol_CaricaMagazzino, nRiga).Value = False
                End If

                CalcoliInDettagli(nRiga)
                SelezionaRigaInserita(nRiga)
            Else
                ' With no full match, the serial or lot goes to a new line, and size and colour
                ' are passed as Nothing.
                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, dataScadenzaLottoObj, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, dataProdLottoObj)
            End If
        Catch ex As System.Exception
            MessageBox.Show("Errore durante la verifica del seriale/lotto nel documento." & vbCrLf & ex.Message, "Errore lotto/seriale", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a barcode scan ended by Enter; any other key is ignored. Handled and
    ''' SuppressKeyPress stop the Enter from reaching the text box. A supplier must be set first,
    ''' and an empty barcode is ignored.
    ''' </summary>
    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        Try
            If e.KeyCode <> Keys.Enter Then Exit Sub
            e.Handled = True
            e.SuppressKeyPress = True
            Dim intIDColoreBarcodeInserito As Integer
            Dim intArticoloBarcodeInserito As Integer
            Dim intIDTagliaBarcodeInserito As Integer
            Dim strColore As String
            Dim strTaglia As String

            If VerificaInserimentoFornitore() = False Then
                Exit Sub
            End If

            If Len2(txtBarcode.Text) = 0 Then
                Exit Sub
            End If

            ' Every row returned by DsQueryUnioneBarcode is visited, and each overwrites the same
            ' variables, so the last row's article and variant win. Size and colour are read only
            ' when IDColore is non-null and non-empty; otherwise colour stays 0 and the colour and
            ' size strings remain Nothing.
            Dim dsRicerca As DataSet = Mod_GestBarcodeEVarianti.DsQueryUnioneBarcode(Trim(txtBarcode.Text))
            If dsRicerca Is Nothing = False AndAlso dsRicerca.Tables.Count > 0 Then
                For intRigaSel As Integer = 0 To dsRicerca.Tables.Item(0).Rows.Count - 1
                    If dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDArticolo") Is DBNull.Value Then
                        intArticoloBarcodeInserito = 0
                    Else
                        intArticoloBarcodeInserito = dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDArticolo")
                    End If

                    If dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDColore") Is DBNull.Value Then
                        intIDColoreBarcodeInserito = 0
                    Else
                        If Len2(dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDColore")) = 0 Then
                            intIDColoreBarcodeInserito = 0

                        Else
                            intIDColoreBarcodeInserito = dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDColore")
                            intIDTagliaBarcodeInserito = dsRicerca.Tables.Item(0).Rows(intRigaSel)("IDTaglia")

                            strColore = dsRicerca.Tables.Item(0).Rows(intRigaSel)("Colore").ToString
                            strTaglia = dsRicerca.Tables.Item(0).Rows(intRigaSel)("Taglia").ToString

                        End If
                    End If

                Next
            End If

            ' An article ID of 0 means the barcode found nothing. The label is shown and the text
            ' selected, so the next scan replaces it.
            If intArticoloBarcodeInserito <> 0 Then
                ' In quick mode the line is inserted at once, with quantity 1 when txtQta is
                ' empty. A coloured variant goes straight to InserisciArticoloInRiga with its size
                ' and colour and no lot. Other articles go through VerificaTipologiaArt. The box
                ' is then cleared and refocused for the next scan.
                If _InsRapidoBarcodeInDoc() Then

                    lblMsgBarcode.Visible = False
                    Dim intMagazzino As Integer = Mod_SqlDataHelper.DbInteger(cmbMagazzino.SelectedValue)
                    Dim dblQtaBaromaticoInserito As Single
                    If Len2(txtQta.Text) = 0 Then
                        dblQtaBaromaticoInserito = 1
                    Else
                        dblQtaBaromaticoInserito = Mod_SqlDataHelper.DbDecimal(txtQta.Text)
                    End If

                    If intIDColoreBarcodeInserito <> 0 Then
                        Call InserisciArticoloInRiga(dblQtaBaromaticoInserito, intMagazzino, intArticoloBarcodeInserito, Nothing, Nothing, intIDTagliaBarcodeInserito, intIDColoreBarcodeInserito, strColore, strTaglia, Nothing, "", Nothing)
                    Else
                        Call VerificaTipologiaArt(intArticoloBarcodeInserito, intMagazzino, dblQtaBaromaticoInserito)
                    End If


                    txtBarcode.Text = Nothing
                    txtBarcode.Focus()
                Else
                    'mettendo la condizione "rapido" deve automaticamente inserire la riga e la qta
                    'per mettere il focus sul campo qta e inserire il codice in txtBarcode (Form_DettArticoletto)
                    txtDescrArticolo.Text = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str(
                                $"SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = {intArticoloBarcodeInserito}")).Trim()
                    'qui mi inserisce i dati in datagrid
                    txtInserimentorapido(intArticoloBarcodeInserito)

                    txtQta.Focus()
                    txtFocusSu.Text = "txtBarcode"
                End If
            Else
                lblMsgBarcode.Visible = True
                txtBarcode.SelectionStart = 0
                txtBarcode.SelectionLength = txtBarcode.Text.Length
            End If

        Catch ex As System.Exception
            MessageBox.Show("Errore durante la lettura del barcode." & vbCrLf & ex.Message, "Errore barcode", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
