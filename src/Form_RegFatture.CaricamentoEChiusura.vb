Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

    ' Data di registrazione al momento dell'apertura (null = nuovo documento)

    ''' <summary>
    ''' Aggiorna il controllo anno in base alla data inserita.
    ''' Se il documento non è nuovo e cambia anno, chiede all'utente
    ''' se vuole attribuire un nuovo numero sequenziale.
    ''' Restituisce False quando l'utente annulla il salvataggio.
    ''' </summary>
    Private Function ConfermaCambioAnnoRegistrazione(ByVal nuovaData As DateTime) As Boolean

        ' 1) aggiorna sempre l'anno senza interferire col binding
        intAnnoDocumento = nuovaData.Year

        ' 2) se stiamo registrando o l'anno non è cambiato, esci subito
        If Registra Then Return True
        ' A null original date means the document was new when opened, so there is no number to
        ' reconsider. For example, an original date in one year and a new date in the following
        ' year passes all three checks and reaches the prompt.
        If _dataRegistrazioneOriginale Is Nothing Then Return True
        If _dataRegistrazioneOriginale.Value.Year = nuovaData.Year Then Return True

        ' 3) chiedi cosa fare solo quando c'è davvero un cambio anno su un doc esistente
        Dim ris = MessageBox.Show(
            "La data di registrazione passa dall'anno " & _dataRegistrazioneOriginale.Value.Year.ToString() &
            " all'anno " & nuovaData.Year.ToString() & "." & vbCrLf &
            "Vuoi assegnare il primo numero disponibile del nuovo anno?" & vbCrLf &
            "Sì = rinumera, No = conserva il numero, Annulla = interrompe il salvataggio.",
        My.Application.Info.Title,
        MessageBoxButtons.YesNoCancel,
        MessageBoxIcon.Question)

        ' Cancel returns False so the caller stops the save; intAnnoDocumento has already been
        ' updated above and is not restored.
        If ris = DialogResult.Cancel Then Return False

        If ris = DialogResult.Yes Then
            ' The suffix is cmbNr2 trimmed, or empty when Len2 reports zero length. The new year,
            ' suffix and document type go to SQL_NuovoNumeroDoc, and its result replaces
            ' txtNumDoc. The No answer leaves the number unchanged.
            Dim sNumero = If(Len2(cmbNr2.Text) = 0,
                             "",
                             Trim(cmbNr2.Text))
            '...sarà: AnnoCorrente + cmbNr2 (qualunque sia)...
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, sNumero, intTipoDocumento)
        End If

        ' Reached for Yes, for No (the number is kept) and for every early-exit case above.
        Return True
    End Function

    'Valida la data saldo del documento
    'True  -> data vuota o valida
    'False -> data presente ma non valida
    Private Function DataSaldoValida() As Boolean

        ' dt is Nothing when the text does not convert. Trimming turns a mask with leading blanks,
        ' such as "  /  /", into "/  /", which counts as empty.
        Dim dt = Mod_SqlDataHelper.ToNullableDate(txtDataSaldoDoc.Text)
        Dim s = txtDataSaldoDoc.Text.Trim()

        ' Accetta mascherina vuota/incompleta o data correttamente convertibile
        If dt Is Nothing AndAlso
           s <> "" AndAlso
           s <> "/  /" AndAlso
           s <> "__/__/____" AndAlso
           s <> "  /  /" Then

            ' Shown only when conversion failed and the text is not one of the empty mask forms,
            ' so an untouched field returns True.
            MessageBox.Show("Data saldo documento non valida.",
                        "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Focus goes back to the field so the user can correct it before the save is retried.
            txtDataSaldoDoc.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Configures the form for a document type: it stores the type, sets the VAT-inclusive price
    ''' option and the document description, applies the grid colours, records the column positions
    ''' and shows or hides the cost centre controls. The column index fields are assigned only here.
    ''' </summary>
    Public Sub TipoDoc(ByVal intIDTipoDoc As Integer)

        intTipoDocumento = intIDTipoDoc

        opzInsPrzIvato.Checked = _MostraPrezziIvatiInDoc(intTipoDocumento)

        strDescrizioneDoc = DSFiltraDescrDocumento(intTipoDocumento)

        ' The colours are stored as ARGB integers read by key and converted with Color.FromArgb.
        dgDettagli.RowsDefaultCellStyle.BackColor = Color.FromArgb((CType(_BackColorDgDettagli("ColRIgheDgDettagli"), Int32)))

        dgDettagli.BackgroundColor = Color.FromArgb((CType(_BackColorDgDettagli("ColSfondoDGDettagli"), Int32)))


        ' These strings must match the Name of the grid columns declared above (for example,
        ' "colTipoConto" for the type column), so renaming a column means changing them here too.
        nCol_CalcRitAcconto = FnumCol(dgDettagli, "Col_CalcRitAcconto")
        ncol_CentroDiCosto = FnumCol(dgDettagli, "CentroDiCosto")
        ncol_IDCentroDiCosto = FnumCol(dgDettagli, "IDCentroDiCosto")
        nCol_IDCodIva = FnumCol(dgDettagli, "IDCodIva")
        nCol_AliquotaIVA = FnumCol(dgDettagli, "AliquotaIVA")
        nCol_IDTipoConto = FnumCol(dgDettagli, "IDTipoConto")
        ncol_TipoConto = FnumCol(dgDettagli, "colTipoConto")

        ncol_Importo = FnumCol(dgDettagli, "col_Importo") 'Colonna per descrivere il prezzo (poi arrotondata in una delle seguenti)'
        nCol_Importo4Dec = FnumCol(dgDettagli, "col_Importo4Dec") 'Colonna invisibile per arrotondamento a 4 decimali'

        ' The company's CentriDiCosto flag toggles the grid column and the four header controls
        ' together. The combo is loaded only when the flag is set.
        If cl.sqlScalar_bit("SELECT CentriDiCosto FROM TAB_PARAMETRI WHERE IDAzienda ='" & intIDAziendaCorrente & "'") = True Then
            dgDettagli.Columns("CentroDiCosto").Visible = True
            btnCentriDiCosto.Visible = True
            cmbCentriDiCosto.Visible = True
            lnkcancellaCentriCosto.Visible = True
            lblCentriDiCosto.Visible = True
            PopolaCentroDiCosto()
        Else
            dgDettagli.Columns("CentroDiCosto").Visible = False
            btnCentriDiCosto.Visible = False
            cmbCentriDiCosto.Visible = False
            lnkcancellaCentriCosto.Visible = False
            lblCentriDiCosto.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' With no detail rows the form closes without any question. An unsaved document gets Yes (save
    ''' as new), No (NuovoDocumento) or Cancel, which keeps the form open. An existing document is
    ''' saved silently only if that option is set for its type.
    ''' </summary>
    Private Sub Form_RegFatture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If dgDettagli.RowCount = 0 Then
            Exit Sub
        End If

        If Registra = True Then

            Dim result As DialogResult = MessageBox.Show("Attenzione documento non salvato " & vbNewLine & "Vuoi salvare il documento?", My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then
                RegistraNuovoDoc()
                Exit Sub
            ElseIf result = DialogResult.No Then
                NuovoDocumento()
                Exit Sub
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If

        Else
            ' The ID comes from the text box and is converted implicitly to Integer.
            intIDFattura = txtIDFattura.Text

            If _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
                ModificaDoc(intIDFattura)
            End If

        End If
        ' Reached only when Registra is False or when there are no rows handled above; the
        ' branches for unsaved documents all exit earlier.
        MyBase.Dispose()

    End Sub


    ''' <summary>
    ''' Close raises FormClosing, so the save prompt runs here as well.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub


    Private Sub Form_RegFatture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Icon = IconaProgramma()

        ' NoCopia hides both links. Locale relabels the path link and shows the open-folder link.
        ' Personalizzato shows the open-folder link and keeps the default label. Any other value
        ' changes nothing.
        If _tipologiaPathDocumenti() = "NoCopia" Then
            lnk_ApriCartellaPredef.Visible = False
            lnk_visPathPredefinito.Visible = False
            Exit Sub
        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            lnk_ApriCartellaPredef.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' Fills the payment methods first, then the VAT combo.
    ''' </summary>
    Public Sub PopolaComboBox()
        PopolaModPagamenti()
        PopolaCmbIva()
    End Sub

    Private Sub btnFornitori_Click(sender As Object, e As EventArgs) Handles btnFornitori.Click

        ' Reset before opening the list so that a value left from an earlier pick is not taken as
        ' a new selection; a nonzero value after the call means a supplier was chosen.
        intElementoSel = 0

        Try

            visElencoNominativiPerDoc(Me, intTipoDocumento, 2)

            Dim strNominativo As String

            strNominativo = Trim(txtNomInModifica.Text)

            ' When nothing is chosen, the typed name is put back trimmed, or the box is cleared if
            ' it is blank.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strNominativo) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = strNominativo
                End If
            Else

                ' The selected ID is stored in the field and the text box, then the supplier data
                ' is loaded and the default payments are inserted, in that order.
                intIDFornitore = intElementoSel

                txtIDFornitore.Text = intIDFornitore
                FiltraDatiFornitore(intElementoSel)

                '09/04/2021'
                InserisciPagamentiPredefinitiAutom()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
