Imports System.Web.Services
Imports ObveVik.PagamentoRid
Imports Zen.Barcode
Imports System.ComponentModel.Design
Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every grid row, writes True to the database flag of each ticked row, counts them, then
    ''' asks DSTabArticoli_DaEsportare for the rows whose flag is True. The per-row updates must
    ''' come before the query, because the export filters on the stored flag and not on the grid.
    ''' </summary>
    Public Sub EsportaSelezionati()
        Dim itemChecked As Integer
        Dim strIdArticolo As Integer
        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        'verifica se almeno 1 check selezionato
        Dim i As Integer
        For i = 0 To dgArticolo.RowCount - 1 Step 1
            ' The DBNull test comes first and AndAlso short-circuits, so a never-ticked cell is
            ' skipped before it is compared with True.
            If dgArticolo.Rows(i).Cells("seleziona").Value IsNot DBNull.Value AndAlso dgArticolo.Rows(i).Cells("seleziona").Value = True Then
                strIdArticolo = dgArticolo.Rows(i).Cells("IDArticolo").Value
                ImpostSelect_True(strIdArticolo)
                itemChecked = itemChecked + 1
            End If
        Next i
        ' strIdArticolo is an Integer, so Nothing means 0; it holds the ID of the last ticked row
        ' and stays 0 when no row was ticked, which triggers the message.
        If strIdArticolo = Nothing Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check.", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        End If

        Dim strIDUtenteConnesso As String
        strIDUtenteConnesso = Convert.ToString(VariabiliGlobali.intIDUtenteConnesso)

        Dim bitSel As Boolean = True


        ' Concatenating the Boolean gives its text form, so the clause reads "AND A." followed by
        ' the column name and "  = 'True'"; the prefix A. must match the table alias in the query
        ' that receives this condition.
        strCondizWhereSelezionati = "AND " & "A." & _nomeCol & "  = '" & bitSel & "'"
        strCondizWhere = strCondizWhereSelezionati

        ' itemChecked, the number of ticked rows found in the grid, is passed along with the
        ' dataset and the condition that produced it.
        AperturaForm.ApriEsportaArticoli(Me, DSTabArticoli_DaEsportare(strCondizWhere), itemChecked, strCondizWhere)
    End Sub
    ''' <summary>
    ''' Exports whatever the current filter shows, with no ticks needed; the count passed on is the
    ''' number of grid rows, and the condition is the filter clause stored in
    ''' strCondizWhereFiltrati.
    ''' </summary>
    Public Sub EsportaFiltrati()
        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        Dim itemChecked As Integer = dgArticolo.RowCount
        strCondizWhere = strCondizWhereFiltrati



        AperturaForm.ApriEsportaArticoli(Me, DSTabArticoli_DaEsportare(strCondizWhere), itemChecked, strCondizWhere)
    End Sub
    ''' <summary>
    ''' Same selection steps as EsportaSelezionati, then opens the print form modally. The three
    ''' totals are taken as text from the on-screen total boxes and are not recomputed from the
    ''' printed rows.
    ''' </summary>
    Public Sub StampaSelezionati()
        Dim itemChecked As Integer
        Dim strIdArticolo As Integer
        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If

        'verifica se almeno 1 check selezionato
        Dim i As Integer
        For i = 0 To dgArticolo.RowCount - 1 Step 1
            If dgArticolo.Rows(i).Cells("seleziona").Value IsNot DBNull.Value AndAlso dgArticolo.Rows(i).Cells("seleziona").Value = True Then
                strIdArticolo = dgArticolo.Rows(i).Cells("IDArticolo").Value
                ImpostSelect_True(strIdArticolo)
                itemChecked = itemChecked + 1
            End If
        Next i
        If strIdArticolo = Nothing Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check.", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        End If

        Dim strIDUtenteConnesso As String
        strIDUtenteConnesso = Convert.ToString(VariabiliGlobali.intIDUtenteConnesso)

        Dim bitSel As Boolean = True

        strCondizWhereSelezionati = "AND " & "A." & _nomeCol & "  = '" & bitSel & "'"
        strCondizWhere = strCondizWhereSelezionati

        Dim txtCaricoTotaleQta, txtCaricoTotaleIVA, txtCaricoTotale As String
        txtCaricoTotaleQta = Convert.ToString(txtTotQtaDisponibile.Text)
        txtCaricoTotaleIVA = Convert.ToString(txtTotValoreUnitario.Text)
        txtCaricoTotale = Convert.ToString(txtTotValoreTotale.Text)
        Dim FrmStampaElencoArt As New StampaElencoArt
        ' dh receives the dataset for the current condition plus the quantity, unit-value and
        ' total-value texts, in that order.
        FrmStampaElencoArt.dh(DSTabArticoli_DaEsportare(strCondizWhere), txtCaricoTotaleQta, txtCaricoTotaleIVA, txtCaricoTotale)
        FrmStampaElencoArt.ShowDialog()
    End Sub
    ''' <summary>
    ''' Prints the filtered list using the stored filter clause and the same on-screen totals as
    ''' StampaSelezionati.
    ''' </summary>
    Public Sub StampaFiltrati()

        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        Dim itemChecked As Integer = dgArticolo.RowCount
        strCondizWhere = strCondizWhereFiltrati

        Dim txtCaricoTotaleQta, txtCaricoTotaleIVA, txtCaricoTotale As String
        txtCaricoTotaleQta = Convert.ToString(txtTotQtaDisponibile.Text)
        txtCaricoTotaleIVA = Convert.ToString(txtTotValoreUnitario.Text)
        txtCaricoTotale = Convert.ToString(txtTotValoreTotale.Text)
        Dim FrmStampaElencoArt As New StampaElencoArt
        FrmStampaElencoArt.dh(DSTabArticoli_DaEsportare(strCondizWhere), txtCaricoTotaleQta, txtCaricoTotaleIVA, txtCaricoTotale)
        FrmStampaElencoArt.ShowDialog()
    End Sub
    Private Sub lnkConfermaSelezionati_Click(sender As Object, e As EventArgs) Handles lnkConfermaSelezionati.Click
        'imposta gli elementi selezionati dall'utente a TRUE
        IMpostaATrueLeRigheSelezionate()

    End Sub
    Private Sub lnkDeseleziona_Click(sender As Object, e As EventArgs) Handles lnkDeseleziona.Click
        IMpostaAFalseLeRigheSelezionate()
    End Sub
    Private Sub lnkSeleziona_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSeleziona.LinkClicked
        SelezionaTutti()
    End Sub
    Private Sub lnkDeselezionaTutti_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDeselezionaTutti.LinkClicked
        DeselezionaTutti()
    End Sub
    ''' <summary>
    ''' Unticks only the rows highlighted with the mouse that are currently ticked; rows that are
    ''' DBNull or already False are left alone. For each one it resets the colour, removes the ID
    ''' from CollectionArtInDoc using its string form as key, and writes False to the database. If
    ''' an exception occurs, the rows already handled keep their changes, the rest are skipped, and
    ''' the message is shown.
    ''' </summary>
    Public Sub IMpostaAFalseLeRigheSelezionate()
        Try
            If dgArticolo.SelectedRows.Count = 0 Then Exit Sub
            For Each currentRow As DataGridViewRow In dgArticolo.SelectedRows
                If currentRow.Cells("seleziona").Value IsNot DBNull.Value AndAlso currentRow.Cells("seleziona").Value <> False Then
                    currentRow.Cells("seleziona").Value = False

                    Dim IDArticolo As Integer = currentRow.Cells("IDArticolo").Value
                    Dim IDArticoloToString As String = Convert.ToString(IDArticolo)
                    currentRow.DefaultCellStyle.BackColor = Color.White
                    VariabiliGlobali.CollectionArtInDoc.Remove(IDArticoloToString)

                    VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'False' WHERE IDArticolo = '" & IDArticolo & "'")
                End If
            Next
            ' The counter box always shows the size of the shared collection, not the number of
            ' ticks visible in the grid.
            txtArtSelezionati.Text = CollectionArtInDoc.Count
        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Ticks highlighted rows that are either DBNull or False; rows already True are skipped, so
    ''' their IDs are not added to CollectionArtInDoc a second time. Each ticked row turns yellow,
    ''' enters the collection under its ID string and gets True written to the database.
    ''' </summary>
    Public Sub IMpostaATrueLeRigheSelezionate()
        Try
            If dgArticolo.SelectedRows.Count = 0 Then Exit Sub

            For Each currentRow As DataGridViewRow In dgArticolo.SelectedRows
                ' DBNull is tested before the False comparison, so a cell that was never set is
                ' handled before it can reach the "= False" test.
                If currentRow.Cells("seleziona").Value Is DBNull.Value Then
                    currentRow.Cells("seleziona").Value = True

                    Dim IDArticolo As Integer = currentRow.Cells("IDArticolo").Value
                    Dim IDArticoloToString As String = Convert.ToString(IDArticolo)
                    VariabiliGlobali.CollectionArtInDoc.Add(IDArticolo, IDArticoloToString)
                    currentRow.DefaultCellStyle.BackColor = Color.Yellow

                    VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'True' WHERE IDArticolo = '" & IDArticolo & "'")

                ElseIf currentRow.Cells("seleziona").Value = False Then
                    currentRow.Cells("seleziona").Value = True

                    Dim IDArticolo As Integer = currentRow.Cells("IDArticolo").Value
                    Dim IDArticoloToString As String = Convert.ToString(IDArticolo)
                    VariabiliGlobali.CollectionArtInDoc.Add(IDArticolo, IDArticoloToString)
                    currentRow.DefaultCellStyle.BackColor = Color.Yellow

                    VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'True' WHERE IDArticolo = '" & IDArticolo & "'")

                End If
            Next
            txtArtSelezionati.Text = CollectionArtInDoc.Count
        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub


    ''' <summary>
    ''' Works as a toggle: if anything is already in CollectionArtInDoc it clears everything through
    ''' DeselezionaTutti; otherwise it ticks every grid row. For example, 300 rows produce 300
    ''' separate UPDATE statements, one per row, with the Attendere form shown while they run.
    ''' </summary>
    Public Sub SelezionaTutti()

        Try
            Dim currentCell As DataGridViewCell = dgArticolo.CurrentCell

            Dim i As Integer = 0

            If VariabiliGlobali.CollectionArtInDoc.Count > 0 Then
                DeselezionaTutti()
            Else

                ' The collection is emptied before the loop so each ID is added only once, even
                ' though the Else branch is reached only when the count is already 0.
                CollectionArtInDoc.Clear()
                If dgArticolo.RowCount > 0 Then
                    Attendere.Show()
                End If
                Do Until i = dgArticolo.RowCount
                    dgArticolo.Rows(i).Cells("seleziona").Value = True

                    Dim IDArticolo As Integer = dgArticolo("IDArticolo", i).Value
                    Dim IDArticoloToString As String = Convert.ToString(IDArticolo)
                    VariabiliGlobali.CollectionArtInDoc.Add(IDArticolo, IDArticoloToString)

                    dgArticolo.Rows(i).DefaultCellStyle.BackColor = Color.Yellow

                    VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'True' WHERE IDArticolo = '" & IDArticolo & "'")

                    i = i + 1
                Loop
                ' Attendere is closed only if VerificaFormAperto reports it open, which also
                ' covers the empty grid where it was never shown; the cursor is reset at the same
                ' point.
                If VerificaFormAperto("Attendere") = True Then
                    Attendere.Close()
                    Me.Cursor = Cursors.Default
                End If
                txtArtSelezionati.Text = CollectionArtInDoc.Count
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Empties CollectionArtInDoc first, then unticks every grid row, turns it white and writes
    ''' False to the database, one UPDATE per row. It has no Try of its own: when it is called from
    ''' SelezionaTutti, errors are caught there.
    ''' </summary>
    Public Sub DeselezionaTutti()
        Dim currentCell As DataGridViewCell = dgArticolo.CurrentCell

        Dim i As Integer = 0

        CollectionArtInDoc.Clear()
        If dgArticolo.RowCount > 0 Then
            Attendere.Show()
        End If
        Do Until i = dgArticolo.RowCount
            dgArticolo.Rows(i).Cells("seleziona").Value = False

            Dim IDArticolo As Integer = dgArticolo("IDArticolo", i).Value
            Dim IDArticoloToString As String = Convert.ToString(IDArticolo)

            dgArticolo.Rows(i).DefaultCellStyle.BackColor = Color.White

            VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'False' WHERE IDArticolo = '" & IDArticolo & "'")

            i = i + 1
        Loop
        If VerificaFormAperto("Attendere") = True Then
            Attendere.Close()
            Me.Cursor = Cursors.Default
        End If
        txtArtSelezionati.Text = CollectionArtInDoc.Count
    End Sub

    ''' <summary>
    ''' Each of the four links turns yellow while the mouse is over it and goes back to transparent
    ''' when the mouse leaves.
    ''' </summary>
    Private Sub lnkSeleziona_MouseEnter(sender As Object, e As EventArgs) Handles lnkSeleziona.MouseEnter
        lnkSeleziona.BackColor = Color.Yellow
    End Sub
    Private Sub lnkSeleziona_MouseLeave(sender As Object, e As EventArgs) Handles lnkSeleziona.MouseLeave
        lnkSeleziona.BackColor = Color.Transparent
    End Sub
    Private Sub lnkConfermaSelezionati_MouseEnter(sender As Object, e As EventArgs) Handles lnkConfermaSelezionati.MouseEnter
        lnkConfermaSelezionati.BackColor = Color.Yellow
    End Sub
    Private Sub lnkConfermaSelezionati_MouseLeave(sender As Object, e As EventArgs) Handles lnkConfermaSelezionati.MouseLeave
        lnkConfermaSelezionati.BackColor = Color.Transparent
    End Sub
    Private Sub lnkDeseleziona_MouseEnter(sender As Object, e As EventArgs) Handles lnkDeseleziona.MouseEnter
        lnkDeseleziona.BackColor = Color.Yellow
    End Sub
    Private Sub lnkDeseleziona_MouseLeave(sender As Object, e As EventArgs) Handles lnkDeseleziona.MouseLeave
        lnkDeseleziona.BackColor = Color.Transparent
    End Sub
    Private Sub lnkDeselezionaTutti_MouseEnter(sender As Object, e As EventArgs) Handles lnkDeselezionaTutti.MouseEnter
        lnkDeselezionaTutti.BackColor = Color.Yellow
    End Sub
    Private Sub lnkDeselezionaTutti_MouseLeave(sender As Object, e As EventArgs) Handles lnkDeselezionaTutti.MouseLeave
        lnkDeselezionaTutti.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Guards before the bulk product update: an empty grid exits silently, 0 ticked shows
    ''' instructions, 101–1000 shows a warning and then continues, and more than 1000 stops. For
    ''' example, 250 ticked warns and opens the form, while 1200 ticked refuses.
    ''' </summary>
    Private Sub lnkAggiornaDatiProdotto_Click(sender As Object, e As EventArgs) Handles lnkAggiornaDatiProdotto.Click

        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        'verifica se almeno risulta selezionato almeno un articolo
        If VariabiliGlobali.CollectionArtInDoc.Count = 0 Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check." & vbCrLf & "Oppure: " & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona' per impostare il segno di spunta solo sui prodotti selezionati in giallo con il mouse" & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona tutti' per selezionare / deselezionare i prodotto per le varie operazione", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 100 _
            AndAlso VariabiliGlobali.CollectionArtInDoc.Count <= 1000 Then
            MsgBox("Sono stati selezionati più di " & VariabiliGlobali.CollectionArtInDoc.Count & " record " & _
                   vbCrLf & "L'operaione richiederà un pò di tempo", MsgBoxStyle.Information, "attenzione")
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 1000 Then
            MsgBox("Sono stati selezionati troppi record! " & vbCrLf & _
                   "Il numero max di record selezionabili per questa operazione è 1000", MsgBoxStyle.Exclamation, "attenzione")
            Exit Sub
        End If

        Dim frmAggiornaDatiProdotto As New Form_AggiornaDatiProdotto
        frmAggiornaDatiProdotto.Owner = Me
        ' The form gets the shared CollectionArtInDoc itself, the same object this screen keeps
        ' using.
        frmAggiornaDatiProdotto.CollElemSelezionati = VariabiliGlobali.CollectionArtInDoc
        frmAggiornaDatiProdotto.ShowDialog()
    End Sub
    ''' <summary>
    ''' ImpostaFontEDimensioniInDg runs only after the modal font dialog closes, so the grid picks
    ''' up whatever that dialog saved.
    ''' </summary>
    Private Sub btnImpostaCaratteriInDG_Click(sender As Object, e As EventArgs) Handles btnImpostaCaratteriInDG.Click
        Dim frmCarInDg As New frmCarattereInDg
        frmCarInDg.Owner = Me
        frmCarInDg.ShowDialog()
        ImpostaFontEDimensioniInDg()
    End Sub
    ''' <summary>
    ''' Binds the tick column to _nomeCol, creates that column in ARTICOLI as a nullable bit if
    ''' verificaEsistColonnaInDB returns 0, then sets every True back to False so the screen starts
    ''' with no stored ticks. A newly created column holds NULL, which is why the tick code tests
    ''' for DBNull.
    ''' </summary>
    Public Sub CreaColonnaSelect()

        dgArticolo.Columns("seleziona").DataPropertyName = _nomeCol

        If verificaEsistColonnaInDB("ARTICOLI", _nomeCol) = 0 Then _
             CreaColonnaInDB("ARTICOLI", _nomeCol, "bit NULL")


        VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'False' WHERE " & _nomeCol & " = 'True' ")
    End Sub
    ''' <summary>
    ''' Sets the database flag for one article; the ID is compared as a quoted literal, the same way
    ''' as in the other flag updates.
    ''' </summary>
    Public Sub ImpostSelect_True(intIDArt As Integer)
        VariabiliGlobali.cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'True' WHERE IDArticolo ='" & intIDArt & "'")
    End Sub
    ''' <summary>
    ''' Barcode generation limits: 0 ticked shows instructions, 101–1000 shows a warning, 1001–2000
    ''' shows a stronger warning, and only more than 2000 stops the operation. After confirmation
    ''' the generator runs modally on CollectionArtInDoc.
    ''' </summary>
    Private Sub lnkGeneraBarcode_Click(sender As Object, e As EventArgs) Handles lnkGeneraBarcode.Click
        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        'verifica se almeno risulta selezionato almeno un articolo
        If VariabiliGlobali.CollectionArtInDoc.Count = 0 Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check." & vbCrLf & "Oppure: " & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona' per impostare il segno di spunta solo sui prodotti selezionati  con il mouse" & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona tutti' per selezionare / deselezionare i prodotto per le varie operazione", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 100 _
            AndAlso VariabiliGlobali.CollectionArtInDoc.Count <= 1000 Then
            MsgBox("Sono stati selezionati più di " & VariabiliGlobali.CollectionArtInDoc.Count & " record " & _
                   vbCrLf & "L'operaione richiederà un pò di tempo", MsgBoxStyle.Information, "attenzione")
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 1000 AndAlso VariabiliGlobali.CollectionArtInDoc.Count <= 2000 Then
            MsgBox("Sono stati selezionati più di " & VariabiliGlobali.CollectionArtInDoc.Count & " record " & _
                   vbCrLf & "L'operaione richiederà molto tempo", MsgBoxStyle.Information, "attenzione")
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 2000 Then
            MsgBox("Sono stati selezionati troppi record! " & vbCrLf & _
                   "Il numero max di record selezionabili per questa operazione è 1000", MsgBoxStyle.Exclamation, "attenzione")
            Exit Sub
        End If

        Dim strOggetto As String = "Proseguire con la generazione dei codici a barre " & _
            "per gli articoli selezionati? " & vbCrLf & vbCrLf & "I codici a barre presenti presenti non verranno aggiornati"
        If MessageBox.Show(strOggetto, "Messaggio di conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim FrmprgBarcodeGen As New prgBarcodeGen
            FrmprgBarcodeGen.Owner = Me
            FrmprgBarcodeGen.collectArticoliSel = VariabiliGlobali.CollectionArtInDoc
            FrmprgBarcodeGen.ShowDialog()

            ' The grid is reloaded and the collection emptied only after the generator dialog has
            ' closed, so the generator works on the full selection and the grid then shows the new
            ' barcodes.
            FiltraRecord()
            VariabiliGlobali.CollectionArtInDoc.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Builds an A4 label sheet: the print parameters are set up first, then one label per nonzero
    ''' ID in CollectionArtInDoc is added with a quantity of 1. The string arguments are passed
    ''' unassigned. On an exception only the cursor is reset, and no message is shown.
    ''' </summary>
    Private Sub MnuStampA4_Click(sender As Object, e As EventArgs) Handles MnuStampA4.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FrmStampaEtichettePOS As New StampaEtichettePOS
            FrmStampaEtichettePOS.Owner = Me

            FrmStampaEtichettePOS.InizializzaParametriStampa()

            Dim itemChecked As Integer = 0
            Dim IdArticolo As Integer

            Dim strCodArt, strDescrizione, strBarcode, strTaglia, strColore As String

            ' Each collection item is converted to Integer; the "<> Nothing" test skips an ID of
            ' 0.
            For Each IdArticolo In CollectionArtInDoc
                If IdArticolo <> Nothing Then

                    FrmStampaEtichettePOS.AggiungiEtichetta(IdArticolo, Nothing, 1, strCodArt, strDescrizione, strBarcode, strTaglia, strColore)
                End If
                itemChecked = itemChecked + 1
            Next IdArticolo

            Me.Cursor = Cursors.Default

            FrmStampaEtichettePOS.ShowDialog()

        Catch ex As Exception
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds an in-memory label table for the label-printer flow: one row per distinct, non-empty
    ''' barcode among the ticked articles, with code, description and public-list price. Size and
    ''' colour are always empty and their IDs 0 here. Two articles sharing the same barcode produce
    ''' a single row, for the first one met.
    ''' </summary>
    Private Sub MnuStampPerEtichette_Click(sender As Object, e As EventArgs) Handles MnuStampPerEtichette.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim DsListArticoloDaStampare As New DataSet()
            Dim dt As New DataTable()
            With dt
                ' Auto-increment, unique, non-null key so each label row gets its own ID no matter
                ' how many articles share data.
                Dim IDTbetichette As System.Data.DataColumn = dt.Columns.Add("ID", System.Type.GetType("System.Int32"))
                IDTbetichette.AllowDBNull = False
                IDTbetichette.Unique = True
                IDTbetichette.AutoIncrement = True
                dt.Columns.Add(New DataColumn("IDArticolo", GetType(Integer)))
                dt.Columns.Add(New DataColumn("SelezionatoPerStampa", GetType(Boolean)))
                dt.Columns.Add(New DataColumn("nEticDaStampare", GetType(Integer)))
                dt.Columns.Add(New DataColumn("CodiceArticolo", GetType(String)))
                dt.Columns.Add(New DataColumn("Descrizione", GetType(String)))
                dt.Columns.Add(New DataColumn("Barcode", GetType(String)))
                dt.Columns.Add(New DataColumn("PrezzoUnitario", GetType(Decimal)))
                dt.Columns.Add(New DataColumn("Taglia", GetType(String)))
                dt.Columns.Add(New DataColumn("Colore", GetType(String)))
                dt.Columns.Add(New DataColumn("IDTaglia", GetType(String)))
                dt.Columns.Add(New DataColumn("IDColore", GetType(String)))
            End With


            Dim itemChecked As Integer = 0


            Dim IdArticolo As Integer
            Dim intTipoPrezzo As Integer = 1
            Dim intIDTaglia, intIDColore As Integer
            Dim strCodArt, strDescrizione, strBarcode, strTaglia, strColore As String


            Dim nEticDaStampare As Integer = 1
            Dim PrezzoUnitario As Decimal
            ' Emptied at the start so duplicate barcodes are detected only within this run.
            _ArrayBarcode.Clear()
            For Each IdArticolo In CollectionArtInDoc
                ' Reset for every article, so each label row starts at one copy.
                nEticDaStampare = 1
                If IdArticolo <> Nothing Then
                    ' Code and description are read with two separate scalar queries for every
                    ' article, in addition to the barcode query below.
                    strCodArt = VariabiliGlobali.cl.sqlScalar_str("Select CodiceArticolo From ARTICOLI WHERE IDArticolo ='" & IdArticolo & "'")
                    strDescrizione = VariabiliGlobali.cl.sqlScalar_str("Select Descrizione From ARTICOLI WHERE IDArticolo ='" & IdArticolo & "'")
                    PrezzoUnitario = SQL_RicavaPrzListinoIvato(IdArticolo, intTipoPrezzo) 'listino al Pubblico

                    strTaglia = ""
                    strColore = ""
                    intIDTaglia = 0
                    intIDColore = 0


                    Dim strSelectTagliaColoreDaArticoliBarcode As String
                    ' Returns the article's own Barcode with blank size and colour columns, giving
                    ' the loop below the same fields as a row that has size and colour.
                    strSelectTagliaColoreDaArticoliBarcode = "SELECT IDArticolo, Barcode,'' AS Taglia, '' AS Colore, Descrizione, " & _
                                                                     "'' AS IDTaglia, '' AS IDColore " & _
                                                                       "FROM ARTICOLI WHERE IDArticolo = '" & IdArticolo & "'"

                    Dim _DsSelectBarcode As DataSet = New DataSet
                    _DsSelectBarcode = VariabiliGlobali.cl._DataSet(strSelectTagliaColoreDaArticoliBarcode, "ARTICOLI")
                    Dim n As Integer = _DsSelectBarcode.Tables(0).Rows.Count - 1
                    Dim i As Integer
                    For i = 0 To n Step +1
                        strBarcode = _DsSelectBarcode.Tables(0).Rows(i).Item("Barcode")

                        Dim bitBarcodeGiaInserito As Boolean
                        bitBarcodeGiaInserito = VerificaBarcodeInserito(strBarcode)

                        ' A row is added only when Len2 reports a non-zero length and the barcode
                        ' has not been seen yet; with "And", both tests are always evaluated.
                        If VerificaLunghezzaNulla.Len2(strBarcode) <> 0 And bitBarcodeGiaInserito = False Then
                            Dim RowARt As DataRow = dt.NewRow
                            RowARt("IDArticolo") = IdArticolo
                            RowARt("SelezionatoPerStampa") = True
                            RowARt("nEticDaStampare") = nEticDaStampare
                            RowARt("CodiceArticolo") = strCodArt
                            RowARt("Descrizione") = strDescrizione
                            RowARt("Barcode") = strBarcode
                            RowARt("PrezzoUnitario") = PrezzoUnitario
                            RowARt("Taglia") = strTaglia
                            RowARt("Colore") = strColore
                            RowARt("IDTaglia") = intIDTaglia
                            RowARt("IDColore") = intIDColore

                            ' The barcode is recorded before the row is added, so a later article
                            ' with the same code is skipped.
                            _ArrayBarcode.Add(strBarcode)

                            dt.Rows.Add(RowARt)
                        End If

                    Next i

                End If
            Next IdArticolo


            DsListArticoloDaStampare.Tables.Add(dt)

            Me.Cursor = Cursors.Default

            ' When no ticked article has a usable barcode, the user is told and nothing is opened.
            If DsListArticoloDaStampare.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Nessun Barcode associato all'articolo", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Both the dataset and the table inside it are handed to the label-creation form.
            AperturaForm.visCreaEtichetteDaCaricoMag(Me, DsListArticoloDaStampare, dt)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#Region "Filtro_Da_Codice"
    ''' <summary>
    ''' Linear scan of _ArrayBarcode that does not stop at the first match; it returns True if any
    ''' entry equals the argument and False for an empty list. Because it is called once per
    ''' barcode, building the label table grows with the square of the number of labels.
    ''' </summary>
    Public Function VerificaBarcodeInserito(strCOdiceABarre As String) As Boolean
        Dim Barcode As String
        Dim bitIstanza As Boolean = False
        For Each Barcode In _ArrayBarcode
            If strCOdiceABarre = Barcode Then
                bitIstanza = True
            End If
        Next
        Return bitIstanza
    End Function
#End Region

    ''' <summary>
    ''' Applies the same limits as barcode generation (warnings above 100 and 1000, refusal above
    ''' 2000), then opens the label menu just below the button. For example, with a button X of 120,
    ''' a PanRicerche width of 200, a Panel2 Y of 40 and a button height of 30, the menu appears at
    ''' (320, 70) in form coordinates.
    ''' </summary>
    Private Sub btnEtichette_Click(sender As Object, e As EventArgs) Handles btnEtichette.Click
        If dgArticolo.RowCount = 0 Then
            Exit Sub
        End If
        'verifica se almeno risulta selezionato almeno un articolo
        If VariabiliGlobali.CollectionArtInDoc.Count = 0 Then
            MsgBox("Selezionare gli articoli cliccando sugli appositi check." & vbCrLf & "Oppure: " & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona' per impostare il segno di spunta solo sui prodotti selezionati  con il mouse" & vbCrLf & vbCrLf &
                   "Cliccare su 'Seleziona tutti' per selezionare / deselezionare i prodotto per le varie operazione", MsgBoxStyle.Information, "Nessun Articolo selezionato")
            Exit Sub
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 100 _
            AndAlso VariabiliGlobali.CollectionArtInDoc.Count <= 1000 Then
            MsgBox("Sono stati selezionati più di " & VariabiliGlobali.CollectionArtInDoc.Count & " record " & _
                   vbCrLf & "L'operaione richiederà un pò di tempo", MsgBoxStyle.Information, "attenzione")
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 1000 AndAlso VariabiliGlobali.CollectionArtInDoc.Count <= 2000 Then
            MsgBox("Sono stati selezionati più di " & VariabiliGlobali.CollectionArtInDoc.Count & " record " & _
                   vbCrLf & "L'operaione richiederà molto tempo", MsgBoxStyle.Information, "attenzione")
        ElseIf VariabiliGlobali.CollectionArtInDoc.Count > 2000 Then
            MsgBox("Sono stati selezionati troppi record! " & vbCrLf & _
                   "Il numero max di record selezionabili per questa operazione è 1000", MsgBoxStyle.Exclamation, "attenzione")
            Exit Sub
        End If
        Dim X, Y, altezza As Integer
        ' The panel width is added to the button's X because the button's position is relative to
        ' its container, not to the form.
        X = btnEtichette.Location.X + PanRicerche.Width
        Y = Panel2.Location.Y
        altezza = btnEtichette.Height
        Y = Y + altezza

        ContextMenuStampaEtichette.Show(Me, X, Y)
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, so setting the list from
    ''' code does not reload the grid.
    ''' </summary>
    Private Sub cmbListino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbListino.SelectionChangeCommitted
        FiltraRecord()
    End Sub
#Region "Filtro_Da_Codice"
    ''' <summary>
    ''' Stop followed by Start restarts the countdown, so fast typing triggers one filter after the
    ''' pause instead of one per character.
    ''' </summary>
    Private Sub txtCodMultiplo_TextChanged(sender As Object, e As EventArgs) Handles txtCodMultiplo.TextChanged
        If bitAvviaFiltro = True Then
            filtroTimer.Stop()
            filtroTimer.Start()
        End If
    End Sub
    ''' <summary>
    ''' The Down arrow moves focus from the code box into the grid, so the keyboard alone can go
    ''' from search to list.
    ''' </summary>
    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown
        If e.KeyCode = Keys.Down Then
            dgArticolo.Focus()
        End If
    End Sub
#End Region

End Class
