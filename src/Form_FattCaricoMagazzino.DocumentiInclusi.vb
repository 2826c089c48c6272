Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms
Imports Newtonsoft.Json
Imports ObveVik.Mod_Ricerche


Imports System.Drawing.Printing


Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' AggiungiDaPannelloInsRapido sets this to False partway through clearing the quick-entry
    ''' boxes and back to True afterwards. txtCodArticolo and txtCodMultiplo are cleared while it is
    ''' still True. txtDescrArticolo, txtIDArticolo and the price boxes are reset while it is False.
    ''' </summary>
    Public bitAvviaFiltro As Boolean

    ''' <summary>
    ''' AggiungiDaPannelloInsRapido sets this to True when it starts and resets it to False on each
    ''' of its early exits and at its end, so it reads True only while a quick-entry line is being
    ''' added.
    ''' </summary>
    Dim insPrzManuale As Boolean


    ''' <summary>
    ''' These fields are column indexes into dgDettagli, used with Item(index, row). They are never
    ''' assigned here. Some cells are written by column name instead ("IDFattura", "ImportoIvato",
    ''' "colIDMagazzino", "IDRiga"), so the indexes and the names must point at the columns of the
    ''' same grid layout.
    ''' </summary>
    Dim nCol_NumDoc As Integer
    Dim nCol_categoria As Integer
    Dim nCol_AliquotaIVA As Integer
    Dim ncol_PrzIvaEscl As Integer
    Dim ncol_PrzIvaIncl As Integer
    Dim nCol_Magazzino As Integer
    Dim ncol_TipoConto As Integer
    Dim ncol_CentroDiCosto As Integer

    ''' <summary>
    ''' dgDocInclusi_CellClick checks this cell's Selected state before it removes a document.
    ''' </summary>
    Friend WithEvents Elimina As DataGridViewButtonColumn

    ''' <summary>
    ''' Appends a heading row to dgDettagli that announces an included document. Its code and unit
    ''' are "---", every amount and ID is 0 and the tipologia is 99. It still carries the document's
    ''' ID and type, so EliminaDocIncluso, which matches on those two columns, removes the heading
    ''' together with the document's lines.
    ''' </summary>
    Sub InsIntestazInDettagli(ByVal intIDDocIncluso As Int32, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)


        '-------------------inserimento Intestazione ddt Incluso in Dettagli Doc-----------------------------
        Dim NewRow As Integer
        ' Rows are appended at the end, so the row count taken before Add is the index of the new
        ' row. For example, with 3 rows already present the heading goes to index 3.
        NewRow = dgDettagli.RowCount

        dgDettagli.Rows.Add()
        dgDettagli.Item("IDFattura", NewRow).Value = 0
        ' The number shown joins the two trimmed texts with nothing between them. For example,
        ' "125" and "/A" give "125/A".
        dgDettagli.Item(nCol_NumDoc, NewRow).Value = Trim(Me.txtNumDoc.Text) & Trim(Me.cmbNr2.Text)
        dgDettagli.Item(nCol_CodArticolo, NewRow).Value = "---"
        dgDettagli.Item(nCol_Descrizione, NewRow).Value = strDescrizioneDocIncluso
        dgDettagli.Item(nCol_UnitàM, NewRow).Value = "---"
        dgDettagli.Item(nCol_AliquotaIVA, NewRow).Value = ""
        dgDettagli.Item(nCol_Quantità, NewRow).Value = 0
        dgDettagli.Item(nCol_PrzUnit4dec, NewRow).Value = 0
        dgDettagli.Item(nCol_Sconto1, NewRow).Value = 0
        dgDettagli.Item(nCol_Sconto2, NewRow).Value = 0
        dgDettagli.Item(nCol_Sconto3, NewRow).Value = 0
        dgDettagli.Item(nCol_TotImponibile, NewRow).Value = 0
        dgDettagli.Item(nCol_TotImposta, NewRow).Value = 0
        dgDettagli.Item("ImportoIvato", NewRow).Value = 0
        dgDettagli.Item(nCol_IDarticolo, NewRow).Value = 0
        dgDettagli.Item(nCol_IDCodIva, NewRow).Value = 0
        dgDettagli.Item(nCol_IDCategorie, NewRow).Value = 0
        dgDettagli.Item("colIDMagazzino", NewRow).Value = 0
        dgDettagli.Item(nCol_IDTipoConto, NewRow).Value = 0
        dgDettagli.Item(nCol_IDDocIncluso, NewRow).Value = intIDDocIncluso
        dgDettagli.Item(nCol_IDTipoDocIncluso, NewRow).Value = intIDTipoDocIncluso
        ' 99 is the same tipologia value for which SQL_InsDettagliDocIncluso blanks the VAT and
        ' cost-centre cells.
        dgDettagli.Item(nCol_IDTipologiaArt, NewRow).Value = 99

        '-----------------------------------------------------------------------------


    End Sub


    ''' <summary>
    ''' Copies every row of DSDettagli.Tables(0) into dgDettagli, one grid row per source row. Each
    ''' grid row gets its description lookups, prices with VAT, a stock flag, a location and cell
    ''' formatting, and then CalcoliInDettagli runs on it. Columns are read by name, so the source
    ''' query must supply all of them. It must also supply QtaDaConsegnare for types 4 and 5 and
    ''' Carica for type 11. Only the columns tested for DBNull accept nulls; the others are assigned
    ''' directly. Each row with an ID runs its own database lookups for descriptions.
    ''' </summary>
    Sub SQL_InsDettagliDocIncluso(ByVal DSDettagli As DataSet, ByVal intIDDocIncluso As Int32, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String, ByVal bitDuplicazioneDoc As Boolean)

        Dim bitCaricaMAg As Boolean
        Dim i As Integer

        '-----------------------------------------------------------------------------
        Dim NewRow As Integer
        NewRow = 0




        Dim intcodice As String
        Dim intDescrizione As String
        Dim strCategoria As String
        Dim intIDCodArticolo As Int32

        Dim intUnitàM As String

        Dim intIDCodIva As Int32


        Dim mListino As Integer
        Dim mQuantità As Single
        Dim mPrezzoUnitario As Decimal
        Dim intSconto1 As Single
        Dim intSconto2 As Single
        Dim intSconto3 As Single
        Dim mImponibile As Decimal
        Dim mImposta As Decimal
        Dim sngPrzunitAcquisto As Single
        Dim sngProvvigione As Single

        Dim bitCalcRitAcc As Boolean

        Dim intIDMagazzino As Integer
        Dim intIDCategoria As Int32
        Dim intIDTipoConto As Int32
        Dim intIDTipologiaArt As Int32


        Dim bitRicercaRapida As Boolean
        Dim strSerialeLotto As String
        Dim strDataScadenzaLotto As String
        Dim strDataProduzioneLotto As String

        Dim intIDDocDiProvenienza As Int32
        Dim intIDRiga As Integer
        Dim intIDCentroDicosto As Integer

        'activity log
        Dim OperationDetail_Descr As String = ""
        Dim Aliquota_Iva As Double = 0
        Dim sngPercentualeRic As Single = 0

        For i = 0 To DSDettagli.Tables(0).Rows.Count - 1

            intIDRiga = DSDettagli.Tables(0).Rows(i).Item("IDRiga")

            ' Only type 11 reads both the source document and the Carica flag, and only type 4
            ' reads the source document. For any other type both variables keep the value from an
            ' earlier row, or their defaults (0 and False) on the first one.
            If intIDTipoDocIncluso = 11 Then
                intIDDocDiProvenienza = DSDettagli.Tables(0).Rows(i).Item("IDDocumento")
                bitCaricaMAg = DSDettagli.Tables(0).Rows(i).Item("Carica")
            ElseIf intIDTipoDocIncluso = 4 Then
                intIDDocDiProvenienza = DSDettagli.Tables(0).Rows(i).Item("IDDocumento")
            End If

            ' Despite the int prefix, intcodice, intDescrizione and intUnitàM are Strings, and the
            ' values are copied as text.
            intcodice = DSDettagli.Tables(0).Rows(i).Item("CodiceArticolo")
            intDescrizione = DSDettagli.Tables(0).Rows(i).Item("Descrizione")

            'controlla se la categoria è vuota
            If DSDettagli.Tables(0).Rows(i).Item("Categoria") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                strCategoria = ""
            Else
                strCategoria = DSDettagli.Tables(0).Rows(i).Item("Categoria")
            End If


            ' A null article ID becomes 0, which later marks the line as free text: the edit arrow
            ' is disabled and the warehouse cell is left blank.
            If DSDettagli.Tables(0).Rows(i).Item("IDarticolo") Is System.DBNull.Value Then
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(i).Item("IDarticolo")

            End If

            intUnitàM = DSDettagli.Tables(0).Rows(i).Item("UnitàMisura")


            intIDCodIva = DSDettagli.Tables(0).Rows(i).Item("IDCodiceIva")

            Dim sngAliquotaIVA As Single = DSDettagli.Tables(0).Rows(i).Item("AliquotaIVA")


            'se questo documento è un ordine FOrnit o una conferma d'ordine riporta la qta da consegnare invece che la qta consegnata


            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then
                mQuantità = DSDettagli.Tables(0).Rows(i).Item("QtaDaConsegnare")
            Else
                mQuantità = DSDettagli.Tables(0).Rows(i).Item("Quantità")

            End If

            ' The price list number is used only as an argument to SQL_ricavaPercRic.
            mListino = DSDettagli.Tables(0).Rows(i).Item("Listino")
            mPrezzoUnitario = DSDettagli.Tables(0).Rows(i).Item("PrezzoUnitario")
            intSconto1 = DSDettagli.Tables(0).Rows(i).Item("Sconto1")
            intSconto2 = DSDettagli.Tables(0).Rows(i).Item("Sconto2")
            intSconto3 = DSDettagli.Tables(0).Rows(i).Item("Sconto3")
            ' The taxable and tax totals are copied as stored in the source. CalcoliInDettagli
            ' runs on the finished row at the end of the loop.
            mImponibile = DSDettagli.Tables(0).Rows(i).Item("TotaleImponibile")
            mImposta = DSDettagli.Tables(0).Rows(i).Item("TotaleImposta")
            If DSDettagli.Tables(0).Rows(i).Item("PrezzoAcquisto") Is System.DBNull.Value Then
                sngPrzunitAcquisto = 0
            Else
                sngPrzunitAcquisto = DSDettagli.Tables(0).Rows(i).Item("PrezzoAcquisto")
            End If
            sngProvvigione = DSDettagli.Tables(0).Rows(i).Item("Provvigione")

            If DSDettagli.Tables(0).Rows(i).Item("CalcRitAcconto") IsNot System.DBNull.Value Then
                bitCalcRitAcc = DSDettagli.Tables(0).Rows(i).Item("CalcRitAcconto")
            End If

            ' The warehouse ID has no null check, unlike the category, account type and
            ' cost-centre IDs below, which fall back to 0.
            intIDMagazzino = DSDettagli.Tables(0).Rows(i).Item("IDMagazzino")


            'controlla se la categoria è vuota
            If DSDettagli.Tables(0).Rows(i).Item("IDCategorie") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                intIDCategoria = 0
            Else
                intIDCategoria = DSDettagli.Tables(0).Rows(i).Item("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(i).Item("IDTipoConto") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(i).Item("IDTipoConto")
            End If
            'controlla se l' IDTipologiaArticolo è vuota

            If DSDettagli.Tables(0).Rows(i).Item("IDTipologiaArticolo") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = DSDettagli.Tables(0).Rows(i).Item("IDTipologiaArticolo")
            End If

            'controlla se il seriale/lotto è vuoto
            If DSDettagli.Tables(0).Rows(i).Item("SerialeLotto") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                strSerialeLotto = ""
            Else
                strSerialeLotto = DSDettagli.Tables(0).Rows(i).Item("SerialeLotto")
            End If
            'controlla se la Scadenza è vuota
            If DSDettagli.Tables(0).Rows(i).Item("Scadenza") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                strDataScadenzaLotto = Nothing
            Else
                strDataScadenzaLotto = DSDettagli.Tables(0).Rows(i).Item("Scadenza")
            End If
            'controlla se la DataProduzione è vuota
            If DSDettagli.Tables(0).Rows(i).Item("DataProduzioneLotto") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                strDataProduzioneLotto = Nothing
            Else
                strDataProduzioneLotto = DSDettagli.Tables(0).Rows(i).Item("DataProduzioneLotto")
            End If

            If DSDettagli.Tables(0).Rows(i).Item("IDCentroDicosto") Is System.DBNull.Value Then
                'in questo modo quando è null la variabile rimane vuota come quando leggo null dalla tabella dei dettagli
                intIDCentroDicosto = 0
            Else
                intIDCentroDicosto = DSDettagli.Tables(0).Rows(i).Item("IDCentroDicosto")
            End If

            sngPercentualeRic = SQL_ricavaPercRic(intIDArticolo, mListino)

            ' The index is taken again from the row count on every pass, for the same reason as in
            ' InsIntestazInDettagli.
            NewRow = dgDettagli.RowCount
            dgDettagli.Rows.Add()

            ' The grid row keeps the source row's own IDRiga.
            dgDettagli.Item("IDRiga", NewRow).Value = intIDRiga

            'nel caso fattura caricomagazzino è 0 perchè si inserisce a livello del documento 
            dgDettagli.Item("IDFattura", NewRow).Value = intIDDocDiProvenienza
            dgDettagli.Item(nCol_NumDoc, NewRow).Value = Trim(Me.txtNumDoc.Text) & Trim(Me.cmbNr2.Text)
            dgDettagli.Item(nCol_CodArticolo, NewRow).Value = intcodice
            dgDettagli.Item(nCol_categoria, NewRow).Value = strCategoria
            dgDettagli.Item(nCol_Descrizione, NewRow).Value = intDescrizione
            dgDettagli.Item(nCol_UnitàM, NewRow).Value = intUnitàM

            'carica la freccia per la modifica articolo in riga 
            If intIDArticolo = 0 Then
                dgDettagli.Item("col_ModArticolo", NewRow).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", NewRow).Value = My.Resources.edita_InRiga
            End If

            'se la tipologia articolo è lavoro non mostrare Aliquote Iva e Centro di costo
            If intIDTipologiaArt <> 99 Then

                'se non è stata selezionata un'aliquota IVA visualizza la stringa di default altrimenti la descrizione
                If intIDCodIva = 0 Then
                    dgDettagli.Item(nCol_AliquotaIVA, NewRow).Value = "Selezionare Aliquota"
                Else
                    dgDettagli.Item(nCol_AliquotaIVA, NewRow).Value = SQL_RicavaDescrIva(intIDCodIva).ToString & "  (Apri...)"
                End If

                'se non è stato selezionato un centro di costo visualizza la stringa di default altrimenti la descrizione
                If intIDCentroDicosto = 0 Then
                    dgDettagli.Item(ncol_CentroDiCosto, NewRow).Value = "Centri di Costo  (Apri...)"
                Else
                    ' The description is fetched by ID for each row and trimmed before the "
                    ' (Apri...)" suffix is added. The account-type and warehouse lookups below
                    ' follow the same pattern.
                    Dim TbCentroDiCosto As String = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDicosto & "'"))
                    dgDettagli.Item(ncol_CentroDiCosto, NewRow).Value = TbCentroDiCosto & "  (Apri...)"
                End If
                ' The hidden ID is stored even when it is 0, so later code can tell "no cost
                ' centre" apart from a chosen one.
                dgDettagli.Item(ncol_IDCentroDiCosto, NewRow).Value = intIDCentroDicosto

                'se non è stato selezionato un tipo di conto visualizza la stringa di default altrimenti la descrizione
                If intIDTipoConto = 0 Then
                    dgDettagli.Item(ncol_TipoConto, NewRow).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim TbTipoConto As String = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"))
                    dgDettagli.Item(ncol_TipoConto, NewRow).Value = TbTipoConto & "  (Apri...)"
                End If

            Else
                dgDettagli.Item(nCol_AliquotaIVA, NewRow).Value = ""

                dgDettagli.Item(ncol_CentroDiCosto, NewRow).Value = ""

            End If

            ' Although named sngPrzAcqIVA, this holds the purchase price without VAT. A null
            ' becomes 0. The VAT-inclusive copy is worked out with CalcoloIVA using the row's VAT
            ' code.
            Dim sngPrzAcqIVA As Decimal
            If DSDettagli.Tables(0).Rows(i).Item("PrezzoAcquisto") Is System.DBNull.Value Then
                sngPrzAcqIVA = 0
            Else
                sngPrzAcqIVA = DSDettagli.Tables(0).Rows(i).Item("PrezzoAcquisto")
            End If
            dgDettagli.Item("PrzUnitarioAcquisto", NewRow).Value = sngPrzAcqIVA
            dgDettagli.Item("PrzUnitarioAcquistoivato", NewRow).Value = CalcoloIVA(sngPrzAcqIVA, intIDCodIva)

            dgDettagli.Item(nCol_Quantità, NewRow).Value = mQuantità
            dgDettagli.Item(nCol_PrzUnit4dec, NewRow).Value = mPrezzoUnitario


            ' The 4-decimal price column and the net price column receive the same unit price.
            ' Only the VAT-inclusive column is derived, through CalcoloIVA.
            dgDettagli.Item(ncol_PrzIvaEscl, NewRow).Value = mPrezzoUnitario
            dgDettagli.Item(ncol_PrzIvaIncl, NewRow).Value = CalcoloIVA(mPrezzoUnitario, intIDCodIva)
            dgDettagli.Item(nCol_Sconto1, NewRow).Value = intSconto1
            dgDettagli.Item(nCol_Sconto2, NewRow).Value = intSconto2
            dgDettagli.Item(nCol_Sconto3, NewRow).Value = intSconto3
            dgDettagli.Item(nCol_TotImponibile, NewRow).Value = mImponibile
            dgDettagli.Item(nCol_TotImposta, NewRow).Value = mImposta
            dgDettagli.Item(nCol_IDarticolo, NewRow).Value = intIDArticolo
            dgDettagli.Item(nCol_IDCodIva, NewRow).Value = intIDCodIva
            dgDettagli.Item(nCol_Anno, NewRow).Value = intAnnoDocumento
            dgDettagli.Item(nCol_IDCategorie, NewRow).Value = intIDCategoria

            ' The warehouse link text is shown only for rows with an article. Free-text rows get
            ' an empty cell, but the warehouse ID is still stored in colIDMagazzino a few lines
            ' below.
            If intIDArticolo <> 0 Then
                'se non è stata selezionato il magazzino predefinito al momento dell'inserimento dell'articolo visualizza la stringa di default altrimenti la descrizione
                If intIDMagazzino = 0 Then
                    dgDettagli.Item(nCol_Magazzino, NewRow).Value = "Magazzino  (Apri...)"
                Else
                    Dim TbNomeMagazzino As String = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagazzino & "'"))
                    dgDettagli.Item(nCol_Magazzino, NewRow).Value = TbNomeMagazzino & "  (Apri...)"
                End If

            Else
                dgDettagli.Item(nCol_Magazzino, NewRow).Value = ""


            End If

            dgDettagli.Item(nCol_IDTipoConto, NewRow).Value = intIDTipoConto
            dgDettagli.Item(nCol_IDDocIncluso, NewRow).Value = intIDDocIncluso
            dgDettagli.Item(nCol_IDTipoDocIncluso, NewRow).Value = intIDTipoDocIncluso
            'controlla se il record è duplicato altrimenti resetta le formattazioni di record inseriti 
            If bitDuplicazioneDoc = False Then
                If bitCaricaMAg = True Then
                    dgDettagli.Item(nCol_CaricaMagazzino, NewRow).Value = False
                Else
                    dgDettagli.Item(nCol_CaricaMagazzino, NewRow).Value = True
                End If

            Else 'se và qui durante il cambio di cliente/fornitore
                dgDettagli.Item(nCol_CaricaMagazzino, NewRow).Value = bitCaricaMAg
                dgDettagli.Item(nCol_IDDocIncluso, NewRow).Value = 0
                dgDettagli.Item(nCol_IDTipoDocIncluso, NewRow).Value = 0
            End If

            dgDettagli.Item("colIDMagazzino", NewRow).Value = intIDMagazzino
            'Inserisce dati negli spread nascosti
            Dim ubicazioneMag As String
            ' The location text depends on both the article and the warehouse. A free-text row
            ' passes article ID 0.
            ubicazioneMag = FiltraUbicazione(intIDArticolo, intIDMagazzino)

            dgDettagli.Item("colUbicazioneMag", NewRow).Value = ubicazioneMag

            ' The lot cells are formatted by tipologia before the lot, expiry and production
            ' values are written, so the values go into cells that are already set up.
            FormattaCellaLottiEScadenze(NewRow, intIDTipologiaArt)
            FormattaCellaPrezziEImporti(NewRow)
            dgDettagli.Item(nCol_SerialeLotto, NewRow).Value = strSerialeLotto
            dgDettagli.Item(ncol_DataScadLotto, NewRow).Value = strDataScadenzaLotto
            dgDettagli.Item(nCol_DataProdLotto, NewRow).Value = strDataProduzioneLotto
            dgDettagli.Item(nCol_IDTipologiaArt, NewRow).Value = intIDTipologiaArt

            ' CalcoliInDettagli runs only after every cell of the row is filled, so it works on
            ' the final quantities, prices and discounts.
            CalcoliInDettagli(NewRow)
            NewRow = NewRow + 1

        Next




    End Sub

    ''' <summary>
    ''' Column index 11 is taken as the delete column of dgDocInclusi. The removal runs only when
    ''' that column's Elimina cell is also selected. Any error is shown in a message box rather than
    ''' raised.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDocInclusi.CellClick
        'se la colonna cliccata corrisponde all'elimina rapido record
        Try
            If dgDocInclusi.Rows.Count = 0 Then Exit Sub

            Dim cell As DataGridViewCell
            ' The current cell is used instead of the event arguments. EliminaDocIncluso reads the
            ' same current cell, so both work on the same row.
            cell = dgDocInclusi.CurrentCell
            Dim col As Integer = cell.ColumnIndex
            Dim row As Integer = cell.RowIndex
            If col = 11 AndAlso dgDocInclusi.Rows(row).Cells("Elimina").Selected = True Then
                EliminaDocIncluso()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Removes the document in the current row of dgDocInclusi, the same as clicking its delete
    ''' cell.
    ''' </summary>
    Private Sub btnEscludiSelezionato_Click(sender As Object, e As EventArgs) Handles btnEscludiSelezionato.Click
        EliminaDocIncluso()
    End Sub

    ''' <summary>
    ''' Reads the ID (column 1) and type (column 2) of the current row in dgDocInclusi and removes
    ''' that row. It then selects every dgDettagli row whose included-document ID and type both
    ''' match, heading rows included, deletes them, and recalculates totals and instalments.
    ''' </summary>
    Sub EliminaDocIncluso()
        'potrebbe essere usata per rimuovere singole righe lasciando intatta la stessa riga proveniente dal doc incluso
        'devo togliere il documento dai parenti e dovrei togliere tutte le righe che contengono quel determinato parentid/documento
        If dgDocInclusi.Rows.Count = 0 Then Exit Sub

        Dim cell As DataGridViewCell
        cell = dgDocInclusi.CurrentCell
        Dim col As Integer = cell.ColumnIndex
        Dim row As Integer = cell.RowIndex
        Dim i As Integer
        Dim idrow As Integer
        Dim intParentId As Int32
        Dim intTipoDoc As Int32
        Dim selectedIndex As Integer

        ' Full-row multi-selection is needed so that setting Rows(i).Selected marks whole rows and
        ' SelectedRows returns all of them. RowHeaderSelect is restored at the end, but
        ' MultiSelect stays True.
        dgDettagli.MultiSelect = True
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The ID and type are read before RemoveAt, because after the removal the same row index
        ' points at the next document.
        intParentId = dgDocInclusi.Item(1, row).Value
        intTipoDoc = dgDocInclusi.Item(2, row).Value
        '----------------------RIMUOVI DOCUMENTO DAI DOCUMENTI INCLUSI----------------------------
        dgDocInclusi.Rows.RemoveAt(row)

        '-------------------SELECT RIGHE ASSOCIATE ALL'ORDINE DA CONSEGNARE----------------------
        'CICLARE TUTTE LE RIGHE E SELEZIONARE LE DETERMINATE RIGHE
        Dim intRowList As Integer
        Dim intIDDocIncluso As Int32
        Dim intTipoDocIncluso As Int32
        Dim bitDimezzamentoOrdine As Boolean

        ' Every row is explicitly set to selected or not selected, so a selection the user made
        ' earlier cannot add unrelated lines to the deletion.
        Do

            intIDDocIncluso = dgDettagli(nCol_IDDocIncluso, intRowList).Value
            intTipoDocIncluso = dgDettagli(nCol_IDTipoDocIncluso, intRowList).Value

            ' Both the ID and the type must match, so a document of another type that shares the
            ' same ID keeps its lines.
            If intIDDocIncluso = intParentId And intTipoDocIncluso = intTipoDoc Then
                idrow = dgDettagli("IDRiga", intRowList).RowIndex
                dgDettagli.Rows(idrow).Selected = True
            Else
                idrow = dgDettagli("IDRiga", intRowList).RowIndex
                dgDettagli.Rows(idrow).Selected = False
            End If

            intRowList = intRowList + 1

        Loop Until intRowList = dgDettagli.RowCount
        '-----------------------------------------------------------------

        For Each selectedRow As DataGridViewRow In dgDettagli.SelectedRows
            selectedIndex = selectedRow.Index
            dgDettagli.Rows.RemoveAt(selectedIndex)
        Next

        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        ' With no lines left, the instalment grid is cleared, so the branch below takes its
        ' no-instalment path.
        If dgDettagli.RowCount = 0 Then
            dgRatePagamenti.Rows.Clear()
        End If

        ' CalcoloTotali runs first in both branches, so the instalment routines run after the
        ' totals have been refreshed.
        If dgRatePagamenti.RowCount <> 0 Then
            CalcoloTotali()
            If Registra = True Then
                InserisciRateInCollection()
            Else
                RicalcolaSaldoPagamenti()
            End If

        Else
            CalcoloTotali()
            RicalcolaSaldoPagamenti()
        End If
    End Sub


    ''' <summary>
    ''' Each click flips the item's check mark and separately flips the visibility of the matching
    ''' dgDettagli column or columns. The two are toggled independently, so they stay in step only
    ''' if they started in step.
    ''' </summary>
    Private Sub ContextMenuVisColonne_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)


        ' . . . Click event for the column visibility menu items
        ' Cast the clicked item to ToolStripMenuItem to get its properties
        With CType(e.ClickedItem, ToolStripMenuItem)

            ' If checked, set the item as Unchecked and vice versa
            If .Checked Then
                .Checked = False
            Else
                .Checked = True
            End If

        End With

        ' The match is on the item's text, so renaming a menu entry breaks its mapping. An
        ' unmatched text only flips the check mark.
        Select Case e.ClickedItem.ToString

            Case "Sconto 2"
                If dgDettagli.Columns("Sconto2").Visible = True Then
                    dgDettagli.Columns("Sconto2").Visible = False
                    Exit Sub
                Else
                    dgDettagli.Columns("Sconto2").Visible = True
                    Exit Sub
                End If
            Case "Sconto 3"
                If dgDettagli.Columns("Sconto3").Visible = True Then

                    dgDettagli.Columns("Sconto3").Visible = False
                    Exit Sub

                Else
                    dgDettagli.Columns("Sconto3").Visible = True


                    Exit Sub

                End If
            Case "Tot. Imponibile"
                If dgDettagli.Columns("TotaleImponibile").Visible = True Then
                    dgDettagli.Columns("TotaleImponibile").Visible = False
                    Exit Sub
                Else
                    dgDettagli.Columns("TotaleImponibile").Visible = True
                    Exit Sub
                End If

            Case "Tot. Imposta"
                If dgDettagli.Columns("TotaleImposta").Visible = True Then
                    dgDettagli.Columns("TotaleImposta").Visible = False
                    Exit Sub
                Else
                    dgDettagli.Columns("TotaleImposta").Visible = True
                    Exit Sub
                End If

            ' Both columns follow the current visibility of Colore, so Taglia ends up with the
            ' same state as Colore even if it differed before.
            Case "Taglie e Colori"
                If dgDettagli.Columns("Colore").Visible = True Then
                    dgDettagli.Columns("Colore").Visible = False
                    dgDettagli.Columns("Taglia").Visible = False
                    Exit Sub
                Else
                    dgDettagli.Columns("Colore").Visible = True
                    dgDettagli.Columns("Taglia").Visible = True

                    Exit Sub

                End If

        End Select


    End Sub

    ''' <summary>
    ''' Acts only in Registra mode, with a payment text entered and at least one detail line. It
    ''' rebuilds the instalments first and then rebalances them.
    ''' </summary>
    Sub InserisciPagamentiPredefinitiAutom()
        'se sono in fase di salvataggio, ho inserito una forma di pagamento e ci sono delle righe nella tabella articoli
        If Registra = True Then
            If Len2(cmbPagamento.Text) = 0 Then Exit Sub
            If dgDettagli.RowCount = 0 Then Exit Sub

            InserisciRateInCollection()


            RicalcolaSaldoPagamenti()


        End If
    End Sub

    ''' <summary>
    ''' Does nothing for article 0, when opzAggPrzForn is unchecked, or when no supplier ID is
    ''' entered. Otherwise it looks up the article's VAT code, works out the VAT-inclusive price
    ''' with CalcoloIVA and writes both prices to this supplier's list for the article. It then
    ''' passes the net price and the product details to SQL_AggiornaPrezzoInARTICOLI_PROD.
    ''' </summary>
    Sub AggiornaPrzListinoCostruttore(ByVal intIDArt As Int32, ByVal przAcqForn As Decimal, ByVal strCodArticolo As String, ByVal strDescrizioneProd As String, ByVal intIDCategoriaProd As Int32, ByVal intIDTipologia As Int32)

        'in teoria non è piu necessario controllare se è un articolo gestito 
        If intIDArt = 0 Then Exit Sub


        If opzAggPrzForn.Checked = True AndAlso Len2(txtIDFornitore.Text) <> 0 Then
            Dim intIDFornitore As Int32
            ' The supplier ID text must be a whole number; Convert.ToInt32 throws on any other
            ' text.
            intIDFornitore = Convert.ToInt32(txtIDFornitore.Text)
            Dim intIDCodIvaArt As Integer
            Dim przivato As Decimal

            intIDCodIvaArt = SQL_RecuperaIDCodIvaArt(intIDArt)
            przivato = CalcoloIVA(przAcqForn, intIDCodIvaArt)
            SQL_AggPrezzoListinoCostruttore(intIDArt, intIDFornitore, przAcqForn, przivato)
            SQL_AggiornaPrezzoInARTICOLI_PROD(intIDArt, przAcqForn, intIDCodIvaArt, strCodArticolo, strDescrizioneProd, intIDCategoriaProd, intIDTipologia)

        End If


    End Sub

    ''' <summary>
    ''' The manual-price variables are set before the line is added, and focus goes back to the
    ''' description so the next article can be typed at once.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click
        ValorizzaVariabiliPrzManuali()
        AggiungiDaPannelloInsRapido()
        txtDescrArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Checks that a supplier is entered, then that a description and an article ID are present. It
    ''' passes the article, the chosen warehouse and the quantity to VerificaTipologiaArt. After
    ''' that it resets the quick-entry panel and puts the default warehouse back.
    ''' </summary>
    Sub AggiungiDaPannelloInsRapido()
        ' solo se ho inserito cliente e forniortre posso inserire un articolo
        If VerificaInserimentoFornitore() = False Then Exit Sub

        insPrzManuale = True


        If Len2(txtDescrArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire la descrizione!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False

            Exit Sub
        End If

        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Articolo non caricato correttamente, Provare a selezionarlo dall'elenco a discesa!", "attenzione")
            txtDescrArticolo.Focus()
            insPrzManuale = False

            Exit Sub
        End If

        ' Despite the str prefix, this holds the warehouse combo's SelectedValue converted to
        ' Integer.
        Dim strIDMagazzino As Integer = cmbMagazzino.SelectedValue
        Dim QTA As Single

        ' An empty quantity becomes 0. Any other text goes through Convert.ToSingle, which uses
        ' the current culture's decimal separator and throws on non-numeric input.
        If Len2(txtQta.Text) = 0 Then
            QTA = 0
        Else
            QTA = Convert.ToSingle(txtQta.Text)
        End If

        ' The form-level article ID is overwritten here, so its value after this call is this
        ' quick-entry article.
        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        VerificaTipologiaArt(intIDArticolo, strIDMagazzino, QTA)


        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        bitAvviaFiltro = False
        txtDescrArticolo.Text = Nothing
        txtIDArticolo.Text = Nothing
        ' The 4-decimal box is always reset to 4 places. The other two price boxes use the number
        ' of places from SQL_intNumDecPrz; for example, with 2 places, 0 is shown with two zero
        ' decimals.
        txtPrz4Dec.Text = FormatNumber(0, 4)
        txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)

        ' The quantity goes back to 1, so the next line defaults to a single unit.
        txtQta.Text = "1"


        txtDescrArticolo.Focus()

        insPrzManuale = False
        bitAvviaFiltro = True

        'COMODITà: ogni volta rimette il magaz predefinito
        Dim intIDMagPredef As Int32
        ' The default warehouse is read from TAB_PARAMETRI every time a line is added. If it is 0,
        ' the combo is set to value 1 instead.
        intIDMagPredef = VariabiliGlobali.cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

        If intIDMagPredef <> 0 Then
            cmbMagazzino.SelectedValue = intIDMagPredef
        Else
            cmbMagazzino.SelectedValue = 1
        End If


    End Sub


End Class
