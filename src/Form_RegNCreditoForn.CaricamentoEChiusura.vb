Partial Public Class Form_RegNCreditoForn
    Private ScadenzePagamenti As New Collection

    ''' <summary>
    ''' Always stores the new year in intAnnoDocumento, even when the user cancels. It returns False
    ''' only on Cancel, which tells the caller to stop saving. For example, an original date of
    ''' 30/12/2023 changed to 02/01/2024 triggers the prompt, and Yes asks for the next number of
    ''' 2024.
    ''' </summary>
    Private Function ConfermaCambioAnnoRegistrazione(nuovaData As Date) As Boolean
        intAnnoDocumento = nuovaData.Year

        ' No prompt is shown for a document being registered (Registra), when no original date was
        ' recorded, or when the year is unchanged.
        If Registra OrElse Not _dataRegistrazioneOriginale.HasValue OrElse
           _dataRegistrazioneOriginale.Value.Year = nuovaData.Year Then
            Return True
        End If

        Dim risposta = MessageBox.Show(
            "La data di registrazione passa dall'anno " & _dataRegistrazioneOriginale.Value.Year.ToString() &
            " all'anno " & nuovaData.Year.ToString() & "." & vbCrLf &
            "Vuoi assegnare il primo numero disponibile del nuovo anno?" & vbCrLf &
            "Sì = rinumera, No = conserva il numero, Annulla = interrompe il salvataggio.",
            My.Application.Info.Title,
            MessageBoxButtons.YesNoCancel,
            MessageBoxIcon.Question)

        If risposta = DialogResult.Cancel Then
            Return False
        End If

        If risposta = DialogResult.Yes Then
            ' A blank cmbNr2 is passed as an empty series rather than whitespace, so the number is
            ' requested for the unnamed series.
            Dim serie = If(VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0, "", Trim(cmbNr2.Text))
            txtNumDoc.Text = Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, serie, intTipoDocumento)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns True when the text yields a date, or is empty, or is only one of the input-mask
    ''' placeholders, which all count as no balance date. Any other text shows an error, moves focus
    ''' back to the field and returns False.
    ''' </summary>
    Private Function DataSaldoValida() As Boolean
        Dim dataSaldo = Mod_SqlDataHelper.ToNullableDate(txtDataSaldoDoc.Text)
        Dim testoSaldo = txtDataSaldoDoc.Text.Trim()
        If Not dataSaldo.HasValue AndAlso
           testoSaldo <> "" AndAlso testoSaldo <> "/  /" AndAlso testoSaldo <> "__/__/____" AndAlso testoSaldo <> "  /  /" Then
            MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDataSaldoDoc.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' When the configuration asks for auto-sized rows, the detail grid sizes displayed rows to
    ''' their wrapped content.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        If Mod_CreaFileConfig._ReadAutoSizeRows = True Then
            Me.dgDettagli.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            dgDettagli.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

    ''' <summary>
    ''' Closing with an empty detail grid skips all prompts. A document still being registered asks
    ''' Yes, No or Cancel: Yes saves it through Inserisci, No resets it through NuovoDocumento, and
    ''' Cancel keeps the form open. None of these reach Dispose.
    ''' </summary>
    Private Sub Form_RegNCreditoForn_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If dgDettagli.RowCount = 0 Then
            Return
        End If

        If Registra = True Then
            Dim risposta As DialogResult
            risposta = MessageBox.Show("Attenzione documento non salvato " & vbNewLine & "Vuoi salvare il documento?", My.Application.Info.Title,
                                               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If risposta = DialogResult.Yes Then
                Inserisci()
                Return
            ElseIf risposta = DialogResult.No Then
                NuovoDocumento()
                Return
            ElseIf risposta = DialogResult.Cancel Then
                e.Cancel = True
                Return
            End If
        Else
            ' The text is converted implicitly to the numeric ID, so non-numeric text would throw
            ' here. The document is then saved silently only if the setting for this document type
            ' is on.
            intIDFattura = txtIDFattura.Text
            If Mod_CreaFileConfig._bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
                'se è attivo aggiorna documento senza msgbox
                ModificaDoc(intIDFattura)
            End If
        End If
        Dispose()
    End Sub

    ''' <summary>
    ''' Stores the document type and its description, and caches the grid column positions found by
    ''' name so other code can address cells by index.
    ''' </summary>
    Public Sub TipoDoc(ByVal intIDTipoDoc As Integer)
        intTipoDocumento = intIDTipoDoc
        strDescrizioneDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intTipoDocumento)
        nCol_CalcRitAcconto = FnumCol(dgDettagli, "CalcRitAcconto")
        nCol_IDCodIva = FnumCol(dgDettagli, "IDCodIva")
        nCol_AliquotaIVA = FnumCol(dgDettagli, "AliquotaIVA")
        nCol_IDTipoConto = FnumCol(dgDettagli, "IDTipoConto")
        ncol_TipoConto = FnumCol(dgDettagli, "colTipoConto")
        ncol_Importo = FnumCol(dgDettagli, "col_Importo")
        nCol_Importo4Dec = FnumCol(dgDettagli, "col_Importo4Dec")
    End Sub

    ''' <summary>
    ''' The included-documents tab is always removed. The attachment links depend on the document
    ''' path type: hidden for "NoCopia", and visible for "Locale" or "Personalizzato".
    ''' </summary>
    Private Sub Form_RegNCreditoForn_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        TabSchede.TabPages.Remove(TabDocINclusi)
        'verifica tipo di copia file locale o in rete
        If _tipologiaPathDocumenti() = "NoCopia" Then
            Me.lnk_ApriCartellaPredef.Visible = False
            Me.lnk_visPathPredefinito.Visible = False
        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            Me.lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            Me.lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            Me.lnk_ApriCartellaPredef.Visible = True
        End If
        txtNomInModifica.Focus()
    End Sub

    Public Sub PopolaComboBox()
        PopolaModPagamenti()
        PopolaCmbIva()
    End Sub

    Private Sub btnFornitori_Click(sender As Object, e As EventArgs) Handles btnFornitori.Click
        Try

            ' The selection list reports its choice through intElementoSel, so it is reset first;
            ' otherwise an earlier choice would be reused when nothing is picked.
            intElementoSel = 0
            AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 2)
            Dim StrValoreTextBox As String = Trim(txtNomInModifica.Text)
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                ' When nothing is picked, the typed supplier text is kept trimmed, or cleared if
                ' it is empty.
                If VerificaLunghezzaNulla.Len2(StrValoreTextBox) = Nothing Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = StrValoreTextBox
                End If
            Else
                intIDFornitore = intElementoSel
                txtIDFornitore.Text = intIDFornitore
                ' Once a supplier is chosen, its data is loaded and then its default payment terms
                ' are filled in, in that order.
                FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
