Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.IO

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form



    '###########################################
    'Causale trasporto
    Private Sub btnCausale_Click(sender As Object, e As EventArgs) Handles btnCausale.Click

        Try
            ' intElementoSel is reset before the lookup form opens, and it is read again once the
            ' form returns. A nonzero value is taken as the id of the record picked there. Zero
            ' means nothing was picked.
            intElementoSel = 0
            Dim strMemento As String = cmbCausale.Text
            ' The text is saved in strMemento before the causale form opens, because the combo is
            ' refilled straight after the form closes and its typed text could be lost.
            AperturaForm.visCausale()

            'popoliamo la combo con le varie voci
            PopolaCmbCausale()

            'impostiamo nella combo la voce inserita
            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' If nothing was picked, the old text is put back. An empty saved text clears the
                ' combo instead of leaving whatever the refill put there.
                If Len2(strMemento) = 0 Then
                    cmbCausale.Text = Nothing
                Else
                    cmbCausale.Text = strMemento
                End If
            Else
                ' A pick is applied through SelectedValue, so it only takes effect if
                ' PopolaCmbCausale has loaded a row whose value is that id.
                cmbCausale.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    '###########################################
    'Porto
    Private Sub btnPorto_Click(sender As Object, e As EventArgs) Handles btnPorto.Click

        Try
            ' The same flow as the causale picker, applied to the porto combo: reset the shared
            ' id, save the text, open the form, refill the combo, then restore the text or select
            ' the picked id.
            intElementoSel = 0
            Dim strMemento As String = cmbPorto.Text
            AperturaForm.visPorto()

            'popoliamo la combo con le varie voci
            PopolaCmbPorto()

            'impostiamo nella combo la voce inserita
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strMemento) = 0 Then
                    cmbPorto.Text = Nothing
                Else
                    cmbPorto.Text = strMemento
                End If
            Else
                ' Selecting by id relies on the refill just before it, so a porto entry created
                ' inside the form can be chosen.
                cmbPorto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    '##########################################
    'Aspetto
    Private Sub btnAspetto_Click(sender As Object, e As EventArgs) Handles btnAspetto.Click

        Try
            ' The same reset, save, open, refill and apply flow, applied to the goods appearance
            ' combo.
            intElementoSel = 0
            Dim strMemento As String = cmbAspetto.Text
            AperturaForm.visAspettoBeni()

            'popoliamo la combo con le varie voci
            PopolaCmbAspetto()

            'impostiamo nella combo la voce inserita
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strMemento) = 0 Then
                    cmbAspetto.Text = Nothing
                Else
                    cmbAspetto.Text = strMemento
                End If
            Else
                cmbAspetto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNoteDoc_Click(sender As Object, e As EventArgs) Handles btnNoteDoc.Click

        Try
            ' Here the saved text is trimmed, so text that is only spaces counts as empty and is
            ' cleared rather than put back.
            intElementoSel = 0
            Dim strMemento As String = Trim(txtNoteGeneriche.Text)

            ' The notes dialog is modal, so intElementoSel is checked only after it closes.
            DlgNoteDocumenti.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strMemento) = 0 Then
                    txtNoteGeneriche.Text = Nothing
                Else
                    txtNoteGeneriche.Text = strMemento
                End If
            Else
                ' A picked note is copied in as text looked up by its id. It is written into a
                ' free text box, not bound to a combo value, and it replaces what was typed
                ' before.
                Dim strNota As String = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGeneriche.Text = Trim(strNota)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click

        Try
            intElementoSel = 0
            Dim strMemento As String = Trim(cmbNotePieDiPagina.Text)
            ' The same pattern for footer notes: the dialog's pick is looked up through
            ' SQL_FiltraInTabNotePieDiPagina and written into the combo's text, not its
            ' SelectedValue.
            DlgNotePieDiPagina.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strMemento) = 0 Then
                    cmbNotePieDiPagina.Text = Nothing
                Else
                    cmbNotePieDiPagina.Text = strMemento
                End If
            Else
                Dim strNota As String = Mod_FunzioniSQL.SQL_FiltraInTabNotePieDiPagina(intElementoSel)
                cmbNotePieDiPagina.Text = Trim(strNota)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        ' Confirmation is asked only when Registra is True and the detail grid already has rows.
        ' In every other case NuovoDocumento runs at once.
        If Registra = True Then

            If dgDettagli.Rows.Count > 0 Then
                Dim messaggioElimnaRiga = MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If messaggioElimnaRiga = System.Windows.Forms.DialogResult.Yes Then
                    ' Answering No leaves the current document and its rows as they are.
                    NuovoDocumento()
                End If
            Else
                NuovoDocumento()
            End If


        Else
            NuovoDocumento()
        End If


    End Sub

    Public Sub SelezionaRigaInserita(intIDIndice As Integer)
        With dgDettagli
            ' Selects the description cell of the given row index and then marks the grid's
            ' current row as selected. Callers pass a valid row index, or the indexer throws.
            .Item(nCol_Descrizione, intIDIndice).Selected = True
            .CurrentRow.Selected = True
        End With
    End Sub

    '------------------------------------------------------------------------
    'GESTIONE DOCUMENTO
    Private Sub btnArticoli_Click(sender As Object, e As EventArgs) Handles btnArticoli.Click
        ' Focus goes back to the button after the selection form opens, so pressing Enter again
        ' reopens article insertion.
        InserisciArticoli()
        btnArticoli.Focus()
    End Sub
    Public Sub InserisciArticoli()
        ' Nothing opens until VerificaInserimentoNominativo approves the customer on the document.
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If

        ' CollectionArtInDoc is emptied before the selection form opens. AggregaDataGrid later
        ' loops over it, so ids left from an earlier selection would be inserted again.
        CollectionArtInDoc.Clear()

        Dim intIDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)

        ' The selection form receives this form, the document type, whether prices are
        ' VAT-inclusive and the chosen price list id. Its results come back through
        ' InsArticoloSelezionato or AggiornaDataGrid.
        Call AperturaForm.visArtInSelArt(Me, intTipoDocumento,
                                         opzInsPrzIvato.Checked, intIDListino,
                                         Nothing, Nothing)
    End Sub

    Public Sub InsArticoloSelezionato(QtaInsArticolo As Single, intIDMag As Integer, intIDArt As Integer)
        ' Stores the id in the shared field intIDArticolo before delegating. An id of 0 means no
        ' article and adds no row.
        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub

        VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)


    End Sub
    ''' <summary>
    ''' Adds rows for the selection form's result. If the form filled CollectionArtInDoc, every id
    ''' in it is inserted; if not, only intIDArt is.
    ''' </summary>
    Public Sub AggiornaDataGrid(QtaInsArticolo As Single, intIDMag As Integer, intIDArt As Integer)
        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = 0 Then Exit Sub

        ' With an empty collection the single id passed in is used, so a one-article pick still
        ' works.
        If CollectionArtInDoc.Count = 0 Then
            VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)

            Exit Sub
        End If

        ' Every collected id gets the same quantity and warehouse. For example, ids {12, 40} with
        ' quantity 2 give two calls to VerificaTipologiaArt, each with quantity 2. intIDArticolo
        ' ends up holding the last id.
        For Each VarCollection In CollectionArtInDoc
            intIDArticolo = VarCollection
            VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
        Next


    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        EliminaRiga()

    End Sub
    Public Sub EliminaRiga()
        Try

            If dgDettagli.RowCount = 0 Then
                Exit Sub
            End If

            ' The row index is taken from the current cell before any selection changes, and the
            ' same index is removed later.
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If
            Dim index As Integer = dgDettagli.CurrentCell.RowIndex


            ' Selecting the description cell and the current row makes the row about to be deleted
            ' visible to the user before the confirmation prompt.
            With dgDettagli
                .Item(nCol_Descrizione, index).Selected = True
                .CurrentRow.Selected = True
            End With

            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If


            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            Dim messaggioElimnaRiga = MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If messaggioElimnaRiga = System.Windows.Forms.DialogResult.Yes Then
                ' Only the grid row is removed here; totals and instalments are recomputed in the
                ' steps below.
                dgDettagli.Rows.RemoveAt(index)

                ' When the last detail row goes, every instalment is cleared as well, because a
                ' document with no lines has nothing to split into payments.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                ' Totals are always recomputed. If instalments remain and Registra is True, they
                ' are regenerated from the new totals with InserisciRateInCollection(False,
                ' False); otherwise RicalcolaSaldoPagamenti is called.
                If dgRatePagamenti.RowCount = 0 Then
                    CalcoloTotali()
                    RicalcolaSaldoPagamenti()
                Else
                    CalcoloTotali()
                    If Registra = True Then
                        InserisciRateInCollection(False, False)
                    Else
                        RicalcolaSaldoPagamenti()
                    End If

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            ' Clears the customer id and the name being edited, then resets every header and
            ' destination field through PulisciCampiCliente.
            intIDCliente = 0
            txtNomInModifica.Text = Nothing

            PulisciCampiCliente()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resets the billing block (_D fields) and the destination block (_D2 fields), and sets
    ''' intIDCliente to 0, so no customer is linked afterwards.
    ''' </summary>
    Public Sub PulisciCampiCliente()
        txtIDAnagrafica.Text = Nothing
        txtNomInModifica.Text = Nothing
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtRagSoc_D.Text = Nothing
        txtIndirizzo_D.Text = Nothing
        txtCittà_D.Text = Nothing
        txtProvincia_D.Text = Nothing
        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing
        txtCF_D.Text = Nothing
        txtTelefono_D.Text = Nothing
        txtFax_D.Text = Nothing

        ' The destination company name is preset to "IDEM" while its address fields are blanked.
        txtRagSociale_D2.Text = "IDEM"
        txtIndirizzo_D2.Text = Nothing
        txtCittà_D2.Text = Nothing
        txtProvincia_D2.Text = Nothing
        txtCap_D2.Text = Nothing

        ' The billing nation defaults to the description stored for ISO code 'IT' in the ISO
        ' countries table. The destination nation is left empty.
        Dim strSQLCodice As String = "WHERE CodISO = 'IT'"
        Dim strNazione As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati(strSQLCodice))
        cmbNazione_D.Text = strNazione

        cmbNazione_D2.Text = Nothing

        intIDCliente = 0

        ' The link that updates the holder's data is hidden, since no customer is loaded any more.
        lnkAggiornaDatiIntestatario.Visible = False

    End Sub
    Private Sub btnInsManuale_Click(sender As Object, e As EventArgs) Handles btnInsManuale.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If

        ' txtIDAnagrafica must hold an integer once the customer check has passed; Convert.ToInt32
        ' throws on any other text.
        Dim intIDSoggetto As Integer = Convert.ToInt32(txtIDAnagrafica.Text)

        Dim intIDInterventoScheda As Integer
        ' An empty document id means the document is not stored yet, and it is passed to the free
        ' insertion form as 0.
        If Len2(txtIDDoc.Text) = 0 Then
            intIDInterventoScheda = 0
        Else
            intIDInterventoScheda = Convert.ToInt32(txtIDDoc.Text)
        End If

        ' DataDocumento is set from the date field here, and the year taken from it is sent on to
        ' InsLiberoArticoli as intAnnoDocumento.
        DataDocumento = DataDoc.Text
        intAnnoDocumento = Convert.ToInt32(DataDocumento.Year)

        ' "Ricavo" is passed to the free insertion form together with the document id, document
        ' type, customer id and year.
        Call AperturaForm.InsLiberoArticoli(Me, intIDInterventoScheda, intTipoDocumento, "Ricavo", intIDSoggetto, intAnnoDocumento)

    End Sub

    Private Sub btnArticoliCLiente_Click(sender As Object, e As EventArgs) Handles btnArticoliCLiente.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If

        'Popoliamo il datagrid con gli articoli acquistati dal cliente
        Dim frmElencoArtPerCliente As New ElencoArtPerCLiente
        ' Setting Owner lets the article list form reach this form while it is shown as a modal
        ' dialog.
        frmElencoArtPerCliente.Owner = Me

        ' The list is loaded with the customer's id before DocAttivo sets the document type and
        ' the dialog opens.
        frmElencoArtPerCliente.caricaDati(Convert.ToInt32(txtIDAnagrafica.Text))
        frmElencoArtPerCliente.DocAttivo(intTipoDocumento)
        frmElencoArtPerCliente.ShowDialog()

    End Sub

    Private Sub btnSpeseC_Click(sender As Object, e As EventArgs) Handles btnSpeseC.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If
        Dim IDDocumento As Integer
        ' As with manual insertion, an unsaved document gives id 0.
        If Len2(txtIDDoc.Text) = 0 Then
            IDDocumento = 0
        Else
            IDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If

        Dim frmSpese As New Form_SpeseCalcolate
        frmSpese.Owner = Me

        ' The button that adds expenses to the document is shown only when the expenses form is
        ' opened from here.
        frmSpese.btnAggiungiInDoc.Visible = True

        ' DocAttivo gets the document id, its type and DataDocumento, which holds whatever value
        ' was last assigned to it.
        frmSpese.DocAttivo(IDDocumento, intTipoDocumento, DataDocumento)
        frmSpese.ShowDialog()

    End Sub

    Private Sub btnRicalcolaRitenuta_Click(sender As Object, e As EventArgs) Handles btnRicalcolaRitenuta.Click

        ' The text box values are passed to Decimal parameters and converted implicitly using the
        ' current culture. When withholding is on, CalcolaRitAcconto ignores the taxable total
        ' passed in and sums the flagged rows instead.
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)

        ' After the withholding is recomputed, payments follow the same rule as row deletion: when
        ' Registra is True the instalments are regenerated, otherwise RicalcolaSaldoPagamenti is
        ' called.
        If Registra = True Then
            InserisciRateInCollection(False, False)
        Else
            RicalcolaSaldoPagamenti()
        End If

    End Sub

    Private Sub opzRitenutaAcconto_Click(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.Click
        ' The hint is shown only when the box becomes checked, because withholding applies only to
        ' rows that have their Rit.Acconto flag set.
        If opzRitenutaAcconto.Checked = True Then
            MessageBox.Show("Specificare per quali righe si desidera applicare la ritenuta d'acconto.  " + vbNewLine +
                                   vbNewLine + "Attivare/Disattivare attraverso il flag sulle righe del documento (colonna Rit.Acconto)." _
                                   , "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)


        End If

    End Sub

    Private Sub opzRitenutaAcconto_CheckedChanged(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.CheckedChanged
        ' The fields are set up first so that, when Registra is True, the regenerated instalments
        ' use the net amount that was just computed.
        VerificaRitAccontoSelezionata()
        If Registra = True Then
            InserisciRateInCollection(False, False)
        End If
    End Sub

    Public Sub VerificaRitAccontoSelezionata()

        ' txtIDDoc is read even when the box is being unchecked; an empty id means the
        ' document is not stored yet and gives 0.
        If Len2(txtIDDoc.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If


        If opzRitenutaAcconto.Checked = True Then
            opzRitenutaAcconto.BackColor = Color.Lavender
            dgDettagli.Columns(nCol_CalcRitAcconto).Visible = True
            txtPercRitAcconto.Enabled = True
            txtPercRitAccSuImp.Enabled = True
            lblRitAccontoSuImpon.Enabled = True
            txtRitAccontoSuImp.Enabled = True
            lblNettoAPagare.Enabled = True

            If Registra = True Then
                ' When Registra is True, the rate comes from PercRitAcconto in TAB_PARAMETRI and
                ' the share of taxable income is set to 100.
                Dim sngAliquotaRit As Single = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                txtPercRitAcconto.Text = sngAliquotaRit
                txtPercRitAccSuImp.Text = String.Format("{0:N}", "100")
            Else
                'Verifichiamo percSuIMponRitAcconto scritta nel documento
                Dim dsDoc As DataSet = SQL_DSTabDocumenti(intIDDocumento)
                Dim sngPercSuImpon As Single
                Dim sngAliquotaRit As Single
                ' When Registra is False, both values are read from the stored document. The loop
                ' keeps the last row's values, and a DBNull percSuImponRitAcc counts as 100
                ' percent.
                For i As Integer = 0 To dsDoc.Tables(0).Rows.Count - 1
                    If dsDoc.Tables(0).Rows(i).Item("percSuImponRitAcc") Is DBNull.Value Then
                        sngPercSuImpon = 100
                    Else
                        sngPercSuImpon = dsDoc.Tables(0).Rows(i).Item("percSuImponRitAcc")
                    End If
                    sngAliquotaRit = dsDoc.Tables(0).Rows(i).Item("percRitAcconto")
                Next

                txtPercRitAccSuImp.Text = String.Format("{0:N}", sngPercSuImpon)

                ' A stored rate of 0 falls back to the rate in TAB_PARAMETRI. Otherwise the stored
                ' rate is read again from dsDoc.
                If sngAliquotaRit = 0 Then
                    'anche se esiste il file non esiste la percentuale di ritenuta
                    Dim sngAliquota As Single = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                    txtPercRitAcconto.Text = sngAliquota
                Else
                    'verifichiamo il valore inserito in ritAcconto
                    Dim sngAliquota As Single
                    For i As Integer = 0 To SQL_DSTabDocumenti(intIDDocumento).Tables(0).Rows.Count - 1
                        sngAliquota = dsDoc.Tables(0).Rows(i).Item("percRitAcconto")
                    Next
                    txtPercRitAcconto.Text = sngAliquota
                End If

            End If

            ' The withholding and net amount are computed only after both percentages are in their
            ' text boxes, because CalcolaRitAcconto reads them from there.
            CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)

            RicalcolaSaldoPagamenti()

        Else
            ' Unchecking hides the flag column, clears and disables both percentages, and puts
            ' back the label's default text.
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

            ' The withholding is set to zero with the document's total decimals, so the net amount
            ' becomes the VAT-inclusive total. For example, 1,220.00 minus 0 gives 1,220.00.
            txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
            Dim dcmRitAcc As Decimal
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                dcmRitAcc = 0
            Else
                dcmRitAcc = CDec(txtRitAccontoSuImp.Text)
            End If

            Dim dcmTotIvato As Decimal
            If Len2(txtTotIvato.Text) = 0 Then
                dcmTotIvato = 0
            Else
                dcmTotIvato = CDec(txtTotIvato.Text)
            End If

            Dim dcmRes As Decimal = dcmTotIvato - dcmRitAcc

            txtNettoAPagare.Text = FormatNumber(dcmRes, SQL_intNumDecTotDoc)
            RicalcolaSaldoPagamenti()
        End If


    End Sub

    ''' <summary>
    ''' Works only while withholding is on. The taxable base is the sum of the flagged rows, each
    ''' rounded with FormatNumber to SQL_intNumDecTotDoc decimals, so the TotImporto passed in is
    ''' overwritten.
    ''' </summary>
    Public Sub CalcolaRitAcconto(TotImporto As Decimal, TotIvato As Decimal)
        If opzRitenutaAcconto.Checked = True Then
            TotImporto = 0
            For i1 As Integer = 0 To dgDettagli.RowCount - 1 Step 1
                Dim variabile As Decimal = FormatNumber(dgDettagli.Item(nCol_TotImponibile, i1).Value, SQL_intNumDecTotDoc)

                ' Only rows whose Rit.Acconto cell is True count. For example, flagged rows of
                ' 1000 and 500 plus an unflagged row of 200 give a base of 1500.
                If dgDettagli.Item(nCol_CalcRitAcconto, i1).Value = True Then
                    TotImporto += variabile
                End If
            Next

            Dim dcmPercRit As Decimal
            If Len2(txtPercRitAcconto.Text) = 0 Then
                dcmPercRit = 0
            Else
                dcmPercRit = Convert.ToDecimal(txtPercRitAcconto.Text)
            End If


            ' An empty share of taxable income defaults to 100, and the text box is filled with
            ' "100" so the label and later runs agree.
            Dim dcmPercSuImpon As Decimal
            If Len2(txtPercRitAccSuImp.Text) = 0 Then
                dcmPercSuImpon = 100
                txtPercRitAccSuImp.Text = "100"
            Else
                dcmPercSuImpon = Convert.ToDecimal(txtPercRitAccSuImp.Text)
            End If


            ' Withholding = base × share% × rate%. For example, 1500 × (100/100) × (20/100) = 300.
            Dim MyTot As Decimal = TotImporto * (dcmPercSuImpon / 100) * (dcmPercRit / 100)

            txtRitAccontoSuImp.Text = FormatNumber(MyTot, SQL_intNumDecTotDoc)


            ' The net amount due is the VAT-inclusive total passed in minus the withholding. For
            ' example, 1830 − 300 = 1530.
            Dim NettoPagare As Decimal = TotIvato - MyTot
            txtNettoAPagare.Text = FormatNumber(NettoPagare, SQL_intNumDecTotDoc)


            Dim QtaConvertStr As String
            QtaConvertStr = FormatNumber(TotImporto, SQL_intNumDecTotDoc)

            ' The label shows the rate, the share and the base on two lines, e.g. "Rit.Acconto
            ' (20%)" followed by "sul 100 % di 1.500,00", with the base formatted according to the
            ' culture.
            Dim Testo1 As String = "Rit.Acconto (" & txtPercRitAcconto.Text & "%)" & vbNewLine &
                                    "sul " & dcmPercSuImpon & " % di " & QtaConvertStr
            lblRitAccontoSuImpon.Text = Testo1

        End If
    End Sub
    Private Sub txtPercRitAcconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercRitAcconto.KeyPress
        'tasto 08 =backspace; tasto 13=enter;48-57=valori numerici; 44=virgola; 46=punto

        Dim nAscii As Short

        ' Keys below '0' become Chr(0) unless they are code 24, backspace, '.' or ','. Keys above
        ' '9' also become Chr(0), so Enter (13) and letters are rejected.
        nAscii = Asc(e.KeyChar)

        'alfabetici maiuscoli e minuscoli
        If nAscii < Keys.D0 And nAscii <> 24 And nAscii <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            nAscii = 0
        ElseIf nAscii > 57 Then
            nAscii = 0
        End If

        'verifichiamo se usiamo il punto al posto della virgola
        If e.KeyChar = "." Then
            ' A dot is turned into a comma, the decimal separator this field uses. Typing '.'
            ' after "12" gives "12,".
            nAscii = 44
        End If

        'evitiamo di inserire una virgola come primo numero
        If txtPercRitAcconto.TextLength = 0 And nAscii = 44 Then
            ' A comma cannot be the first character, so the text never starts with a separator.
            nAscii = 0
        End If

        ' A second comma is rejected. In "12,5" the comma sits at index 2, so another '.' or ','
        ' becomes Chr(0).
        If nAscii = 44 And txtPercRitAcconto.Text.IndexOf(",") >= 0 Then
            nAscii = 0
        End If


        ' The keystroke is replaced by the filtered character, which may be a comma instead of a
        ' dot, or Chr(0) for a rejected key.
        e.KeyChar = Chr(nAscii)
    End Sub
    ''' <summary>
    ''' Sorts a VB Collection in place, in ascending order, using an exchange sort over a 1-based
    ''' copy. For example, {3, 1, 2} is copied to ITEMS(1..3) and reloaded as {1, 2, 3}.
    ''' </summary>
    Public Sub OrdinaCollection(ByRef COLLDAORDINARE As Collection)
        Dim ITEMS() As Object
        Dim TEMP As Object
        ' ReDim to Count gives indices 0..Count. Index 0 is never used, so the array stays aligned
        ' with the Collection's 1-based items.
        ReDim ITEMS(COLLDAORDINARE.Count())
        Dim i As Integer
        Dim j As Integer

        ''Copy Collection items to Array for easy sorting
        For i = 1 To COLLDAORDINARE.Count
            ITEMS(i) = COLLDAORDINARE.Item(i)
        Next i

        ' Each position i is swapped with any later smaller item, so after pass i the slot
        ' ITEMS(i) holds the i-th smallest value. Values are compared with <, so mixed types
        ' follow VB's late-bound comparison.
        For i = 1 To UBound(ITEMS) - 1
            For j = i + 1 To UBound(ITEMS)
                'sort numerically 
                If ITEMS(j) < ITEMS(i) Then
                    'save the higher number to the TEMP variable 
                    TEMP = ITEMS(i)
                    'reset the higher numbered array item to 
                    'the value of the lower numbered arrray item 
                    ITEMS(i) = ITEMS(j)
                    'set the lower numbered arrray value to the 
                    'higher number. 
                    ITEMS(j) = TEMP
                End If
            Next j
        Next i

        'Remove items from Collection
        For i = 1 To UBound(ITEMS)
            ' Removing the first item Count times empties the Collection, because each removal
            ' moves the remaining items down to index 1.
            COLLDAORDINARE.Remove(1)
        Next i

        'Reload the Collection with sorted items
        For i = 1 To UBound(ITEMS)
            ' The items are added back in sorted order from the array.
            COLLDAORDINARE.Add(ITEMS(i))
        Next i
    End Sub

    Private Sub txtAcconto_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtAcconto)
    End Sub
    ''' <summary>
    ''' An empty deposit counts as 0 and leaves the box blank. Otherwise the text is parsed as a
    ''' Decimal and shown again with the N format, using the culture's default decimals.
    ''' </summary>
    Private Sub txtAcconto_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtAcconto)
        Dim DCMVAL As Decimal

        If Len2(txtAcconto.Text) = 0 Then
            DCMVAL = 0
            txtAcconto.Text = Nothing
        Else
            DCMVAL = Convert.ToDecimal(txtAcconto.Text)
            txtAcconto.Text = String.Format("{0:N}", DCMVAL)

        End If

        ' RicalcolaSaldoPagamenti is called on every focus loss, whether or not the amount
        ' changed.
        RicalcolaSaldoPagamenti()
    End Sub
    ''' <summary>
    ''' The same key filter as the withholding rate box, applied to the deposit amount.
    ''' </summary>
    Private Sub txtAcconto_KeyPress(sender As Object, e As KeyPressEventArgs)
        'tasto 08 =backspace; tasto 13=enter;48-57=valori numerici; 44=virgola; 46=punto

        Dim nAscii As Short

        nAscii = Asc(e.KeyChar)

        'alfabetici maiuscoli e minuscoli
        If nAscii < Keys.D0 And nAscii <> 24 And nAscii <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            nAscii = 0
        ElseIf nAscii > 57 Then
            nAscii = 0
        End If

        'verifichiamo se usiamo il punto al posto della virgola
        If e.KeyChar = "." Then
            nAscii = 44
        End If

        'evitiamo di inserire una virgola come primo numero
        If txtAcconto.TextLength = 0 And nAscii = 44 Then
            nAscii = 0
        End If

        If nAscii = 44 And txtAcconto.Text.IndexOf(",") >= 0 Then
            nAscii = 0
        End If


        e.KeyChar = Chr(nAscii)
    End Sub

    ''' <summary>
    ''' With an empty handler, the grid shows none of its default error dialogs for invalid cell
    ''' values.
    ''' </summary>
    Private Sub dgRatePagamenti_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgRatePagamenti.DataError
        'When you use the message box it keep the event fires

    End Sub

    Private Sub btnInsModPagDaElenco_Click(sender As Object, e As EventArgs) Handles btnInsModPagDaElenco.Click

        ' Instalments are generated only when a payment method is selected and the document has at
        ' least one detail row.
        If Len2(cmbPagamento.Text) = 0 Then
            Exit Sub
        End If

        If dgDettagli.RowCount = 0 Then
            Exit Sub
        End If

        'verifichiamo se ni sono rate
        If dgRatePagamenti.RowCount = 0 Then
            ' With no instalments yet, they are generated with both arguments True.
            InserisciRateInCollection(True, True)
        Else

            Dim MessaggioConfModificaPag = MessageBox.Show("Vuoi cancellare gli acconti e le rate saldate? " & vbNewLine &
                                                           vbNewLine & "Si -> Cancella tutto" & vbNewLine & "No -> Lascia le rate saldate", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' Per the prompt, Yes regenerates with the first argument True and wipes deposits and
            ' settled instalments. No passes False and keeps the settled ones.
            If MessaggioConfModificaPag = System.Windows.Forms.DialogResult.Yes Then
                InserisciRateInCollection(True, True)
            ElseIf MessaggioConfModificaPag = System.Windows.Forms.DialogResult.No Then
                InserisciRateInCollection(False, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds up the dgImportoRata column across every instalment row, giving 0 for an empty grid.
    ''' There is no As clause, so the Decimal comes back as Object.
    ''' </summary>
    Public Function Somma_ImportiRate()
        Dim SommaRate As Decimal
        Dim i As Integer = 0
        While Not (i = dgRatePagamenti.RowCount)

            SommaRate += dgRatePagamenti.Item("dgImportoRata", i).Value

            i = i + 1
        End While

        Return SommaRate
    End Function

    Private Sub btnEliminaPagamento_Click(sender As Object, e As EventArgs) Handles btnEliminaPagamento.Click
        If dgRatePagamenti.RowCount = 0 Then
            Exit Sub
        End If


        Dim messaggioElimnaRiga = MessageBox.Show("Vuoi eliminare la riga selezionata?" & vbNewLine &
        "Attenzione: i pagamenti verranno rigenerati in base alla modalità selezionata.", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If messaggioElimnaRiga = System.Windows.Forms.DialogResult.Yes Then
            ' The row removed is the current cell's row. Only RicalcolaSaldoPagamenti is called
            ' afterwards; no instalments are generated here.
            Dim index As Integer = dgRatePagamenti.CurrentCell.RowIndex
            dgRatePagamenti.Rows.RemoveAt(index)

            RicalcolaSaldoPagamenti()
        End If
    End Sub


    ''' <summary>
    ''' With no instalments, RicalcolaSaldoPagamenti runs without asking. Otherwise the user must
    ''' confirm first.
    ''' </summary>
    Private Sub btnRicalcolaScadenza_Click(sender As Object, e As EventArgs)
        'verifichiamo se ni sono rate
        If dgRatePagamenti.RowCount = 0 Then
            RicalcolaSaldoPagamenti()
            Exit Sub
        End If

        Dim messaggioElimnaAcc = MessageBox.Show("Dopo l'inserimento aggiornare le rate " & vbNewLine & "Vuoi proseguire?", "Conferma inserimento Acconto", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If messaggioElimnaAcc = System.Windows.Forms.DialogResult.Yes Then
            RicalcolaSaldoPagamenti()
        End If

    End Sub

    Public Sub RicalcolaSaldoPagamenti()

    End Sub

    ''' <summary>
    ''' A due-date row is added, then RicalcolaSaldoPagamenti is called.
    ''' </summary>
    Private Sub btnAggiungiPagamento_Click(sender As Object, e As EventArgs) Handles btnAggiungiPagamento.Click
        AggiungiAccontoEScadenza("Scadenza")
        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' A deposit row is added, and RIcalcolaRAteNonSaldate is called on the instalments not yet
    ''' settled.
    ''' </summary>
    Private Sub btnAcconto_Click(sender As Object, e As EventArgs) Handles btnAcconto.Click
        AggiungiAccontoEScadenza("Acconto")
        RIcalcolaRAteNonSaldate()
    End Sub

    ''' <summary>
    ''' A double-click on the instalment grid opens the same payment form as the edit button.
    ''' </summary>
    Private Sub dgRatePagamenti_DoubleClick(sender As Object, e As EventArgs) Handles dgRatePagamenti.DoubleClick

        ApriFormGestPagamento()

    End Sub

    Private Sub btnModificaPagamento_Click(sender As Object, e As EventArgs) Handles btnModificaPagamento.Click
        ApriFormGestPagamento()
    End Sub


End Class
