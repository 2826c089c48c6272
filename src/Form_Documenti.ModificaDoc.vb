Imports System.Data.SqlClient
Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves edits to the existing document intIDDoc in a fixed order: checks, then reading form
    ''' values, then rewriting the header, then deleting and rewriting details, movements, payments
    ''' and included-document references, and last the commissions. Every check that can stop the
    ''' save runs before the header is written. Any exception from any step lands in the outer
    ''' Catch, which shows the message and leaves the form open.
    ''' </summary>
    Sub ModificaDoc(ByVal intIDDoc As Integer)
        Try
            ' Runs before the empty-grid check, so the positions are brought up to date whether or
            ' not the save goes on.
            Update_nPos_inRow()
            If dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "attenzione")
                Exit Sub
            End If

            Dim dataSaldoConservata As DateTime? = Nothing
            If Not TryLeggiDataSaldoDocumento(dataSaldoConservata) Then Exit Sub
            If Not ValidaDateRatePagamentoPrimaDelSalvataggio() Then Exit Sub

            Dim DataPrecedente As Date = Date.MinValue
            ' The previous date comes from the database, not from the form. ModificaData therefore
            ' reflects what is stored, even if the date picker was changed and reverted more than
            ' once.
            If Not TryLeggiDataDocumentoDatabase(intIDDoc, DataPrecedente) Then Exit Sub
            Dim DataAttuale As Date = DataDoc.Value.Date
            ' Only the date parts are compared. A stored 10/03 and an edited 10/03 count as
            ' unchanged, and 10/03 against 11/03 sets ModificaData to True.
            Dim ModificaData As Boolean = Not (DataPrecedente.Date = DataAttuale.Date)

            ' The configuration flag is read for the current document type. When it is on, the
            ' order generation can change the grid, which is why the row count is checked a second
            ' time. When it is off, only the under-stock check runs.
            If Mod_CreaFileConfig._VisStatoCheckBox("chkGenOrdineArtSottoscorta", intTipoDocumento) Then
                GeneraOrdineDaArtSottoscorta(False)
                If dgDettagli.RowCount = 0 Then
                    MessageBoxAutoClose.Show("Non sono presenti i dettagli del documento! Impossibile salvare!", "attenzione")
                    Exit Sub
                End If
            Else
                VerificaSottoscorta()
            End If

            ' Gets both dates so a change of year can be handled. A False result stops the save
            ' before the number check.
            If Not GestisciCambioAnnoDocumento(DataPrecedente, DataAttuale) Then Exit Sub
            ' A True result from the number check stops the save with nothing written.
            If VerificaEsistNumDoc() Then Exit Sub

            If ModificaData Then
                ' The question is asked only for types 1 and 2, and only when the date really
                ' changed.
                If intTipoDocumento = 1 Or intTipoDocumento = 2 Then
                    Dim rispostaData = MessageBox.Show("È stata modificata la data del documento." & vbCrLf &
                                                       "Si desidera aggiornare anche la data di trasporto?",
                                                       "Modifica data documento",
                                                       MessageBoxButtons.YesNo,
                                                       MessageBoxIcon.Information)
                    If rispostaData = DialogResult.Yes Then
                        dteInizioTrasporto.Value = DataAttuale.Date
                    End If
                End If
            End If

            ' Receives ModificaData so the instalments can take the date change into account. Like
            ' the other guards, a False result ends the save before any write.
            If Not GestisciAggiornamentoRatePrimaDelSalvataggio(intIDDoc, ModificaData) Then Exit Sub
            If Not SalvaDocConPrezziIvati() Then Exit Sub

            Dim Nr2 As String
            ' An empty second-number box is turned into Nothing rather than an empty string. That
            ' Nothing is what reaches SQL_ModificaDoc.
            If Len2(cmbNr2.Text) = 0 Then
                Nr2 = Nothing
            Else
                Nr2 = Trim(cmbNr2.Text)
            End If
            Dim Anno As String = Trim(txtNumerazAnno.Text)
            ' Trim(Nothing) returns an empty string in Visual Basic, so a missing Nr2 adds
            ' nothing. For example, number "12", year text "A" and no Nr2 give "12A".
            Dim NumeroCompleto As String = Trim(txtNumDoc.Text) & Anno & Trim(Nr2)

            Dim strRifOrdineVend As String = Trim(txtRifOrdineCliente.Text).ToString

            ImpostaRitAccTrue_False()
            Dim DataDocumento As Date = DataDoc.Value.Date
            Dim DataInizioTrasporto As Date? = dteInizioTrasporto.Value.Date

            Dim strDataDoc As String = Mod_SqlDataHelper.DataPerDescrizione(DataDocumento)
            Dim strDataInizioTrasporto As String = Mod_SqlDataHelper.DataPerDescrizione(DataInizioTrasporto)
            '----Inizio Inserimento Nuovo Documento---------
            intAnnoDocumento = Convert.ToInt32((DataDocumento.Year))
            ' intIDCliente is a shared field. It is read by SQL_RecuperaIDCategoriaCliente and by
            ' the commission calls further down, so it must be set before them.
            intIDCliente = Convert.ToInt32(txtIDAnagrafica.Text)

            Dim idClassePag As Integer
            If Len2(cmbPagamento.Text) = 0 Then
                idClassePag = 0
            Else
                ' SelectedValue is only read when the combo shows text. An empty payment box is
                ' stored as class 0.
                idClassePag = Convert.ToInt32(cmbPagamento.SelectedValue)
            End If

            Dim doubAcconto As Decimal
            If Len2(txtAcconto.Text) = 0 Then
                doubAcconto = Convert.ToDecimal(0)
            Else
                doubAcconto = Convert.ToDecimal(txtAcconto.Text)
            End If
            Dim sngScontoTot As Single
            If Len2(txtScontoTot.Text) = 0 Then
                sngScontoTot = 0
            Else
                sngScontoTot = Convert.ToSingle(txtScontoTot.Text)
            End If

            '--dati dell'agente in percentuale
            Dim idAgente As Integer
            If Len2(txtIDAgente.Text) = 0 Then
                idAgente = 0
            Else
                idAgente = Convert.ToInt32(txtIDAgente.Text)
            End If

            Dim dValAliqSpese As Decimal
            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                dValAliqSpese = 0
            Else
                dValAliqSpese = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If

            Dim dValSpese As Decimal
            If Len2(txtImportoSpese.Text) = 0 Then
                dValSpese = 0
            Else
                dValSpese = Convert.ToDecimal(txtImportoSpese.Text)
            End If
            '--fine dati agente

            Dim sngPercentRitenAcconto As Single
            If Len2(txtPercRitAcconto.Text) = 0 Then
                sngPercentRitenAcconto = 0
            Else
                sngPercentRitenAcconto = Convert.ToSingle(txtPercRitAcconto.Text)
            End If

            Dim sngPercAccontoSuImp As Single
            If Len2(txtPercRitAccSuImp.Text) = 0 Then
                ' Unlike the other numeric boxes, an empty "percentage on taxable amount" defaults
                ' to 100, not 0. The withholding then applies to the whole taxable amount.
                sngPercAccontoSuImp = 100
            Else
                sngPercAccontoSuImp = Convert.ToSingle(txtPercRitAccSuImp.Text)
            End If

            Dim dValNettoAPagare As Decimal
            If Len2(txtNettoAPagare.Text) = 0 Then
                dValNettoAPagare = 0
            Else
                dValNettoAPagare = Convert.ToDecimal(txtNettoAPagare.Text)
            End If

            Dim dValDaSaldare As Decimal
            If Len2(txtDaSaldare.Text) = 0 Then
                dValDaSaldare = 0
            Else
                dValDaSaldare = Convert.ToDecimal(txtDaSaldare.Text)
            End If

            Dim dValSaldato As Decimal
            If Len2(txtSaldato.Text) = 0 Then
                dValSaldato = Convert.ToDecimal(0)
            Else
                dValSaldato = Convert.ToDecimal(txtSaldato.Text)
            End If

            ' Any amount still to pay that is zero or negative marks the payment as completed. For
            ' example, 0 or -5 gives True and 0,01 gives False.
            Dim PagamentoCompletato As Boolean = If(dValDaSaldare <= 0, True, False)

            Dim strRitenAcconto As Single
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                strRitenAcconto = 0
            Else
                strRitenAcconto = Convert.ToSingle(txtRitAccontoSuImp.Text)
            End If

            Dim intIDTipologiaSoggetto As Integer
            If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                intIDTipologiaSoggetto = 0
            Else
                intIDTipologiaSoggetto = Convert.ToInt32(txtIDTipologiaSoggetto.Text)
            End If

            Dim intTipoContatto As Integer
            If Len2(txtTipoContatto.Text) = 0 Then
                intTipoContatto = 0
            Else
                intTipoContatto = Convert.ToInt32(txtTipoContatto.Text)
            End If

            Dim dImponibile As Decimal
            ' The three totals have no empty-text guard. A blank total makes Convert.ToDecimal
            ' throw, and the outer Catch reports it before the header is written.
            dImponibile = Convert.ToDecimal(txtTotImponibile.Text)
            Dim dIVA As Decimal
            dIVA = Convert.ToDecimal(txtTotIVA.Text)
            Dim dIvato As Decimal
            dIvato = Convert.ToDecimal(txtTotIvato.Text)

            Dim dCosto As Decimal
            If Len2(txtTotCosto.Text) = 0 Then
                dCosto = 0
            Else
                dCosto = Convert.ToDecimal(txtTotCosto.Text)
            End If

            Dim dRicavo As Decimal
            If Len2(txtTotRicavo.Text) = 0 Then
                dRicavo = 0
            Else
                dRicavo = Convert.ToDecimal(txtTotRicavo.Text)
            End If

            Dim dVenduto As Decimal
            If Len2(txtTotVenduto.Text) = 0 Then
                dVenduto = 0
            Else
                dVenduto = Convert.ToDecimal(txtTotVenduto.Text)
            End If

            Dim dPercRicavo As Decimal
            If Len2(txtTotPercRIcavo.Text) = 0 Then
                dPercRicavo = 0
            Else
                ' The percent sign shown in the box is removed before parsing, so "25%" is read as
                ' 25.
                dPercRicavo = Convert.ToDecimal(txtTotPercRIcavo.Text.Replace("%", ""))
            End If

            Dim sngAccontoCassaPrev As Single = 0
            ' Both values stay at 0 in this method and are passed as such to SQL_ModificaDoc.
            Dim dValAccontoTot As Single = 0
            ' strDescrizioneDocumento is a shared field. The payment writer and both commission
            ' calls reuse it, so it is built before them from the document name, the full number,
            ' the name being edited and the formatted date.
            strDescrizioneDocumento = strNomeDocumento & " N° " & NumeroCompleto & " (" & Trim(txtNomInModifica.Text) & ")  - del " & strDataDoc

            ' This is the last check that can stop the save before the wait cursor and the
            ' Attendere window appear.
            If Not verificaInsDataScadenzaLotto() Then Exit Sub
            Dim clock As System.DateTime = Now
            Dim Ore As String = clock.Hour.ToString("00")
            Dim Minuti As String = clock.Minute.ToString("00")
            ' Zero-padded ("09:05:07"): Mono's DateTimePicker parses the text exactly.
            Dim Secondi As String = clock.Second.ToString("00")

            dteOra.Text = Ore & ":" & Minuti & ":" & Secondi

            Dim txtOraDocumento As String = dteOra.Text
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            Dim strIdentCassa As String = Trim(_IdentificativoCASSA())
            Dim IDTipoListinoCliente As Integer
            ' The client's price-list category is looked up from the intIDCliente value set just
            ' above.
            IDTipoListinoCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)

            Dim chkValoreIvaSospesa As Boolean
            chkValoreIvaSospesa = opzIvaSospesa.Checked

            Dim chkValoreIvaPerCassa As Boolean
            chkValoreIvaPerCassa = opzIvaPerCassa.Checked

            Dim intIDCDC As Integer
            If Len2(cmbCentriDiCosto.Text) = 0 Then
                intIDCDC = 0
            Else
                intIDCDC = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
            End If

            '--variabili collegate al veicolo del cliente
            Dim IDVeicoloCliente As Integer
            Dim Marca As String = ""
            Dim Modello As String = ""
            Dim Targa As String = ""
            Dim KMPercorsi As String = ""
            Dim Telaio As String = ""

            If Len2(txtIDVeicoloCliente.Text) = 0 Then
                IDVeicoloCliente = 0
            Else
                ' When the vehicle box is empty the vehicle ID is 0. The brand, model, plate,
                ' kilometres and chassis texts are still saved as typed.
                IDVeicoloCliente = Convert.ToInt32(txtIDVeicoloCliente.Text)
            End If
            Marca = Trim(cmbMarca.Text)
            Modello = Trim(txtModelloAuto.Text)
            Targa = Trim(txtTarga.Text)
            KMPercorsi = Trim(txtKMPercorsi.Text)
            Telaio = Trim(txtTelaio.Text)
            '-----------------------------------------------

            CalcNumColli()


            Dim intIDBanca As Integer
            If Len2(txtIDBancaNs.Text) = 0 Then
                intIDBanca = 0
            Else
                intIDBanca = Convert.ToInt32(txtIDBancaNs.Text)
            End If
            Dim GeneraProvv As Boolean = False

            Dim strLibero1 As String = Trim(txtLibero1.Text)
            Dim strLibero2 As String = Trim(txtLibero2.Text)
            Dim strLibero3 As String = Trim(txtLibero3.Text)
            Dim intIDSpesa As Integer = 0
            If Len2(txtIdSpesa.Text) = 0 Then
                intIDSpesa = 0
            Else
                ' Going through Decimal lets a value with decimals be accepted. Convert.ToInt32
                ' then rounds to the nearest integer, with ties going to even, so 2,5 becomes 2.
                intIDSpesa = Convert.ToInt32(Convert.ToDecimal(txtIdSpesa.Text))
            End If
            Dim intStatoDocum As Integer
            If Not AggiornaAnnoNelleRigheDettaglio(intAnnoDocumento) Then
                Me.Cursor = Cursors.Default
                If Not Attendere.IsDisposed Then Attendere.Close()
                Exit Sub
            End If
            ' Writes the header. txtNumColli has already been refreshed by CalcNumColli. The empty
            ' strings and Nothing values stand for fields this method does not set, and
            ' GeneraProvv is passed as False.
            SQL_ModificaDoc(intIDDoc, intTipoDocumento, strTipoFatt, intIDCliente,
                          intTipoContatto, intIDTipologiaSoggetto, Trim(txtRagSoc_D.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text), Trim(cmbNazione_D.Text), Trim(txtPIVA_D.Text), Trim(txtCF_D.Text),
                          Trim(txtRagSociale_D2.Text), Trim(txtIndirizzo_D2.Text), Trim(txtCittà_D2.Text), Trim(txtProvincia_D2.Text), Trim(txtCap_D2.Text), Trim(cmbNazione_D2.Text),
                          intStatoDocum, Convert.ToInt32(Trim(txtNumDoc.Text)), Nr2, NumeroCompleto, intAnnoDocumento, DataDocumento, cmbPagamento.Text, Trim(cmbAMezzo.Text), Trim(cmbCausale.Text), Trim(cmbPorto.Text), Trim(txtVettore.Text),
                          Trim(cmbAspetto.Text), Trim(txtNumColli.Text), sngScontoTot, dImponibile, dIVA, dIvato, dValNettoAPagare, Trim(txtPeso.Text), Trim(txtNoteGeneriche.Text), DataInizioTrasporto, Trim(txtOraTrasporto.Text), idClassePag,
                          intIDUtenteConnesso, idAgente, Trim(txtSpesa.Text), dValAliqSpese, dValSpese, Trim(cmbNotePieDiPagina.Text), dCosto, dRicavo, sngPercentRitenAcconto, sngPercAccontoSuImp, strRitenAcconto, sngAccontoCassaPrev, dValAccontoTot,
                          dValSaldato, dValDaSaldare, doubAcconto, PagamentoCompletato, "", Nothing, "", Nothing, strIdentCassa, txtOraDocumento, False, IDTipoListinoCliente, chkValoreIvaSospesa, chkValoreIvaPerCassa, intIDCDC, strRifOrdineVend,
                          "", "", "", "", "",
                          IDVeicoloCliente, Marca, Modello, Targa, KMPercorsi, Telaio, intIDBanca,
                          Nothing, Nothing, GeneraProvv, dVenduto, dPercRicavo, opzInsPrzIvato.Checked, "", "", "", "", "",
                          strLibero1, strLibero2, strLibero3, intIDSpesa, "")

            ' This checks that the header really holds the new date before the destructive steps
            ' that follow. If it does not, details, movements and payments are left exactly as
            ' they were.
            If Not VerificaDataDocumentoSalvata(intIDDoc, DataDocumento) Then
                Me.Cursor = Cursors.Default
                If Not Attendere.IsDisposed Then Attendere.Close()
                MessageBox.Show(
                    "La modifica della data documento non è stata confermata dal database." & vbCrLf &
                    "Dettagli, movimenti e pagamenti non sono stati riscritti.",
                    "Modifica documento non completata",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
                Exit Sub
            End If

            '--aggiornare nei documenti di origine il campo IDDoc che è vuoto inizialmente e viene inserito solo al momento della salvataggio
            AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(intIDDoc, intTipoDocumento)

            '---- Elimino tutti i dettagli del documento da modificare
            SQL_DeleteDettagliDocumento(intIDDoc, intTipoDocumento)
            ' ----Elimino tutti i movimenti del documento da modificare
            SQL_EliminaMovimento(intIDDoc, intTipoDocumento, Nothing)

            '----Scrive i dettagli nella tabella dettagli
            ScriviNeiDettagli(intIDDoc)

            ' Runs after the details have been rewritten, so the transport data is updated from
            ' the new rows.
            VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()

            ' Only these four types carry payments. For them, the payments and accounting entries
            ' are deleted before being rewritten, so a repeated save does not duplicate them.
            Select Case intTipoDocumento
                Case 2, 8, 9, 12  '---fatture immediate, note di credido, note di debito, fatture con condizioni pagamento
                    '---Elimina tutti i pagamenti collegati
                    SQL_EliminaPagamento("AND IDDocumento = " & intIDDoc & " AND TipoDocumento = " & intTipoDocumento)
                    ' The accounting entries of this document and type are removed together with
                    ' the payments, since ScriviNeiPagamenti writes them again from the current
                    ' form.
                    SQL_EliminaInPrimaNotaContabile(intIDDoc, intTipoDocumento)

                    '-----scrive i pagamenti
                    ScriviNeiPagamenti(intIDDoc, strDescrizioneDocumento)
                    SQL_AggiornaDataSaldoTotNeiDoc(intIDDoc, dValNettoAPagare, dataSaldoConservata)
            End Select

            ' Existing generated-document references are cleared first, then written again from
            ' the current state, so removed inclusions do not stay linked.
            SQL_AnnullaRiferimentoDocGenerati(intIDDoc, intTipoDocumento)
            ScriviRifDocIncluso(intIDDoc, intTipoDocumento)

            '--------------------------------Aggiorna provvigioni--------------------------------------------------------------------------
            Dim esisteProvvigione As Integer
            ' Counts commission rows already stored for this document and type. Zero means insert,
            ' any other count means update.
            esisteProvvigione = SQL_ContaNumRecord_ElencoProvvigioni("WHERE IDDoc = " & intIDDoc & " AND TipoDoc = " & intTipoDocumento)

            If idAgente = 0 Then
                ' With no agent on the document, any commission row left from an earlier save is
                ' deleted, so none stays attached to a document without an agent.
                If esisteProvvigione <> 0 Then
                    '--se esisteProvvigione <> 0 vuol dire che è stata precedentemente inserita una provvigione in elenco provvigioni ma la funzione aggiornamento non lo ha preso in considerazione in quanto non è stato indicato nessun agente."
                    '--- e pertanto elimino la provvigione inserita precedentemente
                    SQL_EliminaIn_ElencoProvvigioni("WHERE IDDoc = " & intIDDoc & " AND TipoDoc = " & intTipoDocumento)
                End If
            Else

                Dim dValProvPerc As Decimal
                ' The per-article percentage is computed separately and stored alongside the total
                ' commission.
                dValProvPerc = CalcoloProvvigioniPercArticoli()
                CalcolaProvvigioniinScheda(idAgente)        '--mi richiamo la funzione che mi calcola le provvigioni in scheda (ritorna la variabile Provvigione)
                Dim percProvAgente As Single        '--questa variabile mi serve per calcolare la funzione sotto CalcTotProvvigione
                percProvAgente = SQL_RicavapercProvvAgente(idAgente)
                Dim totProvvigione As Decimal
                ' The total commission is based on the taxable total box and the agent's
                ' percentage read from the database, not on the per-article result.
                totProvvigione = CalcTotProvvigione(Convert.ToDecimal(txtTotImponibile.Text), percProvAgente)
                '----------------------------------------------------------------------------------------------------
                Dim dataDocumentoProvvigione As Date? = RicavaDataDocumentoProvvigione()
                ' Stops only the commission step. By this point the header, details, movements and
                ' payments have already been saved.
                If Not dataDocumentoProvvigione.HasValue Then
                    Me.Cursor = Cursors.Default
                    If Not Attendere.IsDisposed Then Attendere.Close()
                    MessageBox.Show("Data documento non valida. Impossibile aggiornare le provvigioni.", "Provvigioni documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim dataLiquidazioneProvvigione As Date? = RicavaDataLiquidazioneProvvigione()
                ' Update and insert get the same arguments. The liquidated flag and liquidation
                ' date come from the controls handled by the two event handlers below.
                If esisteProvvigione <> 0 Then
                    '----aggiorna provvigioni in Elenco Provvigioni----
                    SQL_Agg_Provvigioni(intIDDoc, idAgente, intIDCliente, txtAgenteInModifica.Text, Trim(txtNomInModifica.Text), intTipoDocumento, strDescrizioneDocumento,
                                        dataDocumentoProvvigione.Value.Date, dIvato, dIVA, dImponibile, totProvvigione,
                                        opzLiquidata.Checked, dataLiquidazioneProvvigione, dValProvPerc)
                Else
                    '----Inserisce provvigioni in Elenco Provvigioni---
                    SQL_Ins_Provvigioni(intIDDoc, idAgente, intIDCliente, txtAgenteInModifica.Text, Trim(txtNomInModifica.Text), intTipoDocumento, strDescrizioneDocumento,
                                        dataDocumentoProvvigione.Value.Date, dIvato, dIVA, dImponibile, totProvvigione,
                                        opzLiquidata.Checked, dataLiquidazioneProvvigione, dValProvPerc)
                End If
            End If
            '------------------------------------Fine Aggiorna provvigioni-----------------------------------------------------------------------------------------
            '-------------------------Aggiorna l'elenco in ArchivioDocumenti------------------------------------------------------
            Try
                ' The refresh of the archive list is wrapped in its own Try with an empty Catch. A
                ' failed cast or refresh there never stops the rest of the save.
                If VerificaFormAperto("ArchivioDocumenti") Then
                    DirectCast(Me.Owner, ArchivioDocumenti).AggiornaRigaModificata()
                End If
            Catch ex As Exception
            End Try

            '---se esiste anche la form Situazione Incassi Preventivati la aggiorno
            If Me.Owner.Name = "SituazionePagamenti" Then
                ' Re-running the owner's filter makes a payment-situation list that opened this
                ' form show the new amounts.
                DirectCast(Me.Owner, SituazionePagamenti).Filtra()
            ElseIf Me.Owner.Name = "Form_RiepilogoSaldo" Then
                '-rincaro il filtra così aggiorno la tabella in maniera corretta
                DirectCast(Me.Owner, Form_RiepilogoSaldo).filtra()
            End If

            Me.Cursor = Cursors.Default
            ' The wait window is closed only on the success path here. The outer Catch closes it
            ' separately.
            Attendere.Close()

            ' The user label is reloaded from the database after the save rather than taken from
            ' the form.
            lblUtente.Text = ModuloFunzioniVarie2.RecuperaNomeUtenteDoc(intIDDoc)

            MessageBoxAutoClose.Show("Il documento N° " & NumeroCompleto & " è stato modificato correttamente!", "info")
            ' Registra set to False and the button text "Modifica" keep the form in edit mode, so
            ' the next press saves again through this method.
            Registra = False

            txtNomInModifica.Text = Trim(txtRagSoc_D.Text)
            btnRegistra.Text = "Modifica"

            ' Runs after everything else has been saved, so it works on the data that was just
            ' written.
            RegistraInTabElencoFatturePA()
            Me.DataDocumento = DataDocumento.Date
            ' Both fields get the saved date, so the next edit compares against what is now
            ' stored.
            _DataDocumentoOriginale = DataDocumento.Date
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Try
                ' The wait window may already be closed or disposed when the error happens.
                ' Closing it is wrapped so that this step cannot hide the original error message.
                If Not Attendere.IsDisposed Then Attendere.Close()
            Catch
            End Try
            ' Steps that ran before the exception are not undone here. The message only reports
            ' the exception text.
            MessageBox.Show("Errore durante la modifica del documento." & vbCrLf & ex.Message, "Modifica documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub dteDataLiquidazione_ValueChanged(sender As Object, e As EventArgs) Handles dteDataLiquidazione.ValueChanged
        Try
            ' Keeps the text box in step with the picker, using the same date formatting as the
            ' rest of the document. If formatting fails, the box is cleared.
            txtDataLiquidazione.Text = Mod_SqlDataHelper.DataPerDescrizione(dteDataLiquidazione.Value.Date)
        Catch ex As Exception
            txtDataLiquidazione.Text = Nothing
        End Try
    End Sub
    Private Sub opzLiquidata_CheckedChanged(sender As Object, e As EventArgs) Handles opzLiquidata.CheckedChanged
        Try
            ' The liquidation date text is filled only while the document is flagged as
            ' liquidated. Unchecking the flag empties it, whatever the picker shows.
            If opzLiquidata.Checked = True Then
                txtDataLiquidazione.Text = Mod_SqlDataHelper.DataPerDescrizione(dteDataLiquidazione.Value.Date)
            Else
                txtDataLiquidazione.Text = Nothing
            End If
        Catch ex As Exception
            txtDataLiquidazione.Text = Nothing
        End Try
    End Sub

    '---verifica che all'interno della griglia del doc. non sia stato già inserito il rif. ad un altro doc. 
    Function VerificaInsDocInDoc(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer)
        ' Scans the included-document grid for a row whose column 1 (included ID) and column 2
        ' (included type) both match, which is how InserisciRifDocIncluso fills them. With an
        ' empty grid the loop never runs. When nothing matches, the untyped return value is never
        ' assigned and stays Nothing.
        Dim x As Integer
        x = 0
        While x <> dgDocInclusi.RowCount
            ' Both comparisons are always evaluated, because And, unlike AndAlso, does not
            ' short-circuit.
            If dgDocInclusi.Item(1, x).Value = intIDDocIncluso And dgDocInclusi.Item(2, x).Value = intIDTipoDocIncluso Then
                VerificaInsDocInDoc = True
                Exit While
            End If
            x += 1
        End While
    End Function
    '-----------------Inserisce i documenti inclusi nel documento in gestione---------------------------------
    Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer,
                               ByVal strNominativo As String, ByVal strDescrDocIncluso As String, ByVal strNumDocIncluso As String,
                               ByVal strDataDocIncluso As String, ByVal intIDAnagrafica As Integer, ByVal ImpIvatoDOc As Decimal,
                               ByVal valAcconto As Decimal)
        ' The current document's ID is parsed from txtIDDoc, so that box must hold an integer when
        ' a document is included. Together with intTipoDocumento it is stored in columns 8 and 9
        ' of each row.
        Dim intIDDocIncl As Integer = Convert.ToInt32(txtIDDoc.Text)
        Dim tipoDocIncl As Integer = intTipoDocumento

        With dgDocInclusi
            Dim RigaInserita As Integer
            ' The row count is read before Rows.Add and then used as the index of the row being
            ' filled.
            RigaInserita = .RowCount
            .Rows.Add()

            .Item(0, RigaInserita).Value = intIDRifDoc
            .Item(1, RigaInserita).Value = intIDDocIncluso    'nCol_IDDocIncluso
            .Item(2, RigaInserita).Value = intIDTipoDocIncluso 'nCol_IDTipoDocIncluso
            .Item(3, RigaInserita).Value = strNominativo      ' strNominativo 
            .Item(4, RigaInserita).Value = strDescrDocIncluso
            .Item(5, RigaInserita).Value = strNumDocIncluso
            .Item(6, RigaInserita).Value = strDataDocIncluso
            .Item(7, RigaInserita).Value = intIDAnagrafica    'nCol_IDAnagraficaDadoc
            .Item(8, RigaInserita).Value = intIDDocIncl
            .Item(9, RigaInserita).Value = tipoDocIncl
            .Item(10, RigaInserita).Value = ImpIvatoDOc
            ' Each inclusion replaces the down payment instead of adding to it. The "N" format
            ' adds group separators and two decimals by current culture, which ModificaDoc parses
            ' back with Convert.ToDecimal.
            txtAcconto.Text = String.Format("{0:N}", valAcconto)
        End With
        '---Raccolgo all'interno della SubProcedura RecuperoDocInterniDocIncluso la lista dei documenti compresi all'interno dei documenti vari DdT incasso ecc... che rimangono inseriti nella griglia dgelenco
        RecuperoDocInterniDocIncluso(intIDDocIncluso)
    End Sub

     ''' <summary>
     ''' A description line is added only when the "chkLineeDescrInclusione" setting is False. It
     ''' carries no amounts and is tied to the included document by its ID and type columns.
     ''' </summary>
     Sub InsIntestazInDettagli(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)
        If Mod_CreaFileConfig._VisStatoCheckBox("chkLineeDescrInclusione", "") = False Then
            With dgDettagli
                Dim nDettaglio As Integer
                nDettaglio = .RowCount
                .Rows.Add()
                ' The document ID is written as 0 on this description line.
                .Item(nCol_IDDocumento, nDettaglio).Value = 0             'intIDDoc 
                ' The number is built the same way as NumeroCompleto in ModificaDoc, so the line
                ' shows the number the document will be saved under.
                .Item(nCol_NumDoc, nDettaglio).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)  'NumeroCompleto
                .Item(nCol_CodArticolo, nDettaglio).Value = "---"
                .Item(nCol_Descrizione, nDettaglio).Value = strDescrizioneDocIncluso  '---italia
                .Item(nCol_UnitàM, nDettaglio).Value = "---"
                .Item(nCol_AliquotaIVA, nDettaglio).Value = ""
                .Item(ncol_ModListino, nDettaglio).Value = ""
                .Item(nCol_StoricoPrz, nDettaglio).Value = ""
                .Item(nCol_Quantità, nDettaglio).Value = 0
                .Item(nCol_Listino, nDettaglio).Value = 0
                .Item(nCol_PrzUnit4dec, nDettaglio).Value = 0
                .Item(nCol_Sconto1, nDettaglio).Value = 0
                .Item(nCol_Sconto2, nDettaglio).Value = 0
                .Item(nCol_Sconto3, nDettaglio).Value = 0
                .Item(nCol_TotImponibile, nDettaglio).Value = 0
                .Item(nCol_TotImposta, nDettaglio).Value = 0
                ' This column is addressed by its name, like "colIDMagazzino" below, instead of by
                ' an index field.
                .Item("ImportoIvato", nDettaglio).Value = 0
                .Item(nCol_IDarticolo, nDettaglio).Value = 0
                .Item(nCol_IDCodIva, nDettaglio).Value = 0
                .Item(nCol_IDCategorie, nDettaglio).Value = 0
                .Item(nCol_Provv, nDettaglio).Value = 0
                .Item(nCol_percentRic, nDettaglio).Value = 0
                .Item(nCol_prezzoAcquisto, nDettaglio).Value = 0
                .Item("colIDMagazzino", nDettaglio).Value = 0
                .Item(nCol_IDTipoConto, nDettaglio).Value = 0
                .Item(nCol_IDDocIncluso, nDettaglio).Value = intIDDocIncluso
                .Item(nCol_IDTipoDocIncluso, nDettaglio).Value = intIDTipoDocIncluso
                ' The article type is set to 99, with no article behind this line.
                .Item(ncol_IDTipologiaArt, nDettaglio).Value = 99 '--null
            End With
        End If
    End Sub

End Class
