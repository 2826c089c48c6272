Imports ObveVik.CustomControl
Imports ObveVik.Mod_Contabilita
Imports ObveVik.Mod_CreaFileConfig
Imports ObveVik.Mod_FunzioniForm
Imports ObveVik.Mod_FunzioniPreventivi


Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'Nuovi
#Region "Gestione modifica data/documento"
    ''' <summary>
    ''' Returns False only when the user picks Cancel, so the caller should stop saving. Example: an
    ''' existing document first registered in one year and re-dated into the next gets the prompt;
    ''' Yes replaces txtNumDoc with the first free number of the new year, No keeps the old number.
    ''' </summary>
    Private Function ConfermaCambioAnnoRegistrazione(ByVal nuovaData As Date) As Boolean
        ' Set before any check, so the field holds the new year even when the function returns
        ' False.
        intAnnoDocumento = nuovaData.Year

        ' New documents, or documents with no stored original date, are never prompted and keep
        ' their number.
        If Not Registra AndAlso _dataRegistrazioneOriginale IsNot Nothing Then
            ' A date change within the same year keeps the number with no prompt.
            If _dataRegistrazioneOriginale.Value.Year <> nuovaData.Year Then
                Dim risultato = MessageBox.Show(
                    "La data di registrazione passa dall'anno " & _dataRegistrazioneOriginale.Value.Year.ToString() &
                    " all'anno " & nuovaData.Year.ToString() & "." & vbCrLf &
                    "Vuoi assegnare il primo numero disponibile del nuovo anno?" & vbCrLf &
                    "Sì = rinumera, No = conserva il numero, Annulla = interrompe il salvataggio.",
                    My.Application.Info.Title,
                    MessageBoxButtons.YesNoCancel,
                    MessageBoxIcon.Question)

                If risultato = DialogResult.Cancel Then
                    Return False
                ElseIf risultato = DialogResult.Yes Then
                    ' The series code is the trimmed cmbNr2 text, or an empty string when Len2
                    ' reports zero length, so the new number is taken from the matching series.
                    Dim codDocAttivo = If(VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0, "", Trim(cmbNr2.Text))
                    ' The number is computed for the new year, the series and this document type.
                    txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, codDocAttivo, intTipoDocumento)
                End If
            End If
        End If

        ' Reached after No, after Yes once renumbering is done, or when no prompt was needed.
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Close raises FormClosing, so the unsaved-document prompt below still runs.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Close()

    End Sub

    ''' <summary>
    ''' Runs only when the grid has rows; an empty document closes with no prompt and no save.
    ''' </summary>
    Private Sub Form_DDTFornitori_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If dgDettagli.RowCount <> 0 Then
            If Registra = True Then   ' se l'utente lascia il form deve verificare l'avvenuta registrazione

                ' Yes validates and saves, No discards through NuovoDocumento, Cancel keeps the
                ' form open; every branch leaves the handler before MyBase.Dispose.
                Select Case MessageBox.Show("Attenzione documento non salvato " & vbCrLf & "Vuoi salvare il documento?", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes ' salva
                        Dim numDDT As String
                        ' Type 17 skips both checks on the supplier's DDT number.
                        If intTipoDocumento <> 17 Then
                            numDDT = txtNumDDT.Text
                            ' An empty DDT number cancels closing and moves focus to the field so
                            ' the user can fill it in.
                            If VerificaLunghezzaNulla.Len2(numDDT) = 0 Then
                                MessageBoxAutoClose.Show("Inserire il numero del DDT da registrare!", "attenzione")
                                txtNumDDT.Focus()
                                e.Cancel = True
                                Exit Sub
                            Else
                                ' True from this check cancels closing and puts focus back on the
                                ' DDT number; False lets the save go on.
                                If SQL_VerifEsistNUmerazDDTFornitore(True) = True Then
                                    txtNumDDT.Focus()
                                    e.Cancel = True
                                    Return
                                End If
                            End If

                        End If

                        ' When VerificaInserimentoFornitore returns False the handler cancels closing
                        ' and exits before RegistraNuovoDoc.
                        If VerificaInserimentoFornitore() = False Then
                            e.Cancel = True
                            Exit Sub
                        End If
                        RegistraNuovoDoc()
                        Exit Sub
                    Case DialogResult.No ' senza salvare
                        ' NuovoDocumento runs and closing goes ahead with nothing saved.
                        NuovoDocumento()
                        Exit Sub
                    Case DialogResult.Cancel
                        e.Cancel = True
                        Exit Sub
                End Select
            Else
                ' Existing document: the record ID comes from the text box through an implicit
                ' conversion from string to Integer.
                intIDBollaAcq = txtIDBolla.Text
                ' Edits are written back on close with no prompt only when this setting returns
                ' True for the document type; otherwise they are dropped.
                If _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
                    ModificaDoc(intIDBollaAcq)
                End If
            End If
            ' Reached only for existing documents, because every Case in the unsaved-document
            ' branch exits first.
            MyBase.Dispose()
        End If
    End Sub

    Private Sub Form_DDTFornitori_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = CType(VariabiliGlobali.IconaProgramma(), System.Drawing.Icon)

        SetUpDataGridView()

        ' Clearing first matters because the collection rejects a second column with the same
        ' name; without it a repeated Load would throw on the first Add.
        DTListini.Columns.Clear()
        DTListini.Columns.Add(New DataColumn("IDArticolo", GetType(System.Int32)))
        DTListini.Columns.Add(New DataColumn("IDListino", GetType(System.Int32)))
        DTListini.Columns.Add(New DataColumn("Prezzo", GetType(System.Decimal)))
        DTListini.Columns.Add(New DataColumn("PrezzoIvato", GetType(System.Decimal)))


        ' NoCopia hides both folder links, Locale relabels the path link and shows the open-folder
        ' link, Personalizzato shows only the open-folder link; any other value leaves the
        ' designer settings.
        If _tipologiaPathDocumenti() = "NoCopia" Then
            lnk_ApriCartellaPredef.Visible = False
            lnk_visPathPredefinito.Visible = False

        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            lnk_ApriCartellaPredef.Visible = True
        End If

        ' Default warehouse from the parameters table; a result of 0 falls back to warehouse ID 1.
        ' Example: IDMagazzinoPredef = 3 selects 3 in cmbMagazzino, 0 selects 1.
        Dim intIDMagPredef As Integer = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If intIDMagPredef <> 0 Then
            cmbMagazzino.SelectedValue = intIDMagPredef
        Else
            cmbMagazzino.SelectedValue = 1
        End If



    End Sub


End Class
