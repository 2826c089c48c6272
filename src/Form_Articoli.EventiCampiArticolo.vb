Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents IDArticolo As DataGridViewTextBoxColumn

    '-----------------------------------------------------------------------------------------------------------------------
    ' VARIABILI MODULO
    '-----------------------------------------------------------------------------------------------------------------------
    Dim intIDArticolo As Integer                        'ID riferito a IDArticolo di tabella ARTICOLI
    ''' <summary>
    ''' Written by verificaInserimento: False when the description or VAT rate is missing, True
    ''' otherwise. Callers must call verificaInserimento first and read the flag afterwards.
    ''' </summary>
    Dim campiOK As Boolean                              'booleana per effettuare controlli 

    ''' <summary>
    ''' Set by SelezionaMagazzinoSKDettagli just before the background load starts; 0 when the
    ''' warehouse box is empty or its first entry is selected.
    ''' </summary>
    Dim _intIDMagazzino As Integer                      'magazzino associato all'articolo

    Dim _blnRicaricaMag As Boolean                      'selezione magazzino fatta durante un caricamento in corso


    '------------------------------------------------------------------------------------------------------------

    Public Sub verificaInserimento()
        ' Required fields are checked in a fixed order, description then VAT rate. The first
        ' missing one gets a message and the focus, then the method returns, so the user sees only
        ' one message per attempt.
        If Len2(txtDescrizione.Text) = 0 Then
            MessageBoxAutoClose.Show("ATTENZIONE: Inserire la Descrizione.", "errore")
            txtDescrizione.Focus()
            campiOK = False
            Exit Sub
        ElseIf Len2(cmbCodiceIVA.Text) = 0 Then
            MessageBoxAutoClose.Show("ATTENZIONE: Inserire l'Aliquota IVA.", "errore")
            cmbCodiceIVA.Focus()
            campiOK = False
            Exit Sub
        Else

            ' Empty quantities do not block saving; they default to 0. The integer is turned into
            ' the text "0" by VB's implicit conversion.
            If txtQtàMinima.Text = "" Then
                txtQtàMinima.Text = 0
                campiOK = True
            End If

            If txtQtàRiordino.Text = "" Then
                txtQtàRiordino.Text = 0
                campiOK = True
            End If

            ' Reached only when both required fields have text.
            campiOK = True
        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------

    Public Sub Elimina()

        ' With no article loaded there is nothing to delete, so no query or prompt is run.
        If Len2(txtIDArticolo.Text) = 0 Then Exit Sub

        Dim intPulisci As String
        ' Deletion is allowed only when SQL_ConsentiEliminArticolo returns True for this ID. Any
        ' other result ends the method here without showing the confirmation prompt.
        If SQL_ConsentiEliminArticolo(txtIDArticolo.Text, False) = True Then

            ' The dialog result is kept as a String and compared with vbYes and vbNo through VB's
            ' implicit conversions; Yes and No in DialogResult and MsgBoxResult share the same
            ' values.
            intPulisci = MessageBox.Show("vuoi eliminare il record corrente?", "conferma eliminazione", MessageBoxButtons.YesNo)

            If intPulisci = vbYes Then
                ' The order matters: delete the row, recount the table, reset the button caption,
                ' clear the fields, then start a new article. The form is left ready for fresh
                ' input and no longer points at the deleted ID.
                Call SQL_ProcEliminazioneArticolo(txtIDArticolo.Text, Me.Name)  'elimina record 
                Call ConteggioTotArticoli()          'conta record tabella 

                btnRegArt.Text = "Salva"            'ripristina button salva
                PulisciCampi()                      'pulisci campi 
                NuovoArticolo()
            ElseIf intPulisci = vbNo Then
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab: it marks the key as handled and moves the focus forward among
    ''' tab-stop controls, including nested ones, wrapping after the last. It has no Handles clause,
    ''' so it runs only for KeyPress events it is attached to.
    ''' </summary>
    Public Sub NextControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Every input follows the same pairing: YellowColor when the field gets focus and WhiteColor
    ''' when it loses it, so the field being edited stands out.
    ''' </summary>
    Private Sub cmbCat_GotFocus(sender As Object, e As EventArgs) Handles cmbCat.GotFocus
        Call YellowColor(cmbCat)
    End Sub

    Private Sub cmbCat_LostFocus(sender As Object, e As EventArgs) Handles cmbCat.LostFocus
        Call WhiteColor(cmbCat)
    End Sub

    ''' <summary>
    ''' Resets the shared intElementoSel, then opens the category window, which leaves the chosen
    ''' key in intElementoSel. The current text is saved before PopolaCategorie reloads the list. If
    ''' nothing was chosen, the saved text is put back, so a box showing "Freni" still shows
    ''' "Freni". If key 5 was chosen, the box selects it through SelectedValue = 5.
    ''' </summary>
    Private Sub btnViewCat_Click(sender As Object, e As EventArgs) Handles btnViewCat.Click
        Try

            intElementoSel = 0                                  'annulla variabile

            Call visCategoria()                           'procedura apertura categorie


            Dim CategSel As String = cmbCat.Text                'ricava il valore della combobox prima di aggiornarlo
            Call PopolaCategorie()                              'carica combo categorie

            'se il valore della combo è = a 0 oppure se non è stato selezionato nessun ellemnte nella form selezione tipologie
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(CategSel) = 0 Then
                    cmbCat.Text = Nothing


                Else
                    cmbCat.Text = CategSel
                End If
            Else
                cmbCat.SelectedValue = intElementoSel
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try

    End Sub


    Private Sub txtDescrizione_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs)
        Call YellowColor(txtDescrizione)
    End Sub


    Private Sub txtNoteArticolo_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub


    Private Sub txtNoteArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtNoteArticolo.GotFocus
        Call YellowColor(txtNoteArticolo)
    End Sub

    Private Sub txtNoteArticolo_Leave(sender As Object, e As EventArgs) Handles txtNoteArticolo.Leave
        Call WhiteColor(txtNoteArticolo)
    End Sub

    Private Sub cmbUM_GotFocus(sender As Object, e As EventArgs) Handles cmbUM.GotFocus
        Call YellowColor(cmbUM)
    End Sub

    Private Sub cmbUM_Leave(sender As Object, e As EventArgs) Handles cmbUM.Leave
        Call WhiteColor(cmbUM)
    End Sub

    ''' <summary>
    ''' Same pattern as categories, but two lists are reloaded. The weight unit text is saved and
    ''' always put back right after the reload. The billing unit box is either restored or set to
    ''' the newly chosen key.
    ''' </summary>
    Private Sub btnViewUM_Click(sender As Object, e As EventArgs) Handles btnViewUM.Click
        Try
            intElementoSel = 0                                  'annulla variabile

            Call visUM()


            Dim UMSel As String = cmbUM.Text                    'ricava il valore della combobox prima di aggiornarlo
            Dim UMPeso As String = cmbUmPeso.Text

            Call PopolacmbUM()                                  'carica combo per DESCRIZIONE UM per la fatturazione
            Call PopolacmbUM2()                                 'carica combo per CACELLO UNITA' DI MISURA

            cmbUmPeso.Text = UMPeso                             'Rimette il corretto valore di UM selezionato precedentemente

            'se il valore della combo è = a 0 oppure se non è stato selezionato nessun ellemnte nella form selezione tipologie
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(UMSel) = 0 Then
                    cmbUM.Text = Nothing
                Else
                    cmbUM.Text = UMSel
                End If
            Else
                cmbUM.SelectedValue = intElementoSel
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try
    End Sub


    ''' <summary>
    ''' Replaces every typed character with Chr(0), so typing never reaches the text. The VAT rate
    ''' can only be chosen from the list.
    ''' </summary>
    Private Sub cmbCodiceIVA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbCodiceIVA.KeyPress
        Dim bytAscii As Short = Asc(e.KeyChar)
        bytAscii = 0
        e.KeyChar = Chr(bytAscii)
    End Sub

    Private Sub cmbCodiceIVA_GotFocus(sender As Object, e As EventArgs) Handles cmbCodiceIVA.GotFocus
        Call YellowColor(cmbCodiceIVA)
    End Sub

    Private Sub cmbCodiceIVA_Leave(sender As Object, e As EventArgs) Handles cmbCodiceIVA.Leave
        Call WhiteColor(cmbCodiceIVA)

    End Sub

    ''' <summary>
    ''' Lets through only digits and backspace (code 8): '7' passes, while 'a' is marked as handled
    ''' and dropped. Only keystrokes are filtered, so pasted text is not checked here.
    ''' </summary>
    Private Sub txtQtàMinima_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtàMinima.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtQtàMinima_GotFocus(sender As Object, e As EventArgs) Handles txtQtàMinima.GotFocus
        Call YellowColor(txtQtàMinima)
    End Sub

    Private Sub txtQtàMinima_Leave(sender As Object, e As EventArgs) Handles txtQtàMinima.Leave
        Call WhiteColor(txtQtàMinima)
    End Sub

    ''' <summary>
    ''' Same keystroke rule as the minimum quantity: digits and backspace only.
    ''' </summary>
    Private Sub txtQtàRiordino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtàRiordino.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtQtàRiordino_GotFocus(sender As Object, e As EventArgs) Handles txtQtàRiordino.GotFocus
        Call YellowColor(txtQtàRiordino)
    End Sub

    Private Sub txtQtàRiordino_Leave(sender As Object, e As EventArgs) Handles txtQtàRiordino.Leave
        Call WhiteColor(txtQtàRiordino)
    End Sub

    ''' <summary>
    ''' The Delete key clears the warehouse box, which the KeyPress handler below would otherwise
    ''' not allow.
    ''' </summary>
    Private Sub cmbMagazzino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMagazzino.KeyDown
        If e.KeyCode = Keys.Delete Then
            cmbMagazzino.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Backspace clears the whole text; every other character becomes Chr(0) and is dropped. The
    ''' warehouse can therefore only be picked from the list or cleared.
    ''' </summary>
    Private Sub cmbMagazzino_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbMagazzino.KeyPress
        Dim bytAscii As Short = Asc(e.KeyChar)
        If bytAscii = 8 Then
            cmbMagazzino.Text = Nothing
        Else
            bytAscii = 0
        End If
        e.KeyChar = Chr(bytAscii)
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when code sets the
    ''' selection, so loading a record does not trigger a background load through this handler.
    ''' </summary>
    Private Sub cmbMagazzino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectionChangeCommitted
        Call SelezionaMagazzinoSKDettagli()
    End Sub

    ''' <summary>
    ''' Needs a loaded article. An empty box or the entry at index 0 gives warehouse ID 0 with no
    ''' lookup. Any other entry is looked up by its trimmed name. For example, picking "Magazzino B"
    ''' at index 2 calls SQL_RicavaIDMagazzino("Magazzino B") and stores the ID it returns.
    ''' </summary>
    Public Sub SelezionaMagazzinoSKDettagli()

        If Len2(txtIDArticolo.Text) = 0 Then Exit Sub

        ' A selection made during a running load is loaded again when that load ends.
        If BackgroundWorker_CaricoMag.IsBusy = True Then
            _blnRicaricaMag = True
            Exit Sub
        End If

        intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)

        Dim ContaMag As Integer
        If Len2(cmbMagazzino.Text) = 0 Then
            ContaMag = 0
        Else
            ContaMag = Convert.ToInt32(cmbMagazzino.SelectedIndex)
        End If

        If ContaMag <> 0 Then
            _intIDMagazzino = SQL_RicavaIDMagazzino(Trim(cmbMagazzino.Text))

        Else
            _intIDMagazzino = 0
        End If

        ' RunWorkerAsync throws if the worker is already running, so the IsBusy test guards the
        ' call.
        If BackgroundWorker_CaricoMag.IsBusy <> True Then   'chiama procedura altro thread secondario
            BackgroundWorker_CaricoMag.RunWorkerAsync()
        End If

    End Sub

    Private Sub BackgroundWorker_CaricoMag_RicaricaMag(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_CaricoMag.RunWorkerCompleted
        If _blnRicaricaMag Then
            _blnRicaricaMag = False
            Call SelezionaMagazzinoSKDettagli()
        End If
    End Sub

    ''' <summary>
    ''' Clears the article key when the form closes.
    ''' </summary>
    Private Sub Articoli_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        intIDArticolo = 0                                   'azzera variabile se chiude 
        _blnRicaricaMag = False
    End Sub

    Public Sub verificaPrezzoForn()

    End Sub

    ''' <summary>
    ''' The code fields use GotFocus/LostFocus, while some other fields use GotFocus/Leave; both
    ''' pairs give the same yellow-then-white highlight.
    ''' </summary>
    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        Call YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        Call WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArtSostituito_GotFocus(sender As Object, e As EventArgs) Handles txtCodArtSostituito.GotFocus
        Call YellowColor(txtCodArtSostituito)
    End Sub

    Private Sub txtCodArtSostituito_LostFocus(sender As Object, e As EventArgs) Handles txtCodArtSostituito.LostFocus
        Call WhiteColor(txtCodArtSostituito)
    End Sub

    Private Sub txtCodFornitore_GotFocus(sender As Object, e As EventArgs) Handles txtCodFornitore.GotFocus
        Call YellowColor(txtCodFornitore)
    End Sub

    Private Sub txtCodFornitore_LostFocus(sender As Object, e As EventArgs) Handles txtCodFornitore.LostFocus
        Call WhiteColor(txtCodFornitore)
    End Sub

    Private Sub txtCodMultiplo_GotFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.GotFocus
        Call YellowColor(txtCodMultiplo)
    End Sub

    Private Sub txtCodMultiplo_LostFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.LostFocus
        Call WhiteColor(txtCodMultiplo)
    End Sub

    ''' <summary>
    ''' Saves the current supplier name, opens the supplier picker, and reloads the supplier list.
    ''' The saved name is then restored, or the chosen key is selected.
    ''' </summary>
    Private Sub btnFornitori_Click(sender As Object, e As EventArgs) Handles btnFornitori.Click

        Try
            intElementoSel = 0                                  'annulla variabile
            Dim strNomeOperator As String = cmbFornitore.Text   'ricava valore corrente combo
            Call visElencoNominativiPerDoc(Me, 0, 2)             'apre la form di selezione dei fornitori
            Call PopolacmbFornitore()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strNomeOperator) = 0 Then
                    cmbFornitore.Text = Nothing
                Else
                    cmbFornitore.Text = strNomeOperator
                End If

            Else
                cmbFornitore.SelectedValue = intElementoSel
            End If

            ' Runs only when a supplier was picked, so after a cancel this box keeps its earlier
            ' value, as the combo keeps the earlier name.
            If intElementoSel <> 0 Then
                txtIDFornitore.Text = intElementoSel                                  'riporta valore selezionato in combobox e fornitore caricato
            End If

            ' Refreshes the supplier cost grid using the supplier state set just above, so it must
            ' run after the combo and ID box are updated.
            Call FiltraIn_dgCostiFornitori()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try
    End Sub

    Private Sub btnSelArticoli_Click(sender As Object, e As EventArgs) Handles btnSelArticoli.Click
        intElementoSel = 0                                        'annulla variabile
        ' If the article list form is already open, this form closes instead of opening a second
        ' list.
        If VerificaFormAperto("ElencoArticoli") = True Then 'se form è già aperta
            Me.Close()                                      'chiude finestra visualizza disponibilità articoli
            Exit Sub                                        'esce 
        Else
            Call visElencoArticoli(Me)                      'apre elenco Articoli
            ' After the list returns, checks that the article on screen still exists by counting
            ' rows with the filter " AND IDArticolo = 42" for ID 42. A count of 0 clears the
            ' fields.
            If Len2(txtIDArticolo.Text) <> 0 Then
                Dim _intIDArt As Integer = Convert.ToInt32(txtIDArticolo.Text)
                If ContaNumRecord_Articoli(String.Format(" AND IDArticolo = {0}", _intIDArt)) = 0 Then
                    PulisciCampi()
                End If
            End If

            ' A non-zero intElementoSel means an article was picked from the list: the fields are
            ' cleared, the chosen record is loaded by its key, and the first tab is shown.
            If intElementoSel <> 0 And intElementoSel <> 0 Then 'se intElementoSel <>da 0 prosegue
                Call PulisciCampi()
                intIDArticolo = intElementoSel                                  'intelemento = key di tabella ARTICOLI
                Call PopolaTextBox(intIDArticolo)                               'popola TextBox 
                TabPanello.SelectedIndex = 0                                    'ritorna alla 1 scheda 
            End If
        End If
    End Sub
End Class
