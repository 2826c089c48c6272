Imports System.Drawing.Color
Imports System.Drawing.Text
Imports System.Data.SqlClient
Imports CarLibrary.StringExtensions
Imports DGVPrinterHelper
Imports System.Object

Imports ClosedXML.Excel

Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports System.Web
Imports System.Net.Mail

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    '************************* PARTE 6 - GESTIONE BOTTONI E TEXTBOX TESTATA ******************************
    Sub SQL_InsDettagliDocIncluso(ByVal DSDettagli As DataSet, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String, ByVal bitDuplicazioneDoc As Boolean)
        ' Copies every row of the first table of DSDettagli into a new row of dgDettagli, in table
        ' order and after any rows already there; an empty table adds nothing. Each new row is
        ' tagged with intIDDocIncluso and intIDTipoDocIncluso so that EliminaDocIncluso can later
        ' find and remove all lines of that included document together. No Try wraps this method,
        ' so any read error goes back to the caller.
        Dim intRiga As Integer = 0
        Dim i As Integer = 0
        Dim bitCarica As Boolean
        Dim intAliquotaIVA As Single
        Dim intQuantita As Single
        Dim curPrezzoUnitario As Decimal
        Dim strCodiceArticolo As String
        Dim strDescrizione As String
        Dim curTotaleImponibile As Decimal
        Dim curTotaleImposta As Decimal
        Dim strUnitàDiMisura As String
        Dim intIDRiga As Integer
        Dim intSconto1, intSconto2, intSconto3 As Single
        Dim intIDCodiceIVA As Integer
        Dim intIDMagazzino As Integer
        Dim intIDCategoria As Integer
        Dim intIDTipoConto As Integer
        Dim intIDTipologiaArticolo As Integer
        Dim strSerialeLotto As String
        Dim strScadenzaLotto As String
        Dim strDataProduzLotto As String
        Dim intIDCentroDicosto As Integer
        Dim intIDDocumento As Integer

        For i = 0 To DSDettagli.Tables(0).Rows.Count - 1
            '1- recupero i valori dal recordset
            intIDRiga = DSDettagli.Tables(0).Rows(i)("IDRiga")
            ' intIDDocumento is read only for included types 11 and 4. For any other type it keeps
            ' the value from the previous row, or 0 on the first row, and that value is what goes
            ' into the IDFattura column.
            If intIDTipoDocIncluso = 11 Then
                intIDDocumento = DSDettagli.Tables(0).Rows(i)("IDDocumento")
            ElseIf intIDTipoDocIncluso = 4 Then
                intIDDocumento = DSDettagli.Tables(0).Rows(i)("IDDocumento")
            End If
            ' These direct reads assume the column is never DBNull: converting DBNull to Boolean,
            ' String or a number throws InvalidCastException. Only the columns tested with Is
            ' DBNull.Value below are allowed to be empty.
            bitCarica = DSDettagli.Tables(0).Rows(i)("Carica")
            strCodiceArticolo = DSDettagli.Tables(0).Rows(i)("CodiceArticolo")
            strDescrizione = DSDettagli.Tables(0).Rows(i)("Descrizione")
            ' A null IDarticolo becomes 0. Later steps treat 0 as "no article": the edit icon is
            ' shown disabled and the warehouse cell is left blank.
            If DSDettagli.Tables(0).Rows(i)("IDarticolo") Is DBNull.Value Then
                intIDArticolo = 0
            Else
                intIDArticolo = DSDettagli.Tables(0).Rows(i)("IDarticolo")
            End If


            strUnitàDiMisura = DSDettagli.Tables(0).Rows(i)("UnitàMisura")
            intIDCodiceIVA = DSDettagli.Tables(0).Rows(i)("IDCodiceIva")
            intAliquotaIVA = DSDettagli.Tables(0).Rows(i)("AliquotaIVA")
            'quantita
            If intIDTipoDocIncluso = 4 Or intIDTipoDocIncluso = 5 Then 'se sono in ddt o ordine
                ' For types 4 and 5 the quantity comes from QtaDaConsegnare instead of Quantità.
                ' So a source line with Quantità 10 and QtaDaConsegnare 4 arrives here with
                ' quantity 4.
                intQuantita = DSDettagli.Tables(0).Rows(i)("QtaDaConsegnare")
            Else 'sono in fattura, preventivo etc
                intQuantita = DSDettagli.Tables(0).Rows(i)("Quantità")
            End If

            Dim intListino As Integer
            intListino = DSDettagli.Tables(0).Rows(i)("Listino")
            curPrezzoUnitario = DSDettagli.Tables(0).Rows(i)("PrezzoUnitario")
            intSconto1 = DSDettagli.Tables(0).Rows(i)("Sconto1")
            intSconto2 = DSDettagli.Tables(0).Rows(i)("Sconto2")
            intSconto3 = DSDettagli.Tables(0).Rows(i)("Sconto3")
            curTotaleImponibile = DSDettagli.Tables(0).Rows(i)("TotaleImponibile")
            curTotaleImposta = DSDettagli.Tables(0).Rows(i)("TotaleImposta")
            Dim curPrezzoAcquisto As Single
            Dim curProvvigione As Single
            curPrezzoAcquisto = DSDettagli.Tables(0).Rows(i)("PrezzoAcquisto")
            curProvvigione = DSDettagli.Tables(0).Rows(i)("Provvigione")
            If Not DSDettagli.Tables(0).Rows(i)("CalcRitAcconto") Is DBNull.Value Then
                Dim bitCalcoloRitenuta As Boolean
                bitCalcoloRitenuta = DSDettagli.Tables(0).Rows(i)("CalcRitAcconto")
            End If
            intIDMagazzino = DSDettagli.Tables(0).Rows(i)("IDMagazzino")

            ' Optional keys follow one rule: DBNull becomes 0, which the grid code below reads as
            ' "not set". For example, IDCentroDicosto null gives 0, and the cell then shows the
            ' generic "Centri di Costo  (Apri...)" label.
            If DSDettagli.Tables(0).Rows(i)("IDCategorie") Is DBNull.Value Then
                intIDCategoria = 0
            Else
                intIDCategoria = DSDettagli.Tables(0).Rows(i)("IDCategorie")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDTipoConto") Is DBNull.Value Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = DSDettagli.Tables(0).Rows(i)("IDTipoConto")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDTipologiaArticolo") Is DBNull.Value Then
                intIDTipologiaArticolo = 0
            Else
                intIDTipologiaArticolo = DSDettagli.Tables(0).Rows(i)("IDTipologiaArticolo")
            End If

            ' A null serial or lot becomes an empty string. Null expiry and production dates
            ' become Nothing instead, so those grid cells get no value rather than text.
            If DSDettagli.Tables(0).Rows(i)("SerialeLotto") Is DBNull.Value Then
                strSerialeLotto = ""
            Else
                strSerialeLotto = DSDettagli.Tables(0).Rows(i)("SerialeLotto")
            End If

            If DSDettagli.Tables(0).Rows(i)("Scadenza") Is DBNull.Value Then
                strScadenzaLotto = Nothing
            Else
                strScadenzaLotto = DSDettagli.Tables(0).Rows(i)("Scadenza")
            End If

            If DSDettagli.Tables(0).Rows(i)("DataProduzioneLotto") Is DBNull.Value Then
                strDataProduzLotto = Nothing
            Else
                strDataProduzLotto = DSDettagli.Tables(0).Rows(i)("DataProduzioneLotto")
            End If

            If DSDettagli.Tables(0).Rows(i)("IDCentroDicosto") Is DBNull.Value Then
                intIDCentroDicosto = 0
            Else
                intIDCentroDicosto = DSDettagli.Tables(0).Rows(i)("IDCentroDicosto")
            End If


            '2- inserisco il recordset nella griglia
            intRiga = dgDettagli.RowCount
            dgDettagli.Rows.Add()

            dgDettagli.Item("IDRiga", intRiga).Value = intIDRiga
            dgDettagli.Item("IDFattura", intRiga).Value = intIDDocumento
            ' The number column joins the trimmed header number and the trimmed cmbNr2 text. For
            ' example, "125 " and " /A" give "125/A". It is the current document's number, not the
            ' source document's.
            dgDettagli.Item(nCol_NumDoc, intRiga).Value = Trim(txtNumDoc.Text) + Trim(cmbNr2.Text)
            dgDettagli.Item(nCol_CodArticolo, intRiga).Value = strCodiceArticolo
            dgDettagli.Item(nCol_Descrizione, intRiga).Value = strDescrizione
            dgDettagli.Item(nCol_UnitàM, intRiga).Value = strUnitàDiMisura

            If intIDArticolo = 0 Then
                dgDettagli.Item("col_ModArticolo", intRiga).Value = My.Resources.edita_InRigaDIsabled
            Else
                dgDettagli.Item("col_ModArticolo", intRiga).Value = My.Resources.edita_InRiga
            End If

            ' Rows whose typology is 99 skip the lookups. Their VAT and cost-centre cells are set
            ' to blank, and the account-type cell is not written at all.
            If intIDTipologiaArticolo <> 99 Then

                If intIDCodiceIVA = 0 Then
                    dgDettagli.Item(nCol_AliquotaIVA, intRiga).Value = "Selezionare Aliquota"
                Else
                    ' The cell shows the VAT description followed by "  (Apri...)". When no VAT
                    ' code is set (0), it shows a prompt to choose a rate instead.
                    dgDettagli.Item(nCol_AliquotaIVA, intRiga).Value = Mod_TabCodiciIva.SQL_RicavaDescrIva(intIDCodiceIVA).ToString + "  (Apri...)"
                End If

                If intIDCentroDicosto = 0 Then
                    dgDettagli.Item(ncol_CentroDiCosto, intRiga).Value = "Centri di Costo  (Apri...)"
                Else
                    ' Each description is fetched with its own scalar query for every copied line.
                    ' So N lines cost up to three round trips each: cost centre, account type and
                    ' warehouse.
                    Dim strCentroDiCosto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDicosto & "'"))
                    dgDettagli.Item(ncol_CentroDiCosto, intRiga).Value = strCentroDiCosto + "  (Apri...)"
                End If
                ' The numeric cost-centre ID is stored next to its label so later code can use the
                ' ID without parsing the text.
                dgDettagli.Item(ncol_IDCentroDiCosto, intRiga).Value = intIDCentroDicosto


                If intIDTipoConto = 0 Then
                    dgDettagli.Item(ncol_TipoConto, intRiga).Value = "Tipo di Conto  (Apri...)"
                Else
                    Dim strTipoConto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"))
                    dgDettagli.Item(ncol_TipoConto, intRiga).Value = strTipoConto + "  (Apri...)"
                End If

            Else

                dgDettagli.Item(nCol_AliquotaIVA, intRiga).Value = ""
                dgDettagli.Item(ncol_CentroDiCosto, intRiga).Value = ""

            End If

            ' The warehouse label is filled only for lines that carry an article. Lines without an
            ' article get an empty warehouse cell whatever IDMagazzino holds.
            If intIDArticolo <> 0 Then
                If intIDMagazzino = 0 Then
                    dgDettagli.Item(nCol_Magazzino, intRiga).Value = "Magazzino  (Apri...)"
                Else
                    Dim strTipoMagazzino As String = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino ='" & intIDMagazzino & "'"))
                    dgDettagli.Item(nCol_Magazzino, intRiga).Value = strTipoMagazzino + "  (Apri...)"
                End If
            Else
                dgDettagli.Item(nCol_Magazzino, intRiga).Value = ""
            End If


            Dim curPr As Decimal
            ' A null purchase price becomes 0. The VAT-inclusive purchase price is then derived
            ' from it with the line's own VAT code through Modulo_IvaPredefinita.CalcoloIVA.
            If DSDettagli.Tables(0).Rows(i)("PrezzoAcquisto") Is DBNull.Value Then
                curPr = 0
            Else
                curPr = DSDettagli.Tables(0).Rows(i)("PrezzoAcquisto")
            End If
            dgDettagli.Item("PrzUnitarioAcquisto", intRiga).Value = curPr
            dgDettagli.Item("PrzUnitarioAcquistoivato", intRiga).Value = Modulo_IvaPredefinita.CalcoloIVA(curPr, intIDCodiceIVA)

            dgDettagli.Item(nCol_Quantità, intRiga).Value = intQuantita
            ' The same unit price goes into both the 4-decimal column and the VAT-excluded column.
            ' The VAT-included price is computed from it with the same CalcoloIVA call used for
            ' the purchase price.
            dgDettagli.Item(nCol_PrzUnit4dec, intRiga).Value = curPrezzoUnitario
            dgDettagli.Item(ncol_PrzIvaEscl, intRiga).Value = curPrezzoUnitario
            dgDettagli.Item(ncol_PrzIvaIncl, intRiga).Value = Modulo_IvaPredefinita.CalcoloIVA(curPrezzoUnitario, intIDCodiceIVA)

            dgDettagli.Item(nCol_Sconto1, intRiga).Value = intSconto1
            dgDettagli.Item(nCol_Sconto2, intRiga).Value = intSconto2
            dgDettagli.Item(nCol_Sconto3, intRiga).Value = intSconto3
            dgDettagli.Item(nCol_TotImponibile, intRiga).Value = curTotaleImponibile
            dgDettagli.Item(nCol_TotImposta, intRiga).Value = curTotaleImposta
            dgDettagli.Item(nCol_IDarticolo, intRiga).Value = intIDArticolo
            dgDettagli.Item(nCol_IDCodIva, intRiga).Value = intIDCodiceIVA
            ' The year comes from the form's intAnnoDocumento, not from the source row. Every
            ' copied line therefore takes the current document's year.
            dgDettagli.Item(nCol_Anno, intRiga).Value = intAnnoDocumento
            dgDettagli.Item(nCol_IDCategorie, intRiga).Value = intIDCategoria
            dgDettagli.Item("colIDMagazzino", intRiga).Value = intIDMagazzino
            dgDettagli.Item(nCol_IDTipoConto, intRiga).Value = intIDTipoConto

            dgDettagli.Item(nCol_IDDocIncluso, intRiga).Value = intIDDocIncluso
            dgDettagli.Item(nCol_IDTipoDocIncluso, intRiga).Value = intIDTipoDocIncluso
            ' On a normal inclusion the load flag is inverted: a source line with Carica True
            ' arrives with False, and False arrives with True. On duplication the flag is copied
            ' unchanged and both inclusion keys are reset to 0. Such rows then match no
            ' dgDocInclusi entry unless that entry itself has ID 0 and type 0.
            If bitDuplicazioneDoc = False Then
                If bitCarica = True Then
                    dgDettagli.Item(nCol_CaricaMagazzino, intRiga).Value = False
                Else
                    dgDettagli.Item(nCol_CaricaMagazzino, intRiga).Value = True
                End If
            Else
                dgDettagli.Item(nCol_CaricaMagazzino, intRiga).Value = bitCarica
                dgDettagli.Item(nCol_IDDocIncluso, intRiga).Value = 0
                dgDettagli.Item(nCol_IDTipoDocIncluso, intRiga).Value = 0
            End If

            'qui devo filtrare l'ubicazione se l'articolo ha un valore di ubicazione legato a IDArticolo e IDMAgazzino
            Dim strubicazionecella As String = FiltraUbicazione(intIDArticolo, intIDMagazzino)
            dgDettagli.Item("colUbicazioneMag", intRiga).Value = strubicazionecella
            ' Lot and price formatting runs before the lot serial and dates are written just
            ' below. These two calls therefore see the typology argument but not the lot values.
            FormattaCellaLottiEScadenze(intRiga, intIDTipologiaArticolo)
            FormattaCellaPrezziEImporti(intRiga)


            ' The typology is also stored in its own column, so later code can tell typology-99
            ' rows apart without reading the source data again.
            dgDettagli.Item(nCol_SerialeLotto, intRiga).Value = strSerialeLotto
            dgDettagli.Item(ncol_DataScadLotto, intRiga).Value = strScadenzaLotto
            dgDettagli.Item(nCol_IDTipologiaArt, intRiga).Value = intIDTipologiaArticolo
            dgDettagli.Item(nCol_DataProdLotto, intRiga).Value = strDataProduzLotto

            'inserisco i totali di riga
            CalcoliInDettagli(intRiga)
            intRiga = intRiga + 1
        Next
    End Sub

    ''' <summary>
    ''' Loads the TabDocumenti row with the given IDDocumento through a parameterised query and
    ''' copies its shipping fields into the header controls. This happens only when the row's
    ''' TipoDocumento is 1, 2 or 11. For other types, or when no row is found, the controls keep
    ''' their current values. If several rows came back, the last one would win.
    ''' </summary>
    Sub DuplicaDatiSpedizione(ByVal intIDDocumento As Integer)
        Dim strSQL = "SELECT * FROM TabDocumenti WHERE IDDocumento = @IDDocumento"
        Dim conn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        Dim da As New SqlClient.SqlDataAdapter(strSQL, conn)
        da.SelectCommand.Parameters.AddWithValue("@IDDocumento", intIDDocumento)
        Dim ds As New DataSet
        conn.Open()
        da.Fill(ds, "TabDocumenti")
        conn.Close()
        Dim i As Integer
        Dim intTipoDocumento As Integer
        For i = 0 To ds.Tables(0).Rows.Count - 1
            intTipoDocumento = ds.Tables(0).Rows(i)("TipoDocumento")
            If intTipoDocumento = 1 Or intTipoDocumento = 2 Or intTipoDocumento = 11 Then
                ' Only OraTrasporto and DataTrasporto are checked for DBNull. A null in transport
                ' means, reason, port, carrier, packaging, package count or weight makes the
                ' String conversion throw InvalidCastException, which this method does not catch.
                If ds.Tables(0).Rows(i)("OraTrasporto") Is DBNull.Value Then
                    txtOraTrasporto.Text = Nothing
                Else
                    txtOraTrasporto.Text = ds.Tables(0).Rows(i)("OraTrasporto")
                End If

                cmbAMezzo.Text = ds.Tables(0).Rows(i)("SpedizioneMezzo")
                cmbCausale.Text = ds.Tables(0).Rows(i)("CausaleTrasporto")
                cmbPorto.Text = ds.Tables(0).Rows(i)("Porto")
                cmbVettore.Text = ds.Tables(0).Rows(i)("Vettore")
                cmbAspetto.Text = ds.Tables(0).Rows(i)("ColliAspetto")
                txtNumColli.Text = ds.Tables(0).Rows(i)("ColliNum")
                txtPeso.Text = ds.Tables(0).Rows(i)("Peso")
                ' A null transport date leaves dteInizioTrasporto unchanged rather than clearing
                ' it.
                If Not ds.Tables(0).Rows(i)("DataTrasporto") Is DBNull.Value Then
                    dteInizioTrasporto.Text = ds.Tables(0).Rows(i)("DataTrasporto")
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Handles clicks on the included-documents grid. Totals are recalculated after every click,
    ''' even when nothing was removed. Any exception, including those from EliminaDocIncluso, is
    ''' shown to the user in a message box.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDocInclusi.CellClick
        Try
            If dgDocInclusi.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim objCurrentCell As DataGridViewCell
            objCurrentCell = Me.dgDocInclusi.CurrentCell

            Dim intcurrentColIndex As Integer
            Dim intcurrentRowIndex As Integer

            intcurrentColIndex = objCurrentCell.ColumnIndex
            intcurrentRowIndex = objCurrentCell.RowIndex

            ' Removal needs both the column index to be 11 and the row's "Elimina" cell to be
            ' selected. Both tests look at the current cell, so they agree only while "Elimina"
            ' sits at index 11.
            If intcurrentColIndex = 11 Then
                If dgDocInclusi.Rows(intcurrentRowIndex).Cells("Elimina").Selected = True Then
                    EliminaDocIncluso()
                End If
            End If
            CalcoloTotali()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the included document at dgDocInclusi's current cell, then recalculates totals.
    ''' Unlike the CellClick path, an exception here is not caught.
    ''' </summary>
    Private Sub btnEscludiSelezionato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEscludiSelezionato.Click
        EliminaDocIncluso()
        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' Takes the included document's ID from column 1 and its type from column 2 of the current
    ''' dgDocInclusi row, and removes that row first. It then selects every dgDettagli row whose
    ''' IDDocIncluso and IDTipoDocIncluso both match, and deletes the selected rows. Matching on
    ''' both values keeps a line from another document type that happens to share the same ID.
    ''' </summary>
    Sub EliminaDocIncluso()
        Dim objCurrentCell As DataGridViewCell
        Dim intcurrentColIndex As Integer
        Dim intcurrentRowIndex As Integer
        Dim i As Integer
        Dim a As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim intRigaEliminata As Integer
        Dim intIDDoc As Integer
        Dim intIDTipoDoc As Integer

        If dgDocInclusi.Rows.Count = 0 Then
            Exit Sub
        End If

        objCurrentCell = Me.dgDocInclusi.CurrentCell
        intcurrentColIndex = objCurrentCell.ColumnIndex
        intcurrentRowIndex = objCurrentCell.RowIndex


        ' Full-row selection with MultiSelect lets several matching rows be selected at once, so
        ' that they appear in SelectedRows. MultiSelect is left True after the method ends.
        dgDettagli.MultiSelect = True
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        intIDDocIncluso = dgDocInclusi.Item(1, intcurrentRowIndex).Value
        intIDTipoDocIncluso = dgDocInclusi.Item(2, intcurrentRowIndex).Value
        dgDocInclusi.Rows.RemoveAt(intcurrentRowIndex)
        i = 0
        ' The Do While tests before running its body, so an empty dgDettagli is never read and
        ' no row is touched.
        Do While i < dgDettagli.RowCount
            intIDDoc = dgDettagli.Item(nCol_IDDocIncluso, i).Value
            intIDTipoDoc = dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value
            If intIDDoc = intIDDocIncluso And intIDTipoDoc = intIDTipoDocIncluso Then
                ' The row index equals i. Non-matching rows are explicitly deselected, so rows the
                ' user had selected by hand are not deleted along with the document's lines.
                intRigaEliminata = Me.dgDettagli.Item("IDRiga", i).RowIndex
                dgDettagli.Rows(intRigaEliminata).Selected = True
            Else
                intRigaEliminata = Me.dgDettagli.Item("IDRiga", i).RowIndex
                dgDettagli.Rows(intRigaEliminata).Selected = False
            End If
            i = i + 1
        Loop
        ' Each selected row is removed by its current index, leaving dgDettagli with only rows
        ' from other documents.
        For Each row As DataGridViewRow In dgDettagli.SelectedRows
            a = row.Index
            dgDettagli.Rows.RemoveAt(a)
        Next
        ' Afterwards row-header selection is restored, so clicking a cell no longer selects the
        ' whole row.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
    End Sub

    ''' <summary>
    ''' An older variant of EliminaDocIncluso that matches on fixed column positions 22 and 23
    ''' instead of the named column constants. It only selects matching rows and never clears other
    ''' selections, so any row already selected is deleted too. It leaves the grid in CellSelect
    ''' mode.
    ''' </summary>
    Sub EliminaDocIncluso_old()
        Dim objCurrentCell As DataGridViewCell
        Dim intcurrentColIndex As Integer
        Dim intcurrentRowIndex As Integer
        Dim i As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer


        If dgDocInclusi.Rows.Count = 0 Then
            Exit Sub
        End If

        objCurrentCell = Me.dgDocInclusi.CurrentCell
        intcurrentColIndex = objCurrentCell.ColumnIndex
        intcurrentRowIndex = objCurrentCell.RowIndex

        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        intIDDocIncluso = dgDocInclusi.Item(1, intcurrentRowIndex).Value
        intIDTipoDocIncluso = dgDocInclusi.Item(2, intcurrentRowIndex).Value
        dgDocInclusi.Rows.RemoveAt(intcurrentRowIndex)

        ''qui vedo se esiste un articolo in dgDettagli appartenente al docIncluso selezionato e lo evidenzio
        i = 0
        Do
            If dgDettagli.Item(22, i).Value = intIDDocIncluso And dgDettagli.Item(23, i).Value = intIDTipoDocIncluso Then
                dgDettagli.Rows(i).Selected = True
            End If
            i = i + 1
        Loop While i <> dgDettagli.RowCount
        Dim a As Integer
        For Each row As DataGridViewRow In dgDettagli.SelectedRows
            a = row.Index
            dgDettagli.Rows.RemoveAt(a)
        Next
        Me.dgDettagli.SelectionMode = DataGridViewSelectionMode.CellSelect
    End Sub

    '' -- ** context menu 
    Private Sub ContextMenuVisColonne_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        ' Flips the menu item's check mark first, then toggles the columns named by the item's
        ' text. Text that matches no Case only changes the check mark.
        Dim objItem As ToolStripMenuItem = e.ClickedItem

        If objItem.Checked = True Then
            objItem.Checked = False
        Else
            objItem.Checked = True

        End If

        Select Case e.ClickedItem.ToString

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
            Case "Taglie e Colori"
                ' "Taglie e Colori" drives both columns from Colore's current visibility, so
                ' Taglia follows Colore. If the two ever differ, one toggle puts them back in
                ' step.
                If dgDettagli.Columns("Colore").Visible = True Then
                    dgDettagli.Columns("Colore").Visible = False
                    dgDettagli.Columns("Taglia").Visible = False
                Else
                    dgDettagli.Columns("Colore").Visible = True
                    dgDettagli.Columns("Taglia").Visible = True

                End If
        End Select

    End Sub

    ''' <summary>
    ''' intElementoSel is a shared field reset to 0 here and read after visSpedizioneAMezzo returns.
    ''' After the combo is reloaded, a nonzero value selects that ID. Otherwise the text saved
    ''' before the call is put back, or the text is cleared if it was empty. For an Integer, Nothing
    ''' equals 0, so both tests catch the same case. Exceptions are swallowed without a message.
    ''' </summary>
    Private Sub btnAMezzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAMezzo.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String = cmbAMezzo.Text
            visSpedizioneAMezzo()
            ' The combo is repopulated before the selection is applied, so an entry just added in
            ' the lookup is already in the list when SelectedValue is set.
            PopolaCmbAMezzo()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strAppoggio) = 0 Then
                    cmbAMezzo.Text = Nothing
                Else
                    cmbAMezzo.Text = strAppoggio
                End If
            Else
                cmbAMezzo.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same save, lookup, reload and restore sequence as the transport-means button, applied to the
    ''' transport reason through visCausale and PopolaCmbCausale.
    ''' </summary>
    Private Sub btnCausale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCausale.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String = cmbCausale.Text
            visCausale()
            PopolaCmbCausale()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strAppoggio) = 0 Then
                    cmbCausale.Text = Nothing
                Else
                    cmbCausale.Text = strAppoggio
                End If
            Else
                cmbCausale.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence for the port combo, through visPorto and PopolaCmbPorto.
    ''' </summary>
    Private Sub btnPorto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPorto.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String = cmbPorto.Text
            visPorto()
            PopolaCmbPorto()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strAppoggio) = 0 Then
                    cmbPorto.Text = Nothing
                Else
                    cmbPorto.Text = strAppoggio
                End If
            Else
                cmbPorto.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnVettore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVettore.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String = cmbVettore.Text
            ' The carrier lookup is opened through ApriVettore with this form as owner rather than
            ' a vis routine. The result is still read from intElementoSel.
            ApriVettore(Me, Nothing)
            PopolaCmbVettore()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strAppoggio) = 0 Then
                    cmbVettore.Text = Nothing
                Else
                    cmbVettore.Text = strAppoggio
                End If
            Else
                cmbVettore.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence for the packaging combo, through visAspettoBeni and PopolaCmbAspetto.
    ''' </summary>
    Private Sub btnAspetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAspetto.Click
        Try
            intElementoSel = 0
            Dim strAppoggio As String = cmbAspetto.Text
            visAspettoBeni()
            PopolaCmbAspetto()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strAppoggio) = 0 Then
                    cmbAspetto.Text = Nothing
                Else
                    cmbAspetto.Text = strAppoggio
                End If
            Else
                cmbAspetto.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''  gestione coloriggi caselle
    Private Sub cmbAMezzo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.GotFocus
        ' Each header shipping field pairs a GotFocus handler calling VariabiliGlobali.YellowColor
        ' with a LostFocus handler calling WhiteColor on the same control. A new field needs both
        ' handlers, or it stays in the focus colour after losing focus.
        VariabiliGlobali.YellowColor(cmbAMezzo)
    End Sub
    Private Sub cmbAMezzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.LostFocus
        VariabiliGlobali.WhiteColor(cmbAMezzo)
    End Sub
    Private Sub cmbCausale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.GotFocus
        VariabiliGlobali.YellowColor(cmbCausale)
    End Sub
    Private Sub cmbCausale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.LostFocus
        VariabiliGlobali.WhiteColor(cmbCausale)
    End Sub
    ''' <summary>
    ''' The text boxes for transport time, package count and weight follow the same GotFocus and
    ''' LostFocus pairing as the combo boxes.
    ''' </summary>
    Private Sub txtOraTrasporto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.GotFocus
        VariabiliGlobali.YellowColor(txtOraTrasporto)

    End Sub
    Private Sub txtOraTrasporto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.LostFocus
        VariabiliGlobali.WhiteColor(txtOraTrasporto)
    End Sub
    Private Sub cmbPorto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.GotFocus
        VariabiliGlobali.YellowColor(cmbPorto)
    End Sub
    Private Sub cmbPorto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.LostFocus
        VariabiliGlobali.WhiteColor(cmbPorto)
    End Sub
    Private Sub cmbVettore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVettore.GotFocus
        VariabiliGlobali.YellowColor(cmbVettore)
    End Sub
    Private Sub cmbVettore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVettore.LostFocus
        VariabiliGlobali.WhiteColor(cmbVettore)
    End Sub
    Private Sub cmbAspetto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.GotFocus
        VariabiliGlobali.YellowColor(cmbAspetto)
    End Sub
    Private Sub cmbAspetto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.LostFocus
        VariabiliGlobali.WhiteColor(cmbAspetto)
    End Sub
    Private Sub txtNumColli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.GotFocus
        VariabiliGlobali.YellowColor(txtNumColli)
    End Sub
    Private Sub txtNumColli_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.LostFocus
        VariabiliGlobali.WhiteColor(txtNumColli)
    End Sub
    Private Sub txtPeso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.GotFocus
        VariabiliGlobali.YellowColor(txtPeso)
    End Sub
    Private Sub txtPeso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.LostFocus
        VariabiliGlobali.WhiteColor(txtPeso)
    End Sub

End Class
