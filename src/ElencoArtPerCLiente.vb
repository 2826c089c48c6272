Imports System.Text

''' <summary>
''' Shows the items linked to one customer in the ARTICOLI_CLIENTE table, lets staff narrow the
''' list, and hands the chosen item back to the form that opened it. caricaDati sets the customer
''' and loads the grid. Every later refresh goes through ApplicaFiltroRicerca and Filtra, which
''' query the database and bind a DataTable to dgArtAssociati. When the list-price or last-invoice
''' option is selected, AggiornaPrezziDatagrid overwrites price, VAT code and discount cells in that
''' DataTable in memory only. Insert and Enter call AddArticoloAssociato on the Owner, chosen by its
''' form name. The price option and the date filter are kept in persisted state, so the next opening
''' starts the same way.
''' </summary>
Public Class ElencoArtPerCLiente
    Dim intID As Integer
    Dim intDocAttivo As Integer
    Dim Registra As Boolean
    Public esito As Boolean
    Dim numRiga As Integer
    Dim prezzoImponibile As Decimal, ImportoRigaIvato As Decimal
    Dim qtaInserita As Single, intsconto1 As Single, intsconto2 As Single, intsconto3 As Single
    Dim strNumDoc As String
    Dim nCol_IDRiga As Integer, nCol_IDDocumento As Integer, nCol_NumDoc As Integer, nCol_CodArticolo As Integer
    Dim nCol_Descrizione As Integer, nCol_UnitàM As Integer, nCol_AliquotaIVA As Integer, nCol_Quantità As Integer
    Dim nCol_Listino As Integer, ncol_ModListino As Integer, nCol_PrzUnit4dec As Integer, ncol_PrzIvaEscl As Integer
    Dim ncol_PrzIvaIncl As Integer, nCol_TotImponibile As Integer, nCol_TotImposta As Integer, nCol_Importo As Integer, ncol_ImportoIvato As Integer
    Dim nCol_prezzoAcquisto As Integer, ncol_przAcquistoIvato As Integer, nCol_Sconto1 As Integer, nCol_Sconto2 As Integer, nCol_Sconto3 As Integer,
        nCol_IDarticolo As Integer, nCol_IDCodIva As Integer, nCol_Anno As Integer, nCol_IDCategorie As Integer, nCol_Provv As Integer,
        nCol_percentRic As Integer, nCol_CalcRitAcconto As Integer, nCol_Magazzino As Integer, nCol_IDDocIncluso As Integer,
        nCol_IDTipoDocIncluso As Integer, nCol_ScaricaMagazzino As Integer, nCol_PrzScontato As Integer
    Dim ncol_SerialeLotto As Integer, ncol_DataScadLotto As Integer, ncol_IDTipologiaArt As Integer,
        nCol_IDTipoConto As Integer, ncol_TipoConto As Integer, nCol_StoricoPrz As Integer
    Dim ncol_CentroDiCosto As Integer, ncol_IDCentroDiCosto As Integer
    ''' <summary>
    ''' Customer whose associations are shown. Every query uses it. It is set only by caricaDati,
    ''' and while it is 0 no customer condition is added.
    ''' </summary>
    Private _intIDCliente As Integer
    ''' <summary>
    ''' True while InizializzaFiltroDataUltimoPrezzo sets the checkbox and date picker. The change
    ''' handlers then skip saving and reloading, so restoring the stored values neither rewrites
    ''' them nor runs queries.
    ''' </summary>
    Private _caricamentoFiltroDataUltimoPrezzo As Boolean = False
    ''' <summary>
    ''' Row cap for the first, unfiltered load, and also the search timer interval in milliseconds
    ''' (see Load).
    ''' </summary>
    Private Const MAX_ARTICOLI_AVVIO As Integer = 300

    ''' <summary>
    ''' Turned on by the Mostra Tutti button, so the TOP cap is skipped. Only caricaDati turns it
    ''' off again.
    ''' </summary>
    Private _mostraTuttiArticoli As Boolean = False
    ''' <summary>
    ''' Debounce timer for the three search boxes. Each keystroke restarts it, so one query runs
    ''' only after typing pauses.
    ''' </summary>
    Private WithEvents tmrRicerca As New Timer
    Private Const TIPI_DOC_VENDITA_PREZZO_CLIENTE As String = "1,2,6,8"

    ''' <summary>
    ''' Keeps the given document id in intDocAttivo.
    ''' </summary>
    Public Sub DocAttivo(intDoc As Integer)
        intDocAttivo = intDoc
    End Sub

    Private Sub ElencoArtPerCLiente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma

        ' The delay reuses MAX_ARTICOLI_AVVIO, so searches fire 300 ms after the last keystroke.
        ' Changing the record cap also changes this delay.
        tmrRicerca.Interval = MAX_ARTICOLI_AVVIO
        tmrRicerca.Stop()

        ' Restores the date filter before the price option is known. The second visibility call
        ' below then enables the controls to match the restored option.
        InizializzaFiltroDataUltimoPrezzo()
        AggiornaVisibilitaFiltroDataUltimoPrezzo()
        PopolaCmbMagazzino()
        ' Restores the price option saved by the radio Click handler under "PrezzoArticoloInDoc".
        ' Setting Checked in code does not raise Click, so nothing is saved or reloaded here. An
        ' unknown or empty value leaves the designer default, the associated-prices option.
        If _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzPrzListinoEScNominativo" Then
            opzPrzListinoEScNominativo.Checked = True
            opzPrzEScAssociati.Checked = False
            opzUltimoPrezzoCliente.Checked = False
        ElseIf _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzPrzEScAssociati" Then
            opzPrzListinoEScNominativo.Checked = False
            opzPrzEScAssociati.Checked = True
            opzUltimoPrezzoCliente.Checked = False
        ElseIf _VisStatoCampoTesto("PrezzoArticoloInDoc", "") = "opzUltimoPrezzoCliente" Then
            opzPrzListinoEScNominativo.Checked = False
            opzPrzEScAssociati.Checked = False
            opzUltimoPrezzoCliente.Checked = True
        End If
        AggiornaVisibilitaFiltroDataUltimoPrezzo()
        ' Default warehouse from the parameters table. If it returns 0 the code falls back to
        ' warehouse 1. RowEnter later replaces this with the warehouse of the selected row.
        Dim intIDMaxMag As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If Not intIDMaxMag = 0 Then
            cmbMagazzino.SelectedValue = intIDMaxMag
        Else
            cmbMagazzino.SelectedValue = 1
        End If

        With dgArtAssociati
            ' Uses the configured price decimals for both price columns, replacing the designer's
            ' "N2". For example, if SQL_intNumDecPrz returns 3, the format becomes "N3" and 12.5
            ' shows as 12.500.
            Prezzo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
            col_PrezzoScontato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz())
        End With
    End Sub

    ''' <summary>
    ''' Entry point after the form is created: stores the customer, clears "show all" and the limit
    ''' notice, and loads the first page. Filtra reads the radio buttons when it is called, so the
    ''' restored price option counts only if Load has already run. Any exception is swallowed here.
    ''' </summary>
    Public Sub caricaDati(intIDCliente As Integer)
        Try
            _intIDCliente = intIDCliente
            _mostraTuttiArticoli = False
            If lblInfoLimiteRecord IsNot Nothing Then lblInfoLimiteRecord.Visible = False
            If btnMostraTuttiArticoli IsNot Nothing Then btnMostraTuttiArticoli.Visible = False
            ' The condition is passed explicitly. NormalizzaFiltroCliente would add it anyway,
            ' because _intIDCliente is already set on the line above.
            Filtra($" AND AC.IDAnagrafica = {_intIDCliente} ")
            Me.Text = $"Articoli con prezzi associati al Cliente: {dgArtAssociati.Rows.Count.ToString} articoli associati"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler for all three search boxes. Stopping and restarting the timer pushes the query
    ''' back by one interval on every change.
    ''' </summary>
    Private Sub RicercaArticoli_TextChanged(sender As Object, e As EventArgs) Handles txtCodArtSearch.TextChanged, txtBarcodeSearch.TextChanged, txtDescrizioneSearch.TextChanged
        tmrRicerca.Stop()
        tmrRicerca.Start()
    End Sub

    Private Sub tmrRicerca_Tick(sender As Object, e As EventArgs) Handles tmrRicerca.Tick
        ' Stopped first, so one pause in typing gives exactly one refresh, not one per interval.
        tmrRicerca.Stop()
        ApplicaFiltroRicerca()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so the text stays inside the quoted LIKE literal built in
    ''' ApplicaFiltroRicerca. For example, O'Ring becomes O''Ring. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlSafe(valore As String) As String
        If valore Is Nothing Then Return ""
        Return valore.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Filters quantity keystrokes by character code. Digits 48-57, backspace (8) and code 24 pass.
    ''' A dot is turned into a comma. Everything else becomes Chr(0).
    ''' </summary>
    Private Sub txtQta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQta.KeyPress
        Dim valore As Short
        valore = Asc(e.KeyChar)
        ' '.' (46) and ',' (44) are below 48, so the explicit exclusions let them through this
        ' first test. Letters and other codes above 57 are zeroed in the Else branch.
        If valore < 48 And valore <> 24 And valore <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            valore = 0
        Else
            If valore > 57 Then
                valore = 0
            End If
        End If
        If e.KeyChar = "." Then
            valore = 44
        End If
        ' A decimal separator is refused as the first character. For example, typing "." into an
        ' empty box gives Chr(0).
        If txtQta.TextLength = 0 And valore = 44 Then
            valore = 0
        End If
        ' se non è stata già usata
        If valore = 44 And txtQta.Text.IndexOf(",") >= 0 Then
            valore = 0
        End If
        e.KeyChar = Chr(valore)
    End Sub


    Private Sub PulisciCampi()

    End Sub

    ''' <summary>
    ''' Applies up to five discounts in cascade, each a percentage of what remains after the
    ''' previous one, then multiplies by the quantity. For example, price 100 with discounts 10 and
    ''' 5: 100 → 90 → 85.5, and with qta 2 the result is 171. Callers pass qta 1 and 0 for the last
    ''' two discounts to get the discounted unit price.
    ''' </summary>
    Function CalcImportXQtaESconti(przUnitario As Decimal, qta As Decimal, valSc1 As Decimal, valsc2 As Decimal, valsc3 As Decimal, valsc4 As Decimal, valsc5 As Decimal) As Decimal
        Dim decImporto As Decimal, intPasso As Decimal, TotDeduzioni As Decimal

        decImporto = przUnitario - (przUnitario * valSc1 / 100)
        intPasso = decImporto - (decImporto * valsc2 / 100)
        intPasso = intPasso - (intPasso * valsc3 / 100)
        intPasso = intPasso - (intPasso * valsc4 / 100)
        TotDeduzioni = intPasso - (intPasso * valsc5 / 100)
        CalcImportXQtaESconti = qta * TotDeduzioni
    End Function

    ''' <summary>
    ''' After inserting, the quantity goes back to 1 and focus returns to it, ready for the next
    ''' item.
    ''' </summary>
    Private Sub btnInserisci_Click(sender As Object, e As EventArgs) Handles btnInserisci.Click
        AggiungiInDoc()
        txtQta.Text = 1
        txtQta.Focus()
    End Sub

    ''' <summary>
    ''' Sends the current grid row to the owner form. The values passed are the item id, the chosen
    ''' warehouse, the quantity and the association id. Only Form_Documenti and FormSkIntervento
    ''' owners are handled; any other owner receives nothing.
    ''' </summary>
    Sub AggiungiInDoc()
        If dgArtAssociati.RowCount <> 0 Then
            Dim qta As Single
            ' An empty quantity box sends 0. Otherwise the text, which the key filter allows to
            ' contain a comma, is converted with Convert.ToSingle.
            If Len2(txtQta.Text) = 0 Then
                qta = 0
            Else
                qta = Convert.ToSingle(txtQta.Text)
            End If

            Dim IDArt As Integer, intIDMagazzino As Integer
            ' Warehouse 1 is used when the combo shows no text. Otherwise the bound IDMagazzino is
            ' used, which RowEnter keeps in line with the selected row.
            If Len2(cmbMagazzino.Text) = 0 Then
                intIDMagazzino = 1
            Else
                intIDMagazzino = CType(cmbMagazzino.SelectedValue, Integer)
            End If
            Dim myCell As DataGridViewCell = dgArtAssociati.CurrentCell
            numRiga = myCell.RowIndex
            ' The shared intElementoSel takes the association id of the inserted row. The Annulla
            ' button resets it to 0.
            intElementoSel = CInt(dgArtAssociati.Item("ID", numRiga).Value)
            intID = CInt(dgArtAssociati.Item("ID", numRiga).Value)
            IDArt = CInt(dgArtAssociati.Item("IDArticolo", numRiga).Value)
            'verifico se è riciamato almeno da un Documento
            If Owner.Name = "Form_Documenti" Then
                CType(Owner, Form_Documenti).AggiungiArticoloAssociato(IDArt, intIDMagazzino, qta, intID)
            ElseIf Owner.Name = "FormSkIntervento" Then
                CType(Owner, FormSkIntervento).AggiungiArticoloAssociato(IDArt, intIDMagazzino, qta, intID)
            End If
        End If
    End Sub

    Sub PopolaCmbMagazzino()
        Dim ds As DataSet
        ds = SQL_DSTabMagazzini(Nothing)
        cmbMagazzino.DataSource = ds.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub

    ''' <summary>
    ''' Closes with DialogResult.OK after clearing intElementoSel, so callers tell a cancel apart by
    ''' the 0 selection, not by the dialog result.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        intElementoSel = 0
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtQta_GotFocus(sender As Object, e As EventArgs) Handles txtQta.GotFocus
        VariabiliGlobali.YellowColor(Me.txtQta)
    End Sub

    Private Sub txtQta_LostFocus(sender As Object, e As EventArgs) Handles txtQta.LostFocus
        VariabiliGlobali.WhiteColor(Me.txtQta)
    End Sub

    Private Sub txtQta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQta.KeyDown
        If e.KeyCode = Keys.Enter Then
            AggiungiInDoc()
            txtQta.Text = 1
            txtQta.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any click moves focus to the quantity box, so Enter there inserts the clicked item. A click
    ''' on the image column also starts deletion of that association.
    ''' </summary>
    Private Sub dgServizi_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArtAssociati.CellClick
        txtQta.Focus()

        If dgArtAssociati.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim rowIDX As Integer, colIDX As Integer
        rowIDX = dgArtAssociati.CurrentRow.Index
        colIDX = dgArtAssociati.CurrentCell.ColumnIndex
        With Me.dgArtAssociati
            If .Rows(rowIDX).Cells("EliminaArtAssoc").ColumnIndex = colIDX Then
                EliminaArticoloAss()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the ARTICOLI_CLIENTE record by its ID, then reloads with the
    ''' current search. A row whose ID reads as 0 or less is reported and skipped, not deleted.
    ''' </summary>
    Public Sub EliminaArticoloAss()
        Try
            If dgArtAssociati.RowCount = 0 Then
                Exit Sub
            End If

            If dgArtAssociati.CurrentRow Is Nothing Then
                Exit Sub
            End If

            Dim risposta As Integer
            risposta = MessageBox.Show("Vuoi eliminare l'elemento selezionato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If risposta = DialogResult.Yes Then
                Dim riga As Integer
                riga = dgArtAssociati.CurrentRow.Index

                If riga < 0 Then
                    Exit Sub
                End If

                Dim idRiga As Integer
                idRiga = DbInteger(dgArtAssociati.Item("ID", riga).Value)

                If idRiga <= 0 Then
                    MessageBox.Show("Impossibile individuare l'articolo associato da eliminare.", "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The database delete happens before the reload. If the reload fails, the record
                ' is already gone and the grid can still show it until the next refresh.
                ModSQl_ARTICOLI_CLIENTE.SQL_DeleteInARTICOLI_CLIENTE(idRiga)
                RicaricaGrigliaDopoEliminazioneArticoloCliente()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'eliminazione dell'articolo associato al cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps intID, numRiga and the warehouse combo in line with the row being entered. An item
    ''' therefore goes into its associated warehouse unless the user changes the combo after
    ''' choosing the row.
    ''' </summary>
    Private Sub dgServizi_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgArtAssociati.RowEnter
        Dim intIDMagArt As Integer
        ' Column 0 is ID, the first column added in the designer. Reordering the grid columns
        ' would change what this reads.
        intID = CInt(dgArtAssociati.Item(0, e.RowIndex).Value)
        intIDMagArt = DbInteger(dgArtAssociati.Item("IDMagazzino", e.RowIndex).Value)
        cmbMagazzino.SelectedValue = intIDMagArt
        numRiga = 0
        numRiga = e.RowIndex
    End Sub

    ''' <summary>
    ''' Shared by all three price options. It saves the chosen option for the next opening, updates
    ''' the date-filter controls, saves their state, and reloads so the prices are recomputed for
    ''' the new option.
    ''' </summary>
    Private Sub opzUltimoPrezzoCliente_Click(sender As Object, e As EventArgs) Handles opzPrzEScAssociati.Click, opzPrzListinoEScNominativo.Click, opzUltimoPrezzoCliente.Click
        Try
            If opzPrzListinoEScNominativo.Checked = True Then
                _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzPrzListinoEScNominativo")
            ElseIf opzPrzEScAssociati.Checked = True Then
                _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzPrzEScAssociati")
            ElseIf opzUltimoPrezzoCliente.Checked = True Then
                _Agg_StatoCampoTesto("PrezzoArticoloInDoc", "", "opzUltimoPrezzoCliente")
            End If
            AggiornaVisibilitaFiltroDataUltimoPrezzo()
            SalvaStatoFiltroDataUltimoPrezzo()
            ApplicaFiltroRicerca()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dell'opzione prezzo articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtCodArtSearch_GotFocus(sender As Object, e As EventArgs) Handles txtCodArtSearch.GotFocus
        VariabiliGlobali.YellowColor(Me.txtCodArtSearch)
    End Sub

    Private Sub txtCodArtSearch_LostFocus(sender As Object, e As EventArgs) Handles txtCodArtSearch.LostFocus
        VariabiliGlobali.WhiteColor(Me.txtCodArtSearch)
    End Sub

    Private Sub txtBarcodeSearch_GotFocus(sender As Object, e As EventArgs) Handles txtBarcodeSearch.GotFocus
        VariabiliGlobali.YellowColor(Me.txtBarcodeSearch)
    End Sub

    Private Sub txtBarcodeSearch_LostFocus(sender As Object, e As EventArgs) Handles txtBarcodeSearch.LostFocus
        VariabiliGlobali.WhiteColor(Me.txtBarcodeSearch)
    End Sub

    Private Sub txtDescrizioneSearch_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizioneSearch.GotFocus
        VariabiliGlobali.YellowColor(Me.txtDescrizioneSearch)
    End Sub

    Private Sub txtDescrizioneSearch_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizioneSearch.LostFocus
        VariabiliGlobali.WhiteColor(Me.txtDescrizioneSearch)
    End Sub

    ''' <summary>
    ''' Rebuilds the WHERE conditions from the customer and the three search boxes, each trimmed and
    ''' matched anywhere with LIKE '%text%'. The conditions are joined with AND. For example, code
    ''' "FIL" plus description "olio" keeps only rows matching both.
    ''' </summary>
    Private Sub ApplicaFiltroRicerca()
        Try
            Dim strFilter As New StringBuilder

            If _intIDCliente > 0 Then
                strFilter.Append($" AND AC.IDAnagrafica = {_intIDCliente} ")
            End If
            If Not txtCodArtSearch.Text.Trim = "" Then
                strFilter.Append(" AND AC.CodArticoloASS LIKE '%" & SqlSafe(txtCodArtSearch.Text.Trim) & "%' ")
            End If
            If Not txtBarcodeSearch.Text.Trim = "" Then
                ' Barcode comes from the joined ARTICOLI row. Associations with no matching item
                ' have a NULL A.Barcode, so they never match a barcode search.
                strFilter.Append(" AND A.Barcode LIKE '%" & SqlSafe(txtBarcodeSearch.Text.Trim) & "%' ")
            End If
            If Not txtDescrizioneSearch.Text.Trim = "" Then
                strFilter.Append(" AND AC.Descrizione LIKE '%" & SqlSafe(txtDescrizioneSearch.Text.Trim) & "%' ")
            End If
            Filtra(strFilter.ToString)
        Catch ex As Exception
            MessageBox.Show("Errore durante l'applicazione del filtro articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Central reload. It queries with the cap decided by UsaLimiteRecordAvvio, binds the result,
    ''' and recomputes prices unless associated prices are selected. It then refreshes the limit
    ''' notice and the counts, in that order.
    ''' </summary>
    Sub Filtra(strCondizAND As String)
        Try
            ' Stops the grid from adding columns for extra query fields such as Barcode and
            ' CodiceArticolo. Only the designer columns, matched by DataPropertyName, are shown.
            dgArtAssociati.AutoGenerateColumns = False

            Dim limitaRecord As Boolean = UsaLimiteRecordAvvio()
            Dim dt As DataTable = SQL_DT_ARTICOLI_CLIENTE_Form(NormalizzaFiltroCliente(strCondizAND), "AC.Descrizione", limitaRecord)

            dgArtAssociati.DataSource = dt
            Dim numeroRigheCaricate As Integer = dt.Rows.Count
            AggiornaVisibilitaFiltroDataUltimoPrezzo()

            ' With associated prices the stored values are shown as they are. The other two
            ' options overwrite the bound rows in memory, and with the date filter on they can
            ' also remove rows.
            If Not opzPrzEScAssociati.Checked Then
                AggiornaPrezziDatagrid()
            End If

            ' The notice uses the rows loaded by the query, while the count runs after the price
            ' update and reflects the rows that remain after removal.
            AggiornaInfoLimiteRecord(limitaRecord, numeroRigheCaricate)
            AggiornaConteggioArticoliCliente()
            If dgArtAssociati.Columns.Contains("ID") Then
                dgArtAssociati.Columns("ID").Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento degli articoli associati al cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the main query. Each association takes its own code, description and unit of measure,
    ''' and falls back to the linked item when the association value is NULL or empty. Missing
    ''' prices and discounts become 0. The LEFT JOIN keeps associations whose item is missing. On
    ''' error, or when no table comes back, the function returns an empty DataTable.
    ''' </summary>
    Private Function SQL_DT_ARTICOLI_CLIENTE_Form(strCondizAND As String, Optional strOrderBy As String = "AC.Descrizione",
                                                         Optional limitaRecord As Boolean = False) As DataTable
        Try
            Dim sql As New StringBuilder

            If limitaRecord Then
                ' With the cap on, only the first 300 rows in ORDER BY order are loaded, meaning
                ' the first 300 by description.
                sql.AppendLine($"SELECT TOP ({MAX_ARTICOLI_AVVIO})")
            Else
                sql.AppendLine("SELECT")
            End If
            sql.AppendLine("    AC.ID,")
            sql.AppendLine("    AC.IDAnagrafica,")
            sql.AppendLine("    AC.IDArticolo,")
            ' NULLIF turns an empty association field into NULL, so COALESCE moves on to the
            ' item's value and finally to ''.
            sql.AppendLine("    COALESCE(NULLIF(AC.CodArticoloASS, ''), A.CodiceArticolo, '') AS CodArticoloASS,")
            sql.AppendLine("    COALESCE(NULLIF(AC.Descrizione, ''), A.Descrizione, '') AS Descrizione,")
            sql.AppendLine("    COALESCE(NULLIF(AC.UM, ''), A.UM, '') AS UM,")
            sql.AppendLine("    ISNULL(AC.IDcategorie, A.IDcategorie) AS IDcategorie,")
            sql.AppendLine("    ISNULL(AC.IDCodiceIVA, A.IDCodiceIva) AS IDCodiceIVA,")
            sql.AppendLine("    ISNULL(AC.Prezzo, 0) AS Prezzo,")
            sql.AppendLine("    ISNULL(AC.Sconto1ASS, 0) AS Sconto1ASS,")
            sql.AppendLine("    ISNULL(AC.Sconto2ASS, 0) AS Sconto2ASS,")
            sql.AppendLine("    ISNULL(AC.Sconto3ASS, 0) AS Sconto3ASS,")
            sql.AppendLine("    ISNULL(AC.PrezzoScontatoASS, 0) AS PrezzoScontatoASS,")
            sql.AppendLine("    ISNULL(AC.Abilita, 0) AS Abilita,")
            sql.AppendLine("    ISNULL(AC.IDMagazzino, A.IDMagazzinoAssociato) AS IDMagazzino,")
            sql.AppendLine("    ISNULL(A.Barcode, '') AS Barcode,")
            sql.AppendLine("    ISNULL(A.CodiceArticolo, '') AS CodiceArticolo")
            sql.AppendLine("FROM ARTICOLI_CLIENTE AC")
            sql.AppendLine("LEFT JOIN ARTICOLI A ON A.IDArticolo = AC.IDArticolo")
            ' The always-true condition lets every extra condition be appended as " AND ...", so
            ' strCondizAND must start with AND.
            sql.AppendLine("WHERE 1 = 1")
            If Len2(strCondizAND) <> 0 Then
                sql.AppendLine(strCondizAND)
            End If
            If Len2(strOrderBy) <> 0 Then
                sql.AppendLine("ORDER BY " & strOrderBy)
            End If

            Dim ds As DataSet = cl._DataSet(sql.ToString, "ARTICOLI_CLIENTE")
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then
                Return New DataTable
            End If

            Dim dt As DataTable = ds.Tables("ARTICOLI_CLIENTE")
            ' The price and VAT columns are made writable so the in-memory overwrites in
            ' AggiornaPrezziDatagrid can assign them.
            RendiScrivibiliColonnePrezzo(dt)
            Return dt
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento ottimizzato degli articoli associati al cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' Recomputes the shown prices for the list-price or last-invoice option directly in the bound
    ''' DataTable. The changes are never saved to ARTICOLI_CLIENTE. The wait window and cursor are
    ''' restored in Finally, even when an error occurs.
    ''' </summary>
    Sub AggiornaPrezziDatagrid()
        Try
            If dgArtAssociati.RowCount = 0 Then Exit Sub
            If opzPrzEScAssociati.Checked Then Exit Sub

            Dim dtArticoli As DataTable = DataTableArticoliAssociatiCorrente()
            If dtArticoli Is Nothing OrElse dtArticoli.Rows.Count = 0 Then Exit Sub

            Dim intIDListinoOwner As Integer = 0
            Attendere.Show()
            Cursor = Cursors.WaitCursor
            ' The price list is the one selected in the owner form's cmbListino. Without a known
            ' owner it is 0.
            intIDListinoOwner = RecuperaIDListinoOwner()

            If opzPrzListinoEScNominativo.Checked Then
                AggiornaPrezziDaListinoEScontiNominativo(dtArticoli, intIDListinoOwner)
            ElseIf opzUltimoPrezzoCliente.Checked Then
                AggiornaPrezziDaUltimaFatturaCliente(dtArticoli)
            End If

            ' The DataTable rows were changed in place, so a repaint is enough to show them.
            dgArtAssociati.Refresh()
            If dgArtAssociati.Columns.Contains("ID") Then
                dgArtAssociati.Columns("ID").Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento ottimizzato dei prezzi articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Try
                Attendere.Close()
            Catch
            End Try
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' One query fetches, for every association of the customer, the owner's price-list price and
    ''' the customer's three personal discounts. The rows are then matched to the grid rows by item
    ''' id. Items with no list price get price 0. The VAT code falls back to the association's. For
    ''' example, list price 50 with discount 10: price 50, Sc.1 10, discounted price 45.
    ''' </summary>
    Private Sub AggiornaPrezziDaListinoEScontiNominativo(dtArticoli As DataTable, intIDListino As Integer)
        Try
            If dtArticoli Is Nothing OrElse dtArticoli.Rows.Count = 0 Then Exit Sub
            ' Lookup from item id to grid row, so each result row is matched without scanning the
            ' table.
            Dim dizRighePerArticolo As Dictionary(Of Integer, DataRow) = CreaIndiceRighePerArticolo(dtArticoli)
            If dizRighePerArticolo.Count = 0 Then Exit Sub

            Dim sql As New StringBuilder
            sql.AppendLine("SELECT")
            sql.AppendLine("    AC.IDArticolo,")
            sql.AppendLine("    ISNULL(LP.Prezzo, 0) AS Prezzo,")
            sql.AppendLine("    ISNULL(LP.IDCodiceIva, AC.IDCodiceIVA) AS IDCodiceIVA,")
            sql.AppendLine("    ISNULL(AN.Sconto1, 0) AS Sconto1,")
            sql.AppendLine("    ISNULL(AN.Sconto2, 0) AS Sconto2,")
            sql.AppendLine("    ISNULL(AN.Sconto3, 0) AS Sconto3")
            sql.AppendLine("FROM ARTICOLI_CLIENTE AC")
            sql.AppendLine("LEFT JOIN ANAGRAFICA AN ON AN.IDAnagrafica = AC.IDAnagrafica")
            sql.AppendLine("LEFT JOIN TabListiniPrezzi LP ON LP.IDArticolo = AC.IDArticolo AND LP.IDListino = " & intIDListino.ToString)
            sql.AppendLine("WHERE AC.IDAnagrafica = " & _intIDCliente.ToString)

            Dim ds As DataSet = cl._DataSet(sql.ToString, "PrezziListinoCliente")
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub

            For Each rowPrz As DataRow In ds.Tables("PrezziListinoCliente").Rows
                If Not RigaDataTableUtilizzabile(rowPrz) Then Continue For
                Dim intIDArticolo As Integer = DbInteger(rowPrz("IDArticolo"))
                ' Query rows for items not in the grid, because a search filtered them out or the
                ' cap left them off, are ignored.
                If intIDArticolo <= 0 OrElse Not dizRighePerArticolo.ContainsKey(intIDArticolo) Then Continue For

                Dim rowRif As DataRow = dizRighePerArticolo(intIDArticolo)
                If Not RigaDataTableUtilizzabile(rowRif) Then Continue For

                Dim przUnitario As Decimal = DbDecimal(rowPrz("Prezzo"))
                Dim valSc1 As Decimal = DbDecimal(rowPrz("Sconto1"))
                Dim valSc2 As Decimal = DbDecimal(rowPrz("Sconto2"))
                Dim valSc3 As Decimal = DbDecimal(rowPrz("Sconto3"))

                ImpostaValoreRiga(rowRif, "Prezzo", przUnitario)
                ImpostaValoreRiga(rowRif, "IDCodiceIVA", DbInteger(rowPrz("IDCodiceIVA")))
                ImpostaValoreRiga(rowRif, "Sconto1ASS", valSc1)
                ImpostaValoreRiga(rowRif, "Sconto2ASS", valSc2)
                ImpostaValoreRiga(rowRif, "Sconto3ASS", valSc3)
                ImpostaValoreRiga(rowRif, "PrezzoScontatoASS", CalcImportXQtaESconti(przUnitario, 1, valSc1, valSc2, valSc3, 0, 0))
            Next
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dei prezzi da listino e sconti nominativo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Finds, for each associated item, the most recent invoiced row for this customer and shows
    ''' its unit price, VAT code and discounts. Items never sold keep their associated values. With
    ''' the date filter on, those items are removed from the grid instead.
    ''' </summary>
    Private Sub AggiornaPrezziDaUltimaFatturaCliente(dtArticoli As DataTable)
        Try
            If dtArticoli Is Nothing OrElse dtArticoli.Rows.Count = 0 Then Exit Sub
            Dim dizRighePerArticolo As Dictionary(Of Integer, DataRow) = CreaIndiceRighePerArticolo(dtArticoli)
            If dizRighePerArticolo.Count = 0 Then Exit Sub

            Dim sql As New StringBuilder
            sql.AppendLine(";WITH UltimoPrezzoCliente AS")
            sql.AppendLine("(")
            sql.AppendLine("    SELECT")
            sql.AppendLine("        DD.IDarticolo AS IDArticolo,")
            sql.AppendLine("        DD.IDRiga,")
            sql.AppendLine("        ISNULL(DD.PrezzoUnitario, 0) AS PrezzoUnitario,")
            sql.AppendLine("        ISNULL(DD.IDCodiceIva, 0) AS IDCodiceIVA,")
            sql.AppendLine("        ISNULL(DD.Sconto1, 0) AS Sconto1,")
            sql.AppendLine("        ISNULL(DD.Sconto2, 0) AS Sconto2,")
            sql.AppendLine("        ISNULL(DD.Sconto3, 0) AS Sconto3,")
            sql.AppendLine("        D.DataDocumento,")
            sql.AppendLine("        D.IDDocumento,")
            ' Numbers each item's rows from newest to oldest: by document date, then document id,
            ' then row id. RN = 1 is therefore the last sale even when two documents share a date.
            ' For example, sold at 10.00 earlier and 12.00 later, the item shows 12.00.
            sql.AppendLine("        ROW_NUMBER() OVER")
            sql.AppendLine("        (")
            sql.AppendLine("            PARTITION BY DD.IDarticolo")
            sql.AppendLine("            ORDER BY D.DataDocumento DESC, D.IDDocumento DESC, DD.IDRiga DESC")
            sql.AppendLine("        ) AS RN")
            sql.AppendLine("    FROM TabDocumenti_Dettaglio DD")
            sql.AppendLine("    INNER JOIN TabDocumenti D ON D.IDDocumento = DD.IDDocumento")
            sql.AppendLine("    INNER JOIN ARTICOLI_CLIENTE AC ON AC.IDArticolo = DD.IDarticolo AND AC.IDAnagrafica = " & _intIDCliente.ToString)
            ' Only rows with Scarica = 1 and the listed document types count. The customer must
            ' match on both the row and the document header.
            sql.AppendLine("    WHERE DD.Scarica = 1")
            sql.AppendLine("      AND DD.IDAnagrafica = " & _intIDCliente.ToString)
            sql.AppendLine("      AND D.IDAnagrafica = " & _intIDCliente.ToString)
            sql.AppendLine("      AND D.TipoDocumento IN (1,2,6,8)")
            ' Row-level document types fall back to the header's type when NULL, so a NULL row
            ' type is judged by its document.
            sql.AppendLine("      AND ISNULL(DD.IDTipoDocumento, D.TipoDocumento) IN (1,2,6,8)")
            ' Rows with a zero price are skipped, so a free line does not count as the last price.
            sql.AppendLine("      AND ISNULL(DD.PrezzoUnitario, 0) <> 0")

            Dim dataDa As Nullable(Of Date) = DataFiltroUltimoPrezzoDa()
            If dataDa.HasValue Then
                ' The date is written as yyyyMMdd with style 112, which SQL Server reads the same
                ' way under any language setting. For example, a start date of 5 March 2023
                ' becomes '20230305'.
                sql.AppendLine("      AND D.DataDocumento >= CONVERT(datetime, '" & dataDa.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "', 112)")
            End If

            sql.AppendLine(")")
            sql.AppendLine("SELECT")
            sql.AppendLine("    IDArticolo,")
            sql.AppendLine("    IDRiga,")
            sql.AppendLine("    PrezzoUnitario,")
            sql.AppendLine("    IDCodiceIVA,")
            sql.AppendLine("    Sconto1,")
            sql.AppendLine("    Sconto2,")
            sql.AppendLine("    Sconto3,")
            sql.AppendLine("    DataDocumento,")
            sql.AppendLine("    IDDocumento")
            sql.AppendLine("FROM UltimoPrezzoCliente")
            sql.AppendLine("WHERE RN = 1")
            Dim ds As DataSet = cl._DataSet(sql.ToString, "UltimoPrezzoCliente")

            ' With the date filter on and no result table, the empty lookup passed below makes
            ' every row count as unsold, so all rows are removed.
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then
                If dataDa.HasValue Then
                    RimuoviArticoliSenzaUltimoPrezzoNelPeriodo(dtArticoli, New Dictionary(Of Integer, DataRow))
                End If
                Exit Sub
            End If

            Dim dtUltimiPrezzi As DataTable = ds.Tables("UltimoPrezzoCliente")
            ' Indexed by item id. Since RN = 1 leaves one row per item, each item maps to its
            ' latest sale.
            Dim dizUltimiPrezzi As Dictionary(Of Integer, DataRow) = CreaIndiceRighePerArticolo(dtUltimiPrezzi)

            ' The removal runs before prices are copied, and only on the in-memory table. The
            ' associations stay in the database.
            If dataDa.HasValue Then
                RimuoviArticoliSenzaUltimoPrezzoNelPeriodo(dtArticoli, dizUltimiPrezzi)
            End If

            For Each rowPrz As DataRow In dtUltimiPrezzi.Rows
                If Not RigaDataTableUtilizzabile(rowPrz) Then Continue For
                Dim intIDArticolo As Integer = DbInteger(rowPrz("IDArticolo"))
                If intIDArticolo <= 0 OrElse Not dizRighePerArticolo.ContainsKey(intIDArticolo) Then Continue For

                Dim rowRif As DataRow = dizRighePerArticolo(intIDArticolo)
                If Not RigaDataTableUtilizzabile(rowRif) Then Continue For

                Dim przUnitario As Decimal = DbDecimal(rowPrz("PrezzoUnitario"))
                Dim valSc1 As Decimal = DbDecimal(rowPrz("Sconto1"))
                Dim valSc2 As Decimal = DbDecimal(rowPrz("Sconto2"))
                Dim valSc3 As Decimal = DbDecimal(rowPrz("Sconto3"))

                ImpostaValoreRiga(rowRif, "Prezzo", przUnitario)
                ImpostaValoreRiga(rowRif, "IDCodiceIVA", DbInteger(rowPrz("IDCodiceIVA")))
                ImpostaValoreRiga(rowRif, "Sconto1ASS", valSc1)
                ImpostaValoreRiga(rowRif, "Sconto2ASS", valSc2)
                ImpostaValoreRiga(rowRif, "Sconto3ASS", valSc3)
                ImpostaValoreRiga(rowRif, "PrezzoScontatoASS", CalcImportXQtaESconti(przUnitario, 1, valSc1, valSc2, valSc3, 0, 0))
            Next
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento prezzi dall'ultima fattura cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure the customer condition is present before querying. It is added only when a
    ''' customer is set and the filter does not already mention AC.IDAnagrafica. A Nothing filter is
    ''' treated as empty.
    ''' </summary>
    Private Function NormalizzaFiltroCliente(strCondizAND As String) As String
        Try
            Dim filtro As String = If(strCondizAND, "")
            If _intIDCliente > 0 AndAlso filtro.IndexOf("AC.IDAnagrafica", StringComparison.OrdinalIgnoreCase) < 0 Then
                filtro = " AND AC.IDAnagrafica = " & _intIDCliente.ToString() & " " & filtro
            End If
            Return filtro
        Catch ex As Exception
            MessageBox.Show("Errore durante la normalizzazione del filtro cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return strCondizAND
        End Try
    End Function

    ''' <summary>
    ''' Recovers the table behind the grid whether it was bound to a DataTable, a DataView, or a
    ''' BindingSource over either one. Filtra binds a DataTable, so the first test normally
    ''' succeeds.
    ''' </summary>
    Private Function DataTableArticoliAssociatiCorrente() As DataTable
        Try
            If TypeOf dgArtAssociati.DataSource Is DataTable Then
                Return DirectCast(dgArtAssociati.DataSource, DataTable)
            End If

            If TypeOf dgArtAssociati.DataSource Is DataView Then
                Return DirectCast(dgArtAssociati.DataSource, DataView).Table
            End If

            If TypeOf dgArtAssociati.DataSource Is BindingSource Then
                Dim bs As BindingSource = DirectCast(dgArtAssociati.DataSource, BindingSource)
                If TypeOf bs.DataSource Is DataTable Then
                    Return DirectCast(bs.DataSource, DataTable)
                End If
                If TypeOf bs.DataSource Is DataView Then
                    Return DirectCast(bs.DataSource, DataView).Table
                End If
            End If

            Return Nothing
        Catch ex As Exception
            MessageBox.Show("Errore durante il recupero della tabella articoli associati." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads the price list selected in the owner form. The result is 0 when there is no owner, the
    ''' owner is another form, or the selection converts to 0.
    ''' </summary>
    Private Function RecuperaIDListinoOwner() As Integer
        Try
            If Owner Is Nothing Then Return 0

            If Owner.Name = "Form_Documenti" Then
                Return DbInteger(CType(Owner, Form_Documenti).cmbListino.SelectedValue)
            ElseIf Owner.Name = "FormSkIntervento" Then
                Return DbInteger(CType(Owner, FormSkIntervento).cmbListino.SelectedValue)
            End If

            Return 0
        Catch ex As Exception
            MessageBox.Show("Errore durante il recupero del listino documento." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Maps item id to the first usable row carrying it. Ids of 0 or less and later duplicates are
    ''' skipped. When an item appears twice, only the first row receives recomputed prices. On error
    ''' it returns whatever was indexed so far.
    ''' </summary>
    Private Function CreaIndiceRighePerArticolo(dtArticoli As DataTable) As Dictionary(Of Integer, DataRow)
        Dim dizRighePerArticolo As New Dictionary(Of Integer, DataRow)

        Try
            If dtArticoli Is Nothing OrElse Not dtArticoli.Columns.Contains("IDArticolo") Then Return dizRighePerArticolo

            For Each rowArt As DataRow In dtArticoli.Rows
                If Not RigaDataTableUtilizzabile(rowArt) Then Continue For
                Dim intIDArticolo As Integer = DbInteger(rowArt("IDArticolo"))
                If intIDArticolo <= 0 OrElse dizRighePerArticolo.ContainsKey(intIDArticolo) Then Continue For
                dizRighePerArticolo.Add(intIDArticolo, rowArt)
            Next
        Catch ex As Exception
            MessageBox.Show("Errore durante la preparazione dell'indice articoli in memoria." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Return dizRighePerArticolo
    End Function

    ''' <summary>
    ''' Clears ReadOnly on the price, discount, discounted-price and VAT columns, skipping any the
    ''' table lacks.
    ''' </summary>
    Private Sub RendiScrivibiliColonnePrezzo(dt As DataTable)
        Try
            If dt Is Nothing Then Exit Sub
            Dim colonnePrezzo As String() = {"Prezzo", "Sconto1ASS", "Sconto2ASS", "Sconto3ASS", "PrezzoScontatoASS", "IDCodiceIVA"}
            For Each nomeColonna As String In colonnePrezzo
                If dt.Columns.Contains(nomeColonna) Then
                    dt.Columns(nomeColonna).ReadOnly = False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Errore durante la preparazione delle colonne prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a value into a row only if the row is usable and has that column. Missing columns are
    ''' skipped silently, and Nothing is stored as DBNull.
    ''' </summary>
    Private Sub ImpostaValoreRiga(riga As DataRow, nomeColonna As String, valore As Object)
        Try
            If Not RigaDataTableUtilizzabile(riga) Then Exit Sub
            If riga.Table Is Nothing OrElse Not riga.Table.Columns.Contains(nomeColonna) Then Exit Sub
            If valore Is Nothing Then
                riga(nomeColonna) = DBNull.Value
            Else
                riga(nomeColonna) = valore
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento del valore in memoria." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the "from" date and the checkbox from persisted state, keyed by this form's name.
    ''' With no valid saved date the default is two years before today. A value in yyyyMMdd form is
    ''' tried first, then a culture-dependent parse.
    ''' </summary>
    Private Sub InizializzaFiltroDataUltimoPrezzo()
        Try
            _caricamentoFiltroDataUltimoPrezzo = True
            Dim dataDefault As Date = Date.Today.AddYears(-2)
            Dim strData As String = _VisStatoCampoTesto("dtpFiltroDataUltimoPrezzoDa", Me.Name)
            If Len2(strData) <> 0 Then
                Dim dataSalvata As Date
                If Date.TryParseExact(strData, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dataSalvata) Then
                    dataDefault = dataSalvata.Date
                ElseIf Date.TryParse(strData, dataSalvata) Then
                    dataDefault = dataSalvata.Date
                End If
            End If

            If dtpFiltroDataUltimoPrezzoDa IsNot Nothing Then
                ' The date is clamped to the picker's range, because assigning a Value outside
                ' MinDate or MaxDate throws.
                If dataDefault < dtpFiltroDataUltimoPrezzoDa.MinDate Then dataDefault = dtpFiltroDataUltimoPrezzoDa.MinDate
                If dataDefault > dtpFiltroDataUltimoPrezzoDa.MaxDate Then dataDefault = dtpFiltroDataUltimoPrezzoDa.MaxDate
                dtpFiltroDataUltimoPrezzoDa.Value = dataDefault
            End If

            If chkUsaFiltroDataUltimoPrezzo IsNot Nothing Then
                chkUsaFiltroDataUltimoPrezzo.Checked = _VisStatoCheckBox("chkUsaFiltroDataUltimoPrezzo", Me.Name)
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'inizializzazione del filtro data ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Always cleared, even after an error, so the change handlers don't stay silenced.
            _caricamentoFiltroDataUltimoPrezzo = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves the checkbox and the date, as yyyyMMdd so InizializzaFiltroDataUltimoPrezzo can read
    ''' it back exactly.
    ''' </summary>
    Private Sub SalvaStatoFiltroDataUltimoPrezzo()
        Try
            If chkUsaFiltroDataUltimoPrezzo IsNot Nothing Then
                _Agg_StatoCheckBox("chkUsaFiltroDataUltimoPrezzo", Me.Name, chkUsaFiltroDataUltimoPrezzo.Checked)
            End If
            If dtpFiltroDataUltimoPrezzoDa IsNot Nothing Then
                _Agg_StatoCampoTesto("dtpFiltroDataUltimoPrezzoDa", Me.Name, dtpFiltroDataUltimoPrezzoDa.Value.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture))
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio dello stato del filtro data ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enables rather than hides the date controls. The checkbox and label are active only with the
    ''' last-invoice option, and the picker only when the checkbox is also ticked.
    ''' </summary>
    Private Sub AggiornaVisibilitaFiltroDataUltimoPrezzo()
        Try
            Dim attivoOpzioneUltimoPrezzo As Boolean = opzUltimoPrezzoCliente.Checked

            If chkUsaFiltroDataUltimoPrezzo IsNot Nothing Then
                chkUsaFiltroDataUltimoPrezzo.Enabled = attivoOpzioneUltimoPrezzo
            End If
            If dtpFiltroDataUltimoPrezzoDa IsNot Nothing Then
                dtpFiltroDataUltimoPrezzoDa.Enabled = attivoOpzioneUltimoPrezzo AndAlso chkUsaFiltroDataUltimoPrezzo.Checked
            End If
            If lblFiltroDataUltimoPrezzo IsNot Nothing Then
                lblFiltroDataUltimoPrezzo.Enabled = attivoOpzioneUltimoPrezzo
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento del filtro data ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the start date only when the checkbox is ticked, with the time dropped. Otherwise it
    ''' returns Nothing, and the last-invoice query then has no date limit.
    ''' </summary>
    Private Function DataFiltroUltimoPrezzoDa() As Nullable(Of Date)
        Try
            If chkUsaFiltroDataUltimoPrezzo Is Nothing OrElse Not chkUsaFiltroDataUltimoPrezzo.Checked Then Return Nothing
            If dtpFiltroDataUltimoPrezzoDa Is Nothing Then Return Nothing
            Return dtpFiltroDataUltimoPrezzoDa.Value.Date
        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura della data filtro ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Shows the loaded row count, after any cap and date removal, in both the label and the title.
    ''' </summary>
    Private Sub AggiornaConteggioArticoliCliente()
        Try
            lblElencoArtAssociati.Text = "Articoli associati: " & dgArtAssociati.RowCount.ToString
            Me.Text = $"Articoli con prezzi associati al Cliente: {dgArtAssociati.RowCount.ToString} articoli associati"
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento del conteggio articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Removes from the bound table every row whose item has no entry in the lookup, including rows
    ''' with item id 0 or less. The loop runs backwards so RemoveAt does not shift rows still to be
    ''' checked.
    ''' </summary>
    Private Sub RimuoviArticoliSenzaUltimoPrezzoNelPeriodo(dtArticoli As DataTable, dizUltimiPrezzi As Dictionary(Of Integer, DataRow))
        Try
            If dtArticoli Is Nothing Then Exit Sub
            If dizUltimiPrezzi Is Nothing Then dizUltimiPrezzi = New Dictionary(Of Integer, DataRow)

            For indice As Integer = dtArticoli.Rows.Count - 1 To 0 Step -1
                Dim rowArt As DataRow = dtArticoli.Rows(indice)
                If Not RigaDataTableUtilizzabile(rowArt) Then Continue For
                Dim intIDArticolo As Integer = DbInteger(rowArt("IDArticolo"))
                If intIDArticolo <= 0 OrElse Not dizUltimiPrezzi.ContainsKey(intIDArticolo) Then
                    dtArticoli.Rows.RemoveAt(indice)
                End If
            Next

            ' Commits the removals in memory so the rows are gone and not kept as pending
            ' deletions.
            dtArticoli.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show("Errore durante il filtro degli articoli senza ultimo prezzo nel periodo selezionato." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads through the current search, so the search text and price option stay the same after
    ''' a delete.
    ''' </summary>
    Private Sub RicaricaGrigliaDopoEliminazioneArticoloCliente()
        Try
            ApplicaFiltroRicerca()

        Catch ex As Exception
            MessageBox.Show("Errore durante il ricaricamento degli articoli associati dopo l'eliminazione." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rows that are deleted or detached are rejected, because reading their current values throws.
    ''' </summary>
    Private Function RigaDataTableUtilizzabile(riga As DataRow) As Boolean
        Try
            If riga Is Nothing Then Return False
            If riga.RowState = DataRowState.Deleted OrElse riga.RowState = DataRowState.Detached Then Return False
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Lifts the 300-row cap and reloads with the current search. The cap stays off until
    ''' caricaDati runs again.
    ''' </summary>
    Private Sub btnMostraTuttiArticoli_Click(sender As Object, e As EventArgs) Handles btnMostraTuttiArticoli.Click
        Try
            _mostraTuttiArticoli = True
            ApplicaFiltroRicerca()
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento completo degli articoli associati." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enabled states are updated even during initialisation. Saving and reloading run only for
    ''' user changes, and the reload only when the last-invoice option uses the filter.
    ''' </summary>
    Private Sub chkUsaFiltroDataUltimoPrezzo_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsaFiltroDataUltimoPrezzo.CheckedChanged
        Try
            AggiornaVisibilitaFiltroDataUltimoPrezzo()
            If _caricamentoFiltroDataUltimoPrezzo Then Exit Sub
            SalvaStatoFiltroDataUltimoPrezzo()
            If opzUltimoPrezzoCliente.Checked Then
                ApplicaFiltroRicerca()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il cambio stato del filtro data ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' A new date reloads only when it matters: the last-invoice option is selected and the date
    ''' limit is ticked.
    ''' </summary>
    Private Sub dtpFiltroDataUltimoPrezzoDa_ValueChanged(sender As Object, e As EventArgs) Handles dtpFiltroDataUltimoPrezzoDa.ValueChanged
        Try
            If _caricamentoFiltroDataUltimoPrezzo Then Exit Sub
            SalvaStatoFiltroDataUltimoPrezzo()
            If opzUltimoPrezzoCliente.Checked AndAlso chkUsaFiltroDataUltimoPrezzo.Checked Then
                ApplicaFiltroRicerca()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il cambio della data filtro ultimo prezzo." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function RicercaArticoliAttiva() As Boolean
        Try
            Return txtCodArtSearch.Text.Trim <> "" OrElse txtBarcodeSearch.Text.Trim <> "" OrElse txtDescrizioneSearch.Text.Trim <> ""
        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica dei filtri di ricerca articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The cap applies only to an unfiltered list without Mostra Tutti. Any search text loads every
    ''' match.
    ''' </summary>
    Private Function UsaLimiteRecordAvvio() As Boolean
        Try
            If _mostraTuttiArticoli Then Return False
            If RicercaArticoliAttiva() Then Return False
            Return True
        Catch ex As Exception
            MessageBox.Show("Errore durante la verifica del limite record articoli cliente." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the notice and the Mostra Tutti button when the cap was used and the row count reached
    ''' it. For example, with the cap on, 300 rows shows the notice and 120 rows hides it.
    ''' </summary>
    Private Sub AggiornaInfoLimiteRecord(limiteAttivo As Boolean, numeroRigheCaricate As Integer)
        Try
            If limiteAttivo AndAlso numeroRigheCaricate >= MAX_ARTICOLI_AVVIO Then
                lblInfoLimiteRecord.Text = $"Visualizzati i primi {MAX_ARTICOLI_AVVIO} articoli associati. Usa la ricerca oppure Mostra tutti."
                lblInfoLimiteRecord.Visible = True
                btnMostraTuttiArticoli.Visible = True
            Else
                lblInfoLimiteRecord.Visible = False
                btnMostraTuttiArticoli.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento delle informazioni sul limite record." & vbCrLf & ex.Message, "Articoli cliente", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
