Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports Zen.Barcode
Partial Public Class selezionaArt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new article through RegistraEInserisciArticoloInDocumento, passing this form and
    ''' the active document type, then clears the owner's txtDescrArticolo. Only the description box
    ''' is cleared here, and only for the type codes listed below. After that the article count is
    ''' refreshed.
    ''' </summary>
    Private Sub btnNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Call RegistraEInserisciArticoloInDocumento(Me, intTipoDocAttivo, Nothing)


        ' Each branch casts Owner to the form class paired with intTipoDocAttivo, so Owner must
        ' really be that class or the cast throws InvalidCastException. Codes that are not listed
        ' (for example 15, 17 or 21) leave the owner's description as it is.
        If intTipoDocAttivo = 1 Or intTipoDocAttivo = 14 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 2 Or intTipoDocAttivo = 7 Or intTipoDocAttivo = 9 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 12 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 5 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 6 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 16 Then
            CType(Owner, FormSkIntervento).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 10 Then
            CType(Owner, Form_FattCaricoMagazzino).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 11 Then
            CType(Owner, Form_DDTFornitori).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 4 Then
            CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
        ElseIf intTipoDocAttivo = 8 Then
            ' Code 8 can also be opened by VBTouch_Screen (see AggiungiInDoc), so the Name check
            ' stops that owner from being cast to Form_Documenti.
            If Owner.Name = "Form_Documenti" Then
                CType(Owner, Form_Documenti).txtDescrArticolo.Text = Nothing
            End If
        End If

        ' Recounts after the insert, so the new article is included in the total.
        Call ConteggioTotArticoli()
    End Sub
    Private Sub btnSeleziona_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSeleziona.Click

        Call SelezionaVoce()

    End Sub

    ''' <summary>
    ''' Pick-only selection: stores the current row's IDArticolo in both intIDArticolo and
    ''' intElementoSel and sets VoceSelezionata, so Cancel_Button_Click will not reset them to 0
    ''' when the form closes. On an empty grid the flag stays False and the form stays open.
    ''' </summary>
    Sub SelezionaVoce()

        If dgArticolo.RowCount = 0 Then
            VoceSelezionata = False
        Else
            VoceSelezionata = True

            numriga = dgArticolo.CurrentRow.Index
            intIDArticolo = dgArticolo.Item("IDArticolo", numriga).Value
            intElementoSel = intIDArticolo

            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Adds the current grid row to the owner's document. It needs a chosen warehouse and at least
    ''' one row, and it reads the quantity from txtQtaDaCar.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' SelectedValue is Nothing when no warehouse item is chosen, so the user is told to pick
        ' one and nothing is inserted.
        If cmbMagazzino.SelectedValue = Nothing Then
            MessageBox.Show("Selezionare il magazzino di riferimento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If

        numriga = dgArticolo.CurrentRow.Index
        intIDArticolo = dgArticolo.Item("IDArticolo", numriga).Value
        Call InserimentoInCollection()

        Dim intIDMag = Convert.ToInt32(cmbMagazzino.SelectedValue)


        ' An empty quantity box is sent as 0. Otherwise Convert.ToSingle parses the text with the
        ' current culture's separator; the KeyPress filter on this box only ever lets a comma
        ' through as separator.
        If Len2(txtQtaDaCar.Text) = 0 Then
            QtàArticolo = 0
        Else
            QtàArticolo = Convert.ToSingle(txtQtaDaCar.Text)
        End If

        ' AggiungiInDoc can close the form when chkChiudiDopoInserimento is checked; the focus and
        ' clearing steps below still run afterwards.
        Call AggiungiInDoc(intIDMag, QtàArticolo, intIDArticolo)
        Call ultimoFocusSelezionato()

        ' Clearing these boxes also fires their TextChanged handlers. Emptying txtBarcode,
        ' txtCodArticoloSost, txtCodMultiplo and txtUltimoFornitore each calls FiltraRecord, and
        ' cmbCategoria does too when bitAvviaFiltro is True, so the grid is refiltered several
        ' times.
        If cbkPulisciCaselleDopoInserimento.Checked = True Then
            txtBarcode.Text = Nothing
            txtCodArticolo.Text = Nothing
            txtCodArticoloSost.Text = Nothing
            txtCodMultiplo.Text = Nothing
            txtDescrizione.Text = Nothing
            cmbCategoria.Text = Nothing
            cmbMarcaVeicolo.Text = Nothing
            cmbMarcaArticolo.Text = Nothing
            txtUltimoFornitore.Text = Nothing
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Deletes in one of two modes. With no checked rows in CollectionArtInDoc it deletes the
    ''' current row after confirmation; otherwise it deletes every checked ID after one confirmation
    ''' showing the count. Answering No exits before the Clear, so the checked set is kept.
    ''' </summary>
    Private Sub btnElimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnElimina.Click
        Try

            If CollectionArtInDoc.Count = 0 Then

                If MessageBox.Show("Eliminare l'articolo corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    Dim numriga As Integer
                    ' This value is replaced by CurrentRow.Index on the next line.
                    numriga = dgArticolo.CurrentCell.RowIndex

                    numriga = dgArticolo.CurrentRow.Index
                    intIDArticolo = dgArticolo.Item("IDArticolo", numriga).Value

                    Call EliminaArticolo(intIDArticolo)

                Else

                    Exit Sub
                End If
            Else

                If MessageBox.Show("Procedere con l'eliminazione delle " & CollectionArtInDoc.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Each EliminaArticolo call catches its own errors, refilters and recounts.
                    ' One refused or failed delete therefore does not stop the loop, and with N
                    ' selected items the grid is refiltered N times.
                    For Each s In CollectionArtInDoc
                        Call EliminaArticolo(s)
                    Next

                Else
                    Exit Sub
                End If

            End If

            ' Empties the selection only after a confirmed deletion, so keys of deleted articles
            ' do not remain in the collection.
            CollectionArtInDoc.Clear()
        Catch ex As Exception

            MessageBox.Show("Errore in: " & "Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' dgArticolo_RowEnter writes intIDArticolo and intElementoSel whenever a row gains focus.
    ''' Unless SelezionaVoce set VoceSelezionata, both are reset to 0 so the caller sees no choice.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        If VoceSelezionata = False Then
            intElementoSel = 0
            intIDArticolo = 0
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtQtaDaCar_GotFocus(sender As Object, e As EventArgs) Handles txtQtaDaCar.GotFocus
        Call YellowColor(txtQtaDaCar)
    End Sub

    Private Sub txtQtaDaCar_LostFocus(sender As Object, e As EventArgs) Handles txtQtaDaCar.LostFocus
        WhiteColor(txtQtaDaCar)
    End Sub

    ''' <summary>
    ''' Keystroke filter for the quantity box. Digits 0 to 9 (codes 48 to 57, equal to Keys.D0 to
    ''' Keys.D9), backspace, 24, comma and dot pass; any other character is replaced by Chr(0),
    ''' which inserts nothing. Example: "a" (97) is above 57 and becomes 0, while "7" (55) passes.
    ''' </summary>
    Private Sub txtQtaDaCar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQtaDaCar.KeyPress
        Dim KeyCode As Short = Asc(e.KeyChar)
        If KeyCode < Keys.D0 And KeyCode <> 24 And KeyCode <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            KeyCode = 0
        ElseIf KeyCode > Keys.D9 Then
            KeyCode = 0
        End If
        ' A dot is turned into a comma (code 44), so both keys produce the same separator.
        If e.KeyChar = "." Then : KeyCode = 44 : End If
        ' A separator cannot be the first character typed into an empty box.
        If txtQtaDaCar.TextLength = 0 And KeyCode = 44 Then : KeyCode = 0 : End If
        ' A second comma is refused wherever the first one sits; for example, "2,5" already holds
        ' a comma at index 1.
        If KeyCode = 44 And txtQtaDaCar.Text.IndexOf(",") >= 0 Then : KeyCode = 0 : End If
        e.KeyChar = Chr(KeyCode)
    End Sub

    ''' <summary>
    ''' Sends quantity, warehouse ID and article ID to the owner's AggiornaDataGrid; the owner class
    ''' is chosen by intTipoDocAttivo, as in btnNuovo_Click. The wait cursor and the Attendere form
    ''' are reset on both the normal and the Catch path. Exceptions are shown in a message box.
    ''' </summary>
    Sub AggiungiInDoc(intIDMag As Integer, QtàArticolo As Single, intIDArticolo As Integer)
        Try


        Cursor = Cursors.WaitCursor


        Attendere.Show()

        Dim numriga As Integer = dgArticolo.CurrentRow.Index

        If intTipoDocAttivo = 1 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 2 Or intTipoDocAttivo = 7 Or intTipoDocAttivo = 9 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 12 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 5 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 6 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 14 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 10 Then
            CType(Owner, Form_FattCaricoMagazzino).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 15 Or intTipoDocAttivo = 21 Then
            CType(Owner, Form_FattCaricoMagazzino).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 11 Or intTipoDocAttivo = 17 Then
            CType(Owner, Form_DDTFornitori).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 4 Then
            CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
        ElseIf intTipoDocAttivo = 8 Then
            ' With code 8 and a VBTouch_Screen owner, the form closes straight after the insert
            ' when that screen's bitArticoloReso is True, whatever the close-after-insert checkbox
            ' says.
            If Owner.Name = "VBTouch_Screen" Then
                CType(Owner, VBTouch_Screen).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
                If CType(Owner, VBTouch_Screen).bitArticoloReso = True Then
                    Me.Close()
                End If
            Else
                CType(Owner, Form_Documenti).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)
            End If

        ElseIf intTipoDocAttivo = 16 Then
            CType(Owner, FormSkIntervento).AggiornaDataGrid(QtàArticolo, intIDMag, intIDArticolo)

        End If


        Cursor = Cursors.Default
        Attendere.Close()

        If chkChiudiDopoInserimento.Checked = True Then
            Me.Close()
        End If
        Catch ex As Exception
            ' Reset on failure too, so a failed insert does not leave the wait cursor or the
            ' Attendere form showing.
            Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show("Errore in: " & "Sub AggiungiInDoc" & vbCrLf & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Deletes one article only if SQL_ConsentiEliminArticolo, called with False, returns true; a
    ''' refusal exits silently. After the delete, the grid is refiltered and the total is recounted.
    ''' Any error is shown in a message box, so callers such as btnElimina_Click can keep looping.
    ''' </summary>
    Public Sub EliminaArticolo(intIDArticolo As Integer)
        Try

            Dim intVerificaDaEliminare = SQL_ConsentiEliminArticolo(intIDArticolo, False)

            If intVerificaDaEliminare = False Then
                Exit Sub
            Else

                ' Passes the form's Name along with the ID.
                SQL_ProcEliminazioneArticolo(intIDArticolo, Name)

                Call FiltraRecord()

                Call ConteggioTotArticoli()

            End If
        Catch ex As Exception

            MessageBox.Show("Errore in: " & "Sub EliminaArticolo" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter is suppressed so the grid does not move to the next row, which means the row under the
    ''' cursor is the one recorded. Focus then goes to btnSeleziona when a form named Form_Articoli
    ''' is open, and to the quantity box otherwise, ready for OK.
    ''' </summary>
    Private Sub dgArticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgArticolo.KeyDown
        If e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

        End If

        If e.KeyCode = Keys.Enter Then


            If dgArticolo.CurrentRow Is Nothing Then Exit Sub

            numriga = dgArticolo.CurrentRow.Index
            intIDArticolo = dgArticolo.Item("IDArticolo", numriga).Value

            If VerificaFormAperto("Form_Articoli") = True Then

                btnSeleziona.Focus()

            Else

                txtQtaDaCar.Focus()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Keeps both shared IDs on the row being entered, so they follow the cursor even without a
    ''' click.
    ''' </summary>
    Private Sub dgArticolo_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgArticolo.RowEnter

        intIDArticolo = dgArticolo.Item("IDArticolo", e.RowIndex).Value
        intElementoSel = dgArticolo.Item("IDArticolo", e.RowIndex).Value

    End Sub
    ''' <summary>
    ''' Double-clicking a row either selects it or inserts it. Clicks in the Dettagli column or in
    ''' the manual-entry columns (_Qtà, _PrzImp, _PrzIvato, _Sc1 to _Sc3) are ignored, so editing
    ''' those cells does not add the article.
    ''' </summary>
    Private Sub dgArticolo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgArticolo.DoubleClick

        Dim intIDMag As Integer

        Dim ColIndex, RowIndex As Integer
        Dim Cell As DataGridViewCell = dgArticolo.CurrentCell
        If Cell Is Nothing Then Exit Sub

        RowIndex = Cell.RowIndex
        ColIndex = Cell.ColumnIndex

        If dgArticolo.Rows(RowIndex).Cells("Dettagli").ColumnIndex = ColIndex Or dgArticolo.Rows(RowIndex).Cells("_Qtà").ColumnIndex = ColIndex Or
            dgArticolo.Rows(RowIndex).Cells("_PrzImp").ColumnIndex = ColIndex Or dgArticolo.Rows(RowIndex).Cells("_PrzIvato").ColumnIndex = ColIndex Or
            dgArticolo.Rows(RowIndex).Cells("_Sc1").ColumnIndex = ColIndex Or dgArticolo.Rows(RowIndex).Cells("_Sc2").ColumnIndex = ColIndex Or
            dgArticolo.Rows(RowIndex).Cells("_Sc3").ColumnIndex = ColIndex Then
            Exit Sub
        End If

        ' An empty grid has nothing to select or insert.
        If dgArticolo.RowCount = 0 Then Exit Sub

        Dim Numriga As Integer
        Numriga = dgArticolo.CurrentRow.Index
        intIDArticolo = dgArticolo.Item("IDArticolo", Numriga).Value
        intElementoSel = dgArticolo.Item("IDArticolo", Numriga).Value

        ' When a form named Form_Articoli is open, a double-click only selects and closes.
        ' Otherwise it inserts as OK does, with the same warehouse check: without a selection
        ' the user is told to pick one and nothing is inserted.
        If VerificaFormAperto("Form_Articoli") = True Then

            Call SelezionaVoce()

        Else


            If Len2(txtQtaDaCar.Text) = 0 Then
                QtàArticolo = 0
            Else
                QtàArticolo = Convert.ToSingle(txtQtaDaCar.Text)
            End If

            If cmbMagazzino.SelectedValue = Nothing Then
                MessageBox.Show("Selezionare il magazzino di riferimento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            intIDMag = Convert.ToInt32(cmbMagazzino.SelectedValue)


            Call AggiungiInDoc(intIDMag, QtàArticolo, intIDArticolo)

            If chkChiudiDopoInserimento.Checked = True Then
                Me.Close()
            End If

        End If
        Call ultimoFocusSelezionato()
    End Sub

    ''' <summary>
    ''' Column 1 toggles the checked state of a row, and the Dettagli column opens the article's
    ''' details. Errors are shown in a message box.
    ''' </summary>
    Private Sub dgArticolo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellContentClick
        Try

            Dim Cell As DataGridViewCell = dgArticolo.CurrentCell

            Dim RowIndex As Integer = Cell.RowIndex
            Dim ColIndex As Integer = Cell.ColumnIndex
            Dim intIDArticolo As Integer
            Dim StrKeyID As String

            ' ============================================================
            ' GESTIONE SELEZIONA
            ' ============================================================
            If ColIndex = 1 Then

                ' A checked row is unchecked. Its key (the ID as a string, for example 42 becomes
                ' "42") is removed from CollectionArtInDoc, the row turns white and the flag is
                ' saved as 'False' in the column named by Col_seleziona. The saved flag lets the
                ' choice outlast a refilter.
                If DbBoolean(dgArticolo.Rows(RowIndex).Cells("_seleziona").Value) Then

                    dgArticolo.Rows(RowIndex).Cells("_seleziona").Value = False
                    intIDArticolo = dgArticolo.Item("IDArticolo", RowIndex).Value
                    StrKeyID = Convert.ToString(intIDArticolo)


                    ' Rimuove l’elemento dalla collection
                    If CollectionArtInDoc.Contains(StrKeyID) Then CollectionArtInDoc.Remove(StrKeyID)

                    ' Sfondo bianco
                    dgArticolo.Rows(RowIndex).DefaultCellStyle.BackColor = Color.White

                    ' Aggiorna solo quel campo nel database
                    cl._sql_comando("UPDATE ARTICOLI SET " &
                                Col_seleziona & " = 'False' " &
                                "WHERE IDArticolo = '" & intIDArticolo & "'")

                Else

                    ' Imposta la selezione su true
                    dgArticolo.Rows(RowIndex).Cells("_seleziona").Value = True

                    ' Checking a row adds the ID under its string key, turns the row yellow and
                    ' saves 'True'. A key that is already present is not added again.
                    intIDArticolo = dgArticolo.Item("IDArticolo", RowIndex).Value
                    StrKeyID = Convert.ToString(intIDArticolo)

                    ' Aggiunge l’elemento alla collection
                    If Not CollectionArtInDoc.Contains(StrKeyID) Then
                        CollectionArtInDoc.Add(intIDArticolo, StrKeyID)
                    End If

                    ' Sfondo giallo
                    dgArticolo.Rows(RowIndex).DefaultCellStyle.BackColor = Color.Yellow

                    ' Aggiorna solo quel campo nel database
                    cl._sql_comando("UPDATE ARTICOLI SET " &
                                Col_seleziona & " = 'True' " &
                                "WHERE IDArticolo = '" & intIDArticolo & "'")

                End If

            End If

            ' ============================================================
            ' DETTAGLI ARTICOLO
            ' ============================================================
            If dgArticolo.Rows(RowIndex).Cells("Dettagli").ColumnIndex = ColIndex Then

                ' Opening the details repaints the row white even when it is checked;
                ' CollectionArtInDoc is left unchanged.
                intIDArticolo = dgArticolo.Item("IDArticolo", RowIndex).Value
                dgArticolo.Rows(RowIndex).DefaultCellStyle.BackColor = Color.White

                ' An ID of 0 opens no details.
                If intIDArticolo = 0 Then
                    Exit Sub
                End If

                visInfoDettArticolo(intIDArticolo)

            End If

        Catch ex As Exception

            MessageBox.Show("Errore in: " & "Sub dgArticolo_CellContentClick" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        Call YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        Call YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        Call YellowColor(txtBarcode)
    End Sub

    Private Sub txtBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
    End Sub

    Private Sub cmbCategoria_GotFocus(sender As Object, e As EventArgs) Handles cmbCategoria.GotFocus
        YellowColor(cmbCategoria)
    End Sub

    Private Sub cmbCategoria_LostFocus(sender As Object, e As EventArgs) Handles cmbCategoria.LostFocus
        WhiteColor(cmbCategoria)
    End Sub

    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.GotFocus
        YellowColor(cmbMarcaVeicolo)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.LostFocus
        WhiteColor(cmbMarcaVeicolo)
    End Sub

    Private Sub cmbMarcaArticolo_GotFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.GotFocus
        Call YellowColor(cmbMarcaArticolo)
    End Sub

    Private Sub cmbMarcaArticolo_LostFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.LostFocus
        WhiteColor(cmbMarcaArticolo)
    End Sub

    ''' <summary>
    ''' Scans every grid row and returns the index of the last row whose IDArticolo equals intIDArt.
    ''' For example, if the ID sits in row 3, it returns 3. When no row matches, RowNum keeps its
    ''' default of 0, the same value as the first row.
    ''' </summary>
    Function NumerIDArt(intIDArt As Integer) As Integer

        Dim RowNum As Integer

        For r As Integer = 0 To dgArticolo.RowCount - 1

            If dgArticolo.Rows(r).Cells("IDArticolo").Value = intIDArt Then
                RowNum = r
            End If


        Next

        Return RowNum

    End Function



    ''' <summary>
    ''' Verifica se l'ID passato è segnato come selezionato
    ''' </summary>
    ''' <param name="intIDArt">ID dell'articolo da verificare</param>
    ''' <returns>True se l'articolo è selezionato</returns>
    Function verificaTrueRiga(intIDArt As Integer) As Boolean

        ' Returns True at the first element of CollectionArtInDoc equal to intIDArt. If nothing
        ' matches, the function's implicit return stays False.
        For Each s In CollectionArtInDoc
            If s = intIDArt Then
                verificaTrueRiga = True
                Exit For
            End If
        Next


    End Function

    Private Sub txtBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyUp

    End Sub
    ''' <summary>
    ''' Typing a barcode does not filter on each character; FiltraRecord runs on Enter (see KeyDown)
    ''' or when the box is emptied, which restores the unfiltered list.
    ''' </summary>
    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged

        If Len2(txtBarcode.Text) = 0 Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyData = Keys.Enter Then
            '_____________________________________ filtra record -----------------------------------
            Call FiltraRecord()
        End If
    End Sub


    ''' <summary>
    ''' Filtering on the combos happens only while bitAvviaFiltro is True. Because both
    ''' SelectedIndexChanged and TextChanged refilter, one selection can run FiltraRecord twice.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            '_____________________________________ filtra record -----------------------------------
            Call FiltraRecord()
        End If
    End Sub


    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged
        If bitAvviaFiltro = True Then
            '_____________________________________ filtra record -----------------------------------
            Call FiltraRecord()
        End If
    End Sub

    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnulla.LinkClicked
        cmbTipologiaArticolo.Text = "Visualizza Tutti"
    End Sub

    Private Sub cmbTipologiaArticolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.SelectedIndexChanged
        If bitAvviaFiltro = True Then
            '_____________________________________ filtra record -----------------------------------
            Call FiltraRecord()
        End If
    End Sub


    ''' <summary>
    ''' Counts every row of ARTICOLI, ignoring the grid's filter. On failure the message goes to the
    ''' console and 0 is returned, so 0 means either an empty table or an error.
    ''' </summary>
    Function ContaNumeroRecord() As Integer

        Dim NumeroRecord As Integer = 0
        Dim strSQL As String = " SELECT COUNT(*) AS articoli FROM  ARTICOLI "

        Using cnSQL As New SqlConnection(strConnServer)

            Dim cmd As New SqlCommand(strSQL, cnSQL)

            Try
                cnSQL.Open()
                ' ExecuteScalar returns the single COUNT(*) value, which is converted to Integer.
                NumeroRecord = Convert.ToInt32(cmd.ExecuteScalar())

            Catch ex As Exception

                Console.WriteLine(ex.Message)

            End Try
        End Using

        Return NumeroRecord

    End Function

    Private Sub txtUltimoFornitore_GotFocus(sender As Object, e As EventArgs) Handles txtUltimoFornitore.GotFocus
        Call YellowColor(txtUltimoFornitore)
    End Sub

    Private Sub txtUltimoFornitore_LostFocus(sender As Object, e As EventArgs) Handles txtUltimoFornitore.LostFocus
        WhiteColor(txtUltimoFornitore)
    End Sub

    ''' <summary>
    ''' Unlike the barcode box, this box refilters on every change.
    ''' </summary>
    Private Sub txtUltimoFornitore_TextChanged(sender As Object, e As EventArgs) Handles txtUltimoFornitore.TextChanged
        '_____________________________________ filtra record -----------------------------------
        Call FiltraRecord()
    End Sub


    ''' <summary>
    ''' When opzCombinaFiltri is unchecked, each keystroke clears the other text filters so that
    ''' only one criterion applies. Clearing txtUltimoFornitore fires its TextChanged and refilters.
    ''' </summary>
    Private Sub txtBarcode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBarcode.KeyPress
        If opzCombinaFiltri.Checked = False Then
            txtDescrizione.Text = Nothing
            txtCodArticolo.Text = Nothing
            txtUltimoFornitore.Text = Nothing
        Else

        End If
    End Sub

    Private Sub txtUltimoFornitore_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUltimoFornitore.KeyPress
        If opzCombinaFiltri.Checked = False Then
            txtDescrizione.Text = Nothing
            txtCodArticolo.Text = Nothing
            txtBarcode.Text = Nothing
        Else

        End If
    End Sub

    ''' <summary>
    ''' Clears only the description and code filters before refiltering; barcode, supplier, category
    ''' and the other criteria stay in force.
    ''' </summary>
    Private Sub lblVisTuttiRecord_Click(sender As Object, e As EventArgs) Handles lblVisTuttiRecord.Click
        txtDescrizione.Text = Nothing
        txtCodArticolo.Text = Nothing

        Call FiltraRecord()
    End Sub

    ''' <summary>
    ''' Notes the current row for reordering by passing its trimmed description and available
    ''' quantity to RegAnnotaArticoloInEseurimento.
    ''' </summary>
    Private Sub lblInsArticoloInOrdine_Click(sender As Object, e As EventArgs) Handles lblInsArticoloInOrdine.Click

        If dgArticolo.RowCount = 0 Then Exit Sub

        Dim RigaCorrente As Integer = dgArticolo.CurrentCell.RowIndex
        Dim strDescrArt As String = Trim(dgArticolo.Item("Descrizione", RigaCorrente).Value)
        Dim decQtàDisp As Single

        ' A NULL available quantity is sent as 0.
        If IsDBNull(dgArticolo.Item("QtàDisponibile", RigaCorrente).Value) = False Then
            decQtàDisp = dgArticolo.Item("QtàDisponibile", RigaCorrente).Value
        Else
            decQtàDisp = 0
        End If


        Call RegAnnotaArticoloInEseurimento(strDescrArt, decQtàDisp)

    End Sub

    ''' <summary>
    ''' Central refresh used by every filter handler. Errors become a message box here, so callers
    ''' need no Try block of their own.
    ''' </summary>
    Sub FiltraRecord()
        Try


            Call FiltraRecord_Ottimizzata_Autofficina_20260707()

        Catch ex As Exception

            MessageBox.Show(
            "Errore durante il filtro degli articoli." & vbCrLf &
            ex.Message,
            "Selezione articoli",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )

        End Try
    End Sub

    ''' <summary>
    ''' Adds a nullable date column DataUltimoCarico to ARTICOLI if it is missing, then sets it for
    ''' every article in one UPDATE.
    ''' </summary>
    Public Sub UPDATE_DataUltimoCarico()

        If verificaEsistColonnaInDB("ARTICOLI", "DataUltimoCarico") = 0 Then

            CreaColonnaInDB("ARTICOLI", "DataUltimoCarico", "date NULL")

        End If

        ' Correlated subquery: among the article's movements with TipoMovimento 'CARICO' and
        ' IDDocumento other than 0, it takes the latest DataOperazione across all groups. For
        ' example, loads dated in two documents yield the later date. An article with no such
        ' movement gets NULL.
        Dim sqlData As String = " (SELECT TOP (1) MAX(DataOperazione) AS Data   FROM MovimentazioneArticoli  WHERE IDArticolo = ARTICOLI.IDArticolo   GROUP BY IDArticolo, TipoMovimento, IDDocumento, IDAzienda, IDAnagrafica  HAVING (TipoMovimento = 'CARICO') AND (IDDocumento <> 0) AND (ARTICOLI.IDArticolo = IDArticolo)  ORDER BY Data DESC) "
        cl._sql_comando("UPDATE ARTICOLI SET [DataUltimoCarico] =  " & sqlData)

    End Sub

    ''' <summary>
    ''' Adds a real column QtàOrdinata to ARTICOLI if it is missing, zeroes it once, then recomputes
    ''' it for all articles in one UPDATE.
    ''' </summary>
    Public Sub UPDATE_QtàOrdinata()

        If verificaEsistColonnaInDB("ARTICOLI", "QtàOrdinata") = 0 Then

            CreaColonnaInDB("ARTICOLI", "QtàOrdinata", "real")
            cl._sql_comando("UPDATE ARTICOLI SET [QtàOrdinata] = '0'")
        End If

        ' Sums QtaDaConsegnare from TabDocumenti_Dettaglio rows with IDTipoDocumento '4' for each
        ' article. ISNULL turns "no such rows" into 0.
        Dim sqlData As String = " ISNULL((SELECT SUM(QtaDaConsegnare) AS Qtà FROM TabDocumenti_Dettaglio GROUP BY IDTipoDocumento, IDarticolo HAVING (ARTICOLI.IDArticolo = IDarticolo) AND (IDTipoDocumento = '4')), 0) "
        cl._sql_comando("UPDATE ARTICOLI SET [QtàOrdinata] =  " & sqlData)

    End Sub


    ''' <summary>
    ''' The wait cursor covers the refilter that follows the checkbox change.
    ''' </summary>
    Private Sub cbsottoscorta_Click(sender As Object, e As EventArgs) Handles cbsottoscorta.Click
        Cursor = Cursors.WaitCursor
        Call FiltraRecord()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refilters on every change, like the multiple-code box.
    ''' </summary>
    Private Sub txtCodArticoloSost_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticoloSost.TextChanged
        Call FiltraRecord()
    End Sub

    Private Sub txtCodArticoloSost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodArticoloSost.KeyPress
        If opzCombinaFiltri.Checked = False Then
            txtDescrizione.Text = Nothing
            txtBarcode.Text = Nothing
            txtUltimoFornitore.Text = Nothing
        Else

        End If
    End Sub

    ''' <summary>
    ''' The Down arrow moves focus into the grid, so a row can be chosen from the keyboard.
    ''' </summary>
    Private Sub txtCodArticoloSost_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticoloSost.KeyDown
        If e.KeyCode = Keys.Down Then
            dgArticolo.Focus()
        End If
    End Sub
    Private Sub txtCodArticoloSost_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticoloSost.GotFocus
        Call YellowColor(txtCodArticoloSost)
    End Sub
    Private Sub txtCodArticoloSost_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticoloSost.LostFocus
        WhiteColor(txtCodArticoloSost)
    End Sub

    Private Sub txtCodMultiplo_TextChanged(sender As Object, e As EventArgs) Handles txtCodMultiplo.TextChanged
        Call FiltraRecord()
    End Sub

    Private Sub txtCodMultiplo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodMultiplo.KeyPress
        If opzCombinaFiltri.Checked = False Then
            txtDescrizione.Text = Nothing
            txtBarcode.Text = Nothing
            txtUltimoFornitore.Text = Nothing
        Else

        End If
    End Sub

    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown
        If e.KeyCode = Keys.Down Then
            dgArticolo.Focus()
        End If
    End Sub
    Private Sub txtCodMultiplo_GotFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.GotFocus
        Call YellowColor(txtCodMultiplo)
    End Sub
    Private Sub txtCodMultiplo_LostFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.LostFocus
        WhiteColor(txtCodMultiplo)
    End Sub

    Private Sub cmbTipologiaArticolo_GotFocus(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.GotFocus
        Call YellowColor(cmbTipologiaArticolo)
    End Sub
    Private Sub cmbTipologiaArticolo_LostFocus(sender As Object, e As EventArgs) Handles cmbTipologiaArticolo.LostFocus
        WhiteColor(cmbTipologiaArticolo)
    End Sub
    Private Sub FlowLayoutPanel2_Paint(sender As Object, e As PaintEventArgs)

    End Sub
    ''' <summary>
    ''' Saves the checkbox state under the key "chkInsValoriInCella" for form "selezionaArt", not
    ''' under the control's own name, then shows or hides the manual-entry columns to match.
    ''' </summary>
    Private Sub chkInsManualeValori_Click(sender As Object, e As EventArgs) Handles chkInsManualeValori.Click

        Dim bitStato As Boolean

        If (chkInsManualeValori.Checked = True) Then
            bitStato = True
        Else
            bitStato = False
        End If

        _Agg_StatoCheckBox("chkInsValoriInCella", "selezionaArt", bitStato)

        Call GestColonneInsManuale(bitStato)


    End Sub

    ''' <summary>
    ''' Shows or hides the six manual-entry columns together. These are the same columns that
    ''' dgArticolo_DoubleClick skips, so editing them never triggers an insert.
    ''' </summary>
    Sub GestColonneInsManuale(valore As Boolean)

        Me.dgArticolo.Columns("_Qtà").Visible = valore
        Me.dgArticolo.Columns("_PrzImp").Visible = valore
        Me.dgArticolo.Columns("_PrzIvato").Visible = valore
        Me.dgArticolo.Columns("_Sc1").Visible = valore
        Me.dgArticolo.Columns("_Sc2").Visible = valore
        Me.dgArticolo.Columns("_Sc3").Visible = valore

        Exit Sub
    End Sub

End Class
