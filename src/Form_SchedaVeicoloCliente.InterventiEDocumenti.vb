Imports System.IO

Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    Private Sub btnEliminaIntervento_Click(sender As Object, e As EventArgs) Handles btnEliminaIntervento.Click
        Try
            ' With no vehicle id in the text box there is nothing to delete, so the click is
            ' ignored. Any error from the deletion ends in an auto-closing message that names this
            ' handler.
            If Len2(txtIDVeicolo.Text) = 0 Then Exit Sub
            EliminaIntervento()
        Catch ex As Exception
            MessageBoxAutoClose.Show("Errore in: Sub btnEliminaIntervento_Click" & vbCrLf & ex.Message, "Attenzione")
        End Try
    End Sub

    Public Sub EliminaIntervento()
        Dim intIDTipoDoc As Integer
        Dim intIDDoc As Integer
        Dim strConferma As String
        ' The empty-grid and empty-id checks are repeated here, so the method stays guarded when
        ' it is called directly rather than from the button.
        If dgInterventi.RowCount = 0 Then Exit Sub
        If Len2(txtIDVeicolo.Text) = 0 Then Exit Sub
        ' Only a Yes answer goes on. No falls into the empty ElseIf and nothing changes.
        strConferma = MessageBox.Show("vuoi eliminare il record corrente?", "conferma eliminazione", MessageBoxButtons.YesNo)

        If strConferma = vbYes Then
            If dgInterventi.RowCount <> 0 Then
                ' Column positions are looked up by name through FnumCol, so reordering the grid
                ' columns does not change which cells are read.
                Dim IndRiga = dgInterventi.CurrentRow.Index
                Dim NumColID = FnumCol(dgInterventi, "IDDocumento_14")
                Dim NumColTipo = FnumCol(dgInterventi, "TipoDocumento_14")
                Dim NumColIDVei = FnumCol(dgInterventi, "IDVeicoloCliente_14")
                Dim NumColIDAna = FnumCol(dgInterventi, "IDAnagrafica_14")
                intIDDoc = dgInterventi.Item(NumColID, IndRiga).Value
                intIDTipoDoc = dgInterventi.Item(NumColTipo, IndRiga).Value
                ' The row's customer and vehicle are stored in the form-level variables. After a
                ' deletion, the attachment and deadline buttons therefore work on the vehicle of
                ' the deleted job.
                intIDCliente = dgInterventi.Item(NumColIDAna, IndRiga).Value
                intIDVeicoloCliente = dgInterventi.Item(NumColIDVei, IndRiga).Value

                ' A row whose document id is 0 is not a real document. The user is asked to select
                ' one, and nothing is deleted.
                If intIDDoc = 0 Then MessageBoxAutoClose.Show("Selezionare un documento!", "Attenzione") : Exit Sub

                Dim intIndex = dgInterventi.CurrentRow.Index
                ' The document is deleted by its id together with the type code read from the same
                ' row.
                SQL_ProcEliminazioneDocumento(intIDDoc, intIDTipoDoc)

                ' Row 0 is unselected and the position saved before the delete is selected again,
                ' so the highlight stays where the user was.
                dgInterventi.Rows(0).Selected = False 'deseleziono la riga 0
                dgInterventi.Rows(intIndex).Selected = True 'riseleziono la riga 

                ' The plate is taken from the vehicle list row of the job's vehicle. The vehicle list is
                ' then refreshed, and the job grid is reloaded for the same customer, vehicle and
                ' plate, with the last two filters left empty.
                Dim strtarga As String = Nothing
                For Each rigaVeicolo As DataGridViewRow In dgElencoVeicoli.Rows
                    If Convert.ToString(rigaVeicolo.Cells("col_IDVeicoloCliente").Value) = intIDVeicoloCliente.ToString Then strtarga = Convert.ToString(rigaVeicolo.Cells("col_Targa").Value) : Exit For
                Next
                FiltraRecord()
                FiltraIntervento(intIDCliente, intIDVeicoloCliente, strtarga, Nothing, Nothing)
            End If
        ElseIf strConferma = vbNo Then

        End If
    End Sub

    Private Sub txtPrezzoAcquisto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoAcquisto.KeyPress
        Dim cs As Short

        ' The typed character is turned into its code so it can be tested against ranges. Codes 48
        ' to 57 are the digits 0 to 9.
        cs = Asc(e.KeyChar)

        ' Anything below '0' is dropped unless it is Backspace, code 24, a period or a comma.
        ' Anything above '9' is dropped too, which removes letters. Example: 'a' is code 97, above
        ' 57, so it becomes 0.
        If cs < Keys.D0 And cs <> 24 And cs <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            cs = 0
        ElseIf cs > 57 Then
            cs = 0
        End If

        ' A period is turned into a comma (code 44), so both keys give the same decimal separator.
        If e.KeyChar = "." Then cs = 44

        ' A comma is refused as the first character. It is also refused once the text already
        ' holds a comma after its first position, so only one separator gets typed. Example: text
        ' "12,5" plus '.' gives 44, IndexOf returns 2, and the key is dropped.
        If txtPrezzoAcquisto.TextLength = 0 And cs = 44 Then cs = 0
        If cs = 44 And txtPrezzoAcquisto.Text.IndexOf(",") > 0 Then cs = 0

        ' The filtered code is written back, so a dropped key becomes character 0 instead of what
        ' was typed.
        e.KeyChar = Chr(cs)
    End Sub

    Private Sub txtFiltraxModello_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraxModello.GotFocus
        ' The box turns yellow while it has focus and white again when it loses focus. The other
        ' filter boxes use the same pair.
        YellowColor(txtFiltraxModello)
    End Sub
    Private Sub txtFiltraxModello_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraxModello.LostFocus
        WhiteColor(txtFiltraxModello)
    End Sub
    Private Sub txtFiltraxModello_TextChanged(sender As Object, e As EventArgs) Handles txtFiltraxModello.TextChanged
        ' Every change to the text runs FiltraRecord again, so the vehicle list narrows as the
        ' user types.
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    Private Sub txtFiltraCodMotore_TextChanged(sender As Object, e As EventArgs) Handles txtFiltraCodMotore.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtFiltraCodMotore_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraCodMotore.GotFocus
        YellowColor(txtFiltraCodMotore)
    End Sub
    Private Sub txtFiltraCodMotore_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraCodMotore.LostFocus
        WhiteColor(txtFiltraCodMotore)
    End Sub


    Public Sub PopolaCmbTipoVeicolo()
        Dim cmd_DS As String
        Dim ds As DataSet

        ' Vehicle types are loaded sorted by Descrizione. The combo shows Descrizione, and its
        ' SelectedValue is IDTipoVeicolo.
        cmd_DS = "SELECT * FROM TabVeicolo_Tipo Order by Descrizione"
        ds = cl._DataSet(cmd_DS, "TabVeicolo_Tipo")
        cmbTipoVeicolo.DataSource = ds.Tables("TabVeicolo_Tipo")
        cmbTipoVeicolo.DisplayMember = "Descrizione"
        cmbTipoVeicolo.ValueMember = "IDTipoVeicolo"
    End Sub

    Public Sub PopolaCmbMarcaAuto()
        Dim cmd_DS As String
        Dim ds As DataSet

        ' Brands come back in whatever order the query returns them. The combo shows Marca and
        ' keeps IDMarca as its value.
        cmd_DS = "SELECT * FROM TabVeicoli_Marche"
        ds = cl._DataSet(cmd_DS, "TabVeicoli_Marche")
        cmbMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    Public Sub PopolaCmbCodTariffa()
        Dim cmd_DS As String
        Dim ds As DataSet

        ' The combo shows CodTariffa and keeps IDCodTariffa as its value, both read from the same
        ' table.
        cmd_DS = "SELECT * FROM TabServiziOfferti_CodTariffa"
        ds = cl._DataSet(cmd_DS, "TabServiziOfferti_CodTariffa")
        cmbCodTariffa.DataSource = ds.Tables("TabServiziOfferti_CodTariffa")
        cmbCodTariffa.DisplayMember = "CodTariffa"
        cmbCodTariffa.ValueMember = "IDCodTariffa"
    End Sub

    Public Sub PopolaFiltroMarcaAuto()
        Dim cmd_DS As String
        Dim ds As DataSet

        ' The filter combo reads the brand table again into its own DataSet instead of sharing
        ' cmbMarca's. Picking a brand in one combo therefore does not move the other.
        cmd_DS = "SELECT * FROM TabVeicoli_Marche"
        ds = cl._DataSet(cmd_DS, "TabVeicoli_Marche")
        cmbFiltraPerMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbFiltraPerMarca.DisplayMember = "Marca"
        cmbFiltraPerMarca.ValueMember = "IDMarca"
    End Sub

    Private Sub btnVisualizzaIntervento_Click(sender As Object, e As EventArgs) Handles btnVisualizzaIntervento.Click
        ' The button and the grid double-click share one routine, so both open the selected job
        ' the same way.
        VisualizzaSkIntervento()
    End Sub
    Private Sub dgInterventi_DoubleClick(sender As Object, e As EventArgs) Handles dgInterventi.DoubleClick
        VisualizzaSkIntervento()
    End Sub

    Public Sub VisualizzaSkIntervento()
        Try
            Dim intIDTipoDoc As Integer
            Dim intIDDoc As Integer
            If dgInterventi.RowCount = 0 Then Exit Sub

            ' The job's id and type are read from the current row by column name. A row with id 0
            ' stops here with a warning.
            Dim IndRiga = dgInterventi.CurrentRow.Index
            Dim NumColID = FnumCol(dgInterventi, "IDDocumento_14")
            Dim NumColTipo = FnumCol(dgInterventi, "TipoDocumento_14")
            intIDDoc = dgInterventi.Item(NumColID, IndRiga).Value
            intIDTipoDoc = dgInterventi.Item(NumColTipo, IndRiga).Value

            If intIDDoc = 0 Then MessageBoxAutoClose.Show("Selezionare un documento!", "Attenzione") : Exit Sub
            Dim intIndex = dgInterventi.CurrentRow.Index

            ' The job window opens with this form as owner. Afterwards the same row is highlighted
            ' again and the vehicle list is refreshed, so changes made in the job show up.
            ApriSkIntervento(Me, intIDDoc, intIDTipoDoc)

            dgInterventi.Rows(0).Selected = False 'deseleziono la riga 0
            dgInterventi.Rows(intIndex).Selected = True 'riseleziono la riga
            FiltraRecord()
        Catch ex As Exception
            MessageBoxAutoClose.Show("Errore in: Sub VisualizzaSkIntervento" & vbCrLf & ex.Message, "Attenzione")
        End Try
    End Sub

    Private Sub dgElencoDoc_PerAuto_DoubleClick(sender As Object, e As EventArgs) Handles dgElencoDoc_PerAuto.DoubleClick
        VisualizzaDoc()
    End Sub
    Private Sub btnApriDoc_Click(sender As Object, e As EventArgs) Handles btnApriDoc.Click
        VisualizzaDoc()
    End Sub

    Public Sub VisualizzaDoc()
        Try
            Dim intIDTipoDoc As Integer
            Dim intIDDoc As Integer
            Dim Strcodice As String
            If dgElencoDoc_PerAuto.RowCount = 0 Then Exit Sub

            ' The current row's id and type decide which window opens below. A row with id 0 only
            ' shows a warning.
            Dim IndRiga = dgElencoDoc_PerAuto.CurrentRow.Index
            Dim NumColID = FnumCol(dgElencoDoc_PerAuto, "IDDocumento")
            Dim NumColTipo = FnumCol(dgElencoDoc_PerAuto, "TipoDocumento")
            intIDDoc = dgElencoDoc_PerAuto.Item(NumColID, IndRiga).Value
            intIDTipoDoc = dgElencoDoc_PerAuto.Item(NumColTipo, IndRiga).Value
            Strcodice = Nothing
            If intIDDoc = 0 Then MessageBoxAutoClose.Show("Selezionare un documento!", "Attenzione") : Exit Sub
            Dim intIndex = dgElencoDoc_PerAuto.CurrentRow.Index


            ' The type code picks the window: 14 opens a service job. 12, 2 and any unlisted type
            ' open the sales document window. 8 opens the counter-sale window, 10 and 15 the
            ' purchase load registration, 11 a supplier delivery note, 3 a supplier invoice and 13
            ' a supplier credit note.
            Select Case intIDTipoDoc
                Case 14
                    ApriSkIntervento(Me, intIDDoc, intIDTipoDoc)

                Case 12
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)

                Case 2
                    Dim NumeroDoc = FnumCol(dgElencoDoc_PerAuto, "CodDocumento")

                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Strcodice)

                Case 8
                    ApriVenditaBanco(Me, intIDDoc)

                Case 10, 15
                    ApriRegFattCarico(Me, intIDDoc, intIDTipoDoc)
                Case 11
                    ApriDDTDaFornitore(Me, intIDDoc)

                Case 3
                    ApriFatturaFornitore(Me, intIDDoc)

                Case 13
                    ApriRegNotaAccFornitore(Me, intIDDoc)


                Case Else
                    'apre ddt vendita , fattura vendita preventivo, preventivo vendita TipoDocumento
                    ApriDocumentoDiVendita(Me, intIDDoc, intIDTipoDoc, Nothing)
            End Select
            ' After the chosen window returns, the clicked row is highlighted again and
            ' FiltraRecord reloads the vehicle list.
            dgElencoDoc_PerAuto.Rows(0).Selected = False 'deseleziono la riga 0
            dgElencoDoc_PerAuto.Rows(intIndex).Selected = True 'riseleziono la riga
            FiltraRecord()
        Catch ex As Exception
            MessageBoxAutoClose.Show("Errore in: Sub VisualizzaDoc" & vbCrLf & ex.Message, "Attenzione")
        End Try
    End Sub

    Public Sub selezionatiSuRigaVeicolo(ByVal idVeicolo As Integer)
        Dim index As Integer
        ' On an empty grid there is nothing to look for.
        If dgElencoVeicoli.Rows.Count > 0 Then
            ' Full-row mode is set so that selecting one cell of the match highlights the whole
            ' row.
            dgElencoVeicoli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            index = 0
            For Each element As DataGridViewRow In dgElencoVeicoli.Rows
                ' The cell text is compared with the integer id, and Visual Basic converts the
                ' values for the comparison. Example: id 7 matches a row whose cell reads "7". The
                ' row is reached through the index counter, not through element.
                If dgElencoVeicoli.Rows(index).Cells("col_IDVeicoloCliente").Value.ToString = idVeicolo Then
                    ' Only the first matching row is selected, and then the loop stops. If no row
                    ' matches, the loop selects nothing.
                    dgElencoVeicoli.Item(dgElencoVeicoli.Columns("col_NominativoProprietario").Index, index).Selected = True
                    Exit For
                End If
                index = index + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds a SELECT on TabDocumenti from the filter arguments and returns its DataSet. Each
    ''' non-empty argument adds one AND clause. Id arguments go through DbInteger and are skipped
    ''' when they give 0. Text arguments become prefix LIKE matches after Apici and Trim.
    ''' </summary>
    Public Function DSArchivioDocAutomezzi(intIDTipoDoc As Integer, StrPeriodo As String, strNominativo As String, strNumDoc As String, strData As String, Data_Inizio As Date, Data_fine As Date, intAnnoDoc As Integer, intIDOrdinamento As Integer, strDocNonGenerato As String, strIDAnagrafica As String, strNumDocRicevuto As String, strIDUtente As String, strIDCassa As String, strIDVeicolo As String, strTarga As String, strTelaio As String, strModello As String) As DataSet
        Try
            Dim sqlstring As New Text.StringBuilder
            Dim strSQL As String = ""
            ' Date order is the default. The ordering switch below may replace it.
            Dim strOrderBy As String = " ORDER BY DataDocumento"
            Dim intTemp As Integer

            'genero la query senza filtro sui tipidocumento
            If intIDTipoDoc = 0 Then

                'INIZIO FILTRO RICERCA per IDVeicolo
                If DocVeicolo.Checked Then

                    'cerco per id veicolo
                    If Len2(strIDVeicolo) Then
                        ' An id that does not convert to a non-zero integer adds no clause, so the
                        ' search is never narrowed to id 0.
                        intTemp = DbInteger(strIDVeicolo)
                        If intTemp <> 0 Then
                            sqlstring.Append(" AND IDVeicoloCliente = " & intTemp)
                        End If
                    End If

                    'cerco per targa
                    If Len2(strTarga) Then sqlstring.Append(" AND Targa LIKE '" & Trim(Apici(strTarga)) & "%' ")

                    'cerco per modello
                    If Len2(strModello) Then sqlstring.Append(" AND ModelloAutomezzo LIKE '" & Trim(Apici(strModello)) & "%' ")

                    'cerco per telaio
                    If Len2(strTelaio) Then sqlstring.Append(" AND Telaio LIKE '" & Trim(Apici(strTelaio)) & "%' ")

                    ' When searching by vehicle, the customer id and name are cleared in this
                    ' branch. The results then cover every document of the vehicle, whatever
                    ' customer is on it.
                    strIDAnagrafica = Nothing
                    strNominativo = Nothing

                End If

                If Len2(strIDAnagrafica) Then
                    intTemp = DbInteger(strIDAnagrafica)
                    If intTemp <> 0 Then
                        sqlstring.Append(" AND IDAnagrafica = " & intTemp)
                    End If
                End If


                ' Prefix match example: a name of "Aut" appends " AND RagSociale_Nominativo LIKE
                ' 'Aut%' ". Any name that starts with those letters qualifies.
                If Len2(strNominativo) Then sqlstring.Append(" AND RagSociale_Nominativo LIKE '" & Trim(Apici(strNominativo)) & "%' ")

                If Len2(strIDUtente) Then
                    intTemp = DbInteger(strIDUtente)
                    If intTemp <> 0 Then
                        sqlstring.Append(" AND IDUtente = " & intTemp)
                    End If

                End If

                If Len2(strIDCassa) Then sqlstring.Append(" AND IDCassa LIKE '" & Trim(Apici(strIDCassa)) & "%' ")

                ' The period keyword chooses the date clause: today, the current month, a given
                ' year (only when the year is above 0), or a range on DataDocumento or on
                ' DataFattFornitore. Any other keyword adds no date filter.
                Select Case StrPeriodo
                    Case "GiornoCorr"
                        sqlstring.Append(FiltroDataGiorno("DataDocumento", DataNow.Date))
                    Case "MeseCorr"
                        sqlstring.Append(FiltroDataMese("DataDocumento", DataNow.Year, DataNow.Month))
                    Case "PerAnno"
                        If intAnnoDoc > 0 Then sqlstring.Append(FiltroDataAnno("DataDocumento", intAnnoDoc))
                    Case "PerDate"
                        sqlstring.Append(FiltroDataDaA("DataDocumento", Data_Inizio, Data_fine))
                    Case "PerDateFattFornitore"
                        sqlstring.Append(FiltroDataDaA("DataFattFornitore", Data_Inizio, Data_fine))
                End Select

                If Len2(strNumDoc) Then sqlstring.Append(" AND Numerazione LIKE '" & Trim(Apici(strNumDoc)) & "%' ")

                If Len2(strNumDocRicevuto) Then sqlstring.Append(" AND NumFattFornitore LIKE '" & Trim(Apici(strNumDocRicevuto)) & "%' ")

                ' Any non-empty value limits the results to documents with IDDocGenerato = 0. The
                ' text itself is not used.
                If Len2(strDocNonGenerato) Then sqlstring.Append(" AND IDDocGenerato = 0 ")

                ' Ordering code 1 sorts by number and 2 by name. Code 0 and any other value sort
                ' by date.
                Select Case intIDOrdinamento
                    Case 0
                        strOrderBy = " ORDER BY DataDocumento"
                    Case 1
                        strOrderBy = " ORDER BY NumeroDocumento"
                    Case 2
                        strOrderBy = " ORDER BY RagSociale_Nominativo"
                    Case Else
                        strOrderBy = " ORDER BY DataDocumento"
                End Select

                ' Without a type, every document except type 16 is returned, narrowed by the
                ' clauses collected above. Example: customer "5" with ordering 2 gives "...
                ' TipoDocumento <> 16  AND IDAnagrafica = 5 ORDER BY RagSociale_Nominativo".
                strSQL = "SELECT * FROM TabDocumenti WHERE IDDocumento > 0 AND TipoDocumento <> 16 " & sqlstring.ToString & strOrderBy
            Else 'genero la query CON filtro sui tipidocumento
                ' Any non-zero type is replaced by 16, so this branch lists only type 16
                ' documents. Here the vehicle and customer filters are applied together, and
                ' nothing is cleared.
                intIDTipoDoc = 16

                'INIZIO FILTRO RICERCA per IDVeicolo

                'cerco per id veicolo
                If Len2(strIDVeicolo) Then
                    intTemp = DbInteger(strIDVeicolo)
                    If intTemp <> 0 Then
                        sqlstring.Append(" AND IDVeicoloCliente = " & intTemp)
                    End If
                End If

                'cerco per targa
                If Len2(strTarga) Then sqlstring.Append(" AND Targa LIKE '" & Trim(Apici(strTarga)) & "%' ")

                'cerco per modello
                If Len2(strModello) Then sqlstring.Append(" AND ModelloAutomezzo LIKE '" & Trim(Apici(strModello)) & "%' ")

                'cerco per telaio
                If Len2(strTelaio) Then sqlstring.Append(" AND Telaio LIKE '" & Trim(Apici(strTelaio)) & "%' ")


                Select Case StrPeriodo
                    Case "GiornoCorr"
                        sqlstring.Append(FiltroDataGiorno("DataDocumento", DataNow.Date))
                    Case "MeseCorr"
                        sqlstring.Append(FiltroDataMese("DataDocumento", DataNow.Year, DataNow.Month))
                    Case "PerAnno"
                        If intAnnoDoc > 0 Then sqlstring.Append(FiltroDataAnno("DataDocumento", intAnnoDoc))
                    Case "PerDate"
                        sqlstring.Append(FiltroDataDaA("DataDocumento", Data_Inizio, Data_fine))
                    Case "PerDateFattFornitore"
                        sqlstring.Append(FiltroDataDaA("DataFattFornitore", Data_Inizio, Data_fine))
                End Select

                If Len2(strNominativo) Then sqlstring.Append(" AND RagSociale_Nominativo LIKE '" & Trim(Apici(strNominativo)) & "%' ")


                'cerco per id anagrafica
                If Len2(strIDAnagrafica) Then
                    intTemp = DbInteger(strIDAnagrafica)
                    If intTemp <> 0 Then
                        sqlstring.Append(" AND IDAnagrafica = " & intTemp)
                    End If
                End If

                If Len2(strIDUtente) Then
                    intTemp = DbInteger(strIDUtente)
                    If intTemp <> 0 Then
                        sqlstring.Append(" AND IDUtente = " & intTemp)
                    End If
                End If

                If Len2(strIDCassa) Then sqlstring.Append(" AND IDCassa LIKE '" & Trim(Apici(strIDCassa)) & "%' ")


                If Len2(strNumDoc) Then sqlstring.Append(" AND Numerazione LIKE '" & Trim(Apici(strNumDoc)) & "%' ")

                If Len2(strNumDocRicevuto) Then sqlstring.Append(" AND NumFattFornitore LIKE '" & Trim(Apici(strNumDocRicevuto)) & "%' ")

                If Len2(strDocNonGenerato) Then sqlstring.Append(" AND IDDocGenerato = 0 ")

                Select Case intIDOrdinamento
                    Case 0
                        strOrderBy = " ORDER BY DataDocumento"
                    Case 1
                        strOrderBy = " ORDER BY NumeroDocumento"
                    Case 2
                        strOrderBy = " ORDER BY RagSociale_Nominativo"
                    Case Else
                        strOrderBy = " ORDER BY DataDocumento"
                End Select

                strSQL = "SELECT * FROM TabDocumenti WHERE IDDocumento > 0 AND TipoDocumento = " & intIDTipoDoc & " " & sqlstring.ToString & strOrderBy
            End If

            ' The finished query runs through cl._DataSet, and the result table is named
            ' TabDocumenti.
            Return cl._DataSet(strSQL, "TabDocumenti")
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante il filtro dell'archivio documenti automezzi." & Chr(13) & Chr(10) & "Dettaglio errore: " & ex.Message,
                "Errore filtro documenti",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
            ' After the error message an empty DataSet is returned, so callers always receive a
            ' DataSet object.
            Return New DataSet
        End Try
    End Function

    Private Sub cmbFiltraPerMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.SelectionChangeCommitted
        ' The brand filter runs both when a brand is picked from the list and when text is typed
        ' into the combo.
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    Private Sub cmbFiltraPerMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    Private Sub txtFiltraPerConducente_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.GotFocus
        YellowColor(txtFiltraPerConducente)
    End Sub
    Private Sub txtFiltraPerConducente_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.LostFocus
        WhiteColor(txtFiltraPerConducente)
    End Sub


    Private Sub txtFiltraPerConducente_TextChanged(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub btnAllegati_Click(sender As Object, e As EventArgs) Handles btnAllegati.Click
        Try
        ' Attachments are keyed by vehicle id, so a vehicle that has not been registered is
        ' refused.
        If intIDVeicoloCliente = 0 Then MessageBoxAutoClose.Show("E' necessario registrare prima il veicolo", "Attenzione") : Exit Sub
        ' The customer's name is read by id because it becomes part of the attachment folder name.
        Dim Nominativo As String = Trim(Convert.ToString(cl.sqlScalar_str("SELECT DescrizioneNominativo FROM  ANAGRAFICA WHERE IDAnagrafica ='" & intIDCliente & "'")))
        Nominativo = String.Join("_", Nominativo.Split(IO.Path.GetInvalidFileNameChars()))
        Dim Codice As String = Convert.ToString(intIDCliente)
        ' Folder layout: application folder, archive folder, Allegati, then Cod plus customer id,
        ' an underscore and the name, then AllegatiVeicoli. Example: customer 42 named "Nome"
        ' gives ...\Allegati\Cod42_Nome\AllegatiVeicoli.
        Dim PathCliente = Trim(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "Allegati\Cod" & Codice & "_" & Nominativo & "\AllegatiVeicoli")

        ' The folder is created on first use, so the attachment window always has a folder to work
        ' in.
        If Not IO.Directory.Exists(PathCliente) Then
            IO.Directory.CreateDirectory(PathCliente)
        End If

        ' The attachment window opens modally, keyed by table name and vehicle id, with this
        ' folder as its local store.
        Dim frm = New FrmFileAllegati With {.Owner = Me,
            .intIDTabella = intIDVeicoloCliente,
            .NomeTabella = "TabVeicoli_SchedaCliente",
            ._PathCartellaClienteLocale = PathCliente}
        ' The col_ExpInFattPA column is hidden for vehicle attachments.
        frm.dgFileAllegati.Columns("col_ExpInFattPA").Visible = False
        frm.ShowDialog()
        Catch ex As Exception
            MessageBoxAutoClose.Show("Errore in: Sub btnAllegati_Click" & vbCrLf & ex.Message, "Attenzione")
        End Try
    End Sub
    Private Sub btnAddScadenzaAuto_Click(sender As Object, e As EventArgs) Handles btnAddScadenzaAuto.Click
        Try
            ' A deadline needs a registered vehicle and a chosen type. Either one missing stops
            ' the handler with a message.
            If intIDVeicoloCliente = 0 Then
                MessageBoxAutoClose.Show("Bisogna registrare prima il veicolo.", "Attenzione")
                Exit Sub
            End If
            If Len2(cmbTipoScadenza.Text) = 0 Then
                MessageBoxAutoClose.Show("Selezionare il tipo di scadenza.", "Attenzione")
                Exit Sub
            End If

            ' The type text goes through Apici and Trim once. The same value is used for the
            ' duplicate check and for the insert, so the two always compare the same text.
            Dim strTipoScadenza As String = Trim(Apici(cmbTipoScadenza.Text))
            ' Each vehicle may have only one deadline per type. A count above 0 means the type is
            ' already recorded for this vehicle, and the insert is skipped.
            Dim intContaTipo As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabVeicoli_ScadenzeAuto WHERE IDVeicolo = " & intIDVeicoloCliente & " AND TipoScadenza = N'" & strTipoScadenza & "'", Nothing)
            If intContaTipo > 0 Then
                MessageBoxAutoClose.Show("Tipo Scadenza già presente.", "Attenzione")
                Exit Sub
            End If

            ' Only the date part is stored and the time is dropped. SqlDateLiteral turns the date
            ' into SQL text for the INSERT.
            Dim dteInserisci As Date = dteDataScadVeicoli.Value.Date
            Dim strSQL As String = "INSERT INTO TabVeicoli_ScadenzeAuto ([IDVeicolo],[TipoScadenza],[DataScadenza]) VALUES (" & intIDVeicoloCliente & ", N'" & strTipoScadenza & "', " & SqlDateLiteral(dteInserisci) & ")"
            cl._sql_comando(strSQL)
            ' After the insert, the deadline grid reloads for the vehicle so the new row appears.
            FiltraDgScadenzeAuto(intIDVeicoloCliente)
        Catch ex As Exception
            ' An error from the check or the insert is shown with its detail, and nothing more is
            ' done.
            MessageBox.Show(
                "Errore durante l'inserimento della scadenza veicolo." & Chr(13) & Chr(10) & "Dettaglio errore: " & ex.Message,
                "Errore scadenze veicolo",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub

End Class
