Partial Public Class ArchivioDocumenti
    Inherits Form

    ''' <summary>
    ''' Opens the customer list and then reads intElementoSel, treating any nonzero value as the ID
    ''' of the chosen customer. It is zeroed first so that a value left over from an earlier pick is
    ''' not mistaken for a new choice. When nothing is picked, only the search text is tidied. When
    ''' a customer is picked, the ID and name are written into the two text boxes and the filter
    ''' runs.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        Try
            intElementoSel = 0
            Call AperturaForm.visElencoNominativiPerDoc(Me, 0, 0)
            Dim nome As String = Trim(txtCercaXNominativo.Text)
            ' Still zero after the list closes means no customer was chosen. The typed search text
            ' is kept trimmed, or cleared when only blanks remain, and FiltraRecord is not called.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(nome) = 0 Then
                    txtCercaXNominativo.Text = Nothing
                Else
                    txtCercaXNominativo.Text = nome
                End If
            Else
                ' The Integer ID is converted to its text form, so customer 42 puts "42" in
                ' txtIDAnagr.
                txtIDAnagr.Text = intElementoSel
                Dim NomeNominativo As String
                ' The ID goes into the SQL text as a quoted literal, giving for example
                ' IDAnagrafica ='42'. The name returned is trimmed before it is shown.
                NomeNominativo = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                txtCercaXNominativo.Text = Trim(NomeNominativo)
                ' The filter is called only after both text boxes hold the newly picked customer.
                Call FiltraRecord()
            End If
        Catch ex As Exception
            Call LogErrore(ex)
            MessageBox.Show("Errore durante la selezione del nominativo." & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub
    ''' <summary>
    ''' Closes at most one dialog per Move event. dlgArticoli is checked first, so when both are
    ''' open dlgAnagrafica stays open until the next move.
    ''' </summary>
    Private Sub ArchivioDocumenti_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgArticoli") Then
            Call ChiusuraForm_PerNome("dlgArticoli")
        Else
            If VerificaFormAperto("dlgAnagrafica") Then Call ChiusuraForm_PerNome("dlgAnagrafica")
        End If
    End Sub
    ''' <summary>
    ''' Gathers only the selected grid rows, not every row. It builds TabDocoumenti with one row per
    ''' selected document and TabClienti with one row per distinct customer. Both go in one DataSet
    ''' for Crea_PDF_Multipli. TabClienti is added first, so it is Tables(0) and TabDocoumenti is
    ''' Tables(1).
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        ''inizializzo la variabile datasset
        If dgElenco.RowCount <> 0 Then
            Dim ds As New DataSet
            Dim Tab1 As New DataTable("TabDocoumenti")
            Dim Tab2 As New DataTable("TabClienti")
            Dim IDDocumento, IDAnagrafica As Integer
            Tab1.Columns.Add(New DataColumn("IDDocumento", GetType(Integer)))
            Tab1.Columns.Add(New DataColumn("IDAnagrafica", GetType(Integer)))
            Tab2.Columns.Add(New DataColumn("IDAnagrafica", GetType(Integer)))
            ds.Tables.Add(Tab2)
            ds.Tables.Add(Tab1)
            ''############### GIRO INTERNO ############
            ''eseguo un ciclo su tutti i dati presenti in griglia
            For Each i As DataGridViewRow In dgElenco.SelectedRows
                ' The cell values are converted implicitly to Integer, so a DBNull in either cell
                ' makes the conversion throw.
                IDDocumento = i.Cells("IDDocumento").Value
                IDAnagrafica = i.Cells("IDAnagrafica").Value
                Dim dRow As DataRow
                dRow = Tab1.NewRow
                'inizializzo la tabellaTEXT
                dRow.Item("IDDocumento") = IDDocumento
                dRow.Item("IDAnagrafica") = IDAnagrafica
                Tab1.Rows.Add(dRow)
                'verifico se nella tabella TAB2 è già presente lo stesso codice
                Dim rw() As DataRow = ds.Tables("TabClienti").Select("IDAnagrafica  = '" & IDAnagrafica & "'")
                If rw.Count = 0 Then
                    Dim drTab2 As DataRow
                    drTab2 = Tab2.NewRow
                    'inizializzo la tabellaTEXT
                    drTab2.Item("IDAnagrafica") = IDAnagrafica
                    Tab2.Rows.Add(drTab2)
                End If
            Next
            ''###### CREO IL FILE CON NUOVO METODO #####
            Call Crea_PDF_Multipli(True, ds)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the TabFileTEXT table of the given DataSet has at least one row with
    ''' RifDoc equal to intRifDoc and column A equal to 3. For example, a row (RifDoc 5, A 3) makes
    ''' the call for 5 True and the call for 6 False. The DataSet must contain a table named
    ''' TabFileTEXT; otherwise Tables returns Nothing and Select throws.
    ''' </summary>
    Public Function VerEsistTipoRiga3InColonnaA(ByVal _ds As DataSet, ByVal intRifDoc As Integer) As Boolean
        Dim tipoRiga As Integer = 3
        Dim rws() As DataRow = _ds.Tables("TabFileTEXT").Select("RifDoc  = '" & intRifDoc & "' AND A = '" & tipoRiga & "'")
        If rws.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Refreshes only the xmlInviato cell of the current row, from the XMLInviato flag stored for
    ''' that document in TabElencoFatturePA. If there is no current row, CurrentRow is Nothing and
    ''' the Catch leaves the grid unchanged.
    ''' </summary>
    Public Sub AggiornaColonnaInviato()
        Try
            Dim i As Integer = dgElenco.CurrentRow.Index
            Dim IDDocumento As Integer = dgElenco("IDDocumento", i).Value
            Dim xmlInviato As Boolean = cl.sqlScalar_bit("SELECT XMLInviato FROM TabElencoFatturePA WHERE IDDocumento = '" & IDDocumento & "'")
            dgElenco("xmlInviato", i).Value = xmlInviato
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens the print menu only when the grid has rows. The menu's X comes from the button, and
    ''' its Y is the top of Panel3 plus the button height, both in form coordinates. For example, a
    ''' button at X 200 with height 30 and Panel3 at Y 10 put the menu at (200, 40).
    ''' </summary>
    Private Sub btnStampaElenco_Click(sender As Object, e As EventArgs) Handles btnStampaElenco.Click
        If dgElenco.RowCount <> 0 Then
            Dim xStart As Integer = btnStampaElenco.Location.X
            Dim yStart As Integer = Panel3.Location.Y
            Dim ys As Integer = btnStampaElenco.Height
            yStart = yStart + ys
            ContextMenuStampaElenco.Show(Me, xStart, yStart)
        End If
    End Sub

    ''' <summary>
    ''' Prints the document list. The record count comes from the grid row count, and the totals are
    ''' passed as the text already shown in the labels, not recomputed. The intTipoDocumento passed
    ''' here is not declared in this method, so it is not the combo value read in
    ''' CreaDatasetDettagliDocumenti.
    ''' </summary>
    Private Sub ToolStripMenuElencoFatture_Click(sender As Object, e As EventArgs) Handles ToolStripMenuElencoFatture.Click
        If dgElenco.RowCount <> 0 Then
            Dim TotRecord, Ordinamento As String

            TotRecord = Convert.ToString(dgElenco.RowCount)
            Dim TotCosto As String = lblTotaleCosto.Text
            Dim TotRicavo As String = lblTotaleRicavo.Text
            Dim TotDifferenza As String = lblPercRicavo.Text


            Dim visStampa As New StampaElencoDocumenti
            visStampa.StampaElenco(DSElencoDocumenti, Trim(cmbTipoDoc.Text), TotRecord, Ordinamento, intTipoDocumento, TotCosto, TotRicavo, TotDifferenza)
            ' ShowDialog blocks until the print preview is closed.
            visStampa.ShowDialog()
        End If
    End Sub
    Private Sub ToolStripMenuStampaDettagli_Click(sender As Object, e As EventArgs) Handles ToolStripMenuStampaDettagli.Click
        Call CreaDatasetDettagliDocumenti()
    End Sub

    ''' <summary>
    ''' Builds a seven-column table of strings for the detail report. Column titles are added as
    ''' ordinary data rows, so they print in the same Col0 to Col6 cells as the values. Each
    ''' document gets a title row, its totals row, and, except for types 3 and 13, an article title
    ''' row and its lines. A grouped article summary over all the documents follows.
    ''' </summary>
    Public Sub CreaDatasetDettagliDocumenti()
        Try
            ' The wait form and wait cursor are shown here. They are reset both after the table is
            ' built and in the Catch.
            My.Forms.Attendere.Show()
            Cursor = Cursors.WaitCursor
            Dim intTipoDocumento As Integer
            Dim strTipoDoc As String


            ' The selected type code only chooses the label used in the "Documento" column. A code
            ' not listed leaves strTipoDoc Nothing, and because VB concatenates Nothing as empty
            ' text, document 12 would then read " N° 12".
            intTipoDocumento = cmbTipoDoc.SelectedValue
            ''####################
            If intTipoDocumento = 1 Then ''# DDT
                strTipoDoc = "DDT"
            ElseIf intTipoDocumento = 2 Then   ''# Fatture
                strTipoDoc = "Fattura Immediata / Acc."
            ElseIf intTipoDocumento = 7 Then  '' Preventivo Proforma
                strTipoDoc = "Fattura Proforma"
            ElseIf intTipoDocumento = 6 Then  '' Preventivo di Vendita
                strTipoDoc = "Preventivo di Vendita"
            ElseIf intTipoDocumento = 4 Then '' Ordine a Fornitore
                strTipoDoc = "Ordine di Acquisto al Fornitore"
            ElseIf intTipoDocumento = 8 Then
                strTipoDoc = "Vendita a Banco"
            ElseIf intTipoDocumento = 9 Then '' Ricevute Fiscali
                strTipoDoc = "Ricevuta Fiscale"
            ElseIf intTipoDocumento = 12 Then
                strTipoDoc = "Nota di Credito"
            ElseIf intTipoDocumento = 5 Then '' Ordini Clienti
                strTipoDoc = "Ordine di Vendita Cliente"
            ElseIf intTipoDocumento = 10 Then '' Documenti di Carico Merce da Fornitori
                strTipoDoc = "Reg. Fatt. da Fornitore Carico Magazzino"
            ElseIf intTipoDocumento = 11 Then '' Registra acquisto DDT Fornitore
                strTipoDoc = "Reg. D.D.T. Acquisto da Fornitore"
            ElseIf intTipoDocumento = 13 Then '' Registra acquisto Note di Accredito da Fornitore
                strTipoDoc = "Reg. Nota di Accredito da Fornitore"
            ElseIf intTipoDocumento = 3 Then
                strTipoDoc = "Reg. Fatt. da Fornitore"
            ElseIf intTipoDocumento = 14 Then '' Documento Reso al Fornitore / DDT Emesso
                strTipoDoc = "Doc. Reso al Fornitore / D.D.T. Emesso"
            ElseIf intTipoDocumento = 15 Then '' documento di carico non Fiscale
                strTipoDoc = "Doc. Carico Non Fiscale"
            ElseIf intTipoDocumento = 16 Then
                strTipoDoc = "Reg. Scheda Intervento"
            ElseIf intTipoDocumento = 17 Then '' Documenti di Reso da Clienti
                strTipoDoc = "Doc. Reso da Cliente / D.D.T. Ricevuto"
            ElseIf intTipoDocumento = 20 Then
                strTipoDoc = "Doc. Spostamento Merce"
            ElseIf intTipoDocumento = 21 Then
                strTipoDoc = "Doc. Scarico Non Fiscale"
            End If

            ' Collects one " OR IDDocumento = 'n'" fragment per document, for the WHERE clause of
            ' the summary query.
            Dim stringa As New System.Text.StringBuilder
            Dim DsElenco As New DataSet
            Dim Tabella As New DataTable("TableDettagliDoc")
            ' The IDs are added without keys, so a document appearing twice in the list would be
            ' printed and summed twice.
            Dim colDocumenti As New Collection
            Dim IDDocumento As Integer

            Tabella.Columns.Add(New DataColumn("Col0", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col1", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col2", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col3", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col4", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col5", GetType(String)))
            Tabella.Columns.Add(New DataColumn("Col6", GetType(String)))
            ''eseguo un ciclo su tutti i dati presenti in griglia
            For i As Integer = 0 To DSElencoDocumenti.Tables(0).Rows.Count - 1
                IDDocumento = DSElencoDocumenti.Tables(0).Rows(i).Item("IDDocumento")
                colDocumenti.Add(IDDocumento, Nothing, Nothing, Nothing)
            Next

            ' With no documents listed there is nothing to print and the method returns.
            If colDocumenti.Count = 0 Then
                My.Forms.Attendere.Close()
                Cursor = Cursors.Default
                Exit Sub
            End If

            For Each z In colDocumenti
                stringa.Append(" OR IDDocumento  = '" & z & "'")
                'inizializzo la tabella
                Dim rowTestataDoc As DataRow
                rowTestataDoc = Tabella.NewRow
                rowTestataDoc.Item("Col0") = "Data Doc."
                rowTestataDoc.Item("Col1") = "Documento"
                rowTestataDoc.Item("Col2") = "Nominativo"
                rowTestataDoc.Item("Col3") = "coolVuota"
                rowTestataDoc.Item("Col4") = "Tot. Imponibile"
                rowTestataDoc.Item("Col5") = "Tot. Imposta"
                rowTestataDoc.Item("Col6") = "Tot. Ivato"
                Tabella.Rows.Add(rowTestataDoc)

                ' Reads the totals of one document from TabDocumenti. The loop below adds one row
                ' per returned record.
                Dim ds As DataSet = cl._DataSet("SELECT RagSociale_Nominativo,TipoDocumento,Numerazione, " & "DescrizioneDoc, DataDocumento, TotaleImponibile, TotaleIVA, TotaleIvato FROM TabDocumenti WHERE IDDocumento = '" & z & "'", "TabDocumenti")
                For k = 0 To ds.Tables(0).Rows.Count - 1
                    Dim row As DataRow
                    row = Tabella.NewRow
                    'inizializzo la tabella
                    row.Item("Col0") = CDate(ds.Tables(0).Rows(k).Item("DataDocumento")).ToShortDateString
                    row.Item("Col1") = strTipoDoc & " N° " & ds.Tables(0).Rows(k).Item("Numerazione").ToString
                    row.Item("Col2") = ds.Tables(0).Rows(k).Item("RagSociale_Nominativo")
                    row.Item("Col3") = ""
                    ' The format string takes its decimal places from SQL_intNumDecTotDoc. For
                    ' example, if it returns 2 the string is "{0:N2}" and 1234.5 prints as
                    ' 1,234.50, with separators from the current culture.
                    row.Item("Col4") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds.Tables(0).Rows(k).Item("TotaleImponibile"))
                    row.Item("Col5") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds.Tables(0).Rows(k).Item("TotaleIVA"))
                    row.Item("Col6") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds.Tables(0).Rows(k).Item("TotaleIvato"))
                    Tabella.Rows.Add(row)
                Next
                ' Not applies to each comparison before And, so the article lines are skipped only
                ' for types 3 and 13, the two supplier registrations labelled "Reg. Fatt. da
                ' Fornitore" and "Reg. Nota di Accredito da Fornitore".
                If Not intTipoDocumento = 3 And Not intTipoDocumento = 13 Then
                    Dim rowTestataDettaglio As DataRow
                    rowTestataDettaglio = Tabella.NewRow
                    rowTestataDettaglio.Item("Col0") = ""
                    rowTestataDettaglio.Item("Col1") = "CodiceArticolo"
                    rowTestataDettaglio.Item("Col2") = "Articolo"
                    rowTestataDettaglio.Item("Col3") = "Quantità"
                    rowTestataDettaglio.Item("Col4") = "Tot. Imponibile"
                    rowTestataDettaglio.Item("Col5") = "Tot. Imposta"
                    rowTestataDettaglio.Item("Col6") = "Tot. Ivato"
                    Tabella.Rows.Add(rowTestataDettaglio)
                    ' The taxed total of each line is computed in SQL as taxable amount plus tax
                    ' rather than read from a stored column.
                    Dim ds1 As DataSet = cl._DataSet("SELECT CodiceArticolo, Descrizione, Quantità, TotaleImponibile, TotaleImposta, " & "(TotaleImponibile + TotaleImposta) as TotaleIvato  " & "FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & z & "'", "TabDocumenti_Dettaglio")
                    For k = 0 To ds1.Tables(0).Rows.Count - 1

                        Dim row As DataRow
                        row = Tabella.NewRow
                        'inizializzo la tabella
                        row.Item("Col0") = ""
                        row.Item("Col1") = ds1.Tables(0).Rows(k).Item("CodiceArticolo")
                        row.Item("Col2") = ds1.Tables(0).Rows(k).Item("Descrizione")
                        ' Quantities always print with two decimals, whatever SQL_intNumDecTotDoc
                        ' returns.
                        row.Item("Col3") = String.Format("{0:N2}", ds1.Tables(0).Rows(k).Item("Quantità"))
                        row.Item("Col4") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleImponibile"))
                        row.Item("Col5") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleImposta"))
                        row.Item("Col6") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleIvato"))
                        Tabella.Rows.Add(row)
                    Next
                End If
            Next
            ' The same type test as in the loop, so types 3 and 13 get neither article lines nor a
            ' summary.
            If Not intTipoDocumento = 3 And Not intTipoDocumento = 13 Then
                Dim strQuery1 As String
                ' "(IDDocumento = 0)" gives the OR fragments a clause to follow. For example,
                ' documents 5 and 9 give WHERE (IDDocumento = 0) OR IDDocumento = '5' OR
                ' IDDocumento = '9'. Grouping is by code and description, so article A with
                ' quantity 2 in document 5 and 3 in document 9 becomes one row with quantity 5.
                ' The same code under two descriptions stays as two rows.
                strQuery1 = " SELECT CodiceArticolo, Descrizione, " &
                            "SUM(Quantità) AS Quantità, " &
                            "SUM(TotaleImponibile) AS TotaleImponibile, " &
                            "SUM(TotaleImposta) AS TotaleImposta, " &
                            "SUM(TotaleImponibile) + SUM(TotaleImposta) AS TotaleIvato  " &
                            "FROM TabDocumenti_Dettaglio  " &
                            "WHERE (IDDocumento = 0) " & stringa.ToString.Substring(0) & " " &
                            "GROUP BY CodiceArticolo, Descrizione "
                Dim ds1 As DataSet = cl._DataSet(strQuery1, "TabDocumenti_Dettaglio")
                ''inserisco 2 righe Vuote
                Dim row As DataRow
                ' Two rows of empty strings separate the per-document section from the article
                ' summary.
                row = Tabella.NewRow
                row.Item("Col0") = ""
                row.Item("Col1") = ""
                row.Item("Col2") = ""
                row.Item("Col3") = ""
                row.Item("Col4") = ""
                row.Item("Col5") = ""
                row.Item("Col6") = ""
                Tabella.Rows.Add(row)
                row = Tabella.NewRow
                row.Item("Col0") = ""
                row.Item("Col1") = ""
                row.Item("Col2") = ""
                row.Item("Col3") = ""
                row.Item("Col4") = ""
                row.Item("Col5") = ""
                row.Item("Col6") = ""
                Tabella.Rows.Add(row)

                row = Tabella.NewRow
                ' The summary title goes in Col0 of the column-title row, since Col0 is empty on
                ' every summary line.
                row.Item("Col0") = "Riepilogo Articoli"
                row.Item("Col1") = "CodiceArticolo"
                row.Item("Col2") = "Descrizione"
                row.Item("Col3") = "Quantità"
                row.Item("Col4") = "Tot. Imponibile"
                row.Item("Col5") = "Tot. Imposta"
                row.Item("Col6") = "Tot. Ivato"
                Tabella.Rows.Add(row)
                For k = 0 To ds1.Tables(0).Rows.Count - 1

                    row = Tabella.NewRow
                    'inizializzo la tabella
                    row.Item("Col0") = ""
                    row.Item("Col1") = ds1.Tables(0).Rows(k).Item("CodiceArticolo")
                    row.Item("Col2") = ds1.Tables(0).Rows(k).Item("Descrizione")
                    row.Item("Col3") = String.Format("{0:N2}", ds1.Tables(0).Rows(k).Item("Quantità"))
                    row.Item("Col4") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleImponibile"))
                    row.Item("Col5") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleImposta"))
                    row.Item("Col6") = String.Format("{0:N" & SQL_intNumDecTotDoc() & "}", ds1.Tables(0).Rows(k).Item("TotaleIvato"))
                    Tabella.Rows.Add(row)

                Next
            End If

            ' The table is added to the DataSet only once it is complete. The wait form and cursor
            ' are reset before the report dialog opens.
            DsElenco.Tables.Add(Tabella)
            ''############################


            My.Forms.Attendere.Close()
            Cursor = Cursors.Default
            ' The report receives a new DataSet on each call and is shown modally.
            Dim visStampaDoc As New StampaDettagliDocumenti
            visStampaDoc.StampaElenco(DsElenco)
            visStampaDoc.ShowDialog()


        Catch ex As Exception
            ' On any failure the wait form is closed and the cursor restored, and the error is
            ' logged and shown instead of the report.
            My.Forms.Attendere.Close()
            Cursor = Cursors.Default
            Call LogErrore(ex)
            MessageBox.Show("Errore durante la creazione della stampa dei dettagli." & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub btnFattPA_Click(sender As Object, e As EventArgs) Handles btnFattPA.Click
        GeneraFattElettronica()
    End Sub

    ''' <summary>
    ''' Collects the valid document IDs from the selected rows into CollectionDocSelect and passes
    ''' that same collection object to GenFattSelezionate, shown modally. With a single document, it
    ''' then restores the selection. The Finally clause empties the collection whether the method
    ''' finishes, exits early or fails, so nothing stays in it between calls.
    ''' </summary>
    Public Sub GeneraFattElettronica()
        Try
            If dgElenco.RowCount = 0 Then Exit Sub
            ' A zero ModuloFatturaElettronica stops the procedure, with the message that the
            ' module is not enabled.
            If ModuloFatturaElettronica = 0 Then
                MessageBox.Show("Modulo non abilitato!", "Fatturazione elettronica", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Emptied first as well, so each run starts from an empty collection.
            CollectionDocSelect.Clear()
            For Each SelectedRow As DataGridViewRow In dgElenco.SelectedRows
                If Not SelectedRow.IsNewRow Then
                    Dim rawValue As Object = SelectedRow.Cells("IDDocumento").Value
                    Dim idDoc As Integer = 0

                    ' Empty cells and DBNull are skipped. The value is then parsed from its text
                    ' form: "17" adds 17, while "abc", 0 or a negative number are left out.
                    If rawValue IsNot Nothing AndAlso rawValue IsNot DBNull.Value Then
                        If Integer.TryParse(Convert.ToString(rawValue), idDoc) AndAlso idDoc > 0 Then
                            CollectionDocSelect.Add(idDoc)
                        End If
                    End If
                End If
            Next

            If CollectionDocSelect.Count = 0 Then
                MessageBox.Show("Selezionare almeno un documento da generare o inviare.", "Fatturazione elettronica", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The count and the current row index are read before the dialog opens. The index is
            ' checked against Rows.Count again afterwards before it is used.
            Dim selectedCount As Integer = CollectionDocSelect.Count
            Dim currentDocIndex As Integer = -1
            If dgElenco.CurrentRow IsNot Nothing Then
                currentDocIndex = dgElenco.CurrentRow.Index
            End If

            ' The Using block disposes the dialog once ShowDialog returns.
            Using frmGenFatt As New GenFattSelezionate
                frmGenFatt.Owner = Me
                frmGenFatt.CollectionDocSelect = CollectionDocSelect
                frmGenFatt.ShowDialog()
            End Using


            ' Only a single-document run reselects the row at the stored index. A multiple
            ' selection is left as the dialog leaves it.
            If selectedCount = 1 AndAlso currentDocIndex >= 0 AndAlso currentDocIndex < dgElenco.Rows.Count Then

                dgElenco.ClearSelection()
                dgElenco.Rows(currentDocIndex).Selected = True

                ' Assigning a hidden cell to CurrentCell throws, so the visible Numerazione cell
                ' is preferred. Otherwise the first visible cell of the row is used.
                If dgElenco.Columns.Contains("Numerazione") AndAlso dgElenco.Columns("Numerazione").Visible Then
                    dgElenco.CurrentCell = dgElenco.Rows(currentDocIndex).Cells("Numerazione")
                Else
                    For Each cell As DataGridViewCell In dgElenco.Rows(currentDocIndex).Cells
                        If cell.OwningColumn IsNot Nothing AndAlso cell.OwningColumn.Visible Then
                            dgElenco.CurrentCell = cell
                            Exit For
                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            ' The error is logged and then shown to the user with the exception text.
            Call LogErrore(ex)

            MessageBox.Show("Errore durante l'apertura della procedura di fatturazione elettronica." & vbCrLf & ex.Message, "Fatturazione elettronica", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs even after the Exit Sub inside the Try.
            CollectionDocSelect.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' For every selected row, re-reads XMLInviato and XMLGenerato from TabElencoFatturePA with two
    ''' queries and writes them into the grid cells. There is no Try here, so a failed read reaches
    ''' the caller and leaves the later rows unrefreshed.
    ''' </summary>
    Public Sub _AggiornaColonnaInviatoGenerato()
        Dim IDDocumento As Integer
        Dim res As Integer
        Dim xmlInviato As Boolean
        Dim xmlGenerato As Boolean
        For Each i As DataGridViewRow In dgElenco.SelectedRows
            IDDocumento = i.Cells("IDDocumento").Value
            res = i.Index
            xmlInviato = cl.sqlScalar_bit("SELECT XMLInviato FROM TabElencoFatturePA WHERE IDDocumento = '" & IDDocumento & "'")
            xmlGenerato = cl.sqlScalar_bit("SELECT XMLGenerato FROM TabElencoFatturePA WHERE IDDocumento = '" & IDDocumento & "'")
            dgElenco("xmlInviato", res).Value = xmlInviato
            dgElenco("XMLGenerato", res).Value = xmlGenerato
        Next
    End Sub

    ''clicco sulla Riga lnkSelezionaTutto
    Private Sub lnkSelezionaTutto_Click(sender As Object, e As EventArgs) Handles lnkSelezionaTutto.Click
        ' The link toggles the selection: more than one selected row clears it, while zero or one
        ' selected row selects everything.
        If dgElenco.SelectedRows.Count > 1 Then
            dgElenco.ClearSelection()
        Else
            dgElenco.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' MouseMove sets Honeydew on every move over the link, and MouseLeave restores WhiteSmoke,
    ''' giving a hover highlight.
    ''' </summary>
    Private Sub lnkSelezionaTutto_MouseLeave(sender As Object, e As EventArgs) Handles lnkSelezionaTutto.MouseLeave
        lnkSelezionaTutto.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub lnkSelezionaTutto_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lnkSelezionaTutto.MouseMove
        lnkSelezionaTutto.BackColor = Color.Honeydew
    End Sub

    Private Sub lnkReimpostaStatoXML_MouseLeave(sender As Object, e As EventArgs) Handles lnkReimpostaStatoXML.MouseLeave
        lnkReimpostaStatoXML.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub lnkReimpostaStatoXML_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lnkReimpostaStatoXML.MouseMove
        lnkReimpostaStatoXML.BackColor = Color.Honeydew
    End Sub

    ''' <summary>
    ''' Opens frmReimpostaXML without blocking, owned by this form, and then presets its options
    ''' while it is already visible. With several rows selected, every option is cleared so that
    ''' nothing is preselected.
    ''' </summary>
    Private Sub lnkReimpostaStatoXML_Click(sender As Object, e As EventArgs) Handles lnkReimpostaStatoXML.Click
        ''#### VISUALIZZO FORM CONFERMA
        If dgElenco.SelectedRows.Count = 0 Then
            MessageBox.Show("Selezionare almeno una riga", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frm As New frmReimpostaXML
        frm.Owner = Me
        frm.Show()
        If dgElenco.SelectedRows.Count = 1 Then
            ' The flags are read from the current row, with DBNull in any cell counted as False.
            Dim i As Integer = dgElenco.CurrentRow.Index
            Dim BitCreato, BitInviato, BitConsegnato, BitStampato As Boolean
            If dgElenco("XMLGenerato", i).Value Is DBNull.Value Then
                BitCreato = False
            Else
                BitCreato = dgElenco("XMLGenerato", i).Value
            End If
            If dgElenco("xmlInviato", i).Value Is DBNull.Value Then
                BitInviato = False
            Else
                BitInviato = dgElenco("xmlInviato", i).Value
            End If
            If dgElenco("colXMLConsegnato", i).Value Is DBNull.Value Then
                BitConsegnato = False
            Else
                BitConsegnato = dgElenco("colXMLConsegnato", i).Value
            End If
            If dgElenco("colDocStampato", i).Value Is DBNull.Value Then
                BitStampato = False
            Else
                BitStampato = dgElenco("colDocStampato", i).Value
            End If

            ' For each flag the option opposite to the stored value is checked: a document already
            ' marked generated gets opzCreatoNO, and one not yet generated gets opzCreatoSI.
            If BitCreato Then
                frm.opzCreatoSI.Checked = False
                frm.opzCreatoNO.Checked = True
            Else
                frm.opzCreatoSI.Checked = True
                frm.opzCreatoNO.Checked = False
            End If
            If BitInviato Then
                frm.opzInviatoSI.Checked = False
                frm.opzInviatoNO.Checked = True
            Else
                frm.opzInviatoSI.Checked = True
                frm.opzInviatoNO.Checked = False
            End If
            If BitConsegnato Then
                frm.opzConsegnatoSI.Checked = False
                frm.opzConsegnatoNo.Checked = True
            Else
                frm.opzConsegnatoSI.Checked = True
                frm.opzConsegnatoNo.Checked = False
            End If
            If BitStampato Then
                frm.opzStampatoSI.Checked = False
                frm.opzStampatoNo.Checked = True

            Else
                frm.opzStampatoSI.Checked = True
                frm.opzStampatoNo.Checked = False
            End If


        Else
            frm.opzCreatoNO.Checked = False
            frm.opzCreatoSI.Checked = False
            frm.opzInviatoNO.Checked = False
            frm.opzInviatoSI.Checked = False
            frm.opzConsegnatoNo.Checked = False
            frm.opzConsegnatoSI.Checked = False
            frm.opzStampatoNo.Checked = False
            frm.opzStampatoSI.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Writes BitCreato to XMLGenerato in TabElencoFatturePA for the document of each selected row,
    ''' and mirrors the value in the grid cell. The Boolean is concatenated into the SQL as the text
    ''' 'True' or 'False', so the update relies on the database converting that text to the flag
    ''' column. If a row fails, the rows already updated stay changed, and the Catch closes the
    ''' wait form, restores the cursor, and logs and shows the error.
    ''' </summary>
    Public Sub ReimpostaXMLCreato(ByVal BitCreato As Boolean)
        Try
            My.Forms.Attendere.Show()
            Cursor = Cursors.WaitCursor
            Dim IDDocumento As Integer
            Dim res As Integer

            For Each i As DataGridViewRow In dgElenco.SelectedRows
                IDDocumento = i.Cells("IDDocumento").Value
                res = i.Index
                cl._sql_comando("UPDATE TabElencoFatturePA SET [XMLGenerato] = '" & BitCreato & "' WHERE IDDocumento = '" & IDDocumento & "'")
                dgElenco("XMLGenerato", res).Value = BitCreato
            Next
            My.Forms.Attendere.Close()
            Cursor = Cursors.Default
            MessageBox.Show("Operazione completata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            My.Forms.Attendere.Close()
            Cursor = Cursors.Default
            Call LogErrore(ex)
            MessageBox.Show("Operazione non completata: alcuni documenti potrebbero non essere stati aggiornati." & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


End Class
