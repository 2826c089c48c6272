Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ObveVik.Modulo_IvaPredefinita
Imports ObveVik.ModuloDichiarazioneIVA
Imports ObveVik.ModuloFunzioniGlobali

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form


#Region "Carica tabella Dettagli e Ricalcoli"

    ''' <summary>
    ''' For each row of the first table in DSDettagli, the method appends one row to dgDettagli and
    ''' fills it with the source values and lookup labels. It then formats the row and runs
    ''' CalcoliInDettagli on it. After the loop it may change the FattPA document code, and it
    ''' always recalculates the payment balance. bitDuplicazioneDoc switches between two modes:
    ''' inclusion links each row back to the included document, while duplication keeps the source
    ''' Scarica flag and clears those links.
    ''' </summary>
    Public Sub SQL_InsDettagliDocIncluso(ByVal DSDettagli As DataSet,
                        ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                        ByVal strDescrizioneDocIncluso As String, ByVal bitDuplicazioneDoc As Boolean)

        Dim intCont As Integer = 0

        ' Rows are appended in source order. An empty table adds no grid rows, but the steps after
        ' the loop still run.
        For i = 0 To DSDettagli.Tables(0).Rows.Count - 1

            ' In VB, a local declared inside a loop without an initializer keeps its value from
            ' the previous iteration. bitScaricaMag is the only one here that is reset each row,
            ' to False.
            Dim intNumColli As Integer  'CARATT.
            Dim intTipoRigaGen As Integer
            Dim intProgrStampa As Integer
            Dim intIDDocumento As Integer
            Dim strCodArticolo As String
            Dim strCategoria As String
            Dim strDescriz As String
            Dim strUnitàMis As String
            Dim intIDCodIva As Integer

            Dim sngQtaDaConsegnare As Single
            Dim intListino As Integer
            Dim decPrUnit As Decimal
            Dim sngSconto1, sngSconto2, sngSconto3 As Single
            Dim decTotImponib, decTotImposta As Decimal
            Dim decPrAcq As Single
            Dim sngProvv, sngaliquotaIVA As Single
            Dim bitCalcRitAccDoc As Boolean
            Dim intIDMagz As Integer
            Dim intRow As Integer
            Dim intIDCateg, intIDTipoConto As Integer
            Dim intIDTipoArt As Integer
            Dim strSerialeLotto As String
            Dim strDataScadenzaLotto As String
            Dim strDataProduzioneLotto As String
            Dim intIDCentroDiCosto As Integer
            Dim sngPercRic As Single
            Dim decTotImponRicavo As Decimal
            Dim bitScaricaMag As Boolean = False


            ' Only the columns tested for DBNull are optional. Columns read directly, such as
            ' IDRiga, CodiceArticolo, Descrizione, UnitàMisura and the prices, must hold values,
            ' or the implicit conversion throws.
            If DSDettagli.Tables(0).Rows(i)("NumColli") Is DBNull.Value Then
                intNumColli = 0
            Else
                intNumColli = DSDettagli.Tables(0).Rows(i)("NumColli")
            End If

            ' The source IDRiga is kept in intTipoRigaGen. A value of 99 later forces both origin
            ' links of the grid row to 0.
            intTipoRigaGen = DSDettagli.Tables(0).Rows(i)("IDRiga")

            ' For these four types the Scarica flag is read as well. For every other type it stays
            ' False, and that later turns ScaricaMagazzino on.
            If intIDTipoDocIncluso = 1 Or
            intIDTipoDocIncluso = 8 Or
            intIDTipoDocIncluso = 14 Or
            intIDTipoDocIncluso = 16 Then '   ////Ord Cliente o Ordine Interno o Preventivo o Acconto///////////
                intIDDocumento = DSDettagli.Tables(0).Rows(i)("IDDocumento")
                bitScaricaMag = DSDettagli.Tables(0).Rows(i)("Scarica")
            ElseIf intIDTipoDocIncluso = 6 Then '//////////////////Ddt Clie////////////////////
                ' Types 6 and 5 take only the document ID. Other types assign nothing, so the
                ' value carries over from the previous row, or is 0 on the first row.
                intIDDocumento = DSDettagli.Tables(0).Rows(i)("IDDocumento")
            ElseIf intIDTipoDocIncluso = 5 Then '////////////////Ordine Fornitore////////////////////
                intIDDocumento = DSDettagli.Tables(0).Rows(i)("IDDocumento")
            End If

            strCodArticolo = DSDettagli.Tables(0).Rows(i)("CodiceArticolo")

            If DSDettagli.Tables(0).Rows(i)("Categoria") Is DBNull.Value Then
                strCategoria = ""
            Else
                strCategoria = DSDettagli.Tables(0).Rows(i)("Categoria")
            End If

            strDescriz = DSDettagli.Tables(0).Rows(i)("Descrizione")

            ' intIDArticolo is not declared in this method, so after the loop it still holds the
            ' last row's article ID. A null source value becomes 0, which marks a row not tied to
            ' an article.
            If DSDettagli.Tables(0).Rows(i)("IDarticolo") Is DBNull.Value Then
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(i)("IDarticolo")
            End If

            strUnitàMis = DSDettagli.Tables(0).Rows(i)("UnitàMisura")

            intIDCodIva = DSDettagli.Tables(0).Rows(i)("IDCodiceIva")
            sngaliquotaIVA = DSDettagli.Tables(0).Rows(i)("AliquotaIVA")
            'La quantità sempre accreditata/positiva in fase di nuovo doc ha un carattere/segno
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then '////////////Da Ord Fornit o Da Ddt fornitore////////////////////
                ' For included types 4 and 5 the row gets the quantity still to be delivered
                ' instead of the full quantity.
                sngQtaDaConsegnare = DSDettagli.Tables(0).Rows(i)("QtaDaConsegnare")
            Else
                ' All other types copy the source quantity unchanged.
                sngQtaDaConsegnare = DSDettagli.Tables(0).Rows(i)("Quantità")
            End If

            ' Price list, unit price, discounts, totals, purchase price and commission are copied
            ' as stored. CalcoliInDettagli runs on the row at the end of the iteration.
            intListino = DSDettagli.Tables(0).Rows(i)("Listino")
            decPrUnit = DSDettagli.Tables(0).Rows(i)("PrezzoUnitario")
            sngSconto1 = DSDettagli.Tables(0).Rows(i)("Sconto1")
            sngSconto2 = DSDettagli.Tables(0).Rows(i)("Sconto2")
            sngSconto3 = DSDettagli.Tables(0).Rows(i)("Sconto3")
            decTotImponib = DSDettagli.Tables(0).Rows(i)("TotaleImponibile")
            decTotImposta = DSDettagli.Tables(0).Rows(i)("TotaleImposta")
            decPrAcq = DSDettagli.Tables(0).Rows(i)("PrezzoAcquisto")
            sngProvv = DSDettagli.Tables(0).Rows(i)("Provvigione")

            If DSDettagli.Tables(0).Rows(i)("CalcRitAcconto") Is DBNull.Value Then
                bitCalcRitAccDoc = False
            Else
                bitCalcRitAccDoc = DSDettagli.Tables(0).Rows(i)("CalcRitAcconto")
            End If

            intIDMagz = DSDettagli.Tables(0).Rows(i)("IDMagazzino")

            If DSDettagli.Tables(0).Rows(i)("IDCategorie") Is DBNull.Value Then
                intIDCateg = 0
            Else
                intIDCateg = DSDettagli.Tables(0).Rows(i)("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDTipoConto") Is DBNull.Value Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(i)("IDTipoConto")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDTipologiaArticolo") Is DBNull.Value Then
                intIDTipoArt = 0
            Else
                intIDTipoArt = DSDettagli.Tables(0).Rows(i)("IDTipologiaArticolo")
            End If

            If DSDettagli.Tables(0).Rows(i)("SerialeLotto") Is DBNull.Value Then
                strSerialeLotto = ""
            Else
                strSerialeLotto = DSDettagli.Tables(0).Rows(i)("SerialeLotto")
            End If

            ' Lot dates stay Nothing when missing, so the grid cells are left empty instead of
            ' holding a placeholder date.
            If DSDettagli.Tables(0).Rows(i)("Scadenza") Is DBNull.Value Then
                strDataScadenzaLotto = Nothing
            Else
                strDataScadenzaLotto = DSDettagli.Tables(0).Rows(i)("Scadenza")
            End If

            If DSDettagli.Tables(0).Rows(i)("DataProduzioneLotto") Is DBNull.Value Then
                strDataProduzioneLotto = Nothing
            Else
                strDataProduzioneLotto = DSDettagli.Tables(0).Rows(i)("DataProduzioneLotto")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDCentroDicosto") Is DBNull.Value Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = DSDettagli.Tables(0).Rows(i)("IDCentroDicosto")
            End If

            ' The percentage is not read from the source row. It is computed from the article ID
            ' and price list, so rows with no article pass 0 as the article.
            sngPercRic = SQL_ricavaPercRic(intIDArticolo, intListino)

            If DSDettagli.Tables(0).Rows(i)("TotImponibileRicavo") Is DBNull.Value Then
                decTotImponRicavo = 0
            Else
                decTotImponRicavo = DSDettagli.Tables(0).Rows(i)("TotImponibileRicavo")
            End If

            ' Both origin links default to 0. Only inclusion, not duplication, from type 5 or type
            ' 1 sets them.
            Dim intIDOrdine, intIDDDT As Integer
            intIDOrdine = 0
            intIDDDT = 0

            If bitDuplicazioneDoc = False Then

                ' When the included document is type 5, it becomes the origin order and the DDT
                ' link stays 0.
                If intIDTipoDocIncluso = 5 Then ' Da Ordine Forn
                    intIDOrdine = intIDDocIncluso
                    intIDDDT = 0

                ElseIf intIDTipoDocIncluso = 1 Then 'Da Ordine Cliente
                    ' When the included document is type 1, its ID goes into the DDT link, and the
                    ' order link comes from the row's own IDOrigineOrdine column.
                    intIDDDT = intIDDocIncluso

                    If DSDettagli.Tables(0).Rows(i)("IDOrigineOrdine") Is DBNull.Value Then
                        intIDOrdine = 0
                    Else
                        intIDOrdine = DSDettagli.Tables(0).Rows(i)("IDOrigineOrdine")
                    End If
                End If
            End If

            ' RowCount is read before Rows.Add, so intRow is the index of the row about to be
            ' added. For example, a grid with 3 rows gives intRow 3. This holds only while the
            ' grid has no trailing new-row placeholder.
            intRow = dgDettagli.RowCount
            dgDettagli.Rows.Add()

            ' Rows with IDRiga 99 get no origin links, whatever the document type.
            If intTipoRigaGen = 99 Then
                dgDettagli("IDOrigineDDT", intRow).Value = 0
                dgDettagli("IDOrigineOrdine", intRow).Value = 0
            Else
                dgDettagli("IDOrigineDDT", intRow).Value = intIDDDT
                dgDettagli("IDOrigineOrdine", intRow).Value = intIDOrdine
            End If


            ' The grid row ID is set to 0 rather than copied from the source. NumDoc joins the
            ' three trimmed fields, so "15", "" and "A" give "15A".
            dgDettagli(nCol_IDRiga, intRow).Value = 0
            dgDettagli(nCol_IDDocumento, intRow).Value = intIDDocumento
            dgDettagli(nCol_NumDoc, intRow).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
            dgDettagli(nCol_CodArticolo, intRow).Value = strCodArticolo
            dgDettagli(nCol_categoria, intRow).Value = strCategoria
            dgDettagli(nCol_Descrizione, intRow).Value = strDescriz
            dgDettagli(nCol_UnitàM, intRow).Value = strUnitàMis

            dgDettagli(nCol_Listino, intRow).Value = intListino


            ' Article ID 0 combined with type 99 or type 0 gets the disabled edit icon. Every
            ' other combination, including article 0 with type 5 or any nonzero article, gets the
            ' enabled icon.
            If intIDArticolo = 0 And intIDTipoArt = 5 Then
                dgDettagli("col_ModArticolo", intRow).Value = My.Resources.edita_InRiga
            ElseIf intIDArticolo = 0 And intIDTipoArt = 99 Then
                dgDettagli("col_ModArticolo", intRow).Value = My.Resources.edita_InRigaDIsabled

            ElseIf intIDArticolo = 0 And intIDTipoArt = 0 Then
                dgDettagli("col_ModArticolo", intRow).Value = My.Resources.edita_InRigaDIsabled

            Else

                dgDettagli("col_ModArticolo", intRow).Value = My.Resources.edita_InRiga

            End If

            ' Unless the type is 99, the VAT, cost centre and account type cells show either a
            ' prompt (when the ID is 0) or the looked-up description followed by "  (Apri...)".
            ' Type 99 leaves all three blank.
            If intIDTipoArt <> 99 Then
                If intIDCodIva = 0 Then
                    dgDettagli(nCol_AliquotaIVA, intRow).Value = "Selezionare Aliquota"
                Else
                    dgDettagli(nCol_AliquotaIVA, intRow).Value = SQL_RicavaDescrIva(intIDCodIva).ToString & "  (Apri...)"
                End If

                If intIDCentroDiCosto = 0 Then
                    dgDettagli(ncol_CentroDiCosto, intRow).Value = "Centri di Costo  (Apri...)"
                Else
                    Dim strDescrCentroCosto As String
                    ' Each nonzero cost centre or account type costs one scalar query per row.
                    strDescrCentroCosto = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDiCosto & "'"))
                    dgDettagli(ncol_CentroDiCosto, intRow).Value = strDescrCentroCosto & "  (Apri...)"
                End If

                If intIDTipoConto = 0 Then
                    dgDettagli(ncol_TipoConto, intRow).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim strDescrTipoConto As String
                    strDescrTipoConto = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"))
                    dgDettagli(ncol_TipoConto, intRow).Value = strDescrTipoConto & "  (Apri...)"
                End If
            Else
                dgDettagli(nCol_AliquotaIVA, intRow).Value = ""
                dgDettagli(ncol_CentroDiCosto, intRow).Value = ""
                dgDettagli(ncol_TipoConto, intRow).Value = ""
            End If

            ' Price list, warehouse, location and price-history cells are filled only for rows
            ' tied to an article. Rows with no article leave colUbicazioneMag untouched.
            If intIDArticolo <> 0 Then

                If intListino = 0 Then
                    dgDettagli(ncol_ModListino, intRow).Value = "Nessun Listino"
                Else
                    ' A nonzero price list shows its name with the "  (Apri...)" suffix. A price
                    ' list of 0 shows "Nessun Listino".
                    dgDettagli(ncol_ModListino, intRow).Value = RicavaNomeListino(intListino) & "  (Apri...)"
                End If

                If intIDMagz = 0 Then
                    dgDettagli(nCol_Magazzino, intRow).Value = "Magazzino  (Apri...)"
                Else
                    Dim strMag As String
                    strMag = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagz & "'"))
                    dgDettagli(nCol_Magazzino, intRow).Value = strMag & "  (Apri...)"
                End If

                Dim strUbicaz As String = FiltraUbicazione(intIDArticolo, intIDMagz)
                dgDettagli("colUbicazioneMag", intRow).Value = strUbicaz

                dgDettagli(nCol_StoricoPrz, intRow).Value = "Storico Prezzi"
            Else
                dgDettagli(ncol_ModListino, intRow).Value = ""
                dgDettagli(nCol_StoricoPrz, intRow).Value = ""
                dgDettagli(nCol_Magazzino, intRow).Value = ""
            End If

            ' The hidden ID and value columns below are written for every row, whichever branches
            ' ran above.
            dgDettagli(ncol_IDCentroDiCosto, intRow).Value = intIDCentroDiCosto

            dgDettagli("colIDMagazzino", intRow).Value = intIDMagz
            dgDettagli("TotImponibileRicavo", intRow).Value = decTotImponRicavo
            ' The quantity is stored as text with the configured number of decimals, in the
            ' current culture's format. For example, 2.5 with three decimals becomes "2.500" on an
            ' English-culture system.
            dgDettagli(nCol_Quantità, intRow).Value = FormatNumber(sngQtaDaConsegnare, ModSQL_TabParametri.SQL_intNumDecQta)
            dgDettagli(ncol_NumColli, intRow).Value = intNumColli
            ' The 4-decimal and VAT-exclusive price columns both get the same unit price. The
            ' VAT-inclusive price is derived from it through the row's VAT code ID.
            dgDettagli(nCol_PrzUnit4dec, intRow).Value = decPrUnit
            dgDettagli(nCol_PrzIvaEscl, intRow).Value = decPrUnit
            dgDettagli(ncol_PrzIvaIncl, intRow).Value = CalcoloIVA(decPrUnit, intIDCodIva)
            dgDettagli(nCol_Sconto1, intRow).Value = sngSconto1
            dgDettagli(nCol_Sconto2, intRow).Value = sngSconto2
            dgDettagli(nCol_Sconto3, intRow).Value = sngSconto3
            dgDettagli(nCol_TotImponibile, intRow).Value = decTotImponib
            dgDettagli(nCol_TotImposta, intRow).Value = decTotImposta
            dgDettagli(nCol_IDarticolo, intRow).Value = intIDArticolo
            dgDettagli(nCol_IDCodIva, intRow).Value = intIDCodIva
            ' The year comes from the form-level intAnnoDocumento, not from the source row.
            dgDettagli(nCol_Anno, intRow).Value = intAnnoDocumento
            dgDettagli(nCol_IDCategorie, intRow).Value = intIDCateg
            dgDettagli(nCol_Provv, intRow).Value = sngProvv
            dgDettagli(nCol_percentRic, intRow).Value = sngPercRic
            dgDettagli(nCol_prezzoAcquisto, intRow).Value = decPrAcq
            dgDettagli(nCol_CalcRitAcconto, intRow).Value = bitCalcRitAccDoc
            dgDettagli(nCol_IDTipoConto, intRow).Value = intIDTipoConto
            ' The included document's ID and type are stored on every row. The duplication branch
            ' below sets them back to 0.
            dgDettagli(nCol_IDDocIncluso, intRow).Value = intIDDocIncluso
            dgDettagli(nCol_IDTipoDocIncluso, intRow).Value = intIDTipoDocIncluso

            ' On inclusion, ScaricaMagazzino is the inverse of the source flag: a source True
            ' gives False, and a source False gives True. A row whose type never reads Scarica
            ' therefore always gets True.
            If bitDuplicazioneDoc = False Then

                If bitScaricaMag = True Then
                    dgDettagli(nCol_ScaricaMagazzino, intRow).Value = False
                Else
                    dgDettagli(nCol_ScaricaMagazzino, intRow).Value = True
                End If
            Else
                ' On duplication, Scarica is read for every document type, so the duplicated data
                ' must contain that column.
                bitScaricaMag = DSDettagli.Tables(0).Rows(i)("Scarica")
                dgDettagli(nCol_ScaricaMagazzino, intRow).Value = bitScaricaMag

                ' Duplicated rows keep no link back to the document they were copied from.
                dgDettagli(nCol_IDDocIncluso, intRow).Value = 0
                dgDettagli(nCol_IDTipoDocIncluso, intRow).Value = 0
            End If

            '//////////////////////////////////////
            FormattaCellaLottiEScadenze(intRow, intIDTipoArt)
            '//////////////////////////////////////

            FormattaCellaPrezziEImporti(intRow)

            '//////////////////////////////////////
            '-- Aggiungi Seriale e scadenza --
            dgDettagli(ncol_SerialeLotto, intRow).Value = strSerialeLotto
            ' Serial, lot dates and article type are written after both formatting calls, just
            ' before CalcoliInDettagli runs on the row.
            dgDettagli(ncol_DataScadLotto, intRow).Value = strDataScadenzaLotto
            dgDettagli(ncol_IDTipologiaArt, intRow).Value = intIDTipoArt
            dgDettagli(nCol_DataProdLotto, intRow).Value = strDataProduzioneLotto

            '/////////////////////////////////////////-----------
            CalcoliInDettagli(intRow)
            intRow = intRow + 1
            '//////////////////////////////////////
        Next

        ' The code switches to TD24 only when a type 1 document is included into document type 2
        ' and strTipoFatt is not "FNDA". Otherwise the current FattPA code is kept.
        If intIDTipoDocIncluso = 1 And intTipoDocumento = 2 Then
            If strTipoFatt <> "FNDA" Then
                'Se nei nuovi documenti c'è già una fattura accompagnatoria (contrassegno) la nuova fattura si rende differita
                ' quindi di accompagnamento TD24
                GetCodificaFattPA("TD24")
            End If
        End If

        ' The payment balance is recalculated once, after all rows are added, so it reflects the
        ' new totals.
        RicalcolaSaldoPagamenti()

    End Sub

    ''' <summary>
    ''' The code goes into the text box as given, and its description is looked up by exact match.
    ''' Apostrophes are doubled so that a code containing one stays inside the SQL literal.
    ''' </summary>
    Public Sub GetCodificaFattPA(ByVal strTipoCodifica As String)
        txtCodificaTipoDoc_FattPA.Text = strTipoCodifica
        txtDescrizioneDoc_FattPA.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE Codifica ='" & Replace(strTipoCodifica, "'", "''") & "'")
    End Sub

    ''' <summary>
    ''' Loads the document row with the given ID and copies it into the form controls. Transport
    ''' fields are copied only for document types 1, 2 and 14, while vehicle fields are copied for
    ''' any type. If no row matches, no control changes.
    ''' </summary>
    Public Sub DuplicaDatiSpedizione(ByVal intIDDocumento As Integer)

        Dim strSQL As String
        strSQL = "SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'"
        Dim CNMod As New SqlConnection(strConnServer)
        Dim CMDMod As New SqlDataAdapter(strSQL, CNMod)
        Dim Ds_Mod As New DataSet
        CNMod.Open()
        CMDMod.Fill(Ds_Mod, "TabDocumenti")
        CNMod.Close()

        ' Every returned row writes to the same controls, so if more than one row comes back, the
        ' last one wins.
        For i = 0 To Ds_Mod.Tables(0).Rows.Count - 1 'colli, peso ed il vettore 

            Dim intTipoDoc As Integer
            intTipoDoc = Ds_Mod.Tables(0).Rows(i)("TipoDocumento")

            If intTipoDoc = 1 Or
            intTipoDoc = 2 Or
            intTipoDoc = 14 Then

                ' Only OraTrasporto is checked for null here. SpedizioneMezzo, CausaleTrasporto,
                ' Porto, ColliAspetto, ColliNum and Peso must be non-null for these types, or
                ' assigning them to Text throws.
                If Ds_Mod.Tables(0).Rows(i)("OraTrasporto") Is DBNull.Value Then
                    txtOraTrasporto.Text = Nothing
                Else
                    txtOraTrasporto.Text = Ds_Mod.Tables(0).Rows(i)("OraTrasporto")
                End If

                cmbAMezzo.Text = Ds_Mod.Tables(0).Rows(i)("SpedizioneMezzo")
                cmbCausale.Text = Ds_Mod.Tables(0).Rows(i)("CausaleTrasporto")
                cmbPorto.Text = Ds_Mod.Tables(0).Rows(i)("Porto")

                ' If the document has a transport sheet, the carrier data comes from
                ' CaricaDatiInskTrasporto. Otherwise only the Vettore column fills txtVettore.
                If ModSQL_AggDocumenti.SQL_verEsistIDDocInTAb_SkTrasporto(intIDDocumento) = True Then
                    CaricaDatiInskTrasporto(intIDDocumento)
                Else
                    txtVettore.Text = Ds_Mod.Tables(0).Rows(i)("Vettore")
                End If
                cmbAspetto.Text = Ds_Mod.Tables(0).Rows(i)("ColliAspetto")
                txtNumColli.Text = Ds_Mod.Tables(0).Rows(i)("ColliNum")
                txtPeso.Text = Ds_Mod.Tables(0).Rows(i)("Peso")
                ' When DataTrasporto is null, the date picker keeps whatever value it already had.
                If Ds_Mod.Tables(0).Rows(i)("DataTrasporto") IsNot DBNull.Value Then
                    dteInizioTrasporto.Text = Ds_Mod.Tables(0).Rows(i)("DataTrasporto")
                End If
            End If
            ' A null vehicle field clears its control, so values left over from a previous
            ' document never remain.
            If Ds_Mod.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                txtIDVeicoloCliente.Text = Ds_Mod.Tables(0).Rows(i)("IDVeicoloCliente")
            Else
                txtIDVeicoloCliente.Text = Nothing
            End If

            If Ds_Mod.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                cmbMarca.Text = Ds_Mod.Tables(0).Rows(i)("Marca")
            Else
                cmbMarca.Text = Nothing
            End If

            If Ds_Mod.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                txtModelloAuto.Text = Ds_Mod.Tables(0).Rows(i)("ModelloAutomezzo")
            Else
                txtModelloAuto.Text = Nothing
            End If

            If Ds_Mod.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                txtTarga.Text = Ds_Mod.Tables(0).Rows(i)("Targa")
            Else
                txtTarga.Text = Nothing
            End If
            If Ds_Mod.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                txtKMPercorsi.Text = Ds_Mod.Tables(0).Rows(i)("KmPercorsi")
            Else
                txtKMPercorsi.Text = Nothing
            End If
            If Ds_Mod.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                txtTelaio.Text = Ds_Mod.Tables(0).Rows(i)("Telaio")
            Else
                txtTelaio.Text = Nothing
            End If

        Next
    End Sub

    ''' <summary>
    ''' The handler has no Handles clause, so it runs only if it is wired up elsewhere with
    ''' AddHandler. The check mark and the column visibility are flipped independently. They stay in
    ''' step only if each item's check state started out matching its column.
    ''' </summary>
    Private Sub ContextMenuVisColonne_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        If DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True Then
            DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = False
        Else
            DirectCast(e.ClickedItem, ToolStripMenuItem).Checked = True
        End If

        ' Items are matched by their text. Any item whose text is not listed here still flips its
        ' check mark but changes no column.
        Select Case e.ClickedItem.ToString

            Case "Listini"
                If dgDettagli.Columns("ModListino").Visible = True Then
                    dgDettagli.Columns("ModListino").Visible = False
                Else
                    dgDettagli.Columns("ModListino").Visible = True
                End If

            Case "Sconto 2"
                If dgDettagli.Columns("Sconto2").Visible = True Then
                    dgDettagli.Columns("Sconto2").Visible = False
                Else
                    dgDettagli.Columns("Sconto2").Visible = True
                End If

            Case "Sconto 3"
                If dgDettagli.Columns("Sconto3").Visible = True Then
                    dgDettagli.Columns("Sconto3").Visible = False
                Else
                    dgDettagli.Columns("Sconto3").Visible = True
                End If

            Case "Prz Acquisto"
                If dgDettagli.Columns("prezzoAcquisto").Visible = True Then
                    dgDettagli.Columns("prezzoAcquisto").Visible = False
                Else
                    dgDettagli.Columns("prezzoAcquisto").Visible = True
                End If

            Case "Tot. Imponibile"
                If dgDettagli.Columns("TotaleImponibile").Visible = True Then
                    dgDettagli.Columns("TotaleImponibile").Visible = False
                Else
                    dgDettagli.Columns("TotaleImponibile").Visible = True
                End If

            Case "Tot. Imposta"
                If dgDettagli.Columns("TotaleImposta").Visible = True Then
                    dgDettagli.Columns("TotaleImposta").Visible = False
                Else
                    dgDettagli.Columns("TotaleImposta").Visible = True
                End If

            ' Colore's current visibility decides the new state for both columns, so Colore and
            ' Taglia always end up with the same visibility.
            Case "Taglie e Colori"
                If dgDettagli.Columns("Colore").Visible Then
                    dgDettagli.Columns("Colore").Visible = False
                    dgDettagli.Columns("Taglia").Visible = False
                Else
                    dgDettagli.Columns("Colore").Visible = True
                    dgDettagli.Columns("Taglia").Visible = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Nothing happens unless VerificaInserimentoNominativo passes. An empty ID box becomes 0, but
    ''' non-numeric text makes Convert.ToInt32 throw.
    ''' </summary>
    Private Sub btnInsServizi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsServizi.Click
        If VerificaInserimentoNominativo() = False Then Exit Sub

        Dim intIDDoc As Integer
        If VerificaLunghezzaNulla.Len2(txtIDDoc.Text) = 0 Then
            intIDDoc = 0
        Else
            intIDDoc = Convert.ToInt32(txtIDDoc.Text)
        End If


        Dim gg As String
        Dim strSql As String
        Dim strResult As String
        gg = txtTarga.Text
        ' The tariff code is found by the vehicle plate, with apostrophes doubled. The scalar
        ' result is passed unchanged to the service list, together with the document ID, type and
        ' date.
        strSql = "SELECT CodTariffa FROM TabVeicoli_SchedaCliente WHERE Targa= '" & Replace(gg, "'", "''") & "'"

        strResult = cl.sqlScalar_str(strSql)

        AperturaForm.visElencoServizi(Me, intIDDoc, intTipoDocumento, "Ricavo", Me.Name, DataDocumento, strResult)
    End Sub

    ''' <summary>
    ''' Instalments are inserted only when Registra is True, a payment method is entered and the
    ''' grid has at least one row. The rates are inserted before the balance is recalculated, so the
    ''' balance includes them.
    ''' </summary>
    Public Sub InserisciPagamentiPredefinitiAutom()

        If Registra = True Then

            If Not VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                If dgDettagli.RowCount <> 0 Then
                    InserisciRateInCollection(False, False)
                    RicalcolaSaldoPagamenti()
                End If
            End If

        End If
    End Sub

    Private Sub btnNazioneD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazioneD.Click
        Try

            ' The shared selection is reset to 0 before the dialog opens, so a selection left over
            ' from an earlier dialog is not mistaken for a new choice.
            VariabiliGlobali.intElementoSel = 0
            Dim strTestoIntrod As String
            strTestoIntrod = Trim(cmbNazione_D.Text)

            Call AperturaForm.visStati()

            ' A selection of 0 means the dialog returned nothing, and the text typed before
            ' opening it is put back. Any other ID fills both the country description and the ISO
            ' code.
            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                cmbNazione_D.Text = strTestoIntrod
            Else
                cmbNazione_D.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_CodiciISOStati WHERE IDStato = '" & VariabiliGlobali.intElementoSel & "'"))
                txtCodNazione_Committente.Text = Trim(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE IDStato = '" & VariabiliGlobali.intElementoSel & "'"))
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like btnNazioneD_Click, but it fills only the description, through a WHERE clause
    ''' passed to SQL_DescrizioneInTab_CodiciISOStati. No ISO code box is updated.
    ''' </summary>
    Private Sub btnNazioneD2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNazioneD2.Click
        Try


            VariabiliGlobali.intElementoSel = 0
            Dim strTestoIntrod As String
            strTestoIntrod = Trim(cmbNazione_D2.Text)

            Call AperturaForm.visStati()

            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                cmbNazione_D2.Text = strTestoIntrod
            Else

                Dim strNazione As String
                strNazione = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & VariabiliGlobali.intElementoSel & "'"))

                cmbNazione_D2.Text = strNazione
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Highlights the destination country box while it has focus.
    ''' </summary>
    Private Sub cmbNazione_D_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNazione_D.GotFocus
        VariabiliGlobali.YellowColor(cmbNazione_D)
    End Sub

    ''' <summary>
    ''' Restores the white background when focus leaves.
    ''' </summary>
    Private Sub cmbNazione_D_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNazione_D.LostFocus
        VariabiliGlobali.WhiteColor(cmbNazione_D)
    End Sub

    ''' <summary>
    ''' Applies the same focus highlight to the second destination country box.
    ''' </summary>
    Private Sub cmbNazione_D2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNazione_D2.GotFocus
        VariabiliGlobali.YellowColor(cmbNazione_D2)
    End Sub
#End Region
End Class
