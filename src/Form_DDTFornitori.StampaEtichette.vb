Imports System.IO

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports Newtonsoft.Json
Imports System.Data.Common
Imports System.Drawing.Imaging

Partial Public Class Form_DDTFornitori
    Inherits Form


    ''' <summary>
    ''' Inserts one row into TabFileAllegati that links a stored file to a record. strPercorso and
    ''' strNomeFileOrigine are saved as given, NomeTabella and intIDDoc identify the owning record,
    ''' and bitRxpInFattPA becomes the EsportaInFattPA flag. All values go through named parameters,
    ''' so quotes in paths or file names need no escaping. The connection is opened only for this
    ''' one statement, and the Using block disposes it even if ExecuteNonQuery throws. Exceptions
    ''' are not caught here, so they reach the caller.
    ''' </summary>
    Sub Sql_RegistraFileAllegato(strPercorso As String, strNomeFileOrigine As String, NomeTabella As String, intIDDoc As Integer, bitRxpInFattPA As Boolean)
        Dim strSql As String = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " & "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "
        Using myConnection As New SqlConnection(strConnServer)
            Dim myCommand As New SqlCommand(strSql, myConnection)
            myCommand.Parameters.AddWithValue("@Percorso", strPercorso)
            myCommand.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            myCommand.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            myCommand.Parameters.AddWithValue("@IDTabella", intIDDoc)
            myCommand.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)
            myConnection.Open()
            Dim rowsAffected As Integer = myCommand.ExecuteNonQuery()
            ' The affected-row count goes only to the console, because the method returns nothing
            ' to its caller.
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            myConnection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Opens FormAggPath modally, owned by this form, with NomeCartella set to "AllegatiDoc", the
    ''' same subfolder name that the open-folder link below builds for the "Locale" case.
    ''' </summary>
    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As EventArgs) Handles lnk_visPathPredefinito.Click
        Dim ogg As New FormAggPath
        ogg.Owner = Me
        ogg.NomeCartella = "AllegatiDoc"
        ogg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resolves the attachments folder from _tipologiaPathDocumenti. "Locale" builds it under the
    ''' application directory as strCartellaArchivio\AllegatiDoc, and "Personalizzato" reads
    ''' PathCartellaAllegatiDoc from TAB_PARAMETRI. It then makes sure the folder exists and opens
    ''' it. Any error from the query, the directory creation or the shell call is shown in a message
    ''' box and goes no further.
    ''' </summary>
    Private Sub lnk_ApriCartellaPredef_Click(sender As Object, e As EventArgs) Handles lnk_ApriCartellaPredef.Click
        Dim strPathAllegatiDoc As String
        Try
            Select Case _tipologiaPathDocumenti()
                Case "Locale"
                    strPathAllegatiDoc = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                Case "Personalizzato"
                    strPathAllegatiDoc = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
            End Select

            If Not Directory.Exists(strPathAllegatiDoc) Then Directory.CreateDirectory(strPathAllegatiDoc)             'Se non esiste la cartella Archivio la crea 
            ' Process.Start with a directory path hands it to the Windows shell, which opens the
            ' folder in Explorer.
            Process.Start(strPathAllegatiDoc)
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Writes the chosen account type into row numRiga of dgDettagli. The visible cell gets the
    ''' description followed by "  (Apri...)", and nCol_IDTipoConto gets intID. When intID is 0 the
    ''' fixed text "Tipo di Conto" replaces Descriz, but 0 is still stored as the ID.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(intID As Integer, Descriz As String, numRiga As Integer)
        If intID = 0 Then
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = "Tipo di Conto" & "  (Apri...)"
        Else
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If

        dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = intID
    End Sub
    ''' <summary>
    ''' Moves the current row up one place by removing the DataGridViewRow and inserting the same
    ''' object again at index-1. For example, the current row 3 becomes row 2 and the old row 2
    ''' shifts to 3. Row 0 stays where it is. The remove and insert fire RowsRemoved and RowsAdded,
    ''' so the row counter is refreshed twice and ends unchanged.
    ''' </summary>
    Private Sub btnSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaSu.Click
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        ' The row to move comes from CurrentCell, so an empty selection is refused with an
        ' auto-closing warning.
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")
            Exit Sub
        End If
        Dim intNumRow As Integer = dgDettagli.CurrentCell.RowIndex
        If intNumRow > 0 Then
            ' FullRowSelect is set only while the row is moved and reselected. RowHeaderSelect is
            ' restored afterwards so that normal cell editing works again.
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim selectedRow As DataGridViewRow = dgDettagli.Rows(intNumRow)
            dgDettagli.Rows.Remove(selectedRow)
            dgDettagli.Rows.Insert(intNumRow - 1, selectedRow)
            dgDettagli.Rows(intNumRow - 1).Selected = True
            ' Selecting the Descrizione cell of the row at its new index keeps the highlight on
            ' the moved row.
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, intNumRow - 1).Selected = True
            dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intNumRow - 1)
            intNumRow = intNumRow - 1
            dgDettagli.Refresh()
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler. The current row is removed and inserted again at index+1, so
    ''' row 2 becomes row 3. The last row, at index RowCount-1, is never moved.
    ''' </summary>
    Private Sub btnSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaGiù.Click

        If dgDettagli.Rows.Count = 0 Then Exit Sub
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare la riga da spostare", "attenzione")

            Exit Sub
        End If

        Dim intNumRow = dgDettagli.CurrentCell.RowIndex
        If intNumRow < dgDettagli.Rows.Count - 1 Then
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim selectedRow As DataGridViewRow = dgDettagli.Rows(intNumRow)
            dgDettagli.Rows.Remove(selectedRow)
            dgDettagli.Rows.Insert(intNumRow + 1, selectedRow)
            dgDettagli.Rows(intNumRow + 1).Selected = True
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, intNumRow + 1).Selected = True
            dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, intNumRow + 1)
            intNumRow = intNumRow + 1
            dgDettagli.Refresh()
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Adds a blank item row, but only when VerificaInserimentoFornitore returns True. Every new
    ''' row gets IDTipologiaArt 99. In an empty grid the row goes at index 0. Otherwise it goes
    ''' directly below the current row, and when nothing is selected the last row is made current
    ''' first, so the new row is appended. The new row then becomes current, with focus on its
    ''' Descrizione cell.
    ''' </summary>
    Private Sub btnInsRigaVuota_Click(sender As Object, e As EventArgs) Handles btnInsRigaVuota.Click
        'VERIFICA INSERIMENTO FORNITURE
        If VerificaInserimentoFornitore() = True Then
            If dgDettagli.Rows.Count = 0 Then    'se non ci sono righe inserisce la prima riga
                dgDettagli.Rows.Insert(0)
                dgDettagli.Item(nCol_IDTipologiaArt, 0).Value = 99
                Exit Sub
            End If

            If dgDettagli.SelectedCells.Count = 0 Then    'se non ci sono elementi selezionati inserisce le uscite in coda al datagrid
                Dim intRowCount As Integer = dgDettagli.RowCount - 1  'Rowcount(conta anche i datagrid vuoti)-1 <- Rowcount(conta anche i datagrid vuoti)
                dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", intRowCount)    'Imposta la cella corrente come l'ultima cella in fondo al Datagrid
            End If

            Dim rigaSelez As Integer = DbInteger(dgDettagli.CurrentRow.Index)
            ' Example: with 5 rows and row 1 current, the blank row is inserted at index 2 and
            ' rows 2 to 4 shift down to 3 to 5.
            dgDettagli.Rows.Insert(rigaSelez + 1)
            dgDettagli.Item(nCol_IDTipologiaArt, rigaSelez + 1).Value = 99
            dgDettagli.CurrentCell = dgDettagli.Item("Descrizione", rigaSelez + 1)
            dgDettagli.Rows.Item(rigaSelez + 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Labels can be printed only for a registered document that has rows. Registra being True
    ''' counts as not yet registered. The menu opens at the button's X, and its Y is Panel3's top
    ''' plus the button height, in form coordinates. For example, button X 400, Panel3 Y 50 and
    ''' height 30 place the menu at (400, 80).
    ''' </summary>
    Private Sub btnEtichette_Click(sender As Object, e As EventArgs) Handles btnEtichette.Click
        If Registra = True Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Nessun articolo inserito", "attenzione")
            Exit Sub
        End If
        Dim intX As Integer = btnEtichette.Location.X
        Dim intY As Integer = Panel3.Location.Y
        Dim intH As Integer = btnEtichette.Height
        intY = intY + intH
        ContextMenuStampaEtichette.Show(Me, intX, intY)

    End Sub

    ''' <summary>
    ''' Builds a StampaEtichettePOS dialog and initialises its print parameters before any label is
    ''' added. It then adds one entry for each grid row with a nonzero IDarticolo. Each entry passes
    ''' the row's quantity as the label count, along with size, colour, their IDs and the item type.
    ''' Rows with ID 0, such as blank inserted rows, add nothing. Any exception only restores the
    ''' default cursor, so the dialog does not appear.
    ''' </summary>
    Private Sub MnuStampA4_Click(sender As Object, e As EventArgs) Handles MnuStampA4.Click
        Try
            Dim Ogg As New StampaEtichettePOS

            Ogg.Owner = Me
            Ogg.InizializzaParametriStampa()

            ' The loop bound is RowCount, but the Exit For stops it there, so only indices 0 to
            ' RowCount-1 are read.
            For x As Integer = 0 To dgDettagli.RowCount
                If x = dgDettagli.RowCount Then Exit For
                Dim intIDarticolo As Integer = dgDettagli.Item("IDarticolo", x).Value
                Dim nQtaStampa As Integer = dgDettagli.Item("Quantità", x).Value
                Dim strTaglia As String = dgDettagli.Item("Taglia", x).Value
                Dim strColore As String = dgDettagli.Item("Colore", x).Value
                Dim strIDTaglia As String = dgDettagli.Item("IDTaglia", x).Value
                Dim strIDColore As String = dgDettagli.Item("IDColore", x).Value
                Dim strIDTipologiaArt As String = dgDettagli.Item("IDTipologiaArt", x).Value

                If intIDarticolo <> 0 Then
                    Ogg.AggiungiEtichetta(intIDarticolo, Nothing, nQtaStampa, strTaglia, strColore, strIDTaglia, strIDColore, strIDTipologiaArt)
                End If
            Next

            Me.Cursor = Cursors.Default

            Ogg.ShowDialog()

        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Collects barcode labels into an in-memory table and passes it to
    ''' visCreaEtichetteDaCaricoMag. Each label row starts selected for printing with a count of 1,
    ''' whatever the grid quantity is. Each also carries the price returned by
    ''' SQL_RicavaPrzListinoIvato. The wait cursor is reset on every exit path, including the Catch.
    ''' </summary>
    Private Sub MnuStampPerEtichette_Click(sender As Object, e As EventArgs) Handles MnuStampPerEtichette.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dsEtichette As New DataSet
            Dim dtBarcode As New DataTable
            'creo la colonna ID
            Dim C1 As DataColumn = dtBarcode.Columns.Add("ID", Type.GetType("System.Int32"))
            ' ID is a non-null, unique, auto-incrementing key, so each added label row is numbered
            ' automatically without being assigned.
            C1.AllowDBNull = False
            C1.Unique = True
            C1.AutoIncrement = True

            dtBarcode.Columns.Add(New DataColumn("IDArticolo", GetType(Integer)))
            dtBarcode.Columns.Add(New DataColumn("SelezionatoPerStampa", GetType(Boolean)))
            dtBarcode.Columns.Add(New DataColumn("nEticDaStampare", GetType(Integer)))
            dtBarcode.Columns.Add(New DataColumn("CodiceArticolo", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("Descrizione", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("Barcode", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("PrezzoUnitario", GetType(Decimal)))
            dtBarcode.Columns.Add(New DataColumn("Taglia", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("Colore", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("IDTaglia", GetType(String)))
            dtBarcode.Columns.Add(New DataColumn("IDColore", GetType(String)))

            Dim intIDTaglia As Integer
            Dim intIDColore As Integer
            Dim strCodArt As String
            Dim intIDArt As Integer
            Dim strDescriz As String
            Dim intQta As Integer
            Dim strTaglia As String
            Dim strColore As String
            Dim decPrezzoUnitario As Decimal
            Dim intNumDecPrzUnit As Integer = 1
            Dim strBarcode As String
            For x As Integer = 0 To dgDettagli.RowCount
                If x = dgDettagli.RowCount Then Exit For
                intIDArt = dgDettagli.Item("IDarticolo", x).Value
                intQta = dgDettagli.Item("Quantità", x).Value
                If intIDArt <> 0 Then
                    Dim intIDTipologiaArt As Integer = dgDettagli.Item("IDTipologiaArt", x).Value
                    strCodArt = dgDettagli.Item("CodArticolo", x).Value
                    strDescriz = dgDettagli.Item("Descrizione", x).Value
                    decPrezzoUnitario = SQL_RicavaPrzListinoIvato(intIDArt, intNumDecPrzUnit)
                    ' Items of type 4 take the barcode of their specific variant from
                    ' BARCODE_VARIANTI, matched on article, size text and colour ID. Every other
                    ' type takes the barcode from ARTICOLI, with size and colour blanked and the
                    ' IDs set to 0. When no barcode is found the grid row adds nothing.
                    If intIDTipologiaArt = 4 Then 'se è un articolo a serialeautomatico cerca prima tutti i barcode associati alle varianti
                        strTaglia = dgDettagli.Item("Taglia", x).Value
                        strColore = dgDettagli.Item("Colore", x).Value
                        intIDTaglia = dgDettagli.Item("IDTaglia", x).Value
                        intIDColore = dgDettagli.Item("IDColore", x).Value
                        ' Single quotes in the size are doubled so that the text stays a valid SQL
                        ' literal. Trim drops padding, so a barcode made only of blanks counts as
                        ' empty.
                        strBarcode = Trim(cl.sqlScalar_str("SELECT Barcode FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArt & "' AND Taglia ='" & Replace(strTaglia, "'", "''") & "' AND IDColore= '" & intIDColore & "'"))
                        If Len2(strBarcode) = 0 Then
                            Continue For
                        End If
                        Dim dr As DataRow
                        dr = dtBarcode.NewRow()
                        dr("IDArticolo") = intIDArt
                        dr("SelezionatoPerStampa") = True
                        dr("nEticDaStampare") = 1
                        dr("CodiceArticolo") = strCodArt
                        dr("Descrizione") = strDescriz
                        dr("Barcode") = strBarcode
                        dr("PrezzoUnitario") = decPrezzoUnitario

                        dr("Taglia") = strTaglia
                        dr("Colore") = strColore
                        dr("IDTaglia") = intIDTaglia
                        dr("IDColore") = intIDColore
                        dtBarcode.Rows.Add(dr)
                    Else 'cerca il barcode principale
                        strTaglia = ""
                        strColore = ""
                        intIDTaglia = 0
                        intIDColore = 0
                        Dim strSQL As String
                        ' Size and colour come back as empty placeholder columns. Only Barcode is
                        ' read from the result, and each returned row with a nonempty barcode
                        ' becomes one label.
                        strSQL = "SELECT IDArticolo, Barcode,'' AS Taglia, '' AS Colore, Descrizione, '' AS IDTaglia, '' AS IDColore FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"

                        Dim dsRisorsa As New DataSet
                        dsRisorsa = cl._DataSet(strSQL, "ARTICOLI")
                        For i = 0 To dsRisorsa.Tables(0).Rows.Count - 1   'Rowcount conta anche i datagrid vuoti
                            strBarcode = dsRisorsa.Tables(0).Rows(i).Item("Barcode").ToString
                            If Len2(strBarcode) = 0 Then
                                Continue For
                            End If
                            Dim dr As DataRow
                            dr = dtBarcode.NewRow()
                            dr("IDArticolo") = intIDArt
                            dr("SelezionatoPerStampa") = True
                            dr("nEticDaStampare") = 1
                            dr("CodiceArticolo") = strCodArt
                            dr("Descrizione") = strDescriz
                            dr("Barcode") = strBarcode
                            dr("PrezzoUnitario") = decPrezzoUnitario

                            dr("Taglia") = strTaglia
                            dr("Colore") = strColore
                            dr("IDTaglia") = intIDTaglia
                            dr("IDColore") = intIDColore
                            dtBarcode.Rows.Add(dr)
                        Next i
                    End If


                End If
            Next
            dsEtichette.Tables.Add(dtBarcode)

            Me.Cursor = Cursors.Default
            ' When no grid row yielded a barcode, the user is warned and the label dialog is not
            ' opened.
            If dsEtichette.Tables(0).Rows.Count = 0 Then
                MessageBoxAutoClose.Show("Nessun Barcode associato all'articolo", "attenzione")
                Exit Sub
            End If
            Call AperturaForm.visCreaEtichetteDaCaricoMag(Me, dsEtichette, dtBarcode)

        Catch ex As System.Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the row count as "N.voci: n". Both RowsAdded and RowsRemoved call it, so the label
    ''' follows inserts, deletions and row moves.
    ''' </summary>
    Public Sub TotRigheInDatagrid()
        lblNumRighe.Text = "N.voci: " & dgDettagli.RowCount

    End Sub
    Private Sub dgDettagli_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        Call TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        Call TotRigheInDatagrid()
    End Sub
    ''' <summary>
    ''' Warns about a duplicate supplier note number while typing, but only when bitAvviaFiltro is
    ''' True; type 17 documents are never checked. When SQL_VerifEsistNUmerazDDTFornitore reports
    ''' the number as existing, the label turns dark red and reads "N° D.D.T. Esistente!". Otherwise
    ''' it goes back to its normal text and a transparent background.
    ''' </summary>
    Private Sub txtNumDDT_TextChanged(sender As Object, e As EventArgs) Handles txtNumDDT.TextChanged
        If bitAvviaFiltro = True Then
            If intTipoDocumento = 17 Then Exit Sub
            Dim bitBolScontr As Boolean = False
            If SQL_VerifEsistNUmerazDDTFornitore(bitBolScontr) = True Then
                lblNumDDT.Text = "N° D.D.T. Esistente!"
                lblNumDDT.BackColor = Color.DarkRed
            Else
                lblNumDDT.Text = "Num.D.D.T."
                lblNumDDT.BackColor = Color.Transparent
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same duplicate check when the date changes. It does not look at bitAvviaFiltro, so
    ''' it also runs when the date is set in code.
    ''' </summary>
    Private Sub dteDataDDT_ValueChanged(sender As Object, e As EventArgs) Handles dteDataDDT.ValueChanged
        If intTipoDocumento = 17 Then Exit Sub
        Dim bitBolScontr As Boolean = False
        If SQL_VerifEsistNUmerazDDTFornitore(bitBolScontr) = True Then
            lblNumDDT.Text = "N° D.D.T. Esistente!"
            lblNumDDT.BackColor = Color.DarkRed
        Else
            lblNumDDT.Text = "Num.D.D.T."
            lblNumDDT.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' The row-editing buttons are shown only while TabDettagliDocumento is the selected tab,
        ' and every other tab hides them.
        Dim strNometab As String = TabControl1.SelectedTab.Name

        Select Case strNometab
            Case "TabDettagliDocumento"
                btnColonne.Visible = True
                btnSpostaRigaSu.Visible = True
                btnSpostaRigaGiù.Visible = True
                btnInsRigaVuota.Visible = True
                btnEtichette.Visible = True
                btnElimina.Visible = True
            Case Else
                btnColonne.Visible = False
                btnSpostaRigaSu.Visible = False
                btnSpostaRigaGiù.Visible = False
                btnInsRigaVuota.Visible = False
                btnEtichette.Visible = False
                btnElimina.Visible = False

        End Select

    End Sub
    ''' <summary>
    ''' Checks lot and serial data before the document is accepted, and returns True at once for
    ''' document types 4 to 7. For other types it scans rows of type 2 or 3 that have a nonempty
    ''' SerialeLotto cell. The placeholder texts "Lotto mancante" and "Seriale mancante" fail the
    ''' check. On failure it shows a message, makes the SerialeLotto and DataScadLotto columns
    ''' visible and selects the offending cell.
    ''' </summary>
    Public Function verificaInsDataScadenzaLotto() As Boolean
        If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then
            Return True
        End If
        For intContaDG As Integer = 0 To dgDettagli.RowCount - 1   'Rowcount conta anche i datagrid vuoti
            If (dgDettagli.Item(nCol_IDTipologiaArt, intContaDG).Value = 2 Or dgDettagli.Item(nCol_IDTipologiaArt, intContaDG).Value = 3) AndAlso Len2(dgDettagli.Item(nCol_SerialeLotto, intContaDG).Value) <> 0 Then
                If dgDettagli.Item(nCol_SerialeLotto, intContaDG).Value.ToString = "Lotto mancante" Then
                    If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then Return True
                    MessageBoxAutoClose.Show("Lotto non inserito", "errore")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item("SerialeLotto", intContaDG).Selected = True
                    Return False
                ElseIf dgDettagli.Item(nCol_SerialeLotto, intContaDG).Value.ToString = "Seriale mancante" Then
                    If intTipoDocumento = 4 Or intTipoDocumento = 5 Or intTipoDocumento = 6 Or intTipoDocumento = 7 Then Return True
                    MessageBoxAutoClose.Show("Numero seriale non inserito", "errore")
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item("SerialeLotto", intContaDG).Selected = True
                    Return False
                End If
                If dgDettagli.Item(nCol_IDTipologiaArt, intContaDG).Value = 2 Then  'se non è serializzato

                    ' Type 2 rows must also have a DataScadLotto value that
                    ' VerificaInserimentoData accepts.
                    If ver_InserimentoData.VerificaInserimentoData(dgDettagli.Item("DataScadLotto", intContaDG).Value) = False Then
                        MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "errore")
                        dgDettagli.Columns("SerialeLotto").Visible = True
                        dgDettagli.Columns("DataScadLotto").Visible = True
                        dgDettagli.Item("DataScadLotto", intContaDG).Selected = True
                        Return False
                    End If
                Else
                    Continue For
                End If  'articolo non serializzato
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Opens the scanner dialog for this document. Scans go to the supplier's folder from
    ''' _pathcartellaNominativo and are tied to TabDocumenti through intIDBollaAcq. An empty
    ''' supplier box gives ID 0; any other text is converted to Integer implicitly.
    ''' </summary>
    Private Sub btnAcquisisci_Click(sender As Object, e As EventArgs) Handles btnAcquisisci.Click
        Dim intIDCliente As Integer
        If Len2(txtIDFornitore.Text) = 0 Then
            intIDCliente = 0
        Else
            intIDCliente = txtIDFornitore.Text
        End If
        Dim strCartella As String = _pathcartellaNominativo(intIDCliente)
        Dim frm As New frmScansiona
        frm.Owner = Me
        frm._NomeFormPadre = Me.Name
        frm._strCartellaCLiente = strCartella
        frm._intIDTabella = intIDBollaAcq
        frm._NomeTabella = "TabDocumenti"
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Filters keys typed into the numeric columns, which are quantity, both prices and the three
    ''' discounts; other columns keep every key. It accepts digits 48-57, backspace (8), code 24,
    ''' comma (44), minus (45) and dot (46). A dot becomes a comma, and a second comma or minus is
    ''' dropped by turning the key into Chr(0). For example, typing "12.5" gives "12,5", and typing
    ''' "a" gives nothing.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim numCol As Integer = dgDettagli.CurrentCell.ColumnIndex
        If numCol <> nCol_Quantità And numCol <> ncol_PrzIvaEscl And numCol <> ncol_PrzIvaIncl And numCol <> nCol_Sconto1 And numCol <> nCol_Sconto2 And numCol <> nCol_Sconto3 Then
            Exit Sub
        End If
        'funziona solo con il punto
        Dim objTxtBox As TextBox
        Dim strCar As Short
        objTxtBox = sender
        AddHandler objTxtBox.KeyPress, AddressOf TextBox_KeyPress

        'accetta solo valori numerici più il punto di separazione decimali
        strCar = Asc(e.KeyChar)

        If strCar < 48 And strCar <> 24 And strCar <> 8 And strCar <> 44 And strCar <> 45 And strCar <> 46 Then    'se strCar() è un numero da 0 a 9 o se è BackSpace o se è la Virgola è un carattere valido
            strCar = 0
        ElseIf strCar > 57 Then
            strCar = 0
        End If

        If e.KeyChar = "." Then strCar = 44

        'accetta solo una virgola
        If strCar = 44 And objTxtBox.Text.IndexOf(",") >= 0 Then
            strCar = 0
        End If
        If strCar = 45 And objTxtBox.Text.IndexOf("-") >= 0 Then
            strCar = 0
        End If
        e.KeyChar = Chr(strCar)
        RemoveHandler objTxtBox.KeyPress, AddressOf TextBox_KeyPress
    End Sub
    ''' <summary>
    ''' Preview needs a saved document with a nonzero txtIDBolla. The TotaleImponibile stored for it
    ''' must also equal the total on screen; otherwise the user is asked to update the document
    ''' first, so the printout cannot show a different total. If the query throws, the comparison is
    ''' skipped and the preview opens.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        Dim intIDDoc As Integer = DbInteger(txtIDBolla.Text)
        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If
        Try
            Dim val As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            If val <> DbDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As System.Exception
        End Try
        AnteprimaStampaFattura(intIDDoc)
    End Sub
    ''' <summary>
    ''' Runs StampaDoc for intIDDoc using this form's intTipoDocumento and the opzInsPrzIvato
    ''' setting, then shows it modally.
    ''' </summary>
    Public Sub AnteprimaStampaFattura(intIDDoc As Integer)
        Dim intModalitàPag As Integer = 0
        Dim bitInserisciPrezziIvati As Boolean = opzInsPrzIvato.Checked
        Dim Ogg As New StampaDoc
        Ogg.StampaDocumento(intIDDoc, "", bitInserisciPrezziIvati, intModalitàPag, intTipoDocumento, Nothing, True, 0)
        Ogg.ShowDialog()
    End Sub
    ''' <summary>
    ''' Moving the form closes an open dlgArticoli, or dlgAnagrafica if that one is open instead.
    ''' Only one of them is closed per Move event.
    ''' </summary>
    Private Sub Form_DDTFornitori_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgArticoli") Then
            ChiusuraForm_PerNome("dlgArticoli")
        ElseIf VerificaFormAperto("dlgAnagrafica") Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        End If


    End Sub

    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseMove
        ' Highlights the description box while the mouse is over it; the MouseLeave handler below
        ' sets it back with WhiteColor.
        txtDescrArticolo.BackColor = Color.LightYellow
    End Sub

    Private Sub txtDescrArticolo_MouseLeave(sender As Object, e As EventArgs) Handles txtDescrArticolo.MouseLeave
        WhiteColor(txtDescrArticolo)
    End Sub

    ''' <summary>
    ''' Fills price, VAT code and warehouse for a quick-entered item, and does nothing unless
    ''' bitAvviaFiltro is True. An empty description forces the item ID to 0. Prices come from
    ''' ClassUltimoPrezzo.ValorizzaPrezzi, fed with the item's supplier prices and discounts from
    ''' ARTICOLI. The warehouse is the item's own, then the TAB_PARAMETRI default, then 1. Any
    ''' exception is swallowed and leaves the boxes as they were.
    ''' </summary>
    Public Sub txtInserimentorapido(intIDArt As Integer)
        Try
            If bitAvviaFiltro = False Then Exit Sub
            Dim decPrezzo As Decimal
            Dim decPrezzoIvato As Decimal
            Dim intIVA As Integer
            Dim intMagazzinoAssoc As Integer
            Dim IntIDListinoDefinito As Integer
            IntIDListinoDefinito = DbInteger(cmbListino.SelectedValue)

            ' Sets the shared intIDCliente field to the supplier ID; the VAT queries below use
            ' that field.
            intIDCliente = DbInteger(txtIDFornitore.Text)

            If Len2(txtDescrArticolo.Text) = 0 Then
                intIDArt = 0
                txtIDArticolo.Text = intIDArt
            Else
                txtIDArticolo.Text = intIDArt
            End If

            ' If the supplier has SelezionataIVA set, its default VAT code wins. Otherwise the
            ' code comes from the price-list row of this item for the selected cmbListino.
            Dim bitSelezIva As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
            If bitSelezIva = True Then
                intIVA = SQL_IvaPredefinitaCliente(intIDCliente)
            Else
                intIVA = cl._sqlScalar_int("SELECT IDCodiceIva FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDArt & "' AND IDListino ='" & IntIDListinoDefinito & "'", Nothing)
            End If

            Dim strSQLPrezzi As String = " SELECT PrezzoFornitore, PrezzoFornitoreIvato, Sc1Forn, Sc2Forn, Sc3Forn " &
                                        String.Format(" FROM ARTICOLI WHERE IDArticolo = {0}", intIDArt)

            Dim sqlRettrice = cl._command_for_SqlDataReader(strSQLPrezzi)
            ' With CommandBehavior.CloseConnection, closing the reader also closes its connection.
            ' When no ARTICOLI row matches, the loop never runs and both prices stay 0.
            Using Rs As SqlDataReader = sqlRettrice.ExecuteReader(CommandBehavior.CloseConnection)

            While Rs.Read
                Dim OggInp As New ClassUltimoPrezzo
                OggInp.IntTipoDocumento = intTipoDocumento
                OggInp.IntIDCliente = DbInteger(txtIDFornitore.Text)
                OggInp.IntIDFornitore = DbInteger(txtIDFornitore.Text)
                OggInp.IntIDArticolo = intIDArt
                OggInp.BitIVAPredefinita = bitSelezIva
                OggInp.IntIDCIva = intIVA
                OggInp.IntIDListino = IntIDListinoDefinito

                OggInp.ValorizzaPrezzi(Rs)

                decPrezzo = OggInp.ValprzUnit
                decPrezzoIvato = OggInp.ValprzUnitIvato

                ' When the supplier has no fixed VAT code, the code chosen by ValorizzaPrezzi
                ' replaces the one read from the price list.
                If bitSelezIva = False Then
                    intIVA = OggInp.IntIDCIva
                End If
            End While
            End Using

            intMagazzinoAssoc = cl._sqlScalar_int("SELECT IDMagazzinoAssociato FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)

            If intMagazzinoAssoc <> 0 Then
                cmbMagazzino.SelectedValue = intMagazzinoAssoc
            Else
                Dim intDepPRedef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                If intDepPRedef <> 0 Then
                    cmbMagazzino.SelectedValue = intDepPRedef
                Else
                    cmbMagazzino.SelectedValue = 1
                End If
            End If

            ' txtPrz4Dec keeps the full decimal, while the visible boxes are rounded to
            ' SQL_intNumDecPrz places. For example, 12.34567 with 2 places shows as 12.35.
            txtPrz4Dec.Text = decPrezzo
            txtPrezzo.Text = FormatNumber(decPrezzo, SQL_intNumDecPrz)
            txtPrezzoIvato.Text = FormatNumber(decPrezzoIvato, SQL_intNumDecPrz)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(txtNomInModifica)
    End Sub

    ''' <summary>
    ''' Backspace clears the whole supplier choice: name, ID box and intIDFornitore, then it
    ''' refilters with 0. Down arrow opens the search with the current text as filter, or with no
    ''' filter when the box is empty.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case 8      'Backspce
                txtNomInModifica.Text = Nothing
                txtIDFornitore.Text = Nothing
                intIDFornitore = 0

                Call FiltraDatiFornitore(0)
            Case 40     'Freccia giù
                If Len2(txtNomInModifica.Text) = 0 Then
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)

                End If
        End Select
    End Sub

    ''' <summary>
    ''' Any other key except space opens the search dialog with that character as its starting
    ''' filter. Enter opens it without a filter. Backspace is ignored here because KeyDown has
    ''' already cleared the supplier.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress

        'sfrutta il ritorno carrello
        If e.KeyChar = Convert.ToChar(Keys.Back) Then
            Exit Sub
        ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
            Exit Sub
        ElseIf e.KeyChar = Convert.ToChar(Keys.Return) Then
            ApriDLgRicerca(Nothing)
        Else
            ApriDLgRicerca(e.KeyChar)
        End If
    End Sub
    ''' <summary>
    ''' The check for an open dlgAnagrafica keeps repeated keys from opening a second search dialog.
    ''' intElementoSel is reset to 0 before the dialog opens.
    ''' </summary>
    Sub ApriDLgRicerca(strCarattere As String)
        If VerificaFormAperto("dlgAnagrafica") = True Then Exit Sub
        intElementoSel = 0
        VisualizzaFormDlgAnagrafica(strCarattere)
    End Sub

    ''' <summary>
    ''' The button always opens the supplier search without a filter, whatever is typed in the name
    ''' box.
    ''' </summary>
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        Call ApriDLgRicerca(Nothing)
    End Sub
End Class
