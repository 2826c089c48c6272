Partial Public Class ArchivioDocumenti
    Inherits Form

    ''' <summary>
    ''' Keeps the form-level fields intIDDoc, intIDAnagraficaDoc and intTipoDocumento in step with
    ''' the row just entered, then sets which of the three generate buttons can be used. Other
    ''' methods read these fields. AggiornaRigaModificata queries by intIDDoc, so a refresh targets
    ''' the document of the last row entered or opened.
    ''' </summary>
    Private Sub dgElenco_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgElenco.RowEnter

        ' Any exception is swallowed here, for example a cell value that can't convert to a
        ' field's type. The buttons and their colours then stay as the previous row left them.
        Try
            ' An empty grid has no row to read, so the buttons keep their current state.
            If dgElenco.RowCount = 0 Then Exit Sub
            intIDDoc = dgElenco.Item("IDDocumento", e.RowIndex).Value
            intIDAnagraficaDoc = dgElenco.Item("IDAnagrafica", e.RowIndex).Value
            intTipoDocumento = dgElenco.Item("TipoDocumento", e.RowIndex).Value
            ' When the id is 0 the whole Select is skipped and the buttons keep the state of the
            ' previous row. Only the recolouring loop below still runs.
            If Not intIDDoc = 0 Then

                ' Every case keeps the same rule. If SQL_RicavaIDDocGenerato returns a non-zero
                ' id, the document already has a follow-up and all three buttons are disabled;
                ' otherwise its type decides. For example, a Preventivo (1) with nothing generated
                ' enables only Fattura, an Ordine (4) enables only Fattura Acq, and a DDT (7)
                ' enables both DDT and Fattura.
                Select Case intTipoDocumento
                    Case 1 'Preventivo
                        ' Exit Select skips the type-specific settings below, so the all-disabled
                        ' state set in this branch is final.
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False
                    ' A generic invoice never enables any generate button, whether or not a
                    ' follow-up exists, because both branches disable all three.
                    Case 2 'Fattura Generica
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False
                    Case 4 'Ordine
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = True
                    ' Documento Amm, like DDT (7) and Rev.Fiscale (8), can still be turned into
                    ' either a DDT or an invoice.
                    Case 6 'Documento Amm
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = True
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False
                    Case 7 'DDT
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = True
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False
                    Case 8 'Rev.Fiscale
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select

                        End If
                        btnGeneraDDT.Enabled = True
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False
                    ' Types 2, 3, 9, 10, 12, 13 and 14 end with all buttons disabled in both
                    ' branches, so for them the lookup changes nothing.
                    Case 12 'Preventivo Riparazione
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select

                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False
                    Case 5 'Contratto
                        ' Operator precedence reads this as (Not (A = 0)) And (B = 0). A contract
                        ' is locked only when it has a generated document and
                        ' SQL_SommaQtaDaConsegnare returns 0. A contract with a follow-up but a
                        ' remaining quantity of, say, 3 keeps DDT and Fattura enabled. Both calls
                        ' always run, because And does not short-circuit.
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 And SQL_SommaQtaDaConsegnare(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = True
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False


                    Case 3 'Fattura ACQ
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If

                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False

                    Case 10 'Carico da Fatt ACQ
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False
                    ' A DDT from a supplier enables only Fattura Acq, the same as Ordine (4).
                    Case 11 'DDT DA FORNITORE
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = True
                    Case 13 'Nota Acc Fornitore
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False


                    Case 14 'Ordine Fornitore
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False

                    Case 9 'Mov Scarico Magazzino
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False
                        btnGeneraDDT.Enabled = False

                    ' A Scheda Int enables only the Fattura button.
                    Case 16 'Scheda Int
                        If Not SQL_RicavaIDDocGenerato(intIDDoc) = 0 Then
                            btnGeneraDDT.Enabled = False
                            btnGeneraFatt.Enabled = False
                            btnGeneraFattAcq.Enabled = False
                            Exit Select
                        End If
                        btnGeneraFatt.Enabled = True
                        btnGeneraFattAcq.Enabled = False
                        btnGeneraDDT.Enabled = False

                    ' Unlisted types get no generate button. These include 15, 17, 20 and 21,
                    ' which VisualizzaDoc can still open.
                    Case Else
                        btnGeneraDDT.Enabled = False
                        btnGeneraFatt.Enabled = False
                        btnGeneraFattAcq.Enabled = False
                End Select
            End If

            ' Recolours every Button in panelPulsanti, not only the three generate buttons. Any
            ' other button disabled elsewhere also gets the inactive colour each time a row is
            ' entered.
            For Each Control As Control In panelPulsanti.Controls()
                If TypeOf (Control) Is Button Then
                    If Control.Enabled = True Then
                        Control.BackColor = Color.GhostWhite
                    Else
                        Control.BackColor = SystemColors.InactiveCaption
                    End If
                End If
            Next
        Catch ex As Exception
        End Try




    End Sub

    ''' <summary>
    ''' Double-click calls VisualizzaDoc without a Try, so unlike btnModifica an exception raised
    ''' there is not caught in this handler.
    ''' </summary>
    Private Sub dgElenco_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElenco.CellDoubleClick
        VisualizzaDoc()
    End Sub
    Private Sub btnModifica_Click(sender As System.Object, e As System.EventArgs) Handles btnModifica.Click
        Try
            VisualizzaDoc()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Opens the current row's document in the editor for its type. When the current cell is in the
    ''' StatoDocumento column and the document has a generated follow-up, it opens that follow-up
    ''' instead. It also sets the shared intIDDoc from the current row, so a later
    ''' AggiornaRigaModificata refreshes this document.
    ''' </summary>
    Sub VisualizzaDoc()
        If dgElenco.RowCount = 0 Then
            MessageBox.Show("Nessun documento da modificare!")
            Exit Sub
        End If

        Dim intColonna As Integer
        ' The column index is read first because it decides below whether the click was on the
        ' status column.
        intColonna = dgElenco.CurrentCell.ColumnIndex
        Dim intRow As Integer
        intRow = dgElenco.CurrentRow.Index
        intIDDoc = dgElenco.Item("IDDocumento", intRow).Value
        ' This local intTipoDocumento hides the form-level field of the same name, so the value
        ' set by RowEnter is left untouched.
        Dim intTipoDocumento As Integer
        Dim strIDDocGenerato As Integer
        Dim strStatoDocumento As String
        Dim intTipoDocGen As Integer
        Dim bitDocAperto As Boolean = False

        intTipoDocumento = dgElenco.Item("TipoDocumento", intRow).Value
        Dim strTipoFattura As String = Nothing
        ' A row whose IDDocumento is 0 has nothing to open.
        If intIDDoc = 0 Then
            MessageBox.Show("Selezionare un documento!")
            Exit Sub
        End If
        Dim intCellaSelez As Integer
        ' Remembered so that the same row can be selected again after the editor has been opened.
        intCellaSelez = dgElenco.CurrentRow.Index
        Me.Cursor = Cursors.WaitCursor
        Attendere.Show()

        'Qui controllo se sono posizionato sulla colonna StatoDocumento e se ho IDtipodocgenerato
        If intColonna = dgElenco.Rows(intRow).Cells("StatoDocumento").ColumnIndex Then
            ' Value.ToString turns a DBNull status into an empty string, which never matches the
            ' multi-document text below.
            strStatoDocumento = dgElenco.Item("StatoDocumento", intRow).Value.ToString()
            strIDDocGenerato = SQL_RicavaIDDocGenerato(intIDDoc)
            ' bitDocAperto records that the status branch handled the click, so the fallback
            ' Select below does not also open the selected document.
            If Not strIDDocGenerato = 0 Then
                bitDocAperto = True
                'SE UTILIZZATO IN PIù DOCUMENTI
                If strStatoDocumento = "Incluso In: più Documenti" Then
                    ' When the status says the document is included in several documents, a single
                    ' generated id is not enough. RiepilogoDocInclusi is shown modally with the
                    ' selected document's id and type.
                    Dim riepilogoDoc As New RiepilogoDocInclusi
                    riepilogoDoc.Inizializza(Me, intIDDoc, intTipoDocumento)
                    riepilogoDoc.ShowDialog()
                Else
                    ' The editor is chosen by the generated document's type, not the selected
                    ' one's. For example, clicking the status of a Preventivo whose follow-up is
                    ' type 2 reads the invoice type with SQL_RicavaTipoFatt and opens the
                    ' follow-up with ApriDocumentoDiVendita.
                    intTipoDocGen = SQL_RicavaIDTipoDocGenerato(intIDDoc)

                    Select Case intTipoDocGen
                        Case 12 'Preventivo Riparazione
                            ' strTipoFattura is still Nothing here; only the type 2 branch fills
                            ' it.
                            AperturaForm.ApriDocumentoDiVendita(Me, strIDDocGenerato, intTipoDocGen, strTipoFattura)
                        Case 2 'Fattura Generica
                            strTipoFattura = SQL_RicavaTipoFatt(strIDDocGenerato)
                            AperturaForm.ApriDocumentoDiVendita(Me, strIDDocGenerato, intTipoDocGen, strTipoFattura)

                        Case 8 'Rev.Fiscale
                            AperturaForm.ApriVenditaBanco(Me, strIDDocGenerato)

                        Case 10 'Carico da Fatt ACQ
                            AperturaForm.ApriRegFattCarico(Me, strIDDocGenerato, intTipoDocGen)

                        Case 11 'DDT DA FORNITORE
                            AperturaForm.ApriDDTDaFornitore(Me, strIDDocGenerato)

                        Case 15 'Mov Carico Non Fiscale
                            AperturaForm.ApriMovCaricoNonFiscale(Me, strIDDocGenerato, intTipoDocGen)


                        Case 16 'Scheda Int
                            AperturaForm.ApriSkIntervento(Me, strIDDocGenerato, intTipoDocGen)

                        Case 17 'Reso da Cliente
                            AperturaForm.ApriResoDaCliente(Me, strIDDocGenerato, intTipoDocGen)

                        Case 20
                            AperturaForm.ApriDocSpostamentoMagazzino(Me, strIDDocGenerato, False)
                        Case Else
                            AperturaForm.ApriDocumentoDiVendita(Me, strIDDocGenerato, intTipoDocGen, strTipoFattura)
                    End Select
                End If
            End If
        End If
        ' Reached when the current cell is outside StatoDocumento or when SQL_RicavaIDDocGenerato
        ' returned 0. The selected document then opens in the editor for its own type.
        If Not bitDocAperto Then
            Select Case intTipoDocumento
                Case 12 'Preventivo Riparazione
                    AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, intTipoDocumento, strTipoFattura)
                Case 2
                    ' Only invoices (type 2) need their invoice type looked up before the sales
                    ' editor opens.
                    strTipoFattura = SQL_RicavaTipoFatt(intIDDoc)
                    AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, intTipoDocumento, strTipoFattura)
                Case 8
                    AperturaForm.ApriVenditaBanco(Me, intIDDoc)
                Case 10 'Carico da Fatt ACQ
                    AperturaForm.ApriRegFattCarico(Me, intIDDoc, intTipoDocumento)
                Case 15 'Mov Carico Non Fiscale
                    AperturaForm.ApriMovCaricoNonFiscale(Me, intIDDoc, intTipoDocumento)
                Case 11 'DDT DA FORNITORE
                    AperturaForm.ApriDDTDaFornitore(Me, intIDDoc)
                Case 3 'Fatt Acquisto
                    AperturaForm.ApriFatturaFornitore(Me, intIDDoc)

                Case 13 'nota acc fornitore
                    AperturaForm.ApriRegNotaAccFornitore(Me, intIDDoc)
                Case 16 'Scheda Int
                    AperturaForm.ApriSkIntervento(Me, intIDDoc, intTipoDocumento)
                Case 17 'Reso da Cliente
                    AperturaForm.ApriResoDaCliente(Me, intIDDoc, intTipoDocumento)
                Case 20 'MOV SP MAG
                    AperturaForm.ApriDocSpostamentoMagazzino(Me, intIDDoc, False)
                Case 21 'SCARICOMAG
                    AperturaForm.ApriDocScarico_NonFiscale(Me, intIDDoc, intTipoDocumento)
                ' Any type without an editor of its own, such as Preventivo (1) or DDT (7), opens
                ' in the generic sales document editor with no invoice type.
                Case Else
                    AperturaForm.ApriDocumentoDiVendita(Me, intIDDoc, intTipoDocumento, Nothing)
            End Select
        End If
        ' The cursor and the Attendere form go back to normal only here, at the end of the method.
        Me.Cursor = Cursors.Default
        Attendere.Close()
        ' Row 0 is deselected and the remembered row is selected again, so the highlight returns
        ' to the row that was opened. This relies on the grid still having the rows it had at the
        ' start.
        dgElenco.Rows(0).Selected = False
        dgElenco.Rows(intCellaSelez).Selected = True

    End Sub

    ''' <summary>
    ''' Reloads the document named by the shared intIDDoc from TabDocumenti and writes its values
    ''' into the grid's current row. An edited document then shows its new data without refiltering
    ''' the whole list. The caller must leave the current row on that same document, because the row
    ''' and the id are never compared.
    ''' </summary>
    Sub AggiornaRigaModificata()
        ' Any failure is swallowed, such as a missing column or a DBNull in a field copied without
        ' a check. The copy stops at that column, and the cells after it keep their old values.
        Try
            'Aggiornare o riga attiva. SE Modifico un documento devo riaggiornare la riga anche sul datagrid
            Dim intRowSelect As Integer
            Dim strSQL As String
            Dim intIDUtente As Integer
            Dim intIDAgente As Integer
            Dim intIDAnagrafica As Integer
            Dim intIDTipoDocGenerato As Integer
            Dim strNumFattFornitore As String
            Dim dtDataFattFornitore As Date
            Dim strNumDDT As String
            Dim dtDataDDT As Date
            Dim strNumerazione As String
            Dim strRifOrdine As String
            Dim strOra As String
            Dim strIDCassa As String
            Dim dtDataDocumento As Date
            Dim strDescrizioneDoc As String
            Dim strRgSociale_Nominativo As String
            Dim strCodDocumento As String
            Dim strPiva As String
            Dim strCodiceFiscale As String
            Dim strStatoDocumento As String
            Dim strAnnoDocumento As Object
            Dim strModalitàPagamento As String
            Dim strTotaleImponibile As Object
            Dim strTotaleIVA As Object
            Dim strTotaleIvato As Object
            Dim strNettoAPagare As Object
            Dim strTotaleCosto As Object
            Dim sngpercSuImponRitAcc As Single
            Dim sngRitAcconto As Single
            Dim sngContante As Single
            Dim sngResto As Single
            Dim decTotaleSaldato As Decimal
            Dim strTotaleSaldoResiduo As Object
            Dim strEsportato As Object
            Dim decAcconto As Decimal
            Dim strPagato As Object

            Dim strScontrinoEmesso As Object
            intRowSelect = dgElenco.CurrentRow.Index
            Dim dsrRecord As New DataSet
            ' The id is placed into the SQL text as a quoted literal.
            strSQL = "SELECT * FROM TabDocumenti WHERE IDDocumento ='" & intIDDoc & "'"
            dsrRecord = cl._DataSet(strSQL, "TabDocumenti")
            ' Each returned row is written into the same grid row, so with several rows the last
            ' one's values remain. With no rows, the grid row is left unchanged.
            For i = 0 To dsrRecord.Tables(0).Rows.Count - 1
                ' A DBNull id becomes Nothing, which for an Integer is 0, so the grid shows 0
                ' rather than an empty cell.
                If dsrRecord.Tables(0).Rows(i).Item("IDUtente") Is DBNull.Value Then
                    intIDUtente = Nothing
                Else
                    intIDUtente = dsrRecord.Tables(0).Rows(i).Item("IDUtente")
                End If
                dgElenco.Item("IDUtente", intRowSelect).Value = intIDUtente
                If dsrRecord.Tables(0).Rows(i).Item("IDAgente") Is DBNull.Value Then
                    intIDAgente = Nothing
                Else
                    intIDAgente = dsrRecord.Tables(0).Rows(i).Item("IDAgente")
                End If
                dgElenco.Item("IDAgente", intRowSelect).Value = intIDAgente
                If dsrRecord.Tables(0).Rows(i).Item("IDAnagrafica") Is DBNull.Value Then
                    intIDAnagrafica = Nothing
                Else
                    intIDAnagrafica = dsrRecord.Tables(0).Rows(i).Item("IDAnagrafica")
                End If
                dgElenco.Item("IDAnagrafica", intRowSelect).Value = intIDAnagrafica
                If dsrRecord.Tables(0).Rows(i).Item("NumFattFornitore") Is DBNull.Value Then
                    strNumFattFornitore = ""
                Else
                    strNumFattFornitore = Trim(dsrRecord.Tables(0).Rows(i).Item("NumFattFornitore"))
                End If
                dgElenco.Item("NumFattFornitore", intRowSelect).Value = strNumFattFornitore
                ' Nothing for a Date is Date.MinValue (01/01/0001), so a missing supplier invoice
                ' date is written as that value rather than left empty.
                If dsrRecord.Tables(0).Rows(i).Item("DataFattFornitore") Is DBNull.Value Then
                    dtDataFattFornitore = Nothing
                Else
                    dtDataFattFornitore = dsrRecord.Tables(0).Rows(i).Item("DataFattFornitore")
                End If
                dgElenco.Item("DataFattFornitore", intRowSelect).Value = dtDataFattFornitore
                If dsrRecord.Tables(0).Rows(i).Item("NumDDT") Is DBNull.Value Then
                    strNumDDT = Nothing
                Else
                    strNumDDT = dsrRecord.Tables(0).Rows(i).Item("NumDDT")
                End If
                dgElenco.Item("NumDDT", intRowSelect).Value = strNumDDT
                If dsrRecord.Tables(0).Rows(i).Item("DataDDT") Is DBNull.Value Then
                    dtDataDDT = Nothing
                Else
                    dtDataDDT = dsrRecord.Tables(0).Rows(i).Item("DataDDT")
                End If
                dgElenco.Item("DataDDT", intRowSelect).Value = dtDataDDT
                ' ToString turns DBNull into an empty string, so these text columns need no
                ' explicit null check.
                strNumerazione = Trim(dsrRecord.Tables(0).Rows(i).Item("Numerazione").ToString())
                dgElenco.Item("Numerazione", intRowSelect).Value = strNumerazione
                strRifOrdine = Trim(dsrRecord.Tables(0).Rows(i).Item("RifOrdine").ToString)
                ' The grid column for RifOrdine is named Col_RifOrdine, unlike the other columns,
                ' whose names match the table's.
                dgElenco.Item("Col_RifOrdine", intRowSelect).Value = strRifOrdine
                strOra = Trim(dsrRecord.Tables(0).Rows(i).Item("Ora").ToString())
                dgElenco.Item("Ora", intRowSelect).Value = strOra
                ' IDCassa, CodDocumento and StatoDocumento are written only when not null. A null
                ' in the table leaves the cell's earlier value in place.
                If Not dsrRecord.Tables(0).Rows(i).Item("IDCassa") Is DBNull.Value Then
                    strIDCassa = dsrRecord.Tables(0).Rows(i).Item("IDCassa")
                    dgElenco.Item("IDCassa", intRowSelect).Value = strIDCassa
                End If
                ' DataDocumento has no null check. A DBNull here throws, and the Catch then skips
                ' every column after it.
                dtDataDocumento = dsrRecord.Tables(0).Rows(i).Item("DataDocumento")
                dgElenco.Item("DataDocumento", intRowSelect).Value = dtDataDocumento
                strDescrizioneDoc = Trim(dsrRecord.Tables(0).Rows(i).Item("DescrizioneDoc").ToString)
                dgElenco.Item("DescrizioneDoc", intRowSelect).Value = strDescrizioneDoc
                strRgSociale_Nominativo = Trim(dsrRecord.Tables(0).Rows(i).Item("RagSociale_Nominativo").ToString)
                dgElenco.Item("RagSociale_Nominativo", intRowSelect).Value = strRgSociale_Nominativo
                If Not dsrRecord.Tables(0).Rows(i).Item("CodDocumento") Is DBNull.Value Then
                    strCodDocumento = Trim(dsrRecord.Tables(0).Rows(i).Item("CodDocumento").ToString)
                    dgElenco.Item("CodDocumento", intRowSelect).Value = strCodDocumento
                End If
                strPiva = Trim(dsrRecord.Tables(0).Rows(i).Item("Piva").ToString)
                dgElenco.Item("Piva", intRowSelect).Value = strPiva
                strCodiceFiscale = Trim(dsrRecord.Tables(0).Rows(i).Item("CodiceFiscale").ToString)
                dgElenco.Item("CodiceFiscale", intRowSelect).Value = strCodiceFiscale
                If Not dsrRecord.Tables(0).Rows(i).Item("StatoDocumento") Is DBNull.Value Then
                    strStatoDocumento = dsrRecord.Tables(0).Rows(i).Item("StatoDocumento").ToString
                    dgElenco.Item("StatoDocumento", intRowSelect).Value = Trim(strStatoDocumento)
                End If
                ' These values are copied as Object, so a DBNull goes straight into the cell.
                strAnnoDocumento = dsrRecord.Tables(0).Rows(i).Item("AnnoDocumento")
                dgElenco.Item("AnnoDocumento", intRowSelect).Value = strAnnoDocumento
                strModalitàPagamento = Trim(dsrRecord.Tables(0).Rows(i).Item("ModalitàPagamento").ToString)
                dgElenco.Item("ModalitàPagamento", intRowSelect).Value = strModalitàPagamento
                strTotaleImponibile = dsrRecord.Tables(0).Rows(i).Item("TotaleImponibile")
                dgElenco.Item("TotaleImponibile", intRowSelect).Value = strTotaleImponibile
                strTotaleIVA = dsrRecord.Tables(0).Rows(i).Item("TotaleIVA")
                dgElenco.Item("TotaleIVA", intRowSelect).Value = strTotaleIVA
                strTotaleIvato = dsrRecord.Tables(0).Rows(i).Item("TotaleIvato")
                dgElenco.Item("TotaleIvato", intRowSelect).Value = strTotaleIvato
                strNettoAPagare = dsrRecord.Tables(0).Rows(i).Item("NettoAPagare")
                dgElenco.Item("NettoAPagare", intRowSelect).Value = strNettoAPagare
                strTotaleCosto = dsrRecord.Tables(0).Rows(i).Item("TotaleCosto")
                dgElenco.Item("TotaleCosto", intRowSelect).Value = strTotaleCosto
                ' Nullable numeric amounts default to 0 instead, so these cells never receive
                ' DBNull.
                If dsrRecord.Tables(0).Rows(i).Item("percSuImponRitAcc") Is DBNull.Value Then
                    sngpercSuImponRitAcc = 0
                Else
                    sngpercSuImponRitAcc = dsrRecord.Tables(0).Rows(i).Item("percSuImponRitAcc")
                End If
                dgElenco.Item("percSuImponRitAcc", intRowSelect).Value = sngpercSuImponRitAcc

                If dsrRecord.Tables(0).Rows(i).Item("RitAcconto") Is DBNull.Value Then
                    sngRitAcconto = 0
                Else
                    sngRitAcconto = dsrRecord.Tables(0).Rows(i).Item("RitAcconto")
                End If
                dgElenco.Item("RitAcconto", intRowSelect).Value = sngRitAcconto
                If dsrRecord.Tables(0).Rows(i).Item("Contante") Is DBNull.Value Then
                    sngContante = 0
                Else
                    sngContante = dsrRecord.Tables(0).Rows(i).Item("Contante")
                End If
                dgElenco.Item("Contante", intRowSelect).Value = sngContante
                If dsrRecord.Tables(0).Rows(i).Item("Resto") Is DBNull.Value Then
                    sngResto = 0
                Else
                    sngResto = dsrRecord.Tables(0).Rows(i).Item("Resto")
                End If
                dgElenco.Item("Resto", intRowSelect).Value = sngResto
                If dsrRecord.Tables(0).Rows(i).Item("TotaleSaldato") Is DBNull.Value Then
                    decTotaleSaldato = 0
                Else
                    decTotaleSaldato = dsrRecord.Tables(0).Rows(i).Item("TotaleSaldato")
                End If
                dgElenco.Item("TotaleSaldato", intRowSelect).Value = decTotaleSaldato
                strTotaleSaldoResiduo = dsrRecord.Tables(0).Rows(i).Item("TotaleSaldoResiduo")
                dgElenco.Item("TotaleSaldoResiduo", intRowSelect).Value = strTotaleSaldoResiduo
                strEsportato = dsrRecord.Tables(0).Rows(i).Item("Esportato")
                dgElenco.Item("Esportato", intRowSelect).Value = strEsportato
                If dsrRecord.Tables(0).Rows(i).Item("Acconto") Is DBNull.Value Then
                    decAcconto = 0
                Else
                    decAcconto = dsrRecord.Tables(0).Rows(i).Item("Acconto")
                End If
                dgElenco.Item("Acconto", intRowSelect).Value = decAcconto

                strPagato = dsrRecord.Tables(0).Rows(i).Item("Pagato")
                dgElenco.Item("Pagato", intRowSelect).Value = strPagato
                If dsrRecord.Tables(0).Rows(i).Item("IDTipoDocGenerato") Is DBNull.Value Then
                    intIDTipoDocGenerato = 0
                Else
                    intIDTipoDocGenerato = dsrRecord.Tables(0).Rows(i).Item("IDTipoDocGenerato")
                End If
                dgElenco.Item("IDTipoDocGenerato", intRowSelect).Value = intIDTipoDocGenerato
                strScontrinoEmesso = dsrRecord.Tables(0).Rows(i).Item("ScontrinoEmesso")
                dgElenco.Item("ScontrinoEmesso", intRowSelect).Value = strScontrinoEmesso
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Deletes one document through SQL_ProcEliminazioneDocumento, then calls FiltraRecord to
    ''' reload the list so the deleted row disappears. The type passed along is read from the grid
    ''' row holding the id argument, or from the current row when no row holds it. The parameter
    ''' hides the form-level intIDDoc.
    ''' </summary>
    Sub EliminaDoc(ByVal intIDDoc As Integer)
        Dim intRowSelect As Integer
        Dim intTipoDocumento As Integer
        intRowSelect = dgElenco.CurrentRow.Index
        For Each rigaDoc As DataGridViewRow In dgElenco.Rows
            If Convert.ToString(rigaDoc.Cells("IDDocumento").Value) = intIDDoc.ToString() Then
                intRowSelect = rigaDoc.Index
                Exit For
            End If
        Next
        intTipoDocumento = dgElenco.Item("TipoDocumento", intRowSelect).Value
        ModSQL_AggDocumenti.SQL_ProcEliminazioneDocumento(intIDDoc, intTipoDocumento)

        'Se ho cancellato in delle sottoarea
        'faccio la ricerca generale
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Collects the ids of all selected rows and refuses to go on when the demo limit flag is set
    ''' or the checked document already has a follow-up. After a Yes confirmation it deletes each id
    ''' through EliminaDoc. CollectionDocSelect is cleared on every exit, so ids never carry over to
    ''' the next click.
    ''' </summary>
    Private Sub btnElimina_Click(sender As System.Object, e As System.EventArgs) Handles btnElimina.Click

        CollectionDocSelect.Clear()
        ' verDemoLimitIns blocks deletion before any selection is read.
        If verDemoLimitIns = True Then

            MessageBox.Show("Nella versione di valutazione non è possibile eliminare i documenti regìstrati!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim intIDDocSel As Integer
        If dgElenco.RowCount = 0 Then Exit Sub
        ' After the loop, intIDDocSel holds the id of the last row enumerated from SelectedRows.
        ' With a single selection, that is the selected document.
        ' The follow-up check runs on every id. When one has a generated document, the message
        ' names it through SQL_RicavaTipoDocGenerato and nothing is deleted.
        For Each riga As DataGridViewRow In dgElenco.SelectedRows
            intIDDocSel = riga.Cells("IDDocumento").Value
            CollectionDocSelect.Add(intIDDocSel)
            If Not SQL_RicavaIDDocGenerato(intIDDocSel) = 0 Then
                MessageBox.Show("Il documento selezionato è incluso nel documento " & vbCrLf & vbCrLf & SQL_RicavaTipoDocGenerato(intIDDocSel) & vbCrLf & "Per procedere è necessario annullare il documento generato ", "Eliminazione Documento non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                CollectionDocSelect.Clear()
                Exit Sub
            End If
        Next

        If Not CollectionDocSelect.Count = 0 Then
            ' A single selected row gets a singular prompt and is deleted by its id directly.
            ' Several rows get a prompt with the count; for three rows it asks about "3 voci".
            If CollectionDocSelect.Count = 1 Then
                If MessageBox.Show("Eliminare il Documento corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        Attendere.Show()
                        EliminaDoc(intIDDocSel)

                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                        MessageBox.Show(ex.Message, "Eliminazione Documento", MessageBoxButtons.OK, MessageBoxIcon.Error)


                    End Try
                Else
                    CollectionDocSelect.Clear()
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Procedere con l'eliminazione delle " & CollectionDocSelect.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Try
                        Me.Cursor = Cursors.WaitCursor
                        Attendere.Show()
                        ' Each EliminaDoc call runs FiltraRecord, so the grid is refiltered after
                        ' every deletion. EliminaDoc reads the type from the grid row holding
                        ' each id.
                        Dim strErrori As String = ""
                        For Each objIDDoc As Object In CollectionDocSelect
                            Try
                                EliminaDoc(CInt(objIDDoc))
                            Catch exDoc As Exception
                                strErrori &= objIDDoc.ToString() & ": " & exDoc.Message & vbCrLf
                            End Try
                        Next
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                        If Not strErrori = "" Then
                            MessageBox.Show("Impossibile eliminare i documenti:" & vbCrLf & strErrori, "Eliminazione Documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                        MessageBox.Show(ex.Message, "Eliminazione Documento", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                Else
                    CollectionDocSelect.Clear()
                    Exit Sub
                End If

            End If
        End If
        ' Reached after a confirmed deletion or when nothing was selected.
        CollectionDocSelect.Clear()
    End Sub

    ''' <summary>
    ''' Binds cmbOperatore to the UTENTI table of the data set returned by SQL_DSTabUTENTI. It shows
    ''' NomeUtente and uses IDUtente as the selected value.
    ''' </summary>
    Sub PopolaUtenti()
        'Utenti
        Dim dsrUtente As DataSet = SQL_DSTabUTENTI(Nothing, "IDUtente")
        cmbOperatore.DataSource = dsrUtente.Tables("UTENTI")
        cmbOperatore.DisplayMember = ("NomeUtente")
        cmbOperatore.ValueMember = "IDUtente"
    End Sub
    ''' <summary>
    ''' GotFocus calls YellowColor and LostFocus calls WhiteColor, so txtNumDoc and cmbAnno1 change
    ''' appearance only while they hold the focus.
    ''' </summary>
    Private Sub txtNumDoc_GotFocus(sender As Object, e As EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub

    Private Sub txtNumDoc_LostFocus(sender As Object, e As EventArgs) Handles txtNumDoc.LostFocus
        WhiteColor(txtNumDoc)
    End Sub
    Private Sub cmbAnno1_GotFocus(sender As Object, e As EventArgs) Handles cmbAnno1.GotFocus
        VariabiliGlobali.YellowColor(cmbAnno1)
    End Sub

    Private Sub cmbAnno1_LostFocus(sender As Object, e As EventArgs) Handles cmbAnno1.LostFocus
        VariabiliGlobali.WhiteColor(cmbAnno1)
    End Sub

    Private Sub cmbAnno1_TextChanged(sender As Object, e As EventArgs) Handles cmbAnno1.TextChanged

    End Sub


    ''' <summary>
    ''' Pressing Enter in the number box or the year combo runs the filter at once, without waiting
    ''' for a selection change.
    ''' </summary>
    Private Sub txtNumDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumDoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub

    Private Sub cmbAnno1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAnno1.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub

    Private Sub cmbAnno1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectedIndexChanged
        ' A selection change in cmbAnno1 filters only while bitAvviaFiltro is True. While it is
        ' False, a change made by the user or by code reloads nothing.
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a month, not when code sets the
    ''' selection. Filling or resetting cmbFiltraMese in code therefore does not trigger a reload.
    ''' </summary>
    Private Sub cmbFiltraMese_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFiltraMese.SelectionChangeCommitted
        FiltraRecord()
    End Sub

End Class
