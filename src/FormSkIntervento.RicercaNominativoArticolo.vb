Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing
Imports System.Security
Imports ClosedXML.Excel
Imports ObveVik.ModuloFunzioniVarie
Imports ObveVik.VariabiliGlobali
Imports ObveVik.ModSQL_ANAGRAFICA

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the attachments folder from _tipologiaPathDocumenti. "Locale" builds it under the
    ''' application directory as strCartellaArchivio\AllegatiDoc. "Personalizzato" reads
    ''' PathCartellaAllegatiDoc from TAB_PARAMETRI with no WHERE filter. The folder is created if it
    ''' is missing and then opened in Windows Explorer. Any exception along the way is only shown in
    ''' a message box.
    ''' </summary>
    Private Sub lnk_ApriCartellaPredef_Click(sender As Object, e As EventArgs) Handles lnk_ApriCartellaPredef.Click
        Try
            Dim PathDefault As String
            ' Se presente il percorso Personalizzato per gli allegati     ' Solo per Nome file Locale
            Select Case Mod_CreaFileConfig._tipologiaPathDocumenti
                Case "Locale"
                    PathDefault = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc" ' Default
                Case "Personalizzato"
                    ' The query has no WHERE clause, so the path comes from the parameters table
                    ' as a whole rather than from a per-document or per-customer row.
                    PathDefault = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
                Case "NoCopia"
                    Exit Sub
            End Select
            ' Crea la cartella se non esiste
            If Not Directory.Exists(PathDefault) Then
                ' CreateDirectory also creates every missing parent folder, so this works on a
                ' first run when the archive folder itself does not exist yet.
                Directory.CreateDirectory(PathDefault)
            End If
            ' apre Windows nella Cartella
            Process.Start(PathDefault)
        Catch ex As Exception
            ' Errors from the query, from folder creation or from Process.Start all end here; the
            ' user sees the message and nothing else changes.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current detail row up one place. It takes the DataGridViewRow object out of the
    ''' collection and inserts that same object one index lower, so every cell value travels with
    ''' it. Example: with the current cell on row 3, the row is removed and reinserted at index 2,
    ''' and the row that was at 2 shifts down to 3.
    ''' </summary>
    Private Sub btnSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaSu.Click
        ' An empty grid has no current cell, so the method leaves before CurrentCell is read.
        If dgDettagli.Rows.Count = 0 Then Return
        Dim riga As DataGridViewRow
        Dim RiGRid As Integer
        Dim dato As DataGridViewRow
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")
            Exit Sub
        End If
        ' Verifica se selezioneta una qualsiasi riga del DG
        RiGRid = dgDettagli.CurrentCell.RowIndex()
        ' Row 0 has nothing above it, so the first row cannot move up.
        If RiGRid <= 0 Then Exit Sub
        ' Riga Precedeste
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        riga = dgDettagli.Rows.Item(RiGRid)
        ' Removing first only shifts the rows after RiGRid, so the target index RiGRid - 1 still
        ' points to the row that should end up below the moved one.
        dgDettagli.Rows.Remove(riga)
        dgDettagli.Rows.Insert(RiGRid - 1, riga)
        dgDettagli.Rows.Item(RiGRid - 1).Selected = True
        ' Selects the Descrizione cell of the moved row as well, so the highlight follows the row
        ' to its new index.
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, (RiGRid - 1)).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, (RiGRid - 1))
        RiGRid = RiGRid - 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        ' Riprende la Nuova riga fatta a Mano dopo l'inserimento della riga
        dato = dgDettagli.CurrentRow()
        dato.Selected = True
    End Sub

    ''' <summary>
    ''' Moves the current detail row down one place with the same remove-and-reinsert technique used
    ''' for moving up. Example: with five rows and the current cell on row 2, the row is reinserted
    ''' at index 3 and the former row 3 moves up to 2.
    ''' </summary>
    Private Sub btnSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaGiù.Click
        If dgDettagli.Rows.Count = 0 Then Return
        Dim riga As DataGridViewRow
        Dim RiGRid As Integer
        Dim dato As DataGridViewRow
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")
            Exit Sub
        End If
        ' Verifica se selezioneta una qualsiasi riga del DG
        RiGRid = dgDettagli.CurrentCell.RowIndex()
        ' The last row has index Rows.Count - 1, so with five rows a current index of 4 exits
        ' without moving anything.
        If RiGRid >= dgDettagli.Rows.Count - 1 Then Exit Sub
        ' Riga Precedeste
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        riga = dgDettagli.Rows.Item(RiGRid)
        ' After the removal, the rows from RiGRid onward have shifted up by one. Inserting at
        ' RiGRid + 1 therefore places the row just after its former successor, and that index is
        ' at most the new row count, so it is always valid.
        dgDettagli.Rows.Remove(riga)
        dgDettagli.Rows.Insert(RiGRid + 1, riga)
        dgDettagli.Rows.Item(RiGRid + 1).Selected = True
        ' Keeps the Descrizione cell of the moved row selected at its new position.
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, (RiGRid + 1)).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, (RiGRid + 1))
        RiGRid = RiGRid + 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        ' Riprende la Nuova riga fatta a Mano dopo l'inserimento della riga
        dato = dgDettagli.CurrentRow()
        dato.Selected = True
    End Sub

    ''' <summary>
    ''' Inserts an empty row for free text. The row goes first in an empty grid, or directly below
    ''' the current row otherwise. Each new row gets eTipologiaArticolo.Note_Descrizioni_99 in the
    ''' type column, so it is handled as a note line rather than an article. Nothing is inserted
    ''' until a customer has been chosen, as checked by VerificaInserimentoNominativo.
    ''' </summary>
    Private Sub btnInsRigaVuota_Click(sender As Object, e As EventArgs) Handles btnInsRigaVuota.Click
        ' verifica se inserito il Nominativo
        Dim verifica As Boolean = VerificaInserimentoNominativo()
        If verifica = False Then Exit Sub
        ' On an empty grid there is no current row to insert after, so index 0 is used. The focus
        ' is not moved in this case.
        If dgDettagli.Rows.Count = 0 Then
            ' Righe Datagrid a vuoto (Prima Riga)
            dgDettagli.Rows.Insert(0)
            ' Inserisce il Commento Predefinito
            dgDettagli.Item(ncol_IDTipologiaArt, 0).Value = eTipologiaArticolo.Note_Descrizioni_99
            Exit Sub
        End If
        ' Se nessuna riga Selezionata
        Dim rigaSel As Integer
        ' With no cell selected, the last row is made current so the new row is appended at the
        ' end. Example: with 4 rows, row 3 becomes current and the blank row is inserted at index
        ' 4.
        If dgDettagli.SelectedCells.Count = 0 Then
            Dim row As Integer = dgDettagli.RowCount - 1
            dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", row)
        End If
        ' Se la Riga e successiva
        rigaSel = Convert.ToInt32(dgDettagli.CurrentRow.Index)
        ' Insert(index) adds one new empty row at that position; the rows below it shift down by
        ' one.
        dgDettagli.Rows.Insert(rigaSel + 1)
        ' Inserisce il Commento Predefinito
        dgDettagli.Item(ncol_IDTipologiaArt, rigaSel + 1).Value = eTipologiaArticolo.Note_Descrizioni_99
        ' Puts the cursor on the new row's Descrizione cell so the user can type the note text at
        ' once.
        dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", rigaSel + 1)
        dgDettagli.Rows(rigaSel + 1).Selected = True
    End Sub

    ''' <summary>
    ''' Reacts only to clicks in the CalcRitAcconto column, where it flips the row's withholding
    ''' flag. It then runs, in this order: ImpostaRitAccTrue_False, which turns withholding off when
    ''' no row is flagged any more; CalcoloTotali; and then either CalcolaRitAcconto followed by the
    ''' instalment update, or RicalcolaSaldoPagamenti alone. The Registra state decides between
    ''' InserisciRateInCollection and RicalcolaSaldoPagamenti.
    ''' </summary>
    Private Sub dgDettagli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellClick
        If dgDettagli.Rows.Count = 0 OrElse e.RowIndex < 0 Then Exit Sub
        Dim RigaDG, ColDG As Integer
        ' The row and column are taken from CurrentRow and CurrentCell rather than from the event
        ' arguments, and a click moves the current cell before CellClick is raised.
        RigaDG = dgDettagli.CurrentRow.Index
        ColDG = dgDettagli.CurrentCell.ColumnIndex
        ' inverte il Valore della Colonna Calc. Rit Ac
        If dgDettagli.Rows(RigaDG).Cells("CalcRitAcconto").ColumnIndex = ColDG Then
            If dgDettagli.Item("CalcRitAcconto", RigaDG).Value = False Then
                dgDettagli.Item("CalcRitAcconto", RigaDG).Value = True
            Else
                dgDettagli.Item("CalcRitAcconto", RigaDG).Value = False
            End If
            ' HA MODIFICATO LO STATO DELLA CELLA CALC. RIT.ACCONTO  
            ImpostaRitAccTrue_False()
            CalcoloTotali()
            If opzRitenutaAcconto.Checked = True Then
                ' Both totals are read back from their text boxes and converted with CDec. The
                ' withholding is therefore computed on the amounts shown on screen after
                ' CalcoloTotali.
                CalcolaRitAcconto(CDec(txtTotImponibile.Text), CDec(txtTotIvato.Text))
                ' Registra decides whether the instalments are rebuilt through
                ' InserisciRateInCollection or only their balance is recalculated.
                If Registra = True Then
                    InserisciRateInCollection(False, False)
                Else
                    RicalcolaSaldoPagamenti()
                End If
            Else
                RicalcolaSaldoPagamenti()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans every detail row for a checked CalcRitAcconto flag. If none is found, withholding is
    ''' switched off: the option is unchecked, the column is hidden, the percentage boxes are
    ''' cleared and disabled, and the withholding amount is set to zero. The method never enables
    ''' anything. When at least one row is flagged, all controls keep their current state.
    ''' </summary>
    Public Sub ImpostaRitAccTrue_False()
        Dim ir, inserita As Integer
        inserita = 0
        ir = 0
        ' The loop stops at RowCount. On an empty grid it never runs, inserita stays 0 and
        ' withholding is reset.
        Do Until ir = dgDettagli.RowCount
            If dgDettagli.Item(nCol_CalcRitAcconto, ir).Value = True Then
                ' Only a marker is set here; the scan continues through all rows, but one checked
                ' flag is enough.
                inserita = 1
            End If
            ir = ir + 1
        Loop
        If inserita = 0 Then
            opzRitenutaAcconto.Checked = False
            dgDettagli.Columns(nCol_CalcRitAcconto).Visible = False
            opzRitenutaAcconto.BackColor = Color.Transparent
            txtPercRitAcconto.Enabled = False
            txtPercRitAcconto.Text = Nothing
            txtPercRitAccSuImp.Enabled = False
            txtPercRitAccSuImp.Text = Nothing
            lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            lblRitAccontoSuImpon.Enabled = False
            txtRitAccontoSuImp.Enabled = False
            lblNettoAPagare.Enabled = False
            txtNettoAPagare.Enabled = False
            ' The zero is formatted with SQL_intNumDecTotDoc decimals, the same precision the
            ' other document totals use.
            txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        End If
    End Sub

    ''' <summary>
    ''' Shows the row count in lblNumRighe. It is called from both RowsAdded and RowsRemoved, so the
    ''' label follows every insert, delete and row move. A move removes and reinserts the row, which
    ''' updates the label twice and leaves the count unchanged.
    ''' </summary>
    Public Sub TotRigheInDatagrid()
        lblNumRighe.Text = "N.voci: " & (dgDettagli.RowCount)
    End Sub

    Private Sub dgDettagli_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub

    ''' <summary>
    ''' Shows the grid editing buttons (columns, move up and down, blank row, delete) only while the
    ''' TabDettagliDocumento tab is selected. The tab is identified by its Name, so renaming it
    ''' would hide the buttons on every tab.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        Dim Scheda As String
        Scheda = TabControl1.SelectedTab.Name
        Select Case Scheda
            Case "TabDettagliDocumento"
                btnColonne.Visible = True
                btnSpostaRigaSu.Visible = True
                btnSpostaRigaGiù.Visible = True
                btnInsRigaVuota.Visible = True
                btnElimina.Visible = True
            Case Else
                btnColonne.Visible = False
                btnSpostaRigaSu.Visible = False
                btnSpostaRigaGiù.Visible = False
                btnInsRigaVuota.Visible = False
                btnElimina.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Saves the warehouse-movement checkbox through _Agg_StatoCheckBox, keyed by the control name
    ''' and this form's name. The If/Else only copies Checked into a Boolean.
    ''' </summary>
    Private Sub opzMovimentaMagazzinoSK_Click(sender As Object, e As EventArgs) Handles opzMovimentaMagazzinoSK.Click
        Dim opzBitMovimentaMagazzino As Boolean
        If opzMovimentaMagazzinoSK.Checked Then
            opzBitMovimentaMagazzino = True
        Else
            opzBitMovimentaMagazzino = False
        End If
        _Agg_StatoCheckBox("opzMovimentaMagazzinoSK", Me.Name, opzBitMovimentaMagazzino)
    End Sub

    Private Sub dteDataIngresso_ValueChanged(sender As Object, e As EventArgs) Handles dteDataIngresso.ValueChanged
        ' Copies the picker's displayed text, in the picker's own format, into the text box, so
        ' txtDataIngresso always mirrors the last date chosen in the picker.
        txtDataIngresso.Text = dteDataIngresso.Text
    End Sub

    Private Sub txtDataIngresso_GotFocus(sender As Object, e As EventArgs) Handles txtDataIngresso.GotFocus
        ' The focus handlers colour a field yellow while it has focus and white when focus leaves.
        YellowColor(txtDataIngresso)
    End Sub

    Private Sub txtDataIngresso_LostFocus(sender As Object, e As EventArgs) Handles txtDataIngresso.LostFocus
        WhiteColor(txtDataIngresso)
    End Sub

    Private Sub txtOraConsegna_GotFocus(sender As Object, e As EventArgs) Handles txtOraConsegna.GotFocus
        YellowColor(txtOraConsegna)
    End Sub

    Private Sub txtOraConsegna_LostFocus(sender As Object, e As EventArgs) Handles txtOraConsegna.LostFocus
        WhiteColor(txtOraConsegna)
    End Sub

    ''' <summary>
    ''' Writes the vehicle data passed by the caller into the vehicle fields exactly as received.
    ''' Nothing is validated or looked up here, and txtIDVeicoloCliente keeps the vehicle ID as
    ''' text.
    ''' </summary>
    Public Sub FiltraDatiAuto(IDVeicoloCliente As String, strMarca As String, strModelloAuto As String, strTarga As String,
                              strKMPercorsi As String, strTelaio As String)
        txtIDVeicoloCliente.Text = IDVeicoloCliente
        cmbMarca.Text = strMarca
        txtModelloAuto.Text = strModelloAuto
        txtTarga.Text = strTarga
        txtKMPercorsi.Text = strKMPercorsi
        txtTelaio.Text = strTelaio
    End Sub

    ''' <summary>
    ''' Redistributes what is still owed over the unpaid instalments. It adds up the amounts of the
    ''' rows with dgSaldato set, counts the rows without it, and subtracts the paid sum from
    ''' txtTotIvato. A positive remainder is split equally over the unpaid rows. Otherwise all
    ''' unpaid rows are deleted. Example: total 1000, one paid row of 400 and two unpaid rows give
    ''' 600 / 2 = 300 each. The shares are not rounded, so 100 over three rows gives
    ''' 33.3333333333333333333333333 each.
    ''' </summary>
    Public Sub RIcalcolaRAteNonSaldate()
        Dim TotImportoRate_saldate As Decimal, TotRataNonSaldate As Decimal, RicalcoloRata As Decimal, Differenza As Decimal
        ' The number of rows without dgSaldato; the remainder is divided by this count.
        Dim RateConSaldato_false As Integer = 0
        'di Quante rate (Pagamenti non saldati, entro questa quantita dovrà dividere la differenza Tra totale imponibile/ivato e gli importi già saldati
        Dim TotDoc As Decimal = CDec(txtTotIvato.Text)
        ' Totale include anche Eventuali Rit.Acconti sottratti 
        Dim ImpRata As Decimal, ImportoRata As Decimal
        ' cicla le rate
        For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
            ' Importo rate SAlamte
            If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                RateConSaldato_false = RateConSaldato_false + 1
            Else
                ' Only paid rows contribute to TotImportoRate_saldate; the amounts of unpaid rows
                ' are ignored because they are about to be overwritten or removed.
                ImpRata = dgRatePagamenti.Item("dgImportoRata", i).Value
                TotImportoRate_saldate = TotImportoRate_saldate + ImpRata
            End If
        Next
        ' The amount still owed after the paid instalments, based on the VAT-inclusive total shown
        ' on screen.
        Differenza = TotDoc - TotImportoRate_saldate
        ' IN VENUTO MANCO IVA
        'Se vi sono rate non saldate e la differenza tra totale e rate saldate è un valore valido si ricalcolano le rate non saldate
        If Differenza > 0 And RateConSaldato_false <> 0 Then
            ' Ripartisce la differenza maturata sulle rate non saldate
            RicalcoloRata = Differenza / RateConSaldato_false
            ' Every unpaid row receives the same share; the paid rows keep their amounts.
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    dgRatePagamenti.Item("dgImportoRata", i).Value = RicalcoloRata
                End If
            Next
        Else
            'Se Differenza è <= ZERO cancella le rate non saldate
            For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                ' The loop runs from the last row to the first, because removing a row shifts the
                ' indexes of the rows after it; going backwards keeps the indexes still to be
                ' visited valid. With a positive remainder but no unpaid rows, this branch runs
                ' and nothing is removed.
                If dgRatePagamenti.Item("dgSaldato", i).Value = False Then
                    dgRatePagamenti.Rows.Remove(dgRatePagamenti.Rows(i))
                End If
            Next
        End If
        ' The balance is recalculated once, after all instalment amounts have changed.
        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' Opens the scanning dialog for this work order. An empty customer field becomes ID 0. The
    ''' customer's folder comes from _pathcartellaNominativo. The dialog receives this form's name,
    ''' that folder, the document ID intIDDocumento and the table name "TabDocumenti", so the
    ''' scanned file can be tied to this document. ShowDialog blocks this form until the scan dialog
    ''' closes.
    ''' </summary>
    Private Sub btnAcquisisci_Click(sender As Object, e As EventArgs) Handles btnAcquisisci.Click
        Dim AnM As Integer
        Dim strSQL As String
        If Len2(txtIDAnagrafica.Text) = 0 Then
            AnM = 0
        Else
            AnM = CInt(txtIDAnagrafica.Text)
        End If
        ' Recupera Cartella Cliente
        Dim pathcartella As String = ModSQL_ANAGRAFICA._pathcartellaNominativo(AnM)

        Dim dlgScan As New frmScansiona
        dlgScan.Owner = Me
        dlgScan._NomeFormPadre = Me.Name
        dlgScan._strCartellaCLiente = pathcartella
        dlgScan._intIDTabella = intIDDocumento
        dlgScan._NomeTabella = "TabDocumenti"
        dlgScan.ShowDialog()
    End Sub

    ''' <summary>
    ''' Filters the keys typed while editing the quantity, packages, price and discount columns.
    ''' Digits pass through, and so do the few control and punctuation codes listed in the first
    ''' test. Any other key is turned into Chr(0). A "." is turned into a comma, and a second comma
    ''' or a second minus sign is refused. Other columns are not filtered.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim colonna As Integer = dgDettagli.CurrentCell.ColumnIndex
        If colonna = nCol_Quantità Or colonna = ncol_NumColli Or colonna = nCol_PrzIvaEscl Or colonna = ncol_PrzIvaIncl Or
            colonna = nCol_Sconto1 Or colonna = nCol_Sconto2 Or colonna = nCol_Sconto3 Then
            Dim txt As TextBox = CType(sender, TextBox)
            AddHandler txt.KeyPress, AddressOf TextBox_KeyPress

            ' permette solo numeri (ascii) e backspace, comma, pt, "-" = segno meno
            Dim key As Short = Asc(e.KeyChar)
            ' Codes below 48 are rejected unless they are one of the listed exceptions; codes
            ' above 57 are always rejected.
            If key < 48 And key <> 24 And key <> 8 And key <> 44 And key <> 45 And key <> 46 Then
                key = 0
            ElseIf key > 57 Then
                '0 e 9 sono in ascii 48 e 57
                '      quindi se non è tra quelli o Ctrl-V o Ctrl-X o Backspace o comma o pt o "-"
                key = 0
            End If

            ' The dot is converted before the duplicate check, so it obeys the one-comma rule too.
            ' Example: typing "." into "12,5" produces key 44, the text already has a comma, and
            ' the key becomes 0.
            If e.KeyChar = "." Then key = 44
            If key = 44 And txt.Text.IndexOf(",") >= 0 Then key = 0     'Only one comma is allowed
            ' Only the presence of a minus sign is checked, not where it sits in the text.
            If key = 45 And txt.Text.IndexOf("-") >= 0 Then key = 0     'Only one segno meno is allowed
            ' The result is written back into the event, so a rejected key reaches the text box as
            ' Chr(0) and an accepted dot as a comma.
            e.KeyChar = Chr(key)
            RemoveHandler txt.KeyPress, AddressOf TextBox_KeyPress
        End If

    End Sub

    Private Sub cmbNominativo_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Once the grid has at least one detail row, every key typed into the customer combo
        ' becomes Chr(0), so the customer cannot be retyped after lines exist.
        Dim key As Short = Asc(e.KeyChar)
        If dgDettagli.RowCount > 0 Then
            key = 0
        End If
        e.KeyChar = Chr(key)
    End Sub

    ' Ricerca Testo per nome da Combox per selezione rapida nominativi
    Private Sub cmbNominativo_TextChanged(sender As Object, e As EventArgs)
        Dim trovato As Integer
        If bitAvviaFiltro = False Then Exit Sub
    End Sub

    Private Sub lblRifOrdineCliente_Click(sender As Object, e As EventArgs) Handles lblRifOrdineCliente.Click
    End Sub

    Private Sub txtNomInModifica_MouseMove(sender As Object, e As MouseEventArgs) Handles txtNomInModifica.MouseMove
        ' Highlights the field while the mouse is over it; MouseLeave restores white.
        txtNomInModifica.BackColor = Color.LightYellow
    End Sub

    Private Sub txtNomInModifica_MouseLeave(sender As Object, e As EventArgs) Handles txtNomInModifica.MouseLeave
        WhiteColor(txtNomInModifica)
    End Sub

    ' Gestisce l'apertura dei Form DLG in base alla Scheda di provenenza
    Private Sub FormSkIntervento_Move(sender As Object, e As EventArgs) Handles Me.Move
        ' se il form dlgArticoli è Visibile allora chiudilo
        If VerificaFormAperto("dlgArticoli") = True Then
            ' The article and customer lookups are positioned at the screen coordinates of their
            ' text boxes, so moving this form closes them instead of leaving them behind. Only one
            ' lookup is closed per Move event, because of the Exit Sub. dlgNumerazione is closed
            ' only when neither of the other two was open, and a later Move event closes any that
            ' remain.
            ChiusuraForm_PerNome("dlgArticoli")
            Exit Sub
        End If
        ' se il form dlgAnagrafica è Visibile allora chiudilo
        If VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
            Exit Sub
        End If
        If VerificaFormAperto("dlgNumerazione") = True Then
            ChiusuraForm_PerNome("dlgNumerazione")
        End If
    End Sub

    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseMove
        txtDescrArticolo.BackColor = Color.LightYellow
    End Sub

    Private Sub txtDescrArticolo_MouseLeave(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseLeave
        WhiteColor(txtDescrArticolo)
    End Sub

    ' Nuova procedura solo in corso di prova txtInserimentorapido
    Public Sub txtInserimentorapido(intIDArt As Integer)
        ' Loads the price, VAT code and warehouse of article intIDArt for the current customer and
        ' price list. If SelezionataIVA is set for the customer, the VAT code comes from
        ' SQL_IvaPredefinitaCliente; otherwise it comes from TabListiniPrezzi for this article and
        ' list, and later from ClassUltimoPrezzo. Prices come from
        ' ClassUltimoPrezzo.ValorizzaPrezzi, fed with the ARTICOLI row. Any exception ends the
        ' method with a message, and fields written before the failing step keep their new
        ' values.
        Dim IntIDMagazzZ As Integer
        Dim IntIDCIvaZ As Integer
        Dim sngValorePrezzo As Decimal = 0
        Dim sngValorePrezzoIvato As Decimal = 0
        Dim intIDListino As Integer       ' Id Colonna
        Dim bitIvaEsclInclusa As Boolean
        Dim StrsqlZ As String
        Dim myReaderz As SqlDataReader = Nothing
        ' Intercetta Errore Tabella Aperta in Altra Sessione
        Try
            ' Nothing runs unless bitAvviaFiltro is set.
            If bitAvviaFiltro = False Then Exit Sub
            ' Recupera Il Listino
            intIDListino = Convert.ToInt32(cmbListino.SelectedValue)
            ' ID Cliente
            intIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
            '-----------------------
            If Len2(txtDescrArticolo.Text) = 0 Then
                ' With an empty description, the article ID is forced to 0 and every lookup below
                ' runs for article 0.
                intIDArt = 0
                txtIDArticolo.Text = intIDArt
            Else
                txtIDArticolo.Text = intIDArt
            End If
            ' Verifica se Nominativo Soggetto a IVA
            bitIvaEsclInclusa = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
            If bitIvaEsclInclusa = True Then
                ' Legge da Anagrafica
                IntIDCIvaZ = SQL_IvaPredefinitaCliente(intIDCliente)
                ' Legge da TabListini se No IVA
            Else ' Calcola IVA da Listino Assoluto
                IntIDCIvaZ = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDArt & "' AND IDListino ='" & intIDListino & "'", Nothing)
            End If
            ' Legge Dati da Articolo ( cerca Prezzo)
            StrsqlZ = " SELECT PrezzoFornitore, PrezzoFornitoreIvato, Sc1Forn, Sc2Forn, Sc3Forn " _
            & " FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"
            ' --------- controlla
            myReaderz = cl._command_for_SqlDataReader(StrsqlZ).ExecuteReader(CommandBehavior.CloseConnection)
            ' If the article does not exist, the loop never runs, both prices stay 0 and the VAT
            ' code is the one found above.
            Do While myReaderz.Read()
                Dim ultimoPrezzo As ClassUltimoPrezzo = New ClassUltimoPrezzo
                ultimoPrezzo.IntTipoDocumento = intTipoDocumento
                ultimoPrezzo.IntIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)
                ' The same anagrafica ID is used as both the customer and the supplier for the
                ' price lookup.
                ultimoPrezzo.IntIDFornitore = Convert.ToInt32(txtIDAnagrafica.Text)
                ultimoPrezzo.IntIDArticolo = intIDArt
                ultimoPrezzo.BitIVAPredefinita = bitIvaEsclInclusa
                ultimoPrezzo.IntIDCIva = IntIDCIvaZ
                ultimoPrezzo.IntIDListino = intIDListino
                ' ValorizzaPrezzi reads the current reader row; the price and VAT properties are
                ' read only after this call.
                ultimoPrezzo.ValorizzaPrezzi(myReaderz)
                sngValorePrezzo = ultimoPrezzo.ValprzUnit
                sngValorePrezzoIvato = ultimoPrezzo.ValprzUnitIvato
                ' Recupera IDcodiceIva dalla Funzione Ultimo Prezzo solo se Iva non esclusa 
                If bitIvaEsclInclusa = False Then
                    ' Without the customer's predefined VAT, the code chosen by ClassUltimoPrezzo
                    ' replaces the one read from the price list.
                    IntIDCIvaZ = ultimoPrezzo.IntIDCIva
                End If
            Loop

            ' Imposta Magazzino da Articoli o Predefinito da Tab.Parametri
            IntIDMagazzZ = cl._sqlScalar_int("SELECT IDMagazzinoAssociato FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)
            ' A returned 0 means no associated warehouse, so the TAB_PARAMETRI default is tried
            ' next.
            If IntIDMagazzZ <> 0 Then
                cmbMagazzino.SelectedValue = IntIDMagazzZ
            Else
                ' Imposta magazzino defeault Solo se non lo ha trovato dall' Articolo
                Dim IDMagazzinoPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                ' Imposta Magazzino Predefinito 
                If IDMagazzinoPredef <> 0 Then
                    ' Legge dalla Tabella Parametri
                    cmbMagazzino.SelectedValue = IDMagazzinoPredef
                Else
                    ' When neither the article nor the parameters give a warehouse, the literal
                    ' value 1 is selected.
                    cmbMagazzino.SelectedValue = 1 'Predefinito
                End If
            End If
            ' Valorizza Prezzo
            txtPrz4Dec.Text = sngValorePrezzo
            txtPrezzo.Text = FormatNumber(sngValorePrezzo, SQL_intNumDecPrz)
            'NUOVO
            txtPrezzoIvato.Text = FormatNumber(sngValorePrezzoIvato, SQL_intNumDecPrz)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If myReaderz IsNot Nothing Then myReaderz.Close()
        End Try
    End Sub

    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(txtNomInModifica)
    End Sub

    ''' <summary>
    ''' Backspace clears the whole customer at once: the name, the ID and intIDAnagrafica. It then
    ''' calls FiltraDatiCliente with 0. Down arrow opens the customer lookup, seeded with the
    ''' current text, or empty when the field is blank.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtNomInModifica.Text = Nothing
                txtIDAnagrafica.Text = Nothing
                intIDAnagrafica = 0
                FiltraDatiCliente(0)
                Exit Sub
            Case Keys.Down
                If Len2(txtNomInModifica.Text) = 0 Then
                    ApriDLgRicerca(Nothing)
                    Exit Sub
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        ' Backspace is already handled in KeyDown and space is ignored. Enter opens an empty
        ' lookup, and any other character opens the lookup seeded with that character.
        If e.KeyChar = Convert.ToChar(Keys.Back) Then Exit Sub
        If e.KeyChar = Convert.ToChar(Keys.Space) Then Exit Sub
        If e.KeyChar = Convert.ToChar(Keys.Return) Then
            ApriDLgRicerca(Nothing)
            Exit Sub
        End If
        ApriDLgRicerca(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Only one customer lookup can be open; while it is, further calls do nothing. intElementoSel
    ''' is reset to 0 before each new lookup.
    ''' </summary>
    Public Sub ApriDLgRicerca(strCarattere As String)
        ' Verifica gia Aperta e constrolla se il Form è caricato
        If VerificaFormAperto("dlgAnagrafica") = True Then Exit Sub
        intElementoSel = 0
        VisualizzaFormDlgAnagrafica(strCarattere)
    End Sub

    ' Pulsante apre la Ricerca anagrafica
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    ''' <summary>
    ''' Builds a modeless dlgAnagrafica with the search box prefilled and the caret at the end, so
    ''' typing continues where the first key left off. The dialog has the width of txtNomInModifica
    ''' and a height of 300. It is placed at the coordinates Recuperacoordinate_Oggetto returns for
    ''' that box. Because it is shown with Show and this form as Owner, this form stays usable, and
    ''' its Move handler closes the dialog.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim Frm = New dlgAnagrafica()
        Frm.txtCercaXRagSociale.Text = strCarattere  ' Legge il Carattere in Ingresso Della Funzione
        Frm.txtCercaXRagSociale.SelectionStart = Frm.txtCercaXRagSociale.Text.Length

        Dim CoordinataX As String
        Dim CoordinataY As String

        CoordinataX = Recuperacoordinate_Oggetto(txtNomInModifica, "X")
        CoordinataY = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")

        Dim Width As Integer = txtNomInModifica.Width
        Frm.ClientSize = New System.Drawing.Size(Width, 300)
        Frm.Owner = Me
        ' The coordinates are held as strings and converted to integers by the Point constructor.
        Frm.Location = New System.Drawing.Point(CoordinataX, CoordinataY)
        Frm.Visualizza(Me, intTipoDocumento, 1, "Rag Sociale")
        Frm.Show()

    End Sub

    Private Sub txtDescrArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.GotFocus
        YellowColor(txtDescrArticolo)
    End Sub

    Private Sub txtDescrArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtDescrArticolo.LostFocus
        WhiteColor(txtDescrArticolo)
    End Sub

    Private Sub btnApriDlgArticolo_Click(sender As Object, e As EventArgs) Handles btnApriDlgArticolo.Click
        ' The empty lookup opens first, then focus returns to the description box.
        ApriDLgRicercaArticolo(Nothing)
        txtDescrArticolo.Focus()
    End Sub

    ''' <summary>
    ''' Opens dlgArticoli in the same way as the customer lookup, but aligned with txtDescrArticolo.
    ''' The seed character is trimmed. The trimmed current description is also passed to Visualizza.
    ''' </summary>
    Public Sub VisualizzaFormDlgArticoli(strCarattere As String)
        Dim CoordinataX As String
        Dim CoordinataY As String
        CoordinataX = Recuperacoordinate_Oggetto(txtDescrArticolo, "X")
        CoordinataY = Recuperacoordinate_Oggetto(txtDescrArticolo, "Y")
        Dim Width As Integer = txtDescrArticolo.Width
        Dim Frm = New dlgArticoli
        Frm.Owner = Me
        Frm.Location = New System.Drawing.Point(CoordinataX, CoordinataY)
        Frm.ClientSize = New System.Drawing.Size(Width, 300)
        Frm.txtCercaXDescr.Text = Trim(strCarattere)
        Frm.txtCercaXDescr.SelectionStart = Frm.txtCercaXDescr.Text.Length
        Frm.Visualizza(Me, intTipoDocumento, 1, Trim(txtDescrArticolo.Text), "Descrizione")
        Frm.Show()
    End Sub

    ' Cerca con KeyPress
    Private Sub txtDescrArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescrArticolo.KeyDown
        ' Backspace resets the whole article entry: the ID, a price of 0 and a quantity of 1. Down
        ' arrow opens the lookup. Tab moves to the next control. Enter opens the lookup when no
        ' article ID is set (empty or "0"); otherwise it stores "txtDescrArticolo" in txtFocusSu
        ' and moves on. Any other letter or digit key opens the lookup seeded with that key.
        Select Case e.KeyCode
            Case Keys.Back
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing
                txtDescrArticolo.Text = Nothing
                txtIDArticolo.Text = Nothing
                txtPrz4Dec.Text = 0
                txtPrezzo.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtPrezzoIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
                txtQta.Text = "1"
                Exit Sub
            Case Keys.Down
                If Len2(txtDescrArticolo.Text) = 0 Then
                    ApriDLgRicercaArticolo(Nothing)
                    Exit Sub
                Else
                    ApriDLgRicercaArticolo(txtDescrArticolo.Text)
                    Exit Sub
                End If
            Case Keys.Tab ' Novità Tab
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Case Keys.Enter
                ' apre ricerca articolo Anche Vuot se premuto invio 
                If Len2(txtIDArticolo.Text) = 0 Or txtIDArticolo.Text = "0" Then
                    ApriDLgRicercaArticolo(Nothing)
                    Exit Sub
                End If
                txtFocusSu.Text = "txtDescrArticolo"
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Case Keys.Back
            Case Else
                '0..9 = tasti 48..57     A..Z = tasti 65..90     a..z = tasti 97..122    Num0..Num9 = tasti 96..105"
                If e.KeyCode >= 96 AndAlso e.KeyCode <= 105 Then
                    ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode - 48))
                ElseIf (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) OrElse (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) Then
                    ' KeyCode for letters is the upper-case code, so pressing "a" seeds the search
                    ' with "A".
                    ApriDLgRicercaArticolo(Convert.ToChar(e.KeyCode))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' As with the customer lookup, only one article lookup is allowed, and intElementoSel is reset
    ''' to 0 first.
    ''' </summary>
    Public Sub ApriDLgRicercaArticolo(strCarattere As String)
        ' Verifica gia Aperta e constrolla se il Form è caricato
        If VerificaFormAperto("dlgArticoli") = True Then Exit Sub
        intElementoSel = 0
        VisualizzaFormDlgArticoli(strCarattere)
    End Sub

    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown
        If dgDettagli.RowCount > 0 Then
            Dim tipoRiga As Integer
        End If
    End Sub


    ' permette di selezionare la riga piu in basso Su cui poggia il puntatore escludendo le altre Sopaviste 
    Private Sub dgDettagli_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDettagli.MouseClick
        ' On a right-click over a cell, clears any selection and selects only the cell under the
        ' pointer. It then opens MenuDettagli at the cursor. The first menu item is titled with
        ' the row's article type. The stock and open-article items are enabled only when the row
        ' has an article ID, and open-article is disabled for types 2 and 3. Clicks on headers or
        ' empty grid area hit-test to -1 and show no menu.
        Dim rigaSel As Integer
        Dim intTipoArt As Integer

        If e.Button = MouseButtons.Right Then
            sender.ClearSelection() 'rimuove la selezione su tutte le eventuali righe

            With CType(sender.HitTest(e.X, e.Y), DataGridView.HitTestInfo)
                If .ColumnIndex <> -1 And .RowIndex <> -1 Then
                    ' .ColumnIndex .RowIndex sono ricavate dal mouse_Down Che identifica le coord X,Y del puntatore
                    sender.Item(.ColumnIndex, .RowIndex).Selected = True
                    dgDettagli.CurrentCell = dgDettagli.Item(.ColumnIndex, .RowIndex)
                    ' rigaSel holds the row's article ID, not a row index; 0 means the row has no
                    ' article.
                    rigaSel = CInt(dgDettagli.Item("IDarticolo", .RowIndex).Value)
                    intTipoArt = CInt(dgDettagli.Item(ncol_IDTipologiaArt, .RowIndex).Value)
                    ' The menu is shown first, and its title and enabled items are set afterwards
                    ' on the open menu.
                    MenuDettagli.Show(System.Windows.Forms.Control.MousePosition.X, System.Windows.Forms.Control.MousePosition.Y)
                    Dim Descr_IDTipoArticolo As String
                    Select Case intTipoArt
                        Case 0  ' Articolo a Magazzino
                            Descr_IDTipoArticolo = "Articolo con Magazzino"
                        Case 1  ' Formula di Assemblaggio
                            Descr_IDTipoArticolo = "Articolo Assemblato"
                        Case 2  ' Articoli Con Lotti/Scadenze
                            Descr_IDTipoArticolo = "Articolo Con Lotti/Scadenze"
                        Case 3  ' Articoli Con Numero Seriale
                            Descr_IDTipoArticolo = "Articolo con Numero Seriale"
                        Case 4  ' Articolo Con Taglie e Colori
                            Descr_IDTipoArticolo = "Articolo Taglie e Colori"
                        Case 5  ' Articolo Senza Magazzino e Senza Prezzo
                            Descr_IDTipoArticolo = "Articolo/Servizio Senza Magazzino"
                        ' Any type not listed above, including the note rows inserted by
                        ' btnInsRigaVuota, is labelled "Nota/Servizio".
                        Case Else  ' Articolo Commento
                            Descr_IDTipoArticolo = "Nota/Servizio"
                    End Select
                    MenuDettagli.Items.Item(0).Text = Descr_IDTipoArticolo
                    ' Disabilita "Giacenza in ..." se Non selezionato un articolo
                    If rigaSel = 0 Then
                        MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = False
                        MenuDettagli.Items("MnuApriArticolo").Enabled = False
                    Else
                        MenuDettagli.Items("MnuGiascenzaPerMagazzino").Enabled = True
                        MenuDettagli.Items("MnuApriArticolo").Enabled = True
                        If intTipoArt = 2 Or intTipoArt = 3 Then MenuDettagli.Items("MnuApriArticolo").Enabled = False
                    End If

                End If
            End With
        End If
    End Sub

    Private Sub MnuElimina_Click(sender As Object, e As EventArgs) Handles MnuElimina.Click
        ' Deleting from the context menu goes through the same EliminaRiga routine.
        EliminaRiga()

    End Sub

    Private Sub MnuGiascenzaPerMagazzino_Click(sender As Object, e As EventArgs) Handles MnuGiascenzaPerMagazzino.Click
        Dim Idarticolo As Integer
        Dim intRiga As Integer
        ' The article comes from the current cell's row, which the right-click handler has just
        ' selected.
        intRiga = dgDettagli.CurrentCell.RowIndex
        Idarticolo = dgDettagli.Item(nCol_IDarticolo, intRiga).Value
        ' Rows with article ID 0 or 99 open no stock window; for any other ID, visInfoDettArticolo
        ' is called.
        If Idarticolo = 0 Or Idarticolo = 99 Then Exit Sub
        AperturaForm.visInfoDettArticolo(Idarticolo)
    End Sub


End Class
