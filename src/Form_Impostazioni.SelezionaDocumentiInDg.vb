Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the document-options area from the row numriga of dgElencoDoc. It works in two passes:
    ''' first it puts every per-type control into a neutral state, then the Select Case on the row's
    ''' document-type ID shows, enables and loads only the controls that apply to that type. Because
    ''' of this, moving from one row to another never leaves a value or visibility from the earlier
    ''' type behind, as long as that control is part of the first pass.
    ''' </summary>
    Sub SelezionaDOcumentiInDg(numriga As Integer)
        ' Start of the neutral state. Most cases below only switch on what they need and rely on
        ' this block to switch everything else off. A new per-type control must be reset here, or
        ' it keeps the state left by the row selected before.
        chkNumSecObbligatoria.Checked = False
        chkNumSecObbligatoria.Visible = False
        txtIntestazioneDocStampa.Enabled = True

        lnk_ImpPredefIntestazione.Enabled = True
        ' Only DDT, Preventivi, Ordini a fornitore, Ordini vendita and Ricevute fiscali load a
        ' print header. Every other type shows this empty text.
        txtIntestazioneDocStampa.Text = Nothing


        ' Only case 12 (note di credito) enables this checkbox and loads its saved value.
        chkStessaNumerazFatture.Enabled = False
        chkStessaNumerazFatture.Checked = False
        opzVisColNumColli.Checked = False
        opzVisColNumColli.Visible = False

        ' The PA invoice-number controls are shown only by case 2 (Fatture).
        txtNumFattPA.Visible = False
        btnNUmFattPA.Visible = False
        lblNUmFattPA.Visible = False
        btnGestReparti.Enabled = False

        ' Case 13 is the only case that disables this option, so it must be enabled again here.
        ' Otherwise it would stay disabled for every type picked after a case 13 row.
        opzVisPrzIvati.Enabled = True
        opzVisPrzIvati.Checked = False

        ' The purchase-price source panel is shown only by cases 10 and 11.
        pan_opzRegFattFornitore.Visible = False
        chkModalitàTouch.Enabled = False
        chkModalitàTouch.Checked = False

        ' By default the numbering controls are visible but disabled and empty. Cases that have a
        ' default numbering series enable them and load the series. Cases without one hide them
        ' entirely.
        lblNumPredef.Visible = True
        cmbNr2.Visible = True
        btnNumerazDoc.Visible = True
        cmbNr2.Enabled = False
        cmbNr2.Text = Nothing
        btnNumerazDoc.Enabled = False

        pan_RegCassa.Visible = False
        ' PopolaListPredefFatt runs here, before cases 2 and 8 assign SelectedValue to
        ' cmbListinoPredef. SelectedValue can only pick an item that is already in the combo's
        ' list, so whatever fills that list must run first.
        PopolaListPredefFatt()
        lblListinoPredef.Visible = False
        opzAttivaListinoPredFatt.Visible = False
        opzAttivaListinoPredFatt.Checked = False
        cmbListinoPredef.Visible = False
        cmbListinoPredef.Text = Nothing

        ' PopolaPagPredefVb likewise runs before case 8 assigns cmbPagPredefVB.SelectedValue.
        PopolaPagPredefVb()
        lblPagPredefVB.Visible = False
        cmbPagPredefVB.Visible = False
        lnkCancPagPredVB.Visible = False
        btnPagPredefVB.Visible = False

        ' Only the note text is cleared here, not the visibility of the eight note controls. Every
        ' case that shows or hides the notes therefore sets all eight explicitly.
        txtNotePredefPiePagina.Text = Nothing
        txtNoteGenPredef.Text = Nothing


        ' These four print options start disabled. The two "Nascondi" bits are enabled only by
        ' cases 6 and 5, and the two lot-date options only by case 1.
        bitVisIntestazioneAzienda.Enabled = False
        bitNonVisTotIvatiInStampa.Enabled = False
        opzNascondiDataScadLotto.Enabled = False
        opzNascondiDataProdLotto.Enabled = False


        opzNascondiDataScadLotto.Checked = False
        opzNascondiDataProdLotto.Checked = False

        ' Cases 6 and 5 rewrite these captions to name their document. Resetting them here
        ' restores the generic wording for all other types.
        bitVisIntestazioneAzienda.Text = "Nascondi intestazione Azienda nella stampa"
        bitNonVisTotIvatiInStampa.Text = "Nascondi Totali Ivati nella stampa"

        opzVisPrzIvati.Checked = False
        bitVisIntestazioneAzienda.Checked = False
        bitNonVisTotIvatiInStampa.Checked = False

        opzNascondiDataScadLotto.Checked = False
        opzNascondiDataProdLotto.Checked = False
        opzMOstraSkInteroVB.Checked = False

        ' The automatic purchase-price option is enabled and loaded only by cases 10 and 11.
        chk_AggPrzAcq.Checked = False
        chk_AggPrzAcq.Enabled = False

        opzMOstraSkInteroVB.Enabled = False
        opzMOstraSkInteroVB.Checked = False

        ' The document-type ID drives every later choice. numriga must be a valid row index of
        ' dgElencoDoc, and the col_IDTipoDocumento cell must hold a value that converts to
        ' Integer.
        Dim ID_DOC As Integer = dgElencoDoc.Item("col_IDTipoDocumento", numriga).Value


        ' Every type except 8 (Vendita banco) shows the save-without-confirmation option, loaded
        ' per type by passing ID_DOC. For 8 it is hidden and forced unchecked.
        If Not ID_DOC = 8 Then
            chkSalvaModifDocSenzaConferma.Visible = True
            chkSalvaModifDocSenzaConferma.Checked = _bitSalvaMOdificheDocNoConfirmAllaChiusura(ID_DOC)
        Else
            chkSalvaModifDocSenzaConferma.Checked = False
            chkSalvaModifDocSenzaConferma.Visible = False
        End If


        ' Hidden by default. Only case 5 (Ordini vendita) shows it.
        chkHiddenColOrdV.Visible = False

        ' Each branch below loads the saved values for one document type. An ID with no branch
        ' falls to Case Else and keeps the neutral state set above.
        Select Case ID_DOC
            Case 1 'DDT
                txtIntestazioneDocStampa.Text = _IntestStampeDDT()
                opzVisPrzIvati.Checked = _MostraPrzIvatiInDDT()

                cmbNr2.Enabled = True
                ' The default numbering is found in two steps: first the series ID stored in
                ' TAB_PARAMETRI, then that series' Descrizione in TabNumerazioneSec. For example,
                ' a stored ID of 3 builds "WHERE IDNumSec = '3'", and cmbNr2 shows that series'
                ' description. Every branch that has a numbering series follows the same pattern,
                ' each with its own IDNumPredef column.
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefDDTV FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                opzVisColNumColli.Visible = True
                ' _MostraColInDDT is called with a column name as its key. The same function also
                ' feeds the two lot-date hiding options just below.
                opzVisColNumColli.Checked = _MostraColInDDT("vis_NumColli")
                btnNumerazDoc.Enabled = True
                opzNascondiDataScadLotto.Enabled = True
                opzNascondiDataProdLotto.Enabled = True

                opzNascondiDataScadLotto.Checked = _MostraColInDDT("par_HiddenScadLotto")
                opzNascondiDataProdLotto.Checked = _MostraColInDDT("par_HiddenDataProdLotto")
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True

                ' DDT footer and general notes come from their own DDT columns in TAB_PARAMETRI.
                ' Each document type that shows notes reads its own pair of columns.
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagDDT FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenDDT FROM TAB_PARAMETRI").ToString()

            Case 2 'Fatture
                ' For invoices the print header cannot be edited, and no header is loaded, so the
                ' box stays empty from the reset.
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                opzVisPrzIvati.Checked = _MostraPrzIvatiInFattureV()

                opzVisColNumColli.Visible = True
                opzVisColNumColli.Checked = _MostraColInFattureV("vis_NumColli")
                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefFV FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                btnNumerazDoc.Enabled = True

                txtNumFattPA.Visible = True
                btnNUmFattPA.Visible = True
                lblNUmFattPA.Visible = True
                ' The current PA invoice number is shown in txtNumFattPA, whose controls are
                ' visible only in this branch.
                txtNumFattPA.Text = cl.sqlScalar_str("SELECT NumFattPA FROM TAB_PARAMETRI")

                lblListinoPredef.Visible = True
                opzAttivaListinoPredFatt.Visible = True
                cmbListinoPredef.Visible = True
                ' The default price list combo is always visible for invoices, but it is enabled
                ' and preselected only when the saved flag is on. Otherwise it stays disabled and
                ' empty.
                If _AttivaListinoPrefefInFattura() Then

                    cmbListinoPredef.Enabled = True
                    cmbListinoPredef.SelectedValue = _IDListinoPredefInFatt()
                Else
                    cmbListinoPredef.Enabled = False
                    cmbListinoPredef.Text = Nothing
                End If

                ' The checkbox mirrors the same flag that decided above whether the combo is
                ' enabled.
                opzAttivaListinoPredFatt.Checked = _AttivaListinoPrefefInFattura()
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True


                btnNoteGenerali.Visible = True
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagFatt FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenFatt FROM TAB_PARAMETRI").ToString()

                ' chkStampaTelFaxCliente is loaded only in this branch. The reset block does not
                ' touch it.
                chkStampaTelFaxCliente.Checked = _StampaNumTelClienteInDoc(ID_DOC)

            Case 7 'Fatture proforma
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                opzVisPrzIvati.Checked = _MostraPrzIvatiInFattProforma()
                ' Proforma invoices have no default numbering, so the label, combo and button are
                ' hidden as well as disabled.
                lblNumPredef.Visible = False

                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False

                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagFattProf FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenFattProf FROM TAB_PARAMETRI").ToString()

            Case 6 'PREVENTIVI
                txtIntestazioneDocStampa.Text = _IntestStampePrev()
                opzVisPrzIvati.Checked = _MostraPrzIvatiInPREV()

                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefPREV FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")

                btnNumerazDoc.Enabled = True


                ' Only Preventivi and Ordini vendita enable the two "Nascondi" bits and load their
                ' saved values.
                bitVisIntestazioneAzienda.Enabled = True
                bitNonVisTotIvatiInStampa.Enabled = True

                bitVisIntestazioneAzienda.Checked = _MostrabitVisIntestazioneAziendaInPrev()
                bitNonVisTotIvatiInStampa.Checked = _MostraTotIvatiInStampaPrev()

                bitVisIntestazioneAzienda.Text = "Nascondi intestazione Azienda nella stampa dei Preventivi"
                bitNonVisTotIvatiInStampa.Text = "Nascondi Totali Ivati nella stampa dei Preventivi"

                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True

                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagPrev FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenPrev FROM TAB_PARAMETRI").ToString()
            Case 4 'Ordini a fornitora
                ' Ordini a fornitore load a print header and a numbering series, but none of the
                ' extra print bits.
                txtIntestazioneDocStampa.Text = _IntestStampeOrdiniAcq()
                opzVisPrzIvati.Checked = _MostraPrzIvatiInOrdiniAcq()

                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefOrdAcq FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")

                btnNumerazDoc.Enabled = True
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagOrdineAcq FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenOrdineAcq FROM TAB_PARAMETRI").ToString()

            Case 8 'Vendita banco
                ' Vendita banco has the most settings: numbering, full-screen mode, departments,
                ' cash register, default price list, default payment, notes and touch mode.
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False


                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefVB FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                opzVisPrzIvati.Checked = _MostralPrzIvatiInVB()
                opzMOstraSkInteroVB.Enabled = True
                opzMOstraSkInteroVB.Checked = _MostraVBancoFullScreen()
                btnNumerazDoc.Enabled = True
                btnGestReparti.Enabled = True
                pan_RegCassa.Visible = True


                lblListinoPredef.Visible = True
                cmbListinoPredef.Visible = True
                cmbListinoPredef.Enabled = True
                ' Unlike case 2, there is no on/off flag for the price list here. The combo is
                ' always enabled and always given a selection.
                Dim idListinoSalvato As Integer = _ListinoPredefCasseVBanco()

                ' The saved list is preselected only if TabListiniDescrizione marks it abilitato.
                ' Otherwise the list with ID 1 is selected. For example, a saved ID of 4 that is
                ' not abilitato shows list 1.
                If cl.sqlScalar_bit("SELECT abilitato FROM TabListiniDescrizione WHERE IDListino ='" & idListinoSalvato & "'") Then
                    cmbListinoPredef.SelectedValue = idListinoSalvato
                Else
                    cmbListinoPredef.SelectedValue = 1
                End If


                lblPagPredefVB.Visible = True
                cmbPagPredefVB.Visible = True
                lnkCancPagPredVB.Visible = True
                btnPagPredefVB.Visible = True

                pan_RegCassa.Visible = True
                ' The cash-register panel is filled from the saved model, COM port, register ID
                ' (with leading and trailing spaces trimmed), activation code and exchange-file
                ' path.
                cmbModRegCassa.Text = _LeggiModelloECR()
                cmbPortaCom.Text = _PortaCOM_ECR()
                txtIDCassa.Text = Trim(_IdentificativoCASSA())
                txtCodAttivazioneECR.Text = _CodAttivazioneECR()
                txtPercorsoECR.Text = _PathFileScambioECR()

                Dim pagamentoPredef As Integer
                ' An empty saved payment becomes 0. Otherwise the text is converted to an Integer,
                ' so a non-empty value must be numeric text. For example, "" gives 0 and "5" gives
                ' 5.
                If VerificaLunghezzaNulla.Len2(_PagamentoPredefVB()) = 0 Then
                    pagamentoPredef = 0
                Else
                    pagamentoPredef = Convert.ToInt32(_PagamentoPredefVB())
                End If

                ' If no item in cmbPagPredefVB has the chosen value (such as 0 when nothing is
                ' saved), no payment is preselected.
                cmbPagPredefVB.SelectedValue = pagamentoPredef

                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True

                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagVB FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenVB FROM TAB_PARAMETRI").ToString()

                chkModalitàTouch.Enabled = True
                ' Touch mode is enabled only for Vendita banco. Its saved state is read with the
                ' checkbox's own name as the key.
                chkModalitàTouch.Checked = _VisStatoCheckBox("chkModalitàTouch", "")

            Case 9 'Ricevute fiscali
                ' Ricevute fiscali set no note text or note visibility, so the note controls keep
                ' the visibility left by the type selected before.
                txtIntestazioneDocStampa.Text = _IntestStampeRicFiscale()
                opzVisPrzIvati.Checked = _MostraPrzIvatiInRicFisc()

                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefRF FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                btnNumerazDoc.Enabled = True

            Case 12 'note di credito
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                ' Credit notes are the only type that can share the invoice numbering. The
                ' checkbox is enabled here and loaded at the end of this branch.
                chkStessaNumerazFatture.Enabled = True


                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefNC FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                opzVisPrzIvati.Checked = _MostraPrzIvatiInNC()
                btnNumerazDoc.Enabled = True
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True

                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagNC FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenNC FROM TAB_PARAMETRI").ToString()

                ' The shared-numbering flag is read from NumerazUgualFatt_NotaCredito after the
                ' numbering combo is filled. The combo stays enabled whatever the flag's value is.
                chkStessaNumerazFatture.Checked = cl.sqlScalar_bit("SELECT NumerazUgualFatt_NotaCredito FROM TAB_PARAMETRI")

            Case 5 'Ordini VENDITA

                ' Ordini vendita combine a print header, a numbering series, the two "Nascondi"
                ' bits with captions that name the orders, and the hidden-columns option.
                txtIntestazioneDocStampa.Text = _IntestStampeOrdiniVendita()
                cmbNr2.Enabled = True
                Dim val As Integer = cl._sqlScalar_int("SELECT IDNumPredefOrdV FROM TAB_PARAMETRI", Nothing)
                cmbNr2.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & val & "'")
                opzVisPrzIvati.Checked = _MostraPrzIvatiInOrdiniV()
                btnNumerazDoc.Enabled = True

                bitVisIntestazioneAzienda.Enabled = True
                bitNonVisTotIvatiInStampa.Enabled = True

                bitVisIntestazioneAzienda.Checked = _MostrabitVisIntestazioneAziendaInOrdiniV()
                bitNonVisTotIvatiInStampa.Checked = _MostraTotIvatiInOrdiniV()

                bitVisIntestazioneAzienda.Text = "Nascondi intestazione Azienda nella stampa degli Ordini"
                bitNonVisTotIvatiInStampa.Text = "Nascondi Totali Ivati nella stampa degli Ordini"

                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagOrdineVen FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenOrdineVen FROM TAB_PARAMETRI").ToString()


                ' This option is shown only for Ordini vendita.
                chkHiddenColOrdV.Visible = True

            Case 3 'Riparazioni
                ' Riparazioni load only the VAT-inclusive price option, using the generic per-ID
                ' function, and hide both the numbering and the notes.
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                opzVisPrzIvati.Checked = _MostraPrezziIvatiInDoc(3)
                lblNumPredef.Visible = False


                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False


            Case 10 'fatture di acquisto
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                ' Purchase invoices hide numbering and notes, and instead show the automatic
                ' purchase-price option and the price-source panel.
                opzVisPrzIvati.Checked = _MostraPrzIvatiInFattCarico()
                lblNumPredef.Visible = False


                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False

                chk_AggPrzAcq.Enabled = True
                chk_AggPrzAcq.Checked = _bitImpostaPrzAcqAutomatic()


                pan_opzRegFattFornitore.Visible = True
                ' The saved text under "PrezzoArticoloInDocAcquisto" is compared with the radio
                ' buttons' names, and the matching button is checked while the other two are
                ' cleared. For example, "opzPrezziEScontiAcqDaFattura" checks only the Fattura
                ' option. If the text matches none of the three, the buttons keep their previous
                ' state.
                If _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaAnagrafica" Then
                    opzPrezziEScontiAcqDaAnagrafica.Checked = True
                    opzPrezziEScontiAcqDaFattura.Checked = False
                    opzPrezziEScontiAcqDaMovimenti.Checked = False

                ElseIf _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaFattura" Then
                    opzPrezziEScontiAcqDaMovimenti.Checked = False
                    opzPrezziEScontiAcqDaFattura.Checked = True
                    opzPrezziEScontiAcqDaAnagrafica.Checked = False

                ElseIf _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaMovimenti" Then
                    opzPrezziEScontiAcqDaAnagrafica.Checked = False
                    opzPrezziEScontiAcqDaFattura.Checked = False
                    opzPrezziEScontiAcqDaMovimenti.Checked = True
                End If

            Case 11 'movimenti di magazzino
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                opzVisPrzIvati.Checked = _MostraPrezziIvatiInDoc(11)
                lblNumPredef.Visible = False


                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False


                chk_AggPrzAcq.Enabled = True
                ' This branch reads the automatic purchase-price flag through
                ' Mod_CreaFileCfgRegFattCarico, while case 10 calls _bitImpostaPrzAcqAutomatic
                ' without the module name.
                chk_AggPrzAcq.Checked = Mod_CreaFileCfgRegFattCarico._bitImpostaPrzAcqAutomatic()

                pan_opzRegFattFornitore.Visible = True
                ' The same three-way mapping from saved text to radio button as in case 10.
                If _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaAnagrafica" Then
                    opzPrezziEScontiAcqDaAnagrafica.Checked = True
                    opzPrezziEScontiAcqDaFattura.Checked = False
                    opzPrezziEScontiAcqDaMovimenti.Checked = False

                ElseIf _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaFattura" Then
                    opzPrezziEScontiAcqDaMovimenti.Checked = False
                    opzPrezziEScontiAcqDaFattura.Checked = True
                    opzPrezziEScontiAcqDaAnagrafica.Checked = False

                ElseIf _VisStatoCampoTesto("PrezzoArticoloInDocAcquisto", "") = "opzPrezziEScontiAcqDaMovimenti" Then
                    opzPrezziEScontiAcqDaAnagrafica.Checked = False
                    opzPrezziEScontiAcqDaFattura.Checked = False
                    opzPrezziEScontiAcqDaMovimenti.Checked = True
                End If


            Case 13 'trasporto a conto terzi

                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False

                ' Trasporto a conto terzi is the only type that disables the VAT-inclusive price
                ' option. It also hides numbering and notes.
                opzVisPrzIvati.Enabled = False
                opzVisPrzIvati.Checked = False

                lblNumPredef.Visible = False
                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False
                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False

                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False

            Case 14 'Verifica taratura

                'leggi le impostazioni e popola le opzioni

                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False

                ' Verifica taratura hides numbering but shows the notes.
                opzVisPrzIvati.Checked = _MostraPrezziIvatiInDoc(14)
                lblNumPredef.Visible = False

                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True
                lblInsNotePiePagina.Visible = True
                txtNotePredefPiePagina.Visible = True
                btnNotePièDiPagina.Visible = True
                del_piePagina.Visible = True
                lblInsNoteAggiuntive.Visible = True
                txtNoteGenPredef.Visible = True
                del_noteAggiuntive.Visible = True
                btnNoteGenerali.Visible = True
                ' The notes shown for this type are read from the DDT columns
                ' NotaStampaPieDiPagDDT and NotaStampaNotaGenDDT, the same columns that case 1
                ' reads.
                txtNotePredefPiePagina.Text = cl.sqlScalar_str("SELECT NotaStampaPieDiPagDDT FROM TAB_PARAMETRI").ToString()
                txtNoteGenPredef.Text = cl.sqlScalar_str("SELECT NotaStampaNotaGenDDT FROM TAB_PARAMETRI").ToString()
            Case 15 'Consegna materiali

                'leggi le impostazioni e popola le opzioni

                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False

                ' Consegna materiali load only the VAT-inclusive price option, by passing ID 15,
                ' and hide both numbering and notes.
                opzVisPrzIvati.Checked = _MostraPrezziIvatiInDoc(15)
                lblNumPredef.Visible = False

                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False

                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False
            Case 16 'sk. intervento

                ' The mandatory-secondary-numbering option is shown only for schede intervento.
                ' Its saved state is read with the checkbox's own name as the key.
                chkNumSecObbligatoria.Visible = True
                chkNumSecObbligatoria.Checked = _VisStatoCheckBox("chkNumSecObbligatoria", "")


                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                opzVisPrzIvati.Checked = _MostraPrzIvatiInSkInterv()
                lblNumPredef.Visible = False
                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False
                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False

            Case 17 'salvataggio delle verifiche periodiche 
                txtIntestazioneDocStampa.Enabled = False
                lnk_ImpPredefIntestazione.Enabled = False
                'leggi le impostazioni e popola le opzioni

                opzVisPrzIvati.Checked = _MostraPrezziIvatiInDoc(17)
                ' Like cases 3, 11 and 15, this type uses the generic per-ID price function and
                ' hides both numbering and notes.
                lblNumPredef.Visible = False
                cmbNr2.Visible = False
                btnNumerazDoc.Visible = False
                cmbNr2.Enabled = False
                btnNumerazDoc.Enabled = False
                lblInsNotePiePagina.Visible = False
                txtNotePredefPiePagina.Visible = False
                btnNotePièDiPagina.Visible = False
                del_piePagina.Visible = False
                lblInsNoteAggiuntive.Visible = False
                txtNoteGenPredef.Visible = False
                del_noteAggiuntive.Visible = False
                btnNoteGenerali.Visible = False

            ' Any other ID leaves the form in the neutral state, apart from the note visibility
            ' and chkStampaTelFaxCliente, which the reset block does not touch.
            Case Else


        End Select





    End Sub

End Class
