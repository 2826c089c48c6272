Imports System.Windows.Forms.DataVisualization.Charting
Imports ClosedXML.Excel
Imports System.Text
Imports System.Drawing.Printing
Imports System.Management
Partial Public Class ElencoDocDaIncludere
    Inherits System.Windows.Forms.Form

    Sub TipoDocContenitore(intIDTipoDoc_Contenitore As Integer, intIDTipoDoc_Elenco As Integer, intID_Anagrafica As Integer)
        ' The column check runs on every call, so the first run on a database that lacks the
        ' column adds it before anything else reads or writes it.
        If verificaEsistColonnaInDB("TabDocumenti_Dettaglio", "selezionato") = 0 Then
            CreaColonnaInDB("TabDocumenti_Dettaglio", "selezionato", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET selezionato = 'False' ")
        End If

        ' Clears every line tick in the whole table, not only the lines of one document, so each
        ' opening of the screen starts with no line ticked.
        cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET selezionato = 'False' ")
        dgDettegli.Columns("Scegli").Visible = True
        LinkSelTutto.Visible = True
        LnkDeselezionaTutto.Visible = True
        ' Holds FiltraRecord off while the combo is filled and set. Setting a combo's DataSource
        ' or SelectedValue can raise SelectedIndexChanged, and without this guard each change
        ' would run a query. The flag is set back at the end so that only one query runs.
        bitAvviaFiltro = False
        ' The type combo is locked, so the list type chosen here stays fixed for the life of this
        ' call.
        cmbTipoDoc.Enabled = False
        PopolacmbTipoDocumenti()
        intIDTipoDocumentoContenitore = intIDTipoDoc_Contenitore
        intIDTipoDocElencoDaIncludere = intIDTipoDoc_Elenco
        ' A list type of 0 leaves the combo with no text, and SelezionaTipoDoc then reads
        ' SelectedValue as it stands.
        If intIDTipoDoc_Elenco = 0 Then
            cmbTipoDoc.Text = Nothing
        Else
            cmbTipoDoc.SelectedValue = intIDTipoDoc_Elenco
        End If

        txtNumDoc.Text = Nothing
        ' Starts in current-month mode. The styling below is the same as opzMeseCorrente_Click,
        ' minus its filter call, so the option colours match the checked option.
        cmbAnno1.Text = DataNow.Year
        opzMeseCorrente.Checked = True
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        ' For container type 4 the customer filter starts empty. For every other container it is
        ' preset to the given customer.
        If intIDTipoDoc_Contenitore <> 4 Then
            Dim DSTestadocSQL As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intID_Anagrafica & "'")
            ' If more than one row is returned the last name wins. If none is returned the label
            ' keeps its previous text, while txtIDAnagrafica is still set to the given ID.
            For k As Integer = 0 To DSTestadocSQL.Tables(0).Rows.Count - 1
                lblNominativo.Text = DSTestadocSQL.Tables(0).Rows(k).Item("DescrizioneNominativo")
            Next
            txtIDAnagrafica.Text = intID_Anagrafica
        ElseIf intIDTipoDoc_Contenitore = 4 Then
            txtIDAnagrafica.Text = Nothing
            lblNominativo.Text = Nothing
        End If

        SelezionaTipoDoc()

        bitAvviaFiltro = True
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Always updates the column layout. For container type 4 a type change does not re-query.
    ''' </summary>
    Private Sub cmbTipoDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoDoc.SelectedIndexChanged
        SelezionaTipoDoc()
        If bitAvviaFiltro Then
            If intIDTipoDocumentoContenitore <> 4 Then
                FiltraRecord()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets which grid columns and filter boxes apply to the chosen list type. Its choices are read
    ''' by FiltraRecord, for example which supplier-number box feeds the query.
    ''' </summary>
    Sub SelezionaTipoDoc()
        intIDTipoDocElencoDaIncludere = Convert.ToInt32(cmbTipoDoc.SelectedValue)
        ' Disabled first so that only the supplier-invoice cases (3 and 10) enable it again.
        txtNumFattForn.Enabled = False
        Select Case intIDTipoDocElencoDaIncludere

            Case 1 'Preventivi
                opzFiltraOrdiniNonEvasi.Enabled = False
                opzVisDocGenerati.Visible = True
                dgDettegli.Columns("QtaConsegnata").Visible = False
                dgDettegli.Columns("QtaDaConsegnare").Visible = False
                dgDoc.Columns("NumDDT").Visible = False
                txtNumDDTForn.Enabled = False
                dgDettegli.RowHeadersDefaultCellStyle.BackColor = Color.Yellow
            Case 3, 10 'Fattura passiva, Acquisto magazzino
                opzFiltraOrdiniNonEvasi.Enabled = False
                opzVisDocGenerati.Visible = True
                txtNumFattForn.Enabled = True
                dgDettegli.Columns("QtaConsegnata").Visible = False
                dgDettegli.Columns("QtaDaConsegnare").Visible = False
                dgDettegli.RowHeadersDefaultCellStyle.BackColor = Color.Yellow
                dgDoc.Columns("NumDDT").Visible = False
                txtNumDDTForn.Enabled = False
            ' Supplier delivery notes are identified by their delivery-note number and date, so
            ' the internal numbering and date columns are hidden and the document-number box is
            ' disabled. No other case sets these three, so they keep the state this case leaves.
            Case 11 'DDT Fornitore
                opzFiltraOrdiniNonEvasi.Enabled = False
                opzVisDocGenerati.Visible = True
                dgDoc.Columns("NumDDT").Visible = True
                dgDoc.Columns("DataDDT").Visible = True
                dgDoc.Columns("Numerazione").Visible = False
                dgDoc.Columns("DataDocumento").Visible = False
                txtNumDDTForn.Enabled = True
                txtNumDoc.Enabled = False
                dgDettegli.RowHeadersDefaultCellStyle.BackColor = Color.Yellow
            ' For both order types the not-fulfilled filter starts ticked and the delivered and
            ' to-deliver quantity columns are shown.
            Case 4 'Ordine Ricevuto
                opzFiltraOrdiniNonEvasi.Enabled = True
                opzVisDocGenerati.Visible = False
                opzFiltraOrdiniNonEvasi.Checked = True
                dgDettegli.Columns("QtaConsegnata").Visible = True
                dgDettegli.Columns("QtaDaConsegnare").Visible = True
                dgDettegli.RowHeadersDefaultCellStyle.BackColor = Color.Yellow
                dgDoc.Columns("NumDDT").Visible = False
                dgDoc.Columns("DataDDT").Visible = False
                txtNumDDTForn.Enabled = False
            Case 5 'ordine fornitore
                opzFiltraOrdiniNonEvasi.Checked = True
                opzFiltraOrdiniNonEvasi.Enabled = True
                opzVisDocGenerati.Visible = False
                dgDettegli.Columns("QtaConsegnata").Visible = True
                dgDettegli.Columns("QtaDaConsegnare").Visible = True
                dgDoc.Columns("NumDDT").Visible = False
                txtNumDDTForn.Enabled = False
            Case Else
                opzFiltraOrdiniNonEvasi.Enabled = False
                opzVisDocGenerati.Visible = True
                dgDettegli.Columns("QtaConsegnata").Visible = False
                dgDettegli.Columns("QtaDaConsegnare").Visible = False
                dgDettegli.RowHeadersDefaultCellStyle.BackColor = Color.Yellow
                dgDoc.Columns("NumDDT").Visible = False
                txtNumDDTForn.Enabled = False
        End Select

        ' Colour and size columns are shown only when ModuloTaglieEColori equals 1.
        If ModuloTaglieEColori = 1 Then
            dgDettegli.Columns("Colore").Visible = True
            dgDettegli.Columns("Taglia").Visible = True
        Else
            dgDettegli.Columns("Colore").Visible = False
            dgDettegli.Columns("Taglia").Visible = False
        End If

        If _GestLottiSeriali() = False Then
            grp_SelezionaDocConNUmSeriale.Enabled = False
            dgDettegli.Columns("SerialeLotto").Visible = False
            dgDettegli.Columns("Scadenza").Visible = False
        Else
            grp_SelezionaDocConNUmSeriale.Enabled = True
            dgDettegli.Columns("SerialeLotto").Visible = True
            dgDettegli.Columns("Scadenza").Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Loads only enabled document types. Display text comes from Descrizione and the value from
    ''' IDTipoDocumento, which is what SelectedValue later returns.
    ''' </summary>
    Sub PopolacmbTipoDocumenti()
        Dim DSTipoDoc As New DataSet
        DSTipoDoc = cl._DataSet("SELECT * FROM TipoDocumento WHERE Abilitato = 'True'", "TipoDocumento")
        ' The members are set before the source: binding raises SelectedIndexChanged, whose
        ' handler reads SelectedValue as a type ID.
        cmbTipoDoc.DisplayMember = "Descrizione"
        cmbTipoDoc.ValueMember = "IDTipoDocumento"
        cmbTipoDoc.DataSource = DSTipoDoc.Tables("TipoDocumento")
    End Sub
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    Private Sub btnAnnullaIns_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub btnSelNominativo_Click(sender As Object, e As EventArgs) Handles btnSelNominativo.Click
        ' Reset before the dialog opens, so a 0 afterwards means no customer came back.
        intElementoSel = 0

        ' Container type 4 uses a different customer-picker dialog from the others.
        If intIDTipoDocumentoContenitore = 4 Then
            visElencoNominativiInElencoDocDaIncludere(Me, intIDTipoDocumentoContenitore, 0)
        Else
            visElencoNominativiPerDoc(Me, intIDTipoDocumentoContenitore, 0)
        End If

        Dim NominativoNONTrovato As String = Trim(lblNominativo.Text)
        ' With no new pick the label keeps its trimmed text, or is cleared if blank, and
        ' txtIDAnagrafica is left as it was.
        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(NominativoNONTrovato) = 0 Then
                lblNominativo.Text = Nothing
            Else
                lblNominativo.Text = NominativoNONTrovato ' rimane quello che era scritto
            End If
        Else
            ' Looks up the picked customer's name. With several rows the last one wins, and with
            ' none the label keeps the previous text.
            Dim DSTestadocSQL As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
            For k As Integer = 0 To DSTestadocSQL.Tables(0).Rows.Count - 1
                NominativoNONTrovato = DSTestadocSQL.Tables(0).Rows(k).Item("DescrizioneNominativo")
            Next
            txtIDAnagrafica.Text = intElementoSel
            lblNominativo.Text = NominativoNONTrovato
        End If
        ' Re-queries whether or not a customer was picked.
        FiltraRecord()

    End Sub
    Private Sub cmbAnno1_GotFocus(sender As Object, e As EventArgs) Handles cmbAnno1.GotFocus
        YellowColor(cmbAnno1)
    End Sub
    Private Sub cmbAnno1_LostFocus(sender As Object, e As EventArgs) Handles cmbAnno1.LostFocus
        WhiteColor(cmbAnno1)
    End Sub
    ''' <summary>
    ''' An emptied year box is refilled with the current year, so FiltraRecord normally reads a
    ''' non-zero year. Setting Text here raises TextChanged once more, and that second time it is
    ''' not empty and stops.
    ''' </summary>
    Private Sub cmbAnno1_TextChanged(sender As Object, e As EventArgs) Handles cmbAnno1.TextChanged
        If Len2(cmbAnno1.Text) = 0 Then
            cmbAnno1.Text = DataNow.Year
        End If
    End Sub
    Private Sub cmbAnno1_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles cmbAnno1.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub
    Private Sub cmbAnno1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectedIndexChanged
        FiltraRecord()
    End Sub

    Private Sub txtNumDoc_GotFocus(sender As Object, e As EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub
    Private Sub txtNumDoc_LostFocus(sender As Object, e As EventArgs) Handles txtNumDoc.LostFocus
        WhiteColor(txtNumDoc)
    End Sub
    ''' <summary>
    ''' Re-queries on every keystroke as well as on Enter.
    ''' </summary>
    Private Sub txtNumDoc_TextChanged(sender As Object, e As EventArgs) Handles txtNumDoc.TextChanged
        FiltraRecord()
    End Sub
    Private Sub txtNumDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumDoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtNumFattForn_TextChanged(sender As Object, e As EventArgs) Handles txtNumFattForn.TextChanged
        FiltraRecord()
    End Sub
    Private Sub txtNumFattForn_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumFattForn.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtNumFattForn_GotFocus(sender As Object, e As EventArgs) Handles txtNumFattForn.GotFocus
        YellowColor(txtNumFattForn)
    End Sub
    Private Sub txtNumFattForn_LostFocus(sender As Object, e As EventArgs) Handles txtNumFattForn.LostFocus
        WhiteColor(txtNumFattForn)
    End Sub
    ''' <summary>
    ''' Only moves both pickers to now. It does not re-query.
    ''' </summary>
    Private Sub lnkOggi1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOggi1.LinkClicked
        dteDataInizio.Value = DateTime.Now
        dteDataFine.Value = DateTime.Now
    End Sub

    Private Sub LinkSelTutto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkSelTutto.LinkClicked
        SelezionaRigheDettagli("Seleziona")
    End Sub
    Private Sub LnkDeselezionaTutto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkDeselezionaTutto.LinkClicked
        SelezionaRigheDettagli("Deseleziona")
    End Sub
    ''' <summary>
    ''' Ticks and paints yellow every line of the details grid, in the grid only, without writing to
    ''' the database.
    ''' </summary>
    Sub evidenziaRighe()
        Dim selectedCell As DataGridViewCell = dgDettegli.CurrentCell
        Dim i As Integer = 0
        Do Until i = dgDettegli.RowCount
            dgDettegli.Rows(i).Cells("Scegli").Value = True
            Dim ID As String = Convert.ToString(CInt(dgDettegli.Item(0, i).Value))
            dgDettegli.Rows(i).DefaultCellStyle.BackColor = Color.Yellow
            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' Applies "Seleziona" or "Deseleziona" to every line of the shown document. The document's own
    ''' tick is kept in step, and each line's choice is written to the selezionato column one row at
    ''' a time.
    ''' </summary>
    Sub SelezionaRigheDettagli(strTipo As String)
        Dim selectedCell As DataGridViewCell = dgDettegli.CurrentCell
        Dim i As Integer = 0

        Dim Ritorno As Boolean
        Try
            ' The cell is read as a string, so an empty or non-boolean value makes CBool throw.
            ' The Catch then treats the document as not ticked.
            If IsDBNull(dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString) = False Then
                Ritorno = CBool(dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString)
            Else
                Ritorno = False
            End If

        Catch ex As Exception
            Ritorno = False
        End Try
        Dim IDRiga As Integer
        Dim bitSel As Boolean
        ' Any value other than "Seleziona" is taken as deselect.
        If strTipo = "Seleziona" Then
            bitSel = True
            ' The document tick is written only when it differs from the wanted state.
            If Ritorno = True Then

            Else
                dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value = True
            End If


        Else
            bitSel = False
            If Ritorno = False Then
            Else
                dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value = False
            End If

        End If
        Do Until i = dgDettegli.RowCount
            IDRiga = CInt(dgDettegli.Item("IDRiga", i).Value)
            dgDettegli.Rows(i).Cells("Scegli").Value = bitSel
            ' One UPDATE per line. For example, a document with 12 lines runs 12 statements.
            cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET selezionato = '" & bitSel & "' WHERE IDRiga ='" & IDRiga & "'")

            i = i + 1


        Loop

    End Sub
    ''' <summary>
    ''' A click on the Scegli column flips that line's tick and saves it to the database. Clicks on
    ''' other columns change nothing.
    ''' </summary>
    Private Sub dgDettegli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettegli.CellClick
        Try
            Dim selectedCell As DataGridViewCell = dgDettegli.CurrentCell
            ' An empty list has no current cell: a click there, or on a header, changes nothing.
            If selectedCell Is Nothing OrElse e.RowIndex < 0 Then Exit Sub
            Dim indexRow = selectedCell.RowIndex
            Dim indexCol = selectedCell.ColumnIndex
            Dim IDRiga As Integer
            IDRiga = CInt(dgDettegli.Item("IDRiga", indexRow).Value)
            If dgDettegli.Rows(indexRow).Cells("Scegli").ColumnIndex = indexCol Then
                Dim bitRtrn As Boolean
                ' A cell that is empty or not False counts as ticked, so it is flipped to False.
                If dgDettegli.Item("Scegli", indexRow).Value = False Then
                    bitRtrn = True
                    dgDettegli.Item("Scegli", indexRow).Value = bitRtrn
                Else
                    bitRtrn = False
                    dgDettegli.Item("Scegli", indexRow).Value = bitRtrn
                End If
                cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET selezionato = '" & bitRtrn & "' WHERE IDRiga ='" & IDRiga & "'")

                Dim Ritorno As Boolean
                Try
                    If IsDBNull(dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString) = False Then
                        Ritorno = CBool(dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString)
                    End If
                Catch ex As Exception

                End Try
                ' The parent document tick is set to True whichever way the line was flipped, so
                ' unticking every line one by one leaves the document ticked.
                dgDoc.Item("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the grid index of the line whose IDRiga matches. When several match, the last one
    ''' wins. When none match it returns 0, which cannot be told apart from the first row.
    ''' </summary>
    Public Function NumerRiga(intIDRiga As Integer) As Integer
        Dim i As Integer
        Dim intID As Integer

        Do Until i = dgDettegli.RowCount
            If dgDettegli.Rows(i).Cells("IDRiga").Value = intIDRiga Then
                intID = i
            End If
            i = i + 1
        Loop
        Return intID
    End Function
    ''' <summary>
    ''' Unticks column index 2 of every row. The empty-grid check is needed because the Do ... Loop
    ''' Until body always runs once, and with no rows Item(2, 0) would fail.
    ''' </summary>
    Sub ImpostaSelezionaFalse()
        If dgDettegli.RowCount = 0 Then

        Else
            dgDettegli.Rows(0).Cells("Scegli").Value = False
            Dim i As Integer = 0
            Do
                dgDettegli.Item(2, i).Value = False

                i = i + 1
            Loop Until i = dgDettegli.RowCount
        End If

    End Sub
    ''' <summary>
    ''' Same loop as ImpostaSelezionaFalse, but column index 2 ends True. The earlier write to row
    ''' 0's Scegli happens before the loop.
    ''' </summary>
    Sub ImpostaSelezionaTrue()
        If dgDettegli.RowCount = 0 Then

        Else
            dgDettegli.Rows(0).Cells("Scegli").Value = False
            Dim i As Integer = 0
            Do
                dgDettegli.Item(2, i).Value = True

                i = i + 1
            Loop Until i = dgDettegli.RowCount
        End If

    End Sub


    Private Sub opzDDTNoFattEmessa_CheckedChanged(sender As Object, e As EventArgs)
        'sub usata da DA fA FATTURA:
        FiltraRecord()
    End Sub
    Private Sub opzFiltraOrdiniNonEvasi_Click(sender As Object, e As EventArgs) Handles opzFiltraOrdiniNonEvasi.Click
        FiltraRecord()
    End Sub
    Private Sub opzVisDocGenerati_Click(sender As Object, e As EventArgs) Handles opzVisDocGenerati.Click
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Builds every filter from the form's controls and passes them to DSArchivioDocumenti. It then
    ''' binds the result to the documents grid and refreshes the ticked totals. It does nothing
    ''' while bitAvviaFiltro is False.
    ''' </summary>
    Sub FiltraRecord()
        If bitAvviaFiltro Then

            Dim External_Query As New Text.StringBuilder

            Dim strFiltroData As String
            Dim giorno As Integer = DataNow.Day
            Dim mese As Integer = DataNow.Month
            Dim anno As Integer = DataNow.Year
            ' Today's date is built as year/month/day with no zero padding. It is parsed to a
            ' DateTime and then turned back into a string in the current culture.
            strFiltroData = Convert.ToString(anno & "/" & mese & "/" & giorno) ' dati in formato us, perchè qui scritta in formato sql
            strFiltroData = Convert.ToDateTime(strFiltroData)

            Dim strNumDoc As String
            Dim strNomeNominativo As String
            Dim strTipoRicerca2 As String
            Dim strNumFatturaFornitore As String
            Dim strTipoDoc As String
            Dim intAnnoRich As Integer
            Dim CmbRicNumDoc As String
            Dim intNumDoc As Integer
            Dim strSelEvasiNonEvasi As String
            Dim strVisDocGenerati As String
            ' The date range is read from the pickers only in range mode. In any other mode
            ' DataInizio and DataFine keep the values they last held.
            If panDateRicerca.Enabled = True Then
                DataInizio = dteDataInizio.Text
                DataFine = dteDataFine.Text
            End If
            intIDTipoDocElencoDaIncludere = Convert.ToInt32(cmbTipoDoc.SelectedValue)
            strTipoDoc = DSFiltraDescrDocumento(intIDTipoDocElencoDaIncludere)
            ' The title always shows the current year, even when the year filter is set to another
            ' year.
            Text = "Archivio Documenti " & strTipoDoc & " - Anno:" & DataNow.Year

            ' The checks run in order and the last checked option wins. Up-to-today mode sends
            ' Nothing as the search kind, and so does the case where no option is checked.
            If opzMeseCorrente.Checked = True Then
                strTipoRicerca2 = "MeseCorr"
            End If
            If opzAnno.Checked = True Then
                strTipoRicerca2 = "PerAnno"
            End If
            If opzDate.Checked = True Then
                strTipoRicerca2 = "PerDate"
            End If
            If opzAdOggi.Checked = True Then
                strTipoRicerca2 = Nothing
            End If

            strNomeNominativo = Nothing
            If Len2(txtIDAnagrafica.Text) = 0 Then
            Else
                Dim IDAnagrafica As String = txtIDAnagrafica.Text
            End If
            If Len2(txtNumDoc.Text) = 0 Then
                CmbRicNumDoc = Nothing
            Else
                CmbRicNumDoc = Trim(txtNumDoc.Text)
            End If

            If Len2(cmbAnno1.Text) = 0 Then
                intAnnoRich = 0
            Else
                If Not Integer.TryParse(cmbAnno1.Text, intAnnoRich) Then intAnnoRich = 0
            End If
            ' The supplier number comes from the invoice box for types 3 and 10 and from the
            ' delivery-note box for type 11. For any other type it stays Nothing.
            Select Case intIDTipoDocElencoDaIncludere
                Case 3, 10
                    If Len2(txtNumFattForn.Text) = 0 Then
                        strNumFatturaFornitore = Nothing
                    Else
                        strNumFatturaFornitore = Trim(txtNumFattForn.Text)
                    End If
                Case 11
                    If Len2(txtNumDDTForn.Text) = 0 Then
                        strNumFatturaFornitore = Nothing
                    Else
                        strNumFatturaFornitore = Trim(txtNumDDTForn.Text)
                    End If
            End Select

            Dim IDAnagrafica1 As Integer
            If Len2(txtIDAnagrafica.Text) = 0 Then
                IDAnagrafica1 = 0
            Else
                ' The text is converted to an integer implicitly, so a non-numeric ID throws.
                IDAnagrafica1 = txtIDAnagrafica.Text
            End If
            ' Inverted mapping: a ticked box sends Nothing and an unticked box sends the string
            ' "True".
            If opzVisDocGenerati.Checked = True Then
                strVisDocGenerati = Nothing
            Else
                strVisDocGenerati = "True"
            End If
            If opzFiltraOrdiniNonEvasi.Checked = True Then
                strSelEvasiNonEvasi = "VisOrdiniNonEvasi"
            Else
                strSelEvasiNonEvasi = "VisOrdiniEvasiENon"
            End If
            Dim DSArchivioDoc As DataSet
            If intIDTipoDocumentoContenitore = 4 Then
                'escludi anagrafica contenitore
                DSArchivioDoc = DSArchivioDocumenti(intIDTipoDocElencoDaIncludere, strTipoRicerca2, Nothing, CmbRicNumDoc,
                                       strFiltroData, DataInizio, DataFine, intAnnoRich, intNumDoc,
                                       strVisDocGenerati, IDAnagrafica1, strNumFatturaFornitore, Nothing, Nothing, strSelEvasiNonEvasi,
                                       Nothing, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
                                       Nothing, Nothing, Nothing, Nothing)
            Else
                DSArchivioDoc = DSArchivioDocumenti(intIDTipoDocElencoDaIncludere, strTipoRicerca2, strNomeNominativo, CmbRicNumDoc,
                                       strFiltroData, DataInizio, DataFine, intAnnoRich, intNumDoc,
                                       strVisDocGenerati, IDAnagrafica1, strNumFatturaFornitore, Nothing, Nothing, strSelEvasiNonEvasi,
                                       Nothing, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
                                       Nothing, Nothing, Nothing, Nothing)
            End If


            ' AutoGenerateColumns is off so the grid keeps its designed columns, which are matched
            ' to the table's fields by name.
            dgDoc.AutoGenerateColumns = False
            dgDoc.DataSource = DSArchivioDoc
            dgDoc.DataMember = "TabDocumenti"
            CalcoloTotaliDocSelezionati()

            ' With no documents, RowEnter never fires to load a new details table, so the old
            ' lines are cleared here.
            If dgDoc.RowCount = 0 Then
                dgDettegli.DataSource = Nothing
            End If

        End If
    End Sub
    ''' <summary>
    ''' Sums taxable and VAT over the ticked documents only. For example, ticked rows with 100 + 22
    ''' and 50 + 11 give 150, 33 and a total of 183, shown with two decimals in the current culture.
    ''' </summary>
    Public Sub CalcoloTotaliDocSelezionati()
        Dim i As Integer = 0
        Dim selectedCell As DataGridViewCell = dgDoc.CurrentCell
        Dim aggImponibile As Decimal = 0.00
        Dim aggIVA As Decimal = 0.00
        Dim aggTotFatt As Decimal

        Do Until i = dgDoc.RowCount

            ' An empty tick cell does not count as ticked. A ticked row with an empty total
            ' throws, and nothing here catches it.
            If dgDoc.Item("ScegliDoc", i).Value = True Then
                aggImponibile = aggImponibile + dgDoc.Item("TotaleImponibile", i).Value
                aggIVA = aggIVA + dgDoc.Item("TotaleIVA", i).Value
            End If

            i = i + 1
        Loop

        aggTotFatt = aggImponibile + aggIVA
        lblTotImponibile.Text = String.Format("{0:N}", aggImponibile)
        lblTotIVA.Text = String.Format("{0:N}", aggIVA)
        lblTotaleFatt.Text = String.Format("{0:N}", aggTotFatt)
    End Sub
    ''' <summary>
    ''' Unlike CalcoloTotaliDocSelezionati, this sums every row of the first table whether ticked or
    ''' not. Any error, such as a null total, leaves all three labels as they were.
    ''' </summary>
    Public Sub CalcoloTotali(DSArchivioDoc As DataSet)
        Dim aggImponibile As Decimal = 0
        Dim aggIVA As Decimal = 0
        Try
            For j As Integer = 0 To DSArchivioDoc.Tables(0).Rows.Count - 1

                aggImponibile = aggImponibile + DSArchivioDoc.Tables(0).Rows(j).Item("TotaleImponibile")
                aggIVA = aggIVA + DSArchivioDoc.Tables(0).Rows(j).Item("TotaleIVA")

            Next
            Dim aggTotFatt As Decimal
            aggTotFatt = aggImponibile + aggIVA
            lblTotImponibile.Text = String.Format("{0:N}", aggImponibile)
            lblTotIVA.Text = String.Format("{0:N}", aggIVA)
            lblTotaleFatt.Text = String.Format("{0:N}", aggTotFatt)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each time a document row is entered, its lines are loaded by the header ID from column 0 and
    ''' replace the details grid.
    ''' </summary>
    Private Sub dgDoc_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDoc.RowEnter
        If dgDoc.RowCount = 0 Then
            Exit Sub
        End If
        Dim IDTestaDoc As Integer = dgDoc.Item(0, e.RowIndex).Value
        dgDettegli.AutoGenerateColumns = False
        dgDettegli.DataSource = DSDettaglioDoc(IDTestaDoc)
        dgDettegli.DataMember = "TabDocumenti_Dettaglio"

    End Sub

    ''' <summary>
    ''' The ticked documents are collected first. The copy target is then picked by container type:
    ''' 10 goes to the warehouse purchase form, 11 to the supplier delivery-note form, and anything
    ''' else to the general documents form.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click
        PopolaCollectionDOcumenti()
        '*** conclusa qua parte con la selezione dei documenti
        Try

            Cursor = Cursors.WaitCursor

            Attendere.Show()


            Select Case intIDTipoDocumentoContenitore
                Case 10 '   acquisto magazzino

                    IncludiIn_Form_FattCaricoMagazzino()
                Case 11
                    IncludiIn_Form_DDTFornitori()
                Case Else
                    IncludiIn_Form_Documenti()

            End Select

            Cursor = Cursors.Default
            Attendere.Close()

            MessageBoxAutoClose.Show("Operazione conclusa.", "Attenzione")

        Catch ex As Exception

            Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show("Operazione non conclusa: " & ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds CollectionDocSelezionati from scratch with the ID of each ticked document, keyed by
    ''' that ID as a string. A repeated ID would make Add throw on the duplicate key.
    ''' </summary>
    Sub PopolaCollectionDOcumenti()

        CollectionDocSelezionati.Clear()
        Dim i As Integer = 0
        Do Until i = dgDoc.RowCount
            If dgDoc.Rows(i).Cells("ScegliDoc").Value = True Then
                Dim IDRow As Integer = dgDoc.Item(0, i).Value
                Dim IDString As String = Convert.ToString(IDRow)
                CollectionDocSelezionati.Add(IDRow, IDString)
                ' Lavender marks the rows that were handed over.
                dgDoc.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
            End If

            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' The four period handlers each highlight only their own option. The year box is enabled only
    ''' in year mode and the date panel only in range mode, and that panel state decides whether
    ''' FiltraRecord reads the pickers.
    ''' </summary>
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FiltraRecord()
    End Sub
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
        opzAdOggi.ForeColor = Color.White
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FiltraRecord()
    End Sub
    Private Sub opzAnno_Click(sender As Object, e As EventArgs) Handles opzAnno.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.FromArgb(44, 149, 207)
        opzAnno.ForeColor = Color.White
        cmbAnno1.Enabled = True
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Enabled = False
        FiltraRecord()
    End Sub
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black
        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Enabled = False
        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White
        panDateRicerca.Enabled = True
        FiltraRecord()
    End Sub

End Class
