Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets XMLInviato for every selected row, first in TabElencoFatturePA and then in the grid
    ''' cell of the same row. The grid then shows the new value without reloading. Rows are
    ''' processed one by one, each with its own UPDATE. If an exception stops the loop partway, rows
    ''' already written stay changed.
    ''' </summary>
    Public Sub ReimpostaXMLInviato(BitIviato As Boolean)
        Try
            Attendere.Show()
            Me.Cursor = Cursors.WaitCursor
            Dim IDDoc As Integer
            Dim IndiceRiga As Integer
            'Selezionati
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                ' The cell value is converted implicitly to Integer. A value that can't be
                ' converted raises an exception, which ends the loop at that row.
                IDDoc = dgRow.Cells("IDDocumento").Value
                IndiceRiga = dgRow.Index
                'modifica il database
                cl._sql_comando("UPDATE TabElencoFatturePA SET [XMLInviato] = '" & BitIviato & "' WHERE IDDocumento = '" & IDDoc & "'")
                'modifica il dg
                dgElenco("xmlInviato", IndiceRiga).Value = BitIviato
            Next
            ' The wait form is closed and the cursor reset before the message box is shown.
            ' Otherwise they would stay up while the user reads the message.
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("Operazione completata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' On failure the wait form and cursor are restored and the error is shown, since only
            ' some rows may have been updated.
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as ReimpostaXMLInviato, but it writes XMLConsegnato in TabElencoFatturePA and the
    ''' colXMLConsegnato grid cell.
    ''' </summary>
    Public Sub ReimpostaXMLConsegnato(BitConsegnato As Boolean)
        Try
            Attendere.Show()
            Me.Cursor = Cursors.WaitCursor
            Dim IDDoc As Integer
            Dim IndiceRiga As Integer
            'Selezionati
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                IndiceRiga = dgRow.Index
                'modifica il database
                cl._sql_comando("UPDATE TabElencoFatturePA SET [XMLConsegnato] = '" & BitConsegnato & "' WHERE IDDocumento = '" & IDDoc & "'")
                'modifica il dg
                dgElenco("colXMLConsegnato", IndiceRiga).Value = BitConsegnato
            Next
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("Operazione completata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the two methods above, but the printed flag lives in TabDocumenti, not
    ''' TabElencoFatturePA. It is written to the DocStampato field and the colDocStampato cell.
    ''' </summary>
    Public Sub ReimpostaXMLStampato(BitStampato As Boolean)
        Try
            Attendere.Show()
            Me.Cursor = Cursors.WaitCursor
            Dim IDDoc As Integer
            Dim IndiceRiga As Integer
            'Selezionati
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                IndiceRiga = dgRow.Index
                'modifica il database
                cl._sql_comando("UPDATE TabDocumenti SET [DocStampato] = '" & BitStampato & "' WHERE IDDocumento = '" & IDDoc & "'")
                'modifica il dg
                dgElenco("colDocStampato", IndiceRiga).Value = BitStampato
            Next
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("Operazione completata!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Attendere.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Opens the help file at _PathGuida on the topic page "page_4.html".
        Help.ShowHelp(Me, _PathGuida, HelpNavigator.Topic, "page_4.html")
    End Sub

    Private Sub ArchivioDocumenti_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The window is maximized only when the stored state for "chkMaxArchivioDoc" reads True.
        ' This is done in Shown, after the form is first displayed.
        If _VisStatoCheckBox("chkMaxArchivioDoc", "") = True Then
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
    '_____________________________________________________ FILTRAGGIO AVANZATO

#Region " FILTRAGGIO AVANZATO "
    'VOCI LIBERE *************************************************
    Private Sub delLibero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles delLibero1.LinkClicked
        ' Clearing the box fires TextChanged, so the list is refiltered whenever bitAvviaFiltro is
        ' True.
        txtLibero1.Clear()
    End Sub

    Private Sub delLibero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles delLibero2.LinkClicked
        txtLibero2.Clear()
    End Sub

    Private Sub delLibero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles delLibero3.LinkClicked
        txtLibero3.Clear()
    End Sub

    ''' <summary>
    ''' Lets the user pick a free-text entry of type 1 from a dialog. If nothing comes back, the box
    ''' keeps its previous trimmed text. Otherwise the box gets the entry's Descrizione and the list
    ''' is refiltered.
    ''' </summary>
    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            ' Reset before the dialog opens, so a value left over from an earlier pick can't be
            ' mistaken for a new selection.
            intElementoSel = 0
            ' Captured before the modal dialog, so the typed text can be restored if the dialog
            ' returns no selection.
            Dim strText As String = Trim(txtLibero1.Text)
            MostraVociLibere(1)
            ' A zero intElementoSel means no entry was chosen, so only the text box is tidied.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strText) = 0 Then
                    ' Assigning Nothing to a TextBox.Text leaves it as an empty string. An input
                    ' of only spaces is therefore cleared.
                    txtLibero1.Text = Nothing
                Else
                    txtLibero1.Text = strText
                End If
            Else
                ' A nonzero intElementoSel is used as the TabVociLibere id. For example, 7 runs
                ' SELECT Descrizione ... WHERE id = '7'.
                Dim descrizione As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero1.Text = Trim(descrizione)
                ' Called explicitly because the TextChanged handler refilters only when
                ' bitAvviaFiltro is True. It also runs only if the text actually changed.
                FiltraRecord()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, for the second box and entry type 2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try
            intElementoSel = 0
            Dim strText As String = Trim(txtLibero2.Text)
            MostraVociLibere(2)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strText) = 0 Then
                    txtLibero2.Text = Nothing
                Else
                    txtLibero2.Text = strText
                End If
            Else
                Dim descrizione As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero2.Text = Trim(descrizione)
                FiltraRecord()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, for the third box and entry type 3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = 0
            Dim strText As String = Trim(txtLibero3.Text)
            MostraVociLibere(3)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strText) = 0 Then
                    txtLibero3.Text = Nothing
                Else
                    txtLibero3.Text = strText
                End If
            Else
                Dim descrizione As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'")
                txtLibero3.Text = Trim(descrizione)
                FiltraRecord()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens DlgVociLibere modally, owned by this form. The caller's next line runs only after the
    ''' dialog closes. tipoVoce is 1, 2 or 3 to match the free-text box being filled.
    ''' </summary>
    Private Sub MostraVociLibere(ByVal tipoVoce As Integer)
        Dim finestra As New DlgVociLibere
        finestra.Owner = Me
        finestra._TipoVoce = tipoVoce
        finestra.ShowDialog()
        finestra.Dispose()
    End Sub

    Private Sub txtLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtLibero1.GotFocus
        ' The focused free-text box turns yellow, and LostFocus turns it white again, so only one
        ' box is highlighted at a time.
        YellowColor(txtLibero1)
    End Sub
    Private Sub txtLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(txtLibero1)
    End Sub

    Private Sub txtLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(txtLibero2)
    End Sub
    Private Sub txtLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(txtLibero2)
    End Sub

    Private Sub txtLibero3_GotFocus(sender As Object, e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(txtLibero3)
    End Sub
    Private Sub txtLibero3_LostFocus(sender As Object, e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(txtLibero3)
    End Sub

    ''' <summary>
    ''' TextChanged also fires on programmatic changes, such as Clear or assigning a description.
    ''' Any of these refilters while bitAvviaFiltro is True.
    ''' </summary>
    Private Sub txtLibero1_TextChanged(sender As Object, e As EventArgs) Handles txtLibero1.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtLibero2_TextChanged(sender As Object, e As EventArgs) Handles txtLibero2.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtLibero3_TextChanged(sender As Object, e As EventArgs) Handles txtLibero3.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub

    'XML E PEC *******************************************************************

    Private Sub opzCreatoNoFiltro_Click(sender As Object, e As EventArgs) Handles opzCreatoNoFiltro.Click
        ' The chosen option gets a blue background with white text and the other two in the group
        ' revert to transparent with black text. A new option added to the group must be reset in
        ' every sibling handler too.
        opzCreatoNoFiltro.BackColor = Color.FromArgb(44, 149, 207)
        opzCreatoNoFiltro.ForeColor = Color.White

        opzXMLCreato_SI.BackColor = Color.Transparent
        opzXMLCreato_SI.ForeColor = Color.Black

        opzXMLCreato_NO.BackColor = Color.Transparent
        opzXMLCreato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLCreato_SI_Click(sender As Object, e As EventArgs) Handles opzXMLCreato_SI.Click
        opzXMLCreato_SI.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLCreato_SI.ForeColor = Color.White

        opzCreatoNoFiltro.BackColor = Color.Transparent
        opzCreatoNoFiltro.ForeColor = Color.Black

        opzXMLCreato_NO.BackColor = Color.Transparent
        opzXMLCreato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLCreato_NO_Click(sender As Object, e As EventArgs) Handles opzXMLCreato_NO.Click
        opzXMLCreato_NO.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLCreato_NO.ForeColor = Color.White

        opzCreatoNoFiltro.BackColor = Color.Transparent
        opzCreatoNoFiltro.ForeColor = Color.Black

        opzXMLCreato_SI.BackColor = Color.Transparent
        opzXMLCreato_SI.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzInviatoNoFiltro_Click(sender As Object, e As EventArgs) Handles opzInviatoNoFiltro.Click
        ' The sent group uses the same highlight scheme as the created group, then refilters.
        opzInviatoNoFiltro.BackColor = Color.FromArgb(44, 149, 207)
        opzInviatoNoFiltro.ForeColor = Color.White

        opzXMLInviato_SI.BackColor = Color.Transparent
        opzXMLInviato_SI.ForeColor = Color.Black

        opzXMLInviato_NO.BackColor = Color.Transparent
        opzXMLInviato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLInviato_SI_Click(sender As Object, e As EventArgs) Handles opzXMLInviato_SI.Click
        opzXMLInviato_SI.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLInviato_SI.ForeColor = Color.White

        opzInviatoNoFiltro.BackColor = Color.Transparent
        opzInviatoNoFiltro.ForeColor = Color.Black

        opzXMLInviato_NO.BackColor = Color.Transparent
        opzXMLInviato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLInviato_NO_Click(sender As Object, e As EventArgs) Handles opzXMLInviato_NO.Click
        opzXMLInviato_NO.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLInviato_NO.ForeColor = Color.White

        opzInviatoNoFiltro.BackColor = Color.Transparent
        opzInviatoNoFiltro.ForeColor = Color.Black

        opzXMLInviato_SI.BackColor = Color.Transparent
        opzXMLInviato_SI.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzConsegnatoNoFiltro_Click(sender As Object, e As EventArgs) Handles opzConsegnatoNoFiltro.Click
        ' The delivered group uses the same highlight scheme, then refilters.
        opzConsegnatoNoFiltro.BackColor = Color.FromArgb(44, 149, 207)
        opzConsegnatoNoFiltro.ForeColor = Color.White

        opzXMLConsegnato_SI.BackColor = Color.Transparent
        opzXMLConsegnato_SI.ForeColor = Color.Black

        opzXMLConsegnato_NO.BackColor = Color.Transparent
        opzXMLConsegnato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLConsegnato_SI_Click(sender As Object, e As EventArgs) Handles opzXMLConsegnato_SI.Click
        opzXMLConsegnato_SI.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLConsegnato_SI.ForeColor = Color.White

        opzConsegnatoNoFiltro.BackColor = Color.Transparent
        opzConsegnatoNoFiltro.ForeColor = Color.Black

        opzXMLConsegnato_NO.BackColor = Color.Transparent
        opzXMLConsegnato_NO.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub opzXMLConsegnato_NO_Click(sender As Object, e As EventArgs) Handles opzXMLConsegnato_NO.Click
        opzXMLConsegnato_NO.BackColor = Color.FromArgb(44, 149, 207)
        opzXMLConsegnato_NO.ForeColor = Color.White

        opzConsegnatoNoFiltro.BackColor = Color.Transparent
        opzConsegnatoNoFiltro.ForeColor = Color.Black

        opzXMLConsegnato_SI.BackColor = Color.Transparent
        opzXMLConsegnato_SI.ForeColor = Color.Black

        FiltraRecord()
    End Sub

    Private Sub cmbStatoSchedaIntervento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbStatoSchedaIntervento.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' the selection. Loading the combo therefore does not trigger a filter.
        FiltraRecord()
    End Sub

#End Region 'FILTRAGGIO AVANZATO

    '_____________________________________________________________ GENERA
    Private Sub btnGeneraSkedaIntervento_Click(sender As Object, e As EventArgs) Handles btnGeneraSkedaIntervento.Click
        ' Clearing first guarantees the collection holds only this click's selection. This matters
        ' because some handlers leave without clearing it afterwards.
        CollectionDocSelect.Clear()
        ' With an empty grid nothing happens. With rows but no selection, an empty collection is
        ' passed on.
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            Dim IndiceRiga As Integer
            Dim TipoDoc As Integer

            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next

            IndiceRiga = dgElenco.CurrentRow.Index

            TipoDoc = 16
            ' Passes type code 16 with the collected ids. The third and fourth arguments are
            ' Nothing and False in every call on this form.
            GeneraDocDaAltroDoc(TipoDoc, CollectionDocSelect, Nothing, False)

            ' Cleared again after generation so the shared collection does not carry ids into the
            ' next action.
            CollectionDocSelect.Clear()
        End If
    End Sub

    '________________________________________________________________________MENU GENERA DOCUMENTI...
    Private Sub ToolStripMenuFattDDtAcquisto_Click(sender As Object, e As EventArgs) Handles ToolStripMenuFattDDtAcquisto.Click
        ' Same collection pattern as btnGeneraSkedaIntervento_Click, passing type code 11.
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            GeneraDocDaAltroDoc(11, CollectionDocSelect, Nothing, False)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub ToolStripMenuFattCaricoMagazzino_Click(sender As Object, e As EventArgs) Handles ToolStripMenuFattCaricoMagazzino.Click
        ' Same collection pattern, passing type code 10.
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            GeneraDocDaAltroDoc(10, CollectionDocSelect, Nothing, False)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub MnuFattImmediataRaggr_Click(sender As Object, e As EventArgs) Handles MnuFattImmediataRaggr.Click
        ' Grouped FIMM generation: the selected ids go to GeneraFatturaConPiuDoc with True. The
        ' non-grouped menu item passes False.
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            ' The limit is checked after collecting. For example, 51 selected rows show the
            ' warning and generate nothing, while exactly 50 pass.
            If CollectionDocSelect.Count > 50 Then
                MessageBox.Show("Selezionare un numero di fatture inferiore a 50", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Leaving here skips the trailing Clear, so the next handler's leading Clear is
                ' what empties the collection.
                Exit Sub
            End If
            GeneraFatturaConPiuDoc("FIMM", True, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If

    End Sub

    Private Sub MnuFattImmediata_Click(sender As Object, e As EventArgs) Handles MnuFattImmediata.Click
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            ' Non-grouped FIMM generation passes False and has no row-count limit.
            GeneraFatturaConPiuDoc("FIMM", False, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub MnuFattAccompagnatoriaRaggr_Click(sender As Object, e As EventArgs) Handles MnuFattAccompagnatoriaRaggr.Click
        ' Grouped FACC generation has the same 50-row limit as the grouped FIMM item.
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            If CollectionDocSelect.Count > 50 Then
                MessageBox.Show("Selezionare un numero di fatture inferiore a 50", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Passes "FACC" with True.
            GeneraFatturaConPiuDoc("FACC", True, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub MnuFattAccompagnatoria_Click(sender As Object, e As EventArgs) Handles MnuFattAccompagnatoria.Click
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            ' Non-grouped FACC generation passes False and has no row-count limit.
            GeneraFatturaConPiuDoc("FACC", False, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub VenditaABancoTouchScreen_Click(sender As Object, e As EventArgs) Handles VenditaABancoTouchScreen.Click
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            ' Passes "VBTS" with True but, unlike the grouped invoice items, applies no 50-row
            ' limit.
            GeneraFatturaConPiuDoc("VBTS", True, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If
    End Sub

    Private Sub VenditaABancoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VenditaABancoToolStripMenuItem.Click
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next
            ' Passes "VB" with False, using the same collection pattern as the other generate
            ' items.
            GeneraFatturaConPiuDoc("VB", False, CollectionDocSelect)
            CollectionDocSelect.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same collection pattern as btnGeneraSkedaIntervento_Click, passing type code 1 to
    ''' GeneraDocDaAltroDoc.
    ''' </summary>
    Private Sub btnGeneraDDT_Click(sender As Object, e As EventArgs) Handles btnGeneraDDT.Click
        CollectionDocSelect.Clear()
        If dgElenco.RowCount <> 0 Then
            Dim IDDoc As Integer
            Dim IndiceRiga As Integer
            Dim TipoDoc As Integer

            For Each dgRow As DataGridViewRow In dgElenco.SelectedRows
                IDDoc = dgRow.Cells("IDDocumento").Value
                CollectionDocSelect.Add(IDDoc)
            Next

            IndiceRiga = dgElenco.CurrentRow.Index

            TipoDoc = 1
            GeneraDocDaAltroDoc(TipoDoc, CollectionDocSelect, Nothing, False)

            CollectionDocSelect.Clear()
        End If
    End Sub

End Class
