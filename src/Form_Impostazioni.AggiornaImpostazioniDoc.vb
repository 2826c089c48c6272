Imports System.Data.OleDb
Imports Microsoft.Win32
Imports ClosedXML
Imports ClosedXML.Excel
Imports ObveVik.Mod_EventLogOperations
Imports System.Management


Partial Public Class Form_Impostazioni
    Inherits Form

    ''' <summary>
    ''' Passes the current row's document type ID and this form's name to FrmImpostaCol and opens it
    ''' modally, so the column settings it edits belong to the selected document type; with an empty
    ''' grid nothing opens.
    ''' </summary>
    Private Sub btnVisibilitàColonne_Click(sender As Object, e As EventArgs)
        If dgElencoDoc.Rows.Count <> 0 Then
            Dim currentRow As Integer
            Dim IDTipoDoc As Integer
            currentRow = dgElencoDoc.CurrentRow.Index
            IDTipoDoc = dgElencoDoc.Item("col_IDTipoDocumento", currentRow).Value
            Dim frm As New FrmImpostaCol
            frm.Owner = Me
            frm.FormChiamante = Me.Name
            frm.intIDTipoDOc = IDTipoDoc
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Restores the default print heading for the selected document type: it fills the text box and
    ''' writes the heading at once, without checking bitAttivaModificaInSkDoc. Only types 1, 4, 5, 6
    ''' and 9 have a default, so any other type leaves the box unchanged.
    ''' </summary>
    Private Sub lnk_ImpPredefIntestazione_Click(sender As Object, e As EventArgs) Handles lnk_ImpPredefIntestazione.Click
        If dgElencoDoc.Rows.Count <> 0 Then
            Dim currentRow As Integer
            currentRow = dgElencoDoc.CurrentRow.Index
            Select Case dgElencoDoc.Item("col_IDTipoDocumento", currentRow).Value
                Case 1
                    txtIntestazioneDocStampa.Text = "Documento di Trasporto"
                    _AggIntestStampeDDT("Documento di Trasporto")
                Case 4
                    txtIntestazioneDocStampa.Text = "Ordine"
                    _AggIntestStampeOrdiniAcq("Ordine")
                Case 5
                    txtIntestazioneDocStampa.Text = "Conferma d'Ordine Cliente"
                    _AggIntestStampeOrdiniVendita("Conferma d'Ordine Cliente")
                Case 6
                    txtIntestazioneDocStampa.Text = "Preventivo"
                    _AggIntestStampePrev("Preventivo")
                Case 9
                    txtIntestazioneDocStampa.Text = "Ricevuta Fiscale"
                    _AggIntestStampeRicFIscale("Ricevuta Fiscale")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the secondary-numbering list from the Descrizione column of the returned data set,
    ''' in row order.
    ''' </summary>
    Sub PopolaCmbNumSec()

        cmbNr2.Items.Clear()
        ' The blank first entry lets the user choose no secondary numbering;
        ' AggiornaImpostazioniDoc then stores 0 for it.
        cmbNr2.Items.Add("")
        Dim ds As DataSet = SQL_DSTabNumerazSec(Nothing)
        Dim Descrizione As String
        For i = 0 To ds.Tables(0).Rows.Count - 1
            Descrizione = ds.Tables(0).Rows(i).Item("Descrizione")
            cmbNr2.Items.Add(Descrizione)
        Next

    End Sub

    ''' <summary>
    ''' Opens the secondary-numbering dialog, then refills cmbNr2 so numberings added or renamed
    ''' there show up. The combo text is then set either to the previous text or to the description
    ''' of the chosen IDNumSec.
    ''' </summary>
    Private Sub btnNumerazDoc_Click(sender As Object, e As EventArgs) Handles btnNumerazDoc.Click
        Try
            Dim currentNum As String

            ' Reset so that a value left by an earlier dialog is not read as a new choice; the
            ' dialog sets it only when the user picks a row.
            intElementoSel = 0
            ' Read before the list is cleared and refilled, so the earlier choice can be put back
            ' if the dialog returns nothing.
            currentNum = cmbNr2.Text

            visNumSec()
            PopolaCmbNumSec()

            ' For an Integer, Nothing equals 0, so both tests mean that no numbering was picked.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(currentNum) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = currentNum
                End If
            Else
                ' Maps the picked ID back to its description because cmbNr2 holds descriptions,
                ' not IDs; AggiornaImpostazioniDoc later looks the ID up again from this text.
                Dim descNumSec As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & intElementoSel & "'"))
                cmbNr2.Text = descNumSec
            End If
            ' With the flag on, each change is saved at once for the selected document type;
            ' otherwise nothing is written here.
            If bitAttivaModificaInSkDoc = True Then
                Call AggiornaImpostazioniDoc()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the numbering for electronic (PA) invoices. It refuses the numbering already chosen in
    ''' cmbNr2 for ordinary invoices. Example: cmbNr2 shows "FT" and the dialog returns the ID whose
    ''' Descrizione is "FT"; the warning appears, txtNumFattPA keeps its old text and nothing is
    ''' saved.
    ''' </summary>
    Private Sub btnNUmFattPA_Click(sender As Object, e As EventArgs) Handles btnNUmFattPA.Click
        Try
            Dim currentNum As String
            intElementoSel = 0
            currentNum = Trim(txtNumFattPA.Text)
            visNumSec()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                txtNumFattPA.Text = currentNum
                Exit Sub
            Else
                Dim DescNumSec$ = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & intElementoSel & "'")
                ' The Len2 check means two blank values are not treated as a clash.
                If DescNumSec = Trim(cmbNr2.Text) And Len2(DescNumSec) <> 0 Then
                    MessageBox.Show("Valore giù utilizzato" & vbCrLf & "Utilizzare una numerazione distinta dalle fatture tradizionali", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    txtNumFattPA.Text = DescNumSec
                End If
            End If
            If bitAttivaModificaInSkDoc = True Then
                Call AggiornaImpostazioniDoc()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Turning on the default invoice price list asks for confirmation, because customer price
    ''' lists are then ignored. Answering No unchecks the box again; unchecking disables and clears
    ''' the list combo.
    ''' </summary>
    Private Sub opzListinoPredFatt_Click(sender As Object, e As EventArgs) Handles opzAttivaListinoPredFatt.Click
        If opzAttivaListinoPredFatt.Checked = True Then
            If MessageBox.Show("Attivando questa opzione i listini associati ai Clienti non verranno considerati" & vbCrLf & "Proseguire?", "Messaggio di conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Call PopolaListPredefFatt()
                cmbListinoPredef.Enabled = True
                cmbListinoPredef.Focus()
            Else
                opzAttivaListinoPredFatt.Checked = False
            End If
        Else
            cmbListinoPredef.Enabled = False
            cmbListinoPredef.Text = Nothing
        End If
    End Sub

    Sub PopolaPagPredefVb()
        'Popola ModalitaPag
        Dim ds As DataSet = cl._DataSet("SELECT IDModPagamento, descrizione FROM TabModalitaPagamento ", "TabModalitaPagamento")
        ' Bound with IDModPagamento as the value, so btnPagPredefVb_Click can select a row by ID
        ' and case 8 of AggiornaImpostazioniDoc can save that ID.
        cmbPagPredefVB.DataSource = ds.Tables("TabModalitaPagamento")
        cmbPagPredefVB.DisplayMember = "descrizione"
        cmbPagPredefVB.ValueMember = "IDModPagamento"
    End Sub

    ''' <summary>
    ''' Same flow as the numbering button, except that the picked ID is set as SelectedValue
    ''' directly and no description lookup is needed.
    ''' </summary>
    Private Sub btnPagPredefVb_Click(sender As Object, e As EventArgs) Handles btnPagPredefVB.Click
        intElementoSel = 0
        Dim currentNum As String
        ' Read before the dialog and the rebinding, so the earlier choice can be put back if the
        ' dialog returns nothing.
        currentNum = cmbPagPredefVB.Text
        visModPagamento(Me)
        PopolaPagPredefVb()
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If Len2(currentNum) = 0 Then
                cmbPagPredefVB.Text = Nothing
            Else
                cmbPagPredefVB.Text = currentNum
            End If
        Else
            ' Selects the row whose IDModPagamento equals the picked ID; the display text follows
            ' from the binding.
            cmbPagPredefVB.SelectedValue = intElementoSel
        End If
        If bitAttivaModificaInSkDoc = True Then
            Call AggiornaImpostazioniDoc()
        End If

    End Sub

    ''' <summary>
    ''' Only clears the shown text; nothing is saved until AggiornaImpostazioniDoc runs later.
    ''' </summary>
    Private Sub lnkCancPagPredVB_Click(sender As Object, e As EventArgs) Handles lnkCancPagPredVB.Click
        cmbPagPredefVB.Text = Nothing
    End Sub

    ''' <summary>
    ''' Clears the default footer note and, with the immediate-save flag on, saves an empty note for
    ''' the selected document type.
    ''' </summary>
    Private Sub del_piePagina_Click(sender As Object, e As EventArgs) Handles del_piePagina.Click
        txtNotePredefPiePagina.Text = Nothing
        If bitAttivaModificaInSkDoc = True Then
            Call AggiornaImpostazioniDoc()
        End If
    End Sub

    Private Sub del_noteAggiuntive_Click(sender As Object, e As EventArgs) Handles del_noteAggiuntive.Click
        txtNoteGenPredef.Text = Nothing
        If bitAttivaModificaInSkDoc = True Then
            Call AggiornaImpostazioniDoc()
        End If

    End Sub

    ''' <summary>
    ''' Opens the footer-note dialog. If the user picks a note, its text from
    ''' SQL_FiltraInTabNotePieDiPagina replaces the box; otherwise the previous text stays.
    ''' </summary>
    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click
        Try
            Dim currentNum As String
            intElementoSel = 0
            currentNum = txtNotePredefPiePagina.Text
            DlgNotePieDiPagina.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(currentNum) = 0 Then
                    txtNotePredefPiePagina.Text = Nothing
                Else
                    txtNotePredefPiePagina.Text = currentNum
                End If
            Else
                Dim DescNumSec$ = SQL_FiltraInTabNotePieDiPagina(intElementoSel)
                txtNotePredefPiePagina.Text = Trim(DescNumSec)
            End If
            If bitAttivaModificaInSkDoc = True Then
                Call AggiornaImpostazioniDoc()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the footer note, but for the general document note, using DlgNoteDocumenti and
    ''' SQL_FiltraInTabNoteDocumento.
    ''' </summary>
    Private Sub btnNoteGenerali_Click(sender As Object, e As EventArgs) Handles btnNoteGenerali.Click
        Try
            Dim currentNum As String
            intElementoSel = 0
            currentNum = Trim(txtNoteGenPredef.Text)
            DlgNoteDocumenti.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(currentNum) = 0 Then
                    txtNoteGenPredef.Text = Nothing
                Else
                    txtNoteGenPredef.Text = currentNum
                End If
            Else
                Dim DescNumSec$ = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGenPredef.Text = Trim(DescNumSec)
            End If
            If bitAttivaModificaInSkDoc = True Then
                Call AggiornaImpostazioniDoc()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Writes every setting shown on the form for the document type in the current grid row; each
    ''' type ID in the Select writes only its own parameters. The lookup from description to ID runs
    ''' first because every type's numbering column stores the ID.
    ''' </summary>
    Sub AggiornaImpostazioniDoc()
        If dgElencoDoc.Rows.Count <> 0 Then
            Dim currentRow As Integer
            currentRow = dgElencoDoc.CurrentRow.Index

            Dim intNumSecPredDoc As Integer

            ' Single quotes are doubled to stay valid inside the SQL literal: "Dell'Acqua" is sent
            ' as 'Dell''Acqua'.
            Dim IDNumSec As Integer = cl._sqlScalar_int("SELECT IDNumSec FROM TabNumerazioneSec WHERE Descrizione = '" & Trim(Replace(cmbNr2.Text, "'", "''")) & "'", Nothing)
            ' A blank combo stores 0, even if the lookup above returned something. Example: "Serie
            ' B" with IDNumSec 4 stores '4'; "" stores '0'.
            If Len2(cmbNr2.Text) = 0 Then
                intNumSecPredDoc = 0
            Else
                intNumSecPredDoc = IDNumSec
            End If
            Dim IDTipoDOc As Integer = dgElencoDoc.Item("col_IDTipoDocumento", currentRow).Value
            ' Type 8 does not get the save-without-confirmation flag; every other type does,
            ' before its own settings are written.
            If IDTipoDOc <> 8 Then
                _Agg_bitSalvaMOdificheDocNoConfirmAllaChiusura(IDTipoDOc, chkSalvaModifDocSenzaConferma.Checked)
            End If
            Select Case IDTipoDOc
                Case 1
                    _AggIntestStampeDDT(Trim(txtIntestazioneDocStampa.Text))
                    ' These UPDATE statements have no WHERE clause, so they set the column on
                    ' every row of TAB_PARAMETRI.
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefDDTV] = '" & intNumSecPredDoc & "'")
                    _Agg_MostraColInDDT("vis_NumColli", opzVisColNumColli.Checked)
                    _Agg_MostraColInDDT("par_HiddenScadLotto", opzNascondiDataScadLotto.Checked)
                    _Agg_MostraColInDDT("par_HiddenDataProdLotto", opzNascondiDataProdLotto.Checked)
                    _Agg_VisPrezziIvati_DDT(opzVisPrzIvati.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagDDT] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenDDT] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                Case 2
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefFV] = '" & intNumSecPredDoc & "'")
                    ' The numbering column and the number-of-packages column are written before
                    ' the check below, so they are kept even when the check stops the method.
                    Dim NumPA As String = Trim(txtNumFattPA.Text)
                    _Agg_MostraColInFattureV("vis_NumColli", opzVisColNumColli.Checked)
                    ' Electronic invoices must not share the ordinary invoice numbering. On a
                    ' clash the method leaves before the PA numbering, VAT-inclusive prices, price
                    ' list and notes are saved.
                    If NumPA = Trim(cmbNr2.Text) And Len2(NumPA) <> 0 Then
                        MessageBox.Show("Valore non corretto nella numerazione secondaria delle Fatture Elettroniche" & vbCrLf & "Utilizzare una numerazione distinta dalle fatture tradizionali", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NumFattPA] = '" & Trim(Replace(txtNumFattPA.Text, "'", "''")) & "'")
                        _Agg_VisPrezziIvati_Fatture(opzVisPrzIvati.Checked)
                        Mod_CreaFileCfgFatture._Agg_AttivaListinoPrefefInFattura(opzAttivaListinoPredFatt.Checked)
                        Mod_CreaFileCfgFatture._Agg_IDListinoPredefInFatt(cmbListinoPredef.SelectedValue)
                        cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagFatt] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                        cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenFatt] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")
                    End If

                Case 7
                    _Agg_VisPrezziIvati_FattProforma(opzVisPrzIvati.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagFattProf] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenFattProf] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                Case 6
                    _AggIntestStampePrev(Trim(txtIntestazioneDocStampa.Text))
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefPREV] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_PREV(opzVisPrzIvati.Checked)
                    _Agg_bitVisIntestazioneAziendaInFatt(bitVisIntestazioneAzienda.Checked)
                    _Agg_MostraTotIvatiInStampaPrev(bitNonVisTotIvatiInStampa.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagPrev] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenPrev] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                Case 4
                    _AggIntestStampeOrdiniAcq(Trim(txtIntestazioneDocStampa.Text))
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefOrdAcq] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_ORDACQ(opzVisPrzIvati.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagOrdineAcq] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenOrdineAcq] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                ' Type 8 also saves its default payment and the cash register (ECR) data: model,
                ' COM port, register ID, unlock code and path.
                Case 8
                    _AggiornaVBSkIntero(opzMOstraSkInteroVB.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefVB] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_VBanco(opzVisPrzIvati.Checked)
                    ' CInt of the bound SelectedValue; this is the IDModPagamento chosen with
                    ' btnPagPredefVb_Click.
                    _Agg_ModPagPredefVB(CInt(cmbPagPredefVB.SelectedValue))
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagVB] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenVB] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                    ' AGGIORNA DATI CASSA
                    _AggiornaMOdello_ECR(Trim(cmbModRegCassa.Text))
                    _AggiornaPortaCOM_ECR(Trim(cmbPortaCom.Text))
                    _AggiornaIdentificativoCassa(Trim(txtIDCassa.Text))
                    _AggiornaCodSbloccoECR(Trim(txtCodAttivazioneECR.Text))
                    _AggiornaPathECR(Trim(txtPercorsoECR.Text))
                    ' A blank price-list combo counts as 0, and 0 skips the price-list update
                    ' below, so the stored price list stays as it was.
                    Dim intIDListinoPredef As Integer
                    If Len2(cmbListinoPredef.Text) = 0 Then
                        intIDListinoPredef = 0
                    Else
                        intIDListinoPredef = cmbListinoPredef.SelectedValue
                    End If
                    If intIDListinoPredef <> 0 Then
                        ' The price list is saved only when Registra is False and the list is
                        ' still enabled (abilitato) in TabListiniDescrizione. A disabled list only
                        ' shows a warning.
                        If Registra = False Then
                            If cl.sqlScalar_bit("SELECT abilitato FROM TabListiniDescrizione WHERE IDListino ='" & intIDListinoPredef & "'") = False Then
                                MessageBox.Show("Attenzione è stato disabilitato il listino predefinito della Vendita a Banco!" & vbCrLf & "Impostare un nuovo listino ", "INFORMAZIONE", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Else
                                _AggListinoPredefCasseVBanco(intIDListinoPredef)
                            End If
                        End If
                    End If

                Case 9
                    _AggIntestStampeRicFIscale(Trim(txtIntestazioneDocStampa.Text))
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefRF] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_RicFisc(opzVisPrzIvati.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagRF] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenRF] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                Case 12
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefNC] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_NC(opzVisPrzIvati.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagNC] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenNC] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                Case 5
                    _AggIntestStampeOrdiniVendita(Trim(txtIntestazioneDocStampa.Text))
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [IDNumPredefOrdV] = '" & intNumSecPredDoc & "'")
                    _Agg_VisPrezziIvati_ORDV(opzVisPrzIvati.Checked)
                    _Agg_bitVisIntestazioneAziendaInOrdiniV(bitVisIntestazioneAzienda.Checked)
                    _Agg_MostraTotIvatiInStampaOrdiniV(bitNonVisTotIvatiInStampa.Checked)
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagOrdineVen] = '" & Trim(Replace(txtNotePredefPiePagina.Text, "'", "''")) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenOrdineVen] = '" & Trim(Replace(txtNoteGenPredef.Text, "'", "''")) & "'")

                ' The purchase document types 3, 10 and 11 also save whether purchase prices are
                ' updated automatically.
                Case 3
                    _Agg_MostraPrezziIvatiInDoc(3, opzVisPrzIvati.Checked)
                    _Agg_ImpostaPrzAcqAutomatic(chk_AggPrzAcq.Checked)


                Case 10
                    _Agg_VisPrezziIvati_FattCarico(opzVisPrzIvati.Checked)
                    _Agg_ImpostaPrzAcqAutomatic(chk_AggPrzAcq.Checked)
                    ' The three option buttons are tested in order and the first checked one is
                    ' stored under PrezzoArticoloInDocAcquisto; if none is checked, nothing is
                    ' stored.
                    If opzPrezziEScontiAcqDaAnagrafica.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaAnagrafica")
                    ElseIf opzPrezziEScontiAcqDaFattura.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaFattura")
                    ElseIf opzPrezziEScontiAcqDaMovimenti.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaMovimenti")
                    End If

                Case 11
                    _Agg_MostraPrezziIvatiInDoc(11, opzVisPrzIvati.Checked)
                    _Agg_ImpostaPrzAcqAutomatic(chk_AggPrzAcq.Checked)
                    If opzPrezziEScontiAcqDaAnagrafica.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaAnagrafica")
                    ElseIf opzPrezziEScontiAcqDaFattura.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaFattura")
                    ElseIf opzPrezziEScontiAcqDaMovimenti.Checked Then
                        _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaMovimenti")
                    End If

                ' Type 14 writes to the same DDT note columns as case 1, so it shares the footer
                ' and general note with type 1. The quotes are handled by apici here instead of
                ' Replace.
                Case 14
                    _Agg_MostraPrezziIvatiInDoc(14, opzVisPrzIvati.Checked)

                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaPieDiPagDDT] = '" & Trim(apici(txtNotePredefPiePagina.Text)) & "'")
                    cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NotaStampaNotaGenDDT] = '" & Trim(apici(txtNoteGenPredef.Text)) & "'")
                Case 15
                    _Agg_MostraPrezziIvatiInDoc(15, opzVisPrzIvati.Checked)
                Case 16
                    _Agg_VisPrezziIvati_SkInterv(opzVisPrzIvati.Checked)
                Case 17
                    _Agg_MostraPrezziIvatiInDoc(17, opzVisPrzIvati.Checked)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves the company data of each tab whose open counter is above zero, so tabs never opened
    ''' are not written. Then it stores the login option for all companies.
    ''' </summary>
    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Try
            Cursor = Cursors.WaitCursor
            Attendere.Show()
            ' Runs before the counters are checked.
            SQL_ContaNumRecord_AZIENDA()
            If intNUmApertureSk1 > 0 Then
                AggiornaDatiScheda1()
            End If

            If intNUmApertureSk2 > 0 Then
                AggiornaDatiScheda2()
            End If

            If intNUmApertureSk3 > 0 Then
                AggiornaDatiScheda3()
            End If

            ' The success message appears before the login option is written, so an error in that
            ' last step is raised after the user has already seen "Dati aggiornati
            ' correttamente!".
            MessageBox.Show("Dati aggiornati correttamente!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            If opzLogin.Checked = True Then
                SQL_AbilitaLoginUtentePerTutteLeAziende(True)
            Else
                SQL_AbilitaLoginUtentePerTutteLeAziende(False)
            End If

            Cursor = Cursors.Default
            Attendere.Close()
        Catch ex As Exception
            ' The cursor reset and the error message happen only when the Attendere form is still
            ' open.
            If VerificaFormAperto("Attendere") Then
                Cursor = Cursors.Default
                Attendere.Close()
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub


End Class
