Imports System.Drawing.Imaging

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ' Variabili Inserimento Manuale da tastiera
    Dim Col_InsQtà As String
    Dim Col_seleziona As String
    Dim strCodHD As String
    ''' <summary>
    ''' These names, together with Col_InsQtà, are spliced as column names into the ARTICOLI SELECT.
    ''' They must therefore hold real column names before InserisciArticoloInRiga runs, otherwise
    ''' the query fails and the error box is shown. Their values are applied only when
    ''' chkInsValoriInCella is checked, and a zero value leaves the computed figure in place.
    ''' </summary>
    Dim Col_InsPrzImp As String
    Dim Col_InsPrzIvato As String
    Dim Col_InsSc1 As String
    Dim Col_InsSc2 As String
    Dim Col_InsSc3 As String

    ' Variabili Modifica Riga del Dettaglio
    ''' <summary>
    ''' Row overwritten when bitmodificaInRiga is True. The caller must set both fields first; an
    ''' index outside 0 to Rows.Count-1 throws, and the catch block reports it.
    ''' </summary>
    Public numRIgaDaMdificare As Integer
    ' Variabili Sconti Forn
    Public valSc1Forn As Single
    ''' <summary>
    ''' valSc1Forn to valSc3Forn are used only when an existing row is edited on a document of type
    ''' 4 or 14. They then replace the discounts computed by ClassUltimoPrezzo, after passing
    ''' through DbDecimal.
    ''' </summary>
    Public valSc2Forn As Single
    Public valSc3Forn As Single
    ' Sconti di vendita impostati da Form_Articoli quando modifica una riga
    Public valSc1Vend As Single
    Public valSc2Vend As Single
    Public valSc3Vend As Single

    ' Dichiarazione delle variabili Private

    ' Variabili delle Colonne Invisibili del dgDettagli

    ' Importi Manuali
    ''' <summary>
    ''' Returns nothing; the result is the filled grid row. The quantity may be replaced later by
    ''' the reorder quantity or the catalogue insert column. intIDMagazzino is only a starting
    ''' point: the article's associated warehouse, then IDMagazzinoPredef, then 1 can replace it.
    ''' Size, colour, lot and supplier values are copied into the row and used for the stock figure.
    ''' </summary>
    Public Sub InserisciArticoloInRiga(ByVal QtaInsArticolo As Decimal, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal strSerialeLotto As String, ByVal valoreDataScad As Object, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer _
                                      , ByVal strColore As String, ByVal strTaglia As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal valoreDataProdLotto As Object)
        ' Index of the row being filled; it is set either from numRIgaDaMdificare or from the
        ' grid's row count.
        Dim intNumRigaIns As Integer = 0
        Dim valpercentRic As Decimal = 0
        Dim valProvv As Decimal = 0
        Dim valSconto1 As Decimal = 0
        Dim valSconto2 As Decimal = 0
        Dim valSconto3 As Decimal = 0
        Dim valIDCodIva As Integer = 0
        Dim valListino As Integer = 0
        Dim valIDCategorie As Integer = 0
        Dim valCategoria As String = ""
        Dim valIDTipoConto As Integer = 0
        Dim valIDTipologiaArt As Integer = 0
        Dim valIDMagazzinoAssociato As Integer = 0
        Dim valNumDoc As String = ""
        Dim valMagazzino As String = ""
        Dim strCodArt As String = ""
        Dim strDescrizArt As String = ""
        Dim strUMDescr As String = ""
        Dim decPrzUnit As Decimal = 0
        Dim decPrzUnitIvato As Decimal = 0
        Dim decPrzAcquisto As Decimal = 0
        Dim decPrzAcquistoIvato As Decimal = 0
        ' A value that does not convert to a date gives an empty Date?, which later leaves the lot
        ' date cells as "".
        Dim dteDataScadLotto As Date? = ToNullableDate(valoreDataScad)
        Dim dteDataProdLotto As Date? = ToNullableDate(valoreDataProdLotto)
        Dim valIDCentroCosto As Integer = 0
        Dim valNomeCentroCosto As String = ""
        Try
            ' Inserisce l'Articolo leggendo dalla tabella Articoli
            If (intIDArt = 0) Then
                MessageBoxAutoClose.Show("Inserire l'articolo correttamente.", "attenzione")
                Exit Sub
            End If
            If (QtaInsArticolo <= 0) Then
                MessageBoxAutoClose.Show("Inserire una quantità valida.", "attenzione")
                Exit Sub
            End If
            ' ricavo i seguenti valori 
            valListino = CInt(DbDecimal(cmbListino.SelectedValue))
            valIDCentroCosto = CInt(DbDecimal(cmbCentriDiCosto.SelectedValue))
            ' The number is the three trimmed texts joined with no separator: for example "12",
            ' "A" and "B" give "12AB".
            valNumDoc = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
            intIDCliente = CInt(DbDecimal(txtIDAnagrafica.Text))
            ' An invalid date stops the insertion before the database is touched.
            Dim dataDocumentoNullable As Date? = ToNullableDate(DataDoc.Text)
            If Not dataDocumentoNullable.HasValue Then
                MessageBox.Show("La data del documento non è valida.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            DataDocumento = dataDocumentoNullable.Value
            intAnnoDocumento = DataDocumento.Year
            Dim strSql As String
            ' The reader stays open until the end of the row build, because ValorizzaPrezzi and
            ' the Col_Ins values both read from this same record.
            strSql = "SELECT IDTipologiaArticolo, IDMagazzinoAssociato, CodiceArticolo, Descrizione, QtàRiordino, UM, IDcategorie, Provvigione, IDContoAcquisti, IDContoVendita, IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato, Sc1Forn, Sc2Forn, Sc3Forn, PrzAcqScontato, PrzAcqScontatoIvato, " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = @IDArticolo"
            Using cnDoc As New SqlClient.SqlConnection(strConnServer())
                Using cmdDoc As New SqlClient.SqlCommand(strSql, cnDoc)
                    cmdDoc.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = intIDArt
                    cnDoc.Open()
                    Using rdDoc As SqlClient.SqlDataReader = cmdDoc.ExecuteReader()
                        ' An unknown id ends the method; the Using blocks close the reader and the
                        ' connection.
                        If rdDoc.Read() = False Then
                            MessageBox.Show("Articolo non trovato." & Environment.NewLine & "ID articolo: " & intIDArt.ToString(), "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        ' For example, asking for 1 piece of an article whose QtàRiordino is 10
                        ' inserts 10; a reorder quantity of 0 keeps the requested quantity.
                        If intTipoDocumento = 4 Then
                            Dim intQtaRiordine As Decimal = DbDecimal(rdDoc("QtàRiordino"))
                            If intQtaRiordine <> 0 Then QtaInsArticolo = intQtaRiordine
                        End If
                        valIDTipologiaArt = CInt(DbDecimal(rdDoc("IDTipologiaArticolo")))
                        strCodArt = SafeText(rdDoc("CodiceArticolo")).Trim()
                        strDescrizArt = SafeText(rdDoc("Descrizione")).Trim()
                        strUMDescr = SafeText(rdDoc("UM")).Trim()
                        valIDCategorie = CInt(DbDecimal(rdDoc("IDcategorie")))
                        valProvv = DbDecimal(rdDoc("Provvigione"))
                        ' Category text for the visible column; the id itself goes into the hidden
                        ' nCol_IDCategorie cell.
                        valCategoria = SQL_RicavacategoriaXID(valIDCategorie)
                        valIDMagazzinoAssociato = CInt(DbDecimal(rdDoc("IDMagazzinoAssociato")))
                        ' An account of 0 on the article falls back to the value in TAB_PARAMETRI.
                        ' If that value is 0 too, the row shows "Tipo di Conto  (Apri...)".
                        If intTipoDocumento = 4 Then
                            If DbDecimal(rdDoc("IDContoAcquisti")) = 0 Then
                                valIDTipoConto = cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)
                            Else
                                valIDTipoConto = CInt(DbDecimal(rdDoc("IDContoAcquisti")))
                            End If
                        Else
                            If DbDecimal(rdDoc("IDContoVendita")) = 0 Then
                                valIDTipoConto = cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                            Else
                                valIDTipoConto = CInt(DbDecimal(rdDoc("IDContoVendita")))
                            End If
                        End If
                        decPrzAcquisto = DbDecimal(rdDoc("PrzAcqScontato"))
                        decPrzAcquistoIvato = DbDecimal(rdDoc("PrzAcqScontatoIvato"))
                        ' When the customer record has SelezionataIVA set, the customer's default
                        ' VAT code wins. Otherwise the code comes from the article's entry in the
                        ' chosen price list.
                        Dim blnIVAPredefinita As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDCliente.ToString())
                        If blnIVAPredefinita Then
                            valIDCodIva = SQL_IvaPredefinitaCliente(intIDCliente)
                        Else
                            valIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = " & intIDArt.ToString & " AND IDListino = " & valListino.ToString, Nothing)
                        End If
                        valpercentRic = SQL_ricavaPercRic(intIDArt, valListino)
                        ' All properties must be set before ValorizzaPrezzi reads the current
                        ' record; prices, discounts, description and, in some cases, the VAT code
                        ' are then read back from the object.
                        Dim objUltimoPrezzo As New ClassUltimoPrezzo
                        objUltimoPrezzo.IntTipoDocumento = intTipoDocumento
                        objUltimoPrezzo.IntIDCliente = intIDCliente
                        objUltimoPrezzo.IntIDFornitore = intIDCliente
                        objUltimoPrezzo.IntIDArticolo = intIDArt
                        objUltimoPrezzo.BitIVAPredefinita = blnIVAPredefinita
                        objUltimoPrezzo.IntIDCIva = valIDCodIva
                        objUltimoPrezzo.IntIDListino = valListino
                        objUltimoPrezzo.StrDescrizione = strDescrizArt
                        objUltimoPrezzo.ValorizzaPrezzi(rdDoc)
                        decPrzUnit = objUltimoPrezzo.ValprzUnit
                        decPrzUnitIvato = objUltimoPrezzo.ValprzUnitIvato
                        valSconto1 = objUltimoPrezzo.Valsconto1
                        valSconto2 = objUltimoPrezzo.Valsconto2
                        valSconto3 = objUltimoPrezzo.Valsconto3
                        ' The description is read back because the price object may return a
                        ' different text from the article's one.
                        strDescrizArt = objUltimoPrezzo.StrDescrizione
                        ' The VAT code returned by the price object is kept only when the customer
                        ' has no default VAT.
                        If blnIVAPredefinita = False Then valIDCodIva = objUltimoPrezzo.IntIDCIva
                        ' The manual prices replace the computed ones. They can themselves still
                        ' be replaced by non-zero catalogue insert values further on.
                        If insPrzManuale = True Then
                            If Len2(txtPrezzo.Text) = 0 Then decPrzUnit = 0 Else decPrzUnit = DbDecimal(valPrz4decManuale_textBox)
                            If Len2(txtPrezzoIvato.Text) = 0 Then decPrzUnitIvato = 0 Else decPrzUnitIvato = DbDecimal(valPrzManualeIvato)
                        End If
                        ' AGGIUNGO UNA RIGA VUOTA AL MOMENTO DELL'INSERIMENTO INIZIALE
                        If bitmodificaInRiga Then
                            intNumRigaIns = numRIgaDaMdificare
                            If intNumRigaIns < 0 OrElse intNumRigaIns >= dgDettagli.Rows.Count Then
                                Throw New IndexOutOfRangeException("Indice riga da modificare non valido: " & intNumRigaIns.ToString())
                            End If
                            ' For types 4 and 14 the supplier discounts override the ones just
                            ' computed, but only in edit mode.
                            If (intTipoDocumento = 4 OrElse intTipoDocumento = 14) Then
                                ' Recupero gli sconti dal Fornitore 
                                valSconto1 = DbDecimal(valSc1Forn)
                                valSconto2 = DbDecimal(valSc2Forn)
                                valSconto3 = DbDecimal(valSc3Forn)
                            End If
                        Else
                            ' The row count read before Add is the index the appended row takes,
                            ' provided the grid has no trailing new-row placeholder.
                            intNumRigaIns = dgDettagli.RowCount
                            dgDettagli.Rows.Add()
                        End If
                        ' The display format is set before the values are written. If
                        ' SQL_intNumDecPrz returns 4, the format is "N4" and 12.5 is shown with
                        ' four decimals.
                        dgDettagli.Item(nCol_PrzIvaEscl, intNumRigaIns).Style.Format = "N" & SQL_intNumDecPrz().ToString()
                        dgDettagli.Item(ncol_PrzIvaIncl, intNumRigaIns).Style.Format = "N" & SQL_intNumDecPrz().ToString()
                        'INSERISCO I DATI PER LA VISUALIZZAZIONE DELLE COLONNE NEL DETTAGLIO DgDettagli
                        dgDettagli.Item(nCol_IDDocumento, intNumRigaIns).Value = intIDDocumento
                        dgDettagli.Item(nCol_NumDoc, intNumRigaIns).Value = valNumDoc
                        dgDettagli.Item(nCol_CodArticolo, intNumRigaIns).Value = strCodArt
                        dgDettagli.Item(nCol_Descrizione, intNumRigaIns).Value = strDescrizArt
                        dgDettagli.Item(nCol_categoria, intNumRigaIns).Value = valCategoria
                        dgDettagli.Item(nCol_UnitàM, intNumRigaIns).Value = strUMDescr
                        ' The disabled image is chosen only for an article id of 0 with tipologia
                        ' 99 or 0. Every other combination gets edita_InRiga.
                        If intIDArt = 0 And valIDTipologiaArt = 5 Then
                            dgDettagli.Item("col_ModArticolo", intNumRigaIns).Value = My.Resources.Resources.edita_InRiga
                        ElseIf intIDArt = 0 And valIDTipologiaArt = 99 Then
                            dgDettagli.Item("col_ModArticolo", intNumRigaIns).Value = My.Resources.Resources.edita_InRigaDIsabled
                        ElseIf intIDArt = 0 And valIDTipologiaArt = 0 Then
                            dgDettagli.Item("col_ModArticolo", intNumRigaIns).Value = My.Resources.Resources.edita_InRigaDIsabled
                        Else
                            dgDettagli.Item("col_ModArticolo", intNumRigaIns).Value = My.Resources.Resources.edita_InRiga
                        End If
                        ' Tipologia 99 leaves the VAT, cost-centre and account cells empty; every
                        ' other tipologia fills them with a name plus "(Apri...)".
                        If valIDTipologiaArt <> 99 Then
                            ' The VAT code comes from the customer default or the price list, then
                            ' the price object, then the article's own IDCodiceIva. If all of
                            ' these give 0, the cell asks the user to pick a rate.
                            If valIDCodIva = 0 Then
                                valIDCodIva = cl._sqlScalar_int("SELECT IDCodiceIva FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString, Nothing)
                            End If
                            If valIDCodIva = 0 Then
                                dgDettagli.Item(nCol_AliquotaIVA, intNumRigaIns).Value = "Selezionare Aliquota"
                            Else
                                dgDettagli.Item(nCol_AliquotaIVA, intNumRigaIns).Value = SQL_RicavaDescrIva(valIDCodIva).ToString() & "  (Apri...)"
                            End If
                            ' The cost centre is the one selected in the header combo; 0 shows the
                            ' generic "Centri di Costo" text.
                            If valIDCentroCosto = 0 Then
                                dgDettagli.Item(ncol_CentroDiCosto, intNumRigaIns).Value = "Centri di Costo  (Apri...)"
                            Else
                                valNomeCentroCosto = SafeText(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID = " & valIDCentroCosto.ToString)).Trim
                                dgDettagli.Item(ncol_CentroDiCosto, intNumRigaIns).Value = valNomeCentroCosto & "  (Apri...)"
                            End If
                            If valIDTipoConto = 0 Then
                                dgDettagli.Item(ncol_TipoConto, intNumRigaIns).Value = "Tipo di Conto  (Apri...)"
                            Else
                                Dim valNomeTipoConto As String = SafeText(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & valIDTipoConto.ToString())).Trim()
                                dgDettagli.Item(ncol_TipoConto, intNumRigaIns).Value = valNomeTipoConto & "  (Apri...)"
                            End If
                        Else
                            dgDettagli.Item(nCol_AliquotaIVA, intNumRigaIns).Value = ""
                            dgDettagli.Item(ncol_CentroDiCosto, intNumRigaIns).Value = ""
                            dgDettagli.Item(ncol_TipoConto, intNumRigaIns).Value = ""
                        End If
                        ' Price-list, warehouse and price-history cells are filled only for a
                        ' non-zero article id. Otherwise they are set to empty strings.
                        If intIDArt <> 0 Then
                            If valListino = 0 Then
                                dgDettagli.Item(ncol_ModListino, intNumRigaIns).Value = "Nessun Listino"
                            Else
                                dgDettagli.Item(ncol_ModListino, intNumRigaIns).Value = RicavaNomeListino(valListino) & "  (Apri...)"
                            End If
                            ' The warehouse is chosen in order: the article's associated
                            ' warehouse, then the caller's, then IDMagazzinoPredef, then 1. For
                            ' example, an associated warehouse of 3 overrides a passed 2, and
                            ' 0/0/0 ends at 1.
                            If valIDMagazzinoAssociato <> 0 Then intIDMagazzino = valIDMagazzinoAssociato
                            If intIDMagazzino = 0 Then
                                Dim valIDMagazzinoPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                                If valIDMagazzinoPredef <> 0 Then intIDMagazzino = valIDMagazzinoPredef Else intIDMagazzino = 1
                            End If

                            ' A warehouse with no name here leaves only "  (Apri...)" in the cell.
                            ' The serial method shows "Magazzino" in that case.
                            valMagazzino = SafeText(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino.ToString)).Trim
                            dgDettagli.Item(nCol_Magazzino, intNumRigaIns).Value = valMagazzino & "  (Apri...)"
                            Dim strUbicazMagAssociato As String = CStr(FiltraUbicazione(intIDArt, intIDMagazzino))
                            dgDettagli.Item("colUbicazioneMag", intNumRigaIns).Value = strUbicazMagAssociato
                            ' inserisco la cella di storico prezzi
                            dgDettagli.Item(nCol_StoricoPrz, intNumRigaIns).Value = "Storico Prezzi"
                        Else
                            dgDettagli.Item(ncol_ModListino, intNumRigaIns).Value = ""
                            dgDettagli.Item(nCol_StoricoPrz, intNumRigaIns).Value = ""
                            dgDettagli.Item(nCol_Magazzino, intNumRigaIns).Value = ""
                        End If
                        'INSERISCO GLI ALTRI DATI NASCOSTI NELLE COLONNE INVISIBILI
                        dgDettagli.Item(nCol_Listino, intNumRigaIns).Value = valListino
                        dgDettagli.Item(ncol_IDCentroDiCosto, intNumRigaIns).Value = valIDCentroCosto
                        dgDettagli.Item("colIDMagazzino", intNumRigaIns).Value = intIDMagazzino
                        dgDettagli.Item(nCol_IDTipoConto, intNumRigaIns).Value = valIDTipoConto
                        ' INSERISCO I PREZZI MANUALI SE IMPOSTATO IL PARAMETRO
                        If _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt") = True Then
                            Dim decValQta As Decimal = DbDecimal(rdDoc(Col_InsQtà))
                            Dim decValPrzImp As Decimal = DbDecimal(rdDoc(Col_InsPrzImp))
                            Dim decValPrzIvato As Decimal = DbDecimal(rdDoc(Col_InsPrzIvato))
                            Dim decValSc1 As Decimal = DbDecimal(rdDoc(Col_InsSc1))
                            Dim decValSc2 As Decimal = DbDecimal(rdDoc(Col_InsSc2))
                            Dim decValSc3 As Decimal = DbDecimal(rdDoc(Col_InsSc3))

                            If decValQta <> 0 Then QtaInsArticolo = decValQta
                            If decValPrzImp <> 0 Then decPrzUnit = decValPrzImp
                            If decValPrzIvato <> 0 Then decPrzUnitIvato = decValPrzIvato
                            If decValSc1 <> 0 Then valSconto1 = decValSc1
                            If decValSc2 <> 0 Then valSconto2 = decValSc2
                            If decValSc3 <> 0 Then valSconto3 = decValSc3
                        End If
                        ' These are the final values after all the overrides above.
                        dgDettagli.Item(nCol_Quantità, intNumRigaIns).Value = QtaInsArticolo
                        dgDettagli.Item(nCol_PrzUnit4dec, intNumRigaIns).Value = decPrzUnit
                        ' The same net price goes into both the four-decimal column and the
                        ' formatted price column.
                        dgDettagli.Item(nCol_PrzIvaEscl, intNumRigaIns).Value = decPrzUnit
                        dgDettagli.Item(ncol_PrzIvaIncl, intNumRigaIns).Value = decPrzUnitIvato
                        dgDettagli.Item(nCol_Sconto1, intNumRigaIns).Value = valSconto1
                        dgDettagli.Item(nCol_Sconto2, intNumRigaIns).Value = valSconto2
                        dgDettagli.Item(nCol_Sconto3, intNumRigaIns).Value = valSconto3
                        dgDettagli.Item(nCol_IDarticolo, intNumRigaIns).Value = intIDArt
                        dgDettagli.Item(nCol_IDCodIva, intNumRigaIns).Value = valIDCodIva
                        dgDettagli.Item(nCol_Anno, intNumRigaIns).Value = intAnnoDocumento
                        dgDettagli.Item(nCol_IDCategorie, intNumRigaIns).Value = valIDCategorie
                        dgDettagli.Item(nCol_Provv, intNumRigaIns).Value = valProvv
                        dgDettagli.Item(nCol_percentRic, intNumRigaIns).Value = valpercentRic
                        dgDettagli.Item(nCol_prezzoAcquisto, intNumRigaIns).Value = decPrzAcquisto
                        dgDettagli.Item(ncol_przAcquistoIvato, intNumRigaIns).Value = decPrzAcquistoIvato
                        ' The row inherits the header's withholding flag as it stood at insertion
                        ' time.
                        dgDettagli.Item(nCol_CalcRitAcconto, intNumRigaIns).Value = opzRitenutaAcconto.Checked
                        ' The stock is moved only when the header check box is ticked and the
                        ' tipologia is not 5.
                        If opzMovimentaMagazzino.Checked = True Then
                            If valIDTipologiaArt = 5 Then dgDettagli.Item(nCol_ScaricaMagazzino, intNumRigaIns).Value = False Else dgDettagli.Item(nCol_ScaricaMagazzino, intNumRigaIns).Value = True
                        Else
                            dgDettagli.Item(nCol_ScaricaMagazzino, intNumRigaIns).Value = False
                        End If
                        ' Stock is computed for the final warehouse and the exact size, colour,
                        ' lot, dates and supplier of this row.
                        dgDettagli.Item(ncol_Giacenza, intNumRigaIns).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, valIDTipologiaArt, strTaglia, strColore, strSerialeLotto, dteDataScadLotto, dteDataProdLotto, ValintIDFornRif, 0)

                        ' Both formatting routines are given only the row index, and the tipologia
                        ' for the lot formatting; the lot and supplier values are written after
                        ' them.
                        FormattaCellaLottiEScadenze(intNumRigaIns, valIDTipologiaArt)
                        FormattaCellaPrezziEImporti(intNumRigaIns)
                        dgDettagli.Item(ncol_SerialeLotto, intNumRigaIns).Value = strSerialeLotto
                        If dteDataScadLotto.HasValue Then
                            dgDettagli.Item(ncol_DataScadLotto, intNumRigaIns).Value = dteDataScadLotto.Value
                        Else
                            ' A missing expiry date is stored as an empty string, not as Nothing.
                            dgDettagli.Item(ncol_DataScadLotto, intNumRigaIns).Value = ""
                        End If
                        dgDettagli.Item(ncol_IDTipologiaArt, intNumRigaIns).Value = valIDTipologiaArt
                        dgDettagli.Item(ncol_IDTaglia, intNumRigaIns).Value = intIDTaglia
                        dgDettagli.Item(ncol_IDColore, intNumRigaIns).Value = intIDColore
                        dgDettagli.Item(ncol_Colore, intNumRigaIns).Value = strColore
                        dgDettagli.Item(ncol_Taglia, intNumRigaIns).Value = strTaglia
                        dgDettagli.Item(ncol_IdFornRif, intNumRigaIns).Value = ValintIDFornRif
                        dgDettagli.Item(ncol_NomeFornRif, intNumRigaIns).Value = ValstrFornRif
                        If dteDataProdLotto.HasValue Then
                            dgDettagli.Item(nCol_DataProdLotto, intNumRigaIns).Value = dteDataProdLotto.Value
                        Else
                            dgDettagli.Item(nCol_DataProdLotto, intNumRigaIns).Value = ""
                        End If
                        ' The totals are computed only after every cell of the row, including
                        ' quantity, prices and discounts, has been written.
                        CalcoliInDettagli(intNumRigaIns)
                        SelezionaRigaInserita(intNumRigaIns)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' In append mode, a row that was already added stays in the grid with whatever cells
            ' were set before the failure.
            MessageBox.Show("Si è verificato un errore durante l'inserimento dell'articolo nella riga del documento." & Environment.NewLine & Environment.NewLine & "ID articolo: " & intIDArt.ToString() & Environment.NewLine & "ID magazzino: " & intIDMagazzino.ToString() & Environment.NewLine & "Dettaglio tecnico: " & ex.Message, "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the insertion above, this does not touch the article, prices, discounts, VAT or
    ''' accounts of row intRiga. It sets only the quantity, warehouse, lot, dates, supplier
    ''' reference and stock, then recalculates the row.
    ''' </summary>
    Public Sub InserisciArticoloSerialeInRiga(ByVal QtaInsArticolo As Decimal, ByVal intIDMagazzino As Integer, ByVal intIDArt As Integer, ByVal strSerialeLotto As String, ByVal valoreDataScad As Object, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal valoreDataProdLotto As Object, ByVal intRiga As Integer)
        Try
            ' An invalid article or quantity shows a warning and returns. An invalid row index
            ' throws and ends in the error box.
            If intIDArt = 0 Then
                MessageBox.Show("Impossibile completare l'inserimento del seriale/lotto: articolo non valido.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If intRiga < 0 OrElse intRiga >= dgDettagli.Rows.Count Then
                Throw New IndexOutOfRangeException("Indice riga non valido: " & intRiga.ToString())
            End If
            If QtaInsArticolo <= 0 Then
                MessageBox.Show("La quantità indicata per il seriale/lotto non è valida.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Dim dteDataScadLotto As Date? = ToNullableDate(valoreDataScad)
            Dim dteDataProdLotto As Date? = ToNullableDate(valoreDataProdLotto)
            Dim valIDTipologiaArt As Integer = 0
            Dim valMagazzino As String

            ' Only the tipologia is read; a missing article or a NULL value throws and is reported
            ' by the catch block.
            Using cnSeriale As New SqlClient.SqlConnection(strConnServer())
                Using cmdSeriale As New SqlClient.SqlCommand("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = @IDArticolo", cnSeriale)
                    cmdSeriale.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = intIDArt
                    cnSeriale.Open()
                    Dim valTipoArticolo As Object = cmdSeriale.ExecuteScalar()
                    If valTipoArticolo IsNot Nothing AndAlso valTipoArticolo IsNot DBNull.Value Then
                        valIDTipologiaArt = CInt(DbDecimal(valTipoArticolo))
                    Else
                        Throw New InvalidOperationException("Tipologia articolo non trovata per IDArticolo: " & intIDArt.ToString)
                    End If
                End Using
            End Using
            ' The quantity is written before the warehouse and lot cells, so an error after this
            ' point leaves the new quantity in the row.
            dgDettagli.Item(nCol_Quantità, intRiga).Value = QtaInsArticolo

            ' There is no associated-warehouse lookup here: the caller's warehouse is used, then
            ' IDMagazzinoPredef, then 1.
            If intIDMagazzino = 0 Then
                Dim valIDMagazzinoPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                If valIDMagazzinoPredef <> 0 Then intIDMagazzino = valIDMagazzinoPredef Else intIDMagazzino = 1
            End If

            valMagazzino = SafeText(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = " & intIDMagazzino.ToString)).Trim
            ' A blank name is shown as "Magazzino" so the link cell always has visible text.
            If Len2(valMagazzino) = 0 Then valMagazzino = "Magazzino"
            dgDettagli.Item(nCol_Magazzino, intRiga).Value = valMagazzino & "  (Apri...)"
            dgDettagli.Item("colIDMagazzino", intRiga).Value = intIDMagazzino

            FormattaCellaLottiEScadenze(intRiga, valIDTipologiaArt)

            FormattaCellaPrezziEImporti(intRiga)

            ' The texts pass through SafeText before being stored in the row.
            dgDettagli.Item(ncol_SerialeLotto, intRiga).Value = SafeText(strSerialeLotto)
            If dteDataScadLotto.HasValue Then
                dgDettagli.Item(ncol_DataScadLotto, intRiga).Value = dteDataScadLotto.Value
            Else
                dgDettagli.Item(ncol_DataScadLotto, intRiga).Value = ""
            End If
            dgDettagli.Item(ncol_IDTipologiaArt, intRiga).Value = valIDTipologiaArt
            ' These three cells are addressed by column name, while the insertion method reaches
            ' them through index variables.
            dgDettagli.Item("IdFornRiferimento", intRiga).Value = ValintIDFornRif
            dgDettagli.Item("NomeFornitoreRif", intRiga).Value = SafeText(ValstrFornRif)
            If dteDataProdLotto.HasValue Then
                dgDettagli.Item("DataProdLotto", intRiga).Value = dteDataProdLotto.Value
            Else
                dgDettagli.Item("DataProdLotto", intRiga).Value = ""
            End If
            ' Size and colour are passed as empty strings, so the stock is computed by lot, dates
            ' and supplier only.
            dgDettagli.Item(ncol_Giacenza, intRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArt, intIDMagazzino, valIDTipologiaArt, "", "", strSerialeLotto, dteDataScadLotto, dteDataProdLotto, ValintIDFornRif, 0)
            CalcoliInDettagli(intRiga)
            SelezionaRigaInserita(intRiga)
        Catch ex As Exception
            ' The message includes the row index, as well as the article and warehouse ids, to
            ' identify which line failed.
            MessageBox.Show("Si è verificato un errore durante l'inserimento del seriale/lotto nella riga del documento." & Environment.NewLine & Environment.NewLine & "ID articolo: " & intIDArt.ToString() & Environment.NewLine & "ID magazzino: " & intIDMagazzino.ToString() & Environment.NewLine & "Riga: " & intRiga.ToString() & Environment.NewLine & "Dettaglio tecnico: " & ex.Message, "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
