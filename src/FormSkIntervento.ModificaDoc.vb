Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    'def indici colonne nel datagridview dgDettagli
    Private nCol_IDDocumento As Integer
    ''' <summary>
    ''' The nCol_ fields hold column positions in dgDettagli, not values. InsIntestazInDettagli uses
    ''' them as indexes when it writes a header row, so each one must point to an existing column
    ''' before that runs.
    ''' </summary>
    Private nCol_NumDoc As Integer
    Private nCol_AliquotaIVA As Integer
    'new 3.0.1.6
    'nuovo 2.0.6.5
    Private ncol_ModListino As Integer
    Private nCol_StoricoPrz As Integer  'new 2.1.3.0

    'ddtm
    Public Sub ModificaDoc(ByVal intIDDoc As Integer)
        ' intNumRicorrAccred is never assigned in this method, so SQL_ModificaDoc always receives
        ' 0 for it; rInt2 holds the ID read from txtIDBancaNs, or 0 when that box is empty.
        Dim intTipoPag, intNumRicorrAccred, rInt2 As Integer
        Dim nr2, Nr, strNum As String
        Dim importoAcconto As Decimal
        Dim sconto1 As Single
        Dim totaleImp, totIva, totaleDoc As Decimal
        Dim nettoAPagare As Decimal
        Dim ritAcc, accInPercento As Single
        Dim aliquotaIva As Decimal
        Dim ImportoASpese As Decimal
        Dim ImportoDiSpese, ivaDiSpese As Single
        Dim DataDocD, dataTrasporto As Date
        Dim ora As String
        Dim totSaldato As Decimal
        Dim totDaSaldare As Decimal
        Dim boolAccInTotale As Boolean
        Dim RitAccontoSuImp As Single
        Dim tipoContatto As Integer
        Dim idMezzoRecupero As Integer
        Dim totImpADD, totImpVEN, totImpRIC, percentRic As Decimal
        Dim vIDcentrodiCosto, vidCatCli, NumDocum As Integer

        '3.0.1.7
        Dim rifOrdCliente As String
        Dim rStato As String
        Dim rLavoro As String
        Dim iResp As String
        Dim dataConsegna As String
        Dim rDifettoRiscontrato As String
        Dim intIntervEseguito As String


        Dim rIDveico As Integer
        Dim rmarca As String
        Dim rmodello As String
        Dim rtarga As String
        Dim rKM As String
        Dim rtelaio As String

        Dim rDescriz As String
        Dim rSegnal As String
        Dim rListaDanni As String
        Dim rPreventivoSp As String

        ' NumDocum stays 0 for the whole method: it goes to SQL_ModificaDoc as it is, and it makes
        ' the commission-row check further down depend only on the row count.
        NumDocum = 0

        ' Called before any check or dialog, so it runs even when the save is later declined.
        Update_nPos_inRow()
        ' Everything below runs only when VerificaEsistNumDoc returns False; otherwise the method
        ' ends silently and nothing is saved.
        If VerificaEsistNumDoc() = False Then
            Dim nrConf As Integer
            ' When the per-type configuration flag is False, the user is asked to confirm; when it
            ' is True, the answer is taken as Yes with no dialog. Answering No leaves everything
            ' untouched.
            If Mod_CreaFileConfig._bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = False Then
                nrConf = MessageBox.Show("Salvare eventuali modifiche apportate al documento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Else
                nrConf = vbYes
            End If

            If nrConf = vbYes Then

                ' nr2 becomes Nothing when Len2 gives 0. Trim turns Nothing into an empty string,
                ' so the number built below still concatenates cleanly.
                If Len2(cmbNr2.Text) = 0 Then
                    nr2 = Nothing
                Else
                    nr2 = Trim(cmbNr2.Text)
                End If
                Nr = Trim(txtNumDoc.Text)
                strNum = Trim(txtNumerazAnno.Text)
                ' The full document number is the main number, then the numbering suffix, then the
                ' optional extra part. With txtNumDoc "15", txtNumerazAnno "/X" and cmbNr2 "B" the
                ' result is "15/XB"; with cmbNr2 empty it is "15/X".
                strNum = Nr & strNum & Trim(nr2)

                rifOrdCliente = Trim(txtRifOrdineCliente.Text).ToString

                'imposta val bolean per cassaProfe
                ImpostaRitAccTrue_False()

                ' DataDoc.Text is converted implicitly to Date under the current culture, while
                ' the transport date comes from Value. Both are turned into short date strings and
                ' back again with CDate in the SQL_ModificaDoc call, which drops any time of day.
                DataDocD = DataDoc.Text
                dataTrasporto = dteInizioTrasporto.Value


                Dim strDataDoc As String = DataDocD.ToShortDateString
                Dim strdataTrasp As String = dataTrasporto.ToShortDateString

                ' The year always follows the date on screen, so changing the document date also
                ' changes the year passed to SQL_ModificaDoc.
                intAnnoDocumento = Year(DataDocD)
                intIDCliente = txtIDAnagrafica.Text

                ' An empty payment box stores 0. Otherwise the selected item's value is used,
                ' while the visible text is passed separately as cmbPagamento.Text.
                If Len2(cmbPagamento.Text) = 0 Then
                    intTipoPag = 0
                Else
                    intTipoPag = cmbPagamento.SelectedValue
                End If


                ' The blocks below share one pattern: an empty box gives a default, and anything
                ' else is converted implicitly under the current culture. Text that is neither
                ' empty nor numeric therefore throws InvalidCastException before anything is
                ' written.
                If Len2(txtAcconto.Text) = 0 Then
                    importoAcconto = 0
                Else
                    importoAcconto = txtAcconto.Text
                End If

                If Len2(txtScontoTot.Text) = 0 Then
                    sconto1 = 0
                Else
                    sconto1 = txtScontoTot.Text
                End If

                'MODIFICA 2.0.4.8
                If Len2(txtAliqIvaSpesa.Text) = 0 Then
                    aliquotaIva = 0
                Else
                    aliquotaIva = txtAliqIvaSpesa.Text
                End If

                If Len2(txtImportoSpese.Text) = 0 Then
                    ImportoASpese = 0
                Else
                    ImportoASpese = txtImportoSpese.Text
                End If

                If Len2(txtPercRitAcconto.Text) = 0 Then
                    accInPercento = 0
                Else
                    accInPercento = txtPercRitAcconto.Text
                End If

                ' Unlike the other amounts here, an empty box gives 100 rather than 0.
                If Len2(txtPercRitAccSuImp.Text) = 0 Then
                    ritAcc = 100
                Else
                    ritAcc = txtPercRitAccSuImp.Text
                End If

                If Len2(txtNettoAPagare.Text) = 0 Then
                    nettoAPagare = 0
                Else
                    nettoAPagare = txtNettoAPagare.Text
                End If

                If Len2(txtDaSaldare.Text) = 0 Then
                    totDaSaldare = 0
                Else
                    totDaSaldare = txtDaSaldare.Text
                End If

                If Len2(txtSaldato.Text) = 0 Then
                    totSaldato = 0
                Else
                    totSaldato = txtSaldato.Text
                End If

                ' True when nothing is left to pay. A remaining balance of 0 or less (for example
                ' 0 after a full payment, or a negative value after overpayment) sets
                ' boolAccInTotale; any positive remainder clears it.
                If totDaSaldare <= 0 Then
                    boolAccInTotale = True
                Else
                    boolAccInTotale = False
                End If

                If Len2(txtRitAccontoSuImp.Text) = 0 Then
                    RitAccontoSuImp = 0
                Else
                    RitAccontoSuImp = txtRitAccontoSuImp.Text
                End If


                '----- tab contatti
                If Len2(txtIDTipologiaSoggetto.Text) = 0 Then
                    idMezzoRecupero = 0
                Else
                    idMezzoRecupero = txtIDTipologiaSoggetto.Text
                End If
                If Len2(txtTipoContatto.Text) = 0 Then
                    tipoContatto = 0
                Else
                    tipoContatto = txtTipoContatto.Text
                End If

                ' These three totals have no empty check, so an empty total box makes the
                ' conversion throw. ImportoDiSpese and ivaDiSpese are always 0 here, whatever the
                ' expense fields hold.
                totaleImp = txtTotImponibile.Text
                totIva = txtTotIVA.Text
                totaleDoc = txtTotIvato.Text
                ImportoDiSpese = 0
                ivaDiSpese = 0

                If Len2(txtTotCosto.Text) = 0 Then
                    totImpADD = 0
                Else
                    totImpADD = txtTotCosto.Text
                End If
                If Len2(txtTotRicavo.Text) = 0 Then
                    totImpRIC = 0
                Else
                    totImpRIC = txtTotRicavo.Text
                End If
                If Len2(txtTotVenduto.Text) = 0 Then
                    totImpVEN = 0
                Else
                    totImpVEN = txtTotVenduto.Text
                End If

                ' The percent sign is removed before the implicit conversion: "12,5%" becomes
                ' "12,5", which reads as 12.5 under a culture that uses the comma as decimal
                ' separator.
                If Len2(txtTotPercRIcavo.Text) = 0 Then
                    percentRic = 0
                Else
                    percentRic = txtTotPercRIcavo.Text.Replace("%", "")
                End If

                '----------------------------------------------------------------


                strDescrizioneDocumento = strNomeDocumento & " N° " & strNum & " (" & Trim(txtNomInModifica.Text) & ")  - del " & strDataDoc

                ' The description just built reads, for example, "Scheda N° 15/XB (Customer)  -
                ' del " followed by the short date, and it is used later when payments are
                ' rewritten. The save itself runs only when verificaInsDataScadenzaLotto returns
                ' True.
                If verificaInsDataScadenzaLotto() = True Then

                    Dim OGGI As Date
                    OGGI = Now()

                    Dim oraS, minS, secS As String
                    ' The parts are zero-padded (Mono parses the picker text exactly): "09:05:07". It goes
                    ' through dteOra, and the Text read back from it is the time stored with the
                    ' document.
                    oraS = OGGI.Hour.ToString("00")
                    minS = OGGI.Minute.ToString("00")
                    secS = OGGI.Second.ToString("00")

                    dteOra.Text = oraS & ":" & minS & ":" & secS
                    ora = dteOra.Text

                    ' From here on, every early exit restores the default cursor and closes
                    ' Attendere before returning, so any new exit path must do the same.
                    Me.Cursor = Cursors.WaitCursor
                    Attendere.Show()

                    Dim valIDCassaAttiva As String = Trim(Mod_CreaFileConfig._IdentificativoCASSA)
                    ' The customer category is looked up from intIDCliente at save time, not taken
                    ' from the form.
                    vidCatCli = SQL_RecuperaIDCategoriaCliente(intIDCliente)
                    Dim categSospeso As Boolean = opzIvaSospesa.Checked
                    Dim IvaPerCassa As Boolean = opzIvaPerCassa.Checked

                    If Len2(cmbCentriDiCosto.Text) = 0 Then
                        vIDcentrodiCosto = 0
                    Else
                        vIDcentrodiCosto = cmbCentriDiCosto.SelectedValue
                    End If

                    rStato = Trim(cmbStatoSchedaIntervento.Text)
                    rLavoro = Trim(cmbStatoLavoro.Text)
                    iResp = Trim(cmbResponsabile.Text)
                    rDifettoRiscontrato = Trim(txtDifettoRiscontrato.Text)
                    intIntervEseguito = Trim(txtInterventoEseguito.Text)

                    ' A delivery date that fails VerificaInserimentoData aborts the save before
                    ' SQL_ModificaDoc. The unfilled mask counts as no date and is stored as an
                    ' empty string, while the intake date below uses Nothing for the same case.
                    If ver_InserimentoData.VerificaInserimentoData(txtDataConsegna.Text) = True Then
                        If txtDataConsegna.Text = "  /  /" Then
                            dataConsegna = ""
                        Else
                            dataConsegna = Trim(txtDataConsegna.Text)
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                        MessageBoxAutoClose.Show("Data Consegna errata", "errore")
                        txtDataConsegna.Focus()
                        Exit Sub
                    End If


                    Dim dataIngresso As String
                    If ver_InserimentoData.VerificaInserimentoData(txtDataIngresso.Text) = True Then
                        If txtDataIngresso.Text = "  /  /" Then
                            dataIngresso = Nothing
                        Else
                            dataIngresso = Trim(txtDataIngresso.Text)
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                        MessageBoxAutoClose.Show("Data Ingresso errata", "errore")
                        txtDataIngresso.Focus()
                        Exit Sub
                    End If

                    ' The balance date is checked before any write, for the types that use it.
                    Select Case intTipoDocumento
                        Case 2, 7, 12
                            Dim txtDataSaldoChk As String = txtDataSaldoDoc.Text.Trim()
                            Dim dataSaldoChk As Date
                            If txtDataSaldoChk <> "" AndAlso txtDataSaldoChk <> "/  /" AndAlso txtDataSaldoChk <> "__/__/____" AndAlso Not Date.TryParse(txtDataSaldoChk, dataSaldoChk) Then
                                Me.Cursor = Cursors.Default
                                Attendere.Close()
                                MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                txtDataSaldoDoc.Focus()
                                Exit Sub
                            End If
                    End Select


                    Dim oraConsegna As String
                    ' A blank delivery time is passed as Nothing rather than as an empty string.
                    If Len2(Trim(txtOraConsegna.Text)) = 0 Then
                        oraConsegna = Nothing
                    Else
                        oraConsegna = Trim(txtOraConsegna.Text) 'x scadenza lav 3.0.3.8
                    End If


                    ' The vehicle ID is 0 when no vehicle is linked, but the make, model, plate,
                    ' mileage and frame number are still saved from the text boxes as typed.
                    If Len2(txtIDVeicoloCliente.Text) = 0 Then
                        rIDveico = 0
                    Else
                        rIDveico = txtIDVeicoloCliente.Text
                    End If
                    rmarca = Trim(cmbMarca.Text)
                    rmodello = Trim(txtModelloAuto.Text)
                    rtarga = Trim(txtTarga.Text)
                    rKM = Trim(txtKMPercorsi.Text)
                    rtelaio = Trim(txtTelaio.Text)

                    rDescriz = Trim(txtDescrizioneLavori.Text)
                    rSegnal = Trim(txtSegnalazioni.Text)
                    rListaDanni = Trim(txtListaDanni.Text)
                    rPreventivoSp = Trim(txtPreventivoSpesa.Text)

                    If Len2(txtIDBancaNs.Text) = 0 Then
                        rInt2 = 0
                    Else
                        rInt2 = txtIDBancaNs.Text
                    End If

                    Dim rBol As Boolean
                    Dim rTxt1, rTxt2, rTxt3 As String

                    ' This is always False, so the rBol passed to SQL_ModificaDoc is always False.
                    Dim valNonGestRigheMaterialiNelMag As Boolean = False 'NON SELEZIONATO AUTOMATICAMENTE CHK

                    rBol = valNonGestRigheMaterialiNelMag
                    rTxt1 = Trim(txtLibero1.Text)
                    rTxt2 = Trim(txtLibero2.Text)
                    rTxt3 = Trim(txtLibero3.Text)

                    ' When the per-type option is on, GeneraOrdineDaArtSottoscorta runs first and
                    ' the save stops if dgDettagli is left with no rows; otherwise
                    ' VerificaSottoscorta runs instead. Either way, this happens before the header
                    ' is written.
                    If Mod_CreaFileConfig._VisStatoCheckBox("chkGenOrdineArtSottoscorta", intTipoDocumento) = True Then
                        GeneraOrdineDaArtSottoscorta(False)
                        If dgDettagli.RowCount = 0 Then
                            Me.Cursor = Cursors.Default
                            Attendere.Close()
                            MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                            Exit Sub
                        End If
                    Else
                        'x lista addd e rimuovi
                        VerificaSottoscorta()
                    End If

                    Dim IdSpesa As Integer = 0
                    If Len2(txtIdSpesa.Text) = 0 Then
                        IdSpesa = 0
                    Else
                        ' CDec parses the text, and the resulting Decimal is then narrowed
                        ' implicitly into the Integer IdSpesa.
                        IdSpesa = CDec(txtIdSpesa.Text)
                    End If


                    ' Arguments are positional and must follow the callee's parameter order
                    ' exactly. After the header is updated, the calls that follow clear references
                    ' in included orders and delete the detail rows and warehouse movements for
                    ' this ID and type. ScriviNeiDettagli then writes the grid rows again, so
                    ' details are replaced wholesale rather than merged. A non-numeric txtNumDoc
                    ' makes CInt throw before any of this happens.
                    ModSQL_AggDocumenti.SQL_ModificaDoc(intIDDoc, intTipoDocumento, "", intIDCliente, tipoContatto, idMezzoRecupero, _
                                    Trim(txtNomInModifica.Text), Trim(txtIndirizzo_D.Text), Trim(txtCittà_D.Text), Trim(txtProvincia_D.Text), Trim(txtCap_D.Text), _
                                    Trim(cmbNazione_D.Text), Trim(txtPIVA_D.Text), Trim(txtCF_D.Text), _
                                    Trim(txtRagSociale_D2.Text), Trim(txtIndirizzo_D2.Text), Trim(txtCittà_D2.Text), _
                                    Trim(txtProvincia_D2.Text), Trim(txtCap_D2.Text), Trim(cmbNazione_D2.Text), _
                                    intNumRicorrAccred, _
                                    CInt(Trim(txtNumDoc.Text)), nr2, strNum, intAnnoDocumento, CDate(strDataDoc), cmbPagamento.Text, _
                                    Trim(cmbAMezzo.Text), Trim(cmbCausale.Text), Trim(cmbPorto.Text), Trim(txtVettore.Text), _
                                    Trim(cmbAspetto.Text), Trim(txtNumColli.Text), sconto1, totaleImp, totIva, totaleDoc, nettoAPagare, Trim(txtPeso.Text), _
                                    Trim(txtNoteGeneriche.Text), CDate(strdataTrasp), Trim(txtOraTrasporto.Text), intTipoPag, intIDUtenteConnesso, _
                                    NumDocum, Trim(txtSpesa.Text), aliquotaIva, ImportoASpese, Trim(cmbNotePieDiPagina.Text), _
                                    totImpADD, totImpRIC, accInPercento, ritAcc, RitAccontoSuImp, ImportoDiSpese, ivaDiSpese, totSaldato, totDaSaldare, importoAcconto, _
                                    boolAccInTotale, "", Nothing, "", Nothing, valIDCassaAttiva, ora, False, vidCatCli, categSospeso, _
                                    IvaPerCassa, vIDcentrodiCosto, rifOrdCliente, rLavoro, iResp, rDifettoRiscontrato, _
                                    intIntervEseguito, dataConsegna, rIDveico, rmarca, rmodello, rtarga, rKM, rtelaio, rInt2, oraConsegna, _
                                    dataIngresso, rBol, totImpVEN, percentRic, opzInsPrzIvato.Checked, _
                                    rStato, rDescriz, rSegnal, rListaDanni, rPreventivoSp, rTxt1, rTxt2, rTxt3, IdSpesa, "")


                    '-----cancella i rifer Doc inseriti negli ORDINI
                    ModSQL_AggDocumenti.AggRiferimNegliOrdiniInclusidopoEliminazioneOMOdifica(intIDDoc, intTipoDocumento)

                    'cancella le righe nella tab dettagli
                    ModSQL_AggDocumenti.SQL_DeleteDettagliDocumento(intIDDoc, intTipoDocumento)
                    'cancella argoment del documento nella tab. magazzino
                    ModSQL_ProcEliminazArticolo.SQL_EliminaMovimento(intIDDoc, intTipoDocumento, Nothing)

                    '--------------------------------
                    'inserisci nelle due tabelle solo gl art: dgDettagli, dgMateriali, 
                    ScriviNeiDettagli(intIDDoc)

                    VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()


                    ' Only document types 2, 7 and 12 rebuild their payments. For these, existing
                    ' payment rows and bookkeeping entries for this ID and type are deleted, then
                    ' ScriviNeiPagamenti writes new ones using strDescrizioneDocumento. Other
                    ' types skip the whole block, including the balance-date update.
                    Select Case intTipoDocumento
                        Case 2, 7, 12

                            '----- inserisce nella tab. Pagamenti: CON DATA DOC !!!
                            ModSQL_TabPagamenti.SQL_EliminaPagamento("AND IDDocumento = '" & intIDDoc & "' AND TipoDocumento = '" & intTipoDocumento & "'")
                            'cancella anche in Primanota contabile
                            ModSQL_AggDocumenti.SQL_EliminaInPrimaNotaContabile(intIDDoc, intTipoDocumento)

                            'CAMBIATO 2.0.7.2
                            ScriviNeiPagamenti(intIDDoc, strDescrizioneDocumento)

                            'nuovo 2.0.9.7
                            'in caso di una modifica retroattiva = al backdoor, nell'inserire la modif del documento mdoificato prima!!, 
                            '  aggiorna anche il TOT SALDO ( Saldato, da saldare) delle fatture, NCredito, Ricevute successive al backdoor
                            'new 3.0.2.7
                            Dim vDataSaldoDocSendBack As Date? = Nothing
                            Dim txtDataTMP As String = txtDataSaldoDoc.Text.Trim()
                            ' Blank text and the two forms an unfilled date mask can take are
                            ' treated as no date, which leaves vDataSaldoDocSendBack as Nothing
                            ' for SQL_AggiornaDataSaldoTotNeiDoc.
                            If txtDataTMP <> "" AndAlso txtDataTMP <> "/  /" AndAlso txtDataTMP <> "__/__/____" Then
                                ' Prova il parsing della data inserita dall'utente
                                Dim dataInserita As Date
                                ' Parsed with the current culture, and the time part is discarded.
                                ' An unreadable date is already rejected before any write, so
                                ' the branch below is not expected to run.
                                If Date.TryParse(txtDataTMP, dataInserita) Then
                                    vDataSaldoDocSendBack = dataInserita.Date ' solo la parte "data", senza orario
                                Else
                                    Me.Cursor = Cursors.Default
                                    Attendere.Close()
                                    MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                            'end 3.0.2.7
                            Modulo_AggiornaSaldoTotali.SQL_AggiornaDataSaldoTotNeiDoc(intIDDocumento, nettoAPagare, vDataSaldoDocSendBack)
                    End Select


                    'annulla e riinserisce il Rif documento nei DOCUMENTI GENERATI new 2.0.9.4
                    ModSQL_AggDocumenti.SQL_AnnullaRiferimentoDocGenerati(intIDDoc, intTipoDocumento)
                    ' Included-document references are first cleared for this ID and type, then
                    ' written again by ScriviRifDocIncluso.
                    ScriviRifDocIncluso(intIDDoc, intTipoDocumento)
                    '---cancella la/e riga/he docum. nella tab. ELENCO PROVVIGIONI!!!
                    Dim nPlusR As Integer = SQL_ContaNumRecord_ElencoProvvigioni("WHERE IDDoc = '" & intIDDoc & "' AND TipoDoc= '" & intTipoDocumento & "'")
                    ' Commission rows for this document are deleted whenever any exist, since
                    ' NumDocum is still 0 at this point.
                    If NumDocum = 0 AndAlso nPlusR <> 0 Then
                        SQL_EliminaIn_ElencoProvvigioni("WHERE IDDoc = '" & intIDDoc & "' AND TipoDoc= '" & intTipoDocumento & "'")
                    End If


                    ' Refreshes the row in the owning archive window. Me.Owner is cast to
                    ' ArchivioDocumenti, and any failure, including an owner of another type, is
                    ' swallowed so the save still counts as done.
                    Try

                        If VerificaFormAperto("ArchivioDocumenti") = True Then
                            Dim F As ArchivioDocumenti
                            F = Me.Owner
                            F.AggiornaRigaModificata()
                        End If
                    Catch ex As Exception

                    End Try

                    ' The cursor and Attendere are reset only after all writes, and the
                    ' confirmation message shows the full number held in strNum.
                    Me.Cursor = Cursors.Default
                    Attendere.Close()
                    'EVRALIX 3.0.1.6


                    MessageBoxAutoClose.Show("Il documento N° " & strNum & " è stato modificato correttamente! ", "info")

                    ' Resetting Registra and the button caption puts the form back into edit mode
                    ' after the save.
                    Registra = False
                    btnRegistra.Text = "Modifica"

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans dgDocInclusi from row 0, comparing columns 1 and 2 with the given document ID and
    ''' type, and returns True at the first match. An empty grid skips the loop; when no row
    ''' matches, Test is never assigned, so the untyped result is Nothing rather than False.
    ''' </summary>
    Public Function VerificaInsDocInDoc(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer)
        Dim i As Integer
        Dim Test
        Do Until i = dgDocInclusi.RowCount
            ' Cell values are Object, so = is evaluated late-bound, and And evaluates both
            ' comparisons on every row.
            If (dgDocInclusi.Item(1, i).Value = intIDDocIncluso) And (dgDocInclusi.Item(2, i).Value = intIDTipoDocIncluso) Then
                Test = True
                Exit Do
            End If
            i = i + 1
        Loop
        Return Test
    End Function

    'inserisce nel datagridview dgDocInclusi - mi serve x l'inserim. del 
    'rif del doc padre negli ORDINI A FORNITORE e x lo scarico degli ORDINI a fornitore!
    Public Sub InserisciRifDocIncluso(ByVal intIDRifDoc As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, _
                                      ByVal strNominativo As String, ByVal strDescrDocIncluso As String, ByVal strNumDocIncluso As String, _
                                      ByVal strDataDocIncluso As String, ByVal intIDAnagrafica As Integer, ByVal ImpIvatoDOc As Decimal, ByVal valAcconto As Decimal)

        ' The parameter intIDAnagrafica hides the field of the same name, so column 7 gets the
        ' caller's value, not the form's.
        Dim O As Integer
        Dim nPos, intIDDocAttiv, intIDTipoDocAct As Integer


        ' The new row's index is taken as RowCount before Rows.Add. This relies on the grid having
        ' no uncommitted new-row line at the end, so that the added row ends up at that index.
        O = dgDocInclusi.RowCount
        nPos = O
        ' Columns 8 and 9 store the sheet being edited, read from txtIDDoc (converted implicitly,
        ' so it must be numeric) and from intTipoDocumento.
        intIDDocAttiv = Me.txtIDDoc.Text
        intIDTipoDocAct = intTipoDocumento

        dgDocInclusi.Rows.Add()
        dgDocInclusi.Item(0, nPos).Value = intIDRifDoc
        dgDocInclusi.Item(1, nPos).Value = intIDDocIncluso
        dgDocInclusi.Item(2, nPos).Value = intIDTipoDocIncluso
        dgDocInclusi.Item(3, nPos).Value = strNominativo
        dgDocInclusi.Item(4, nPos).Value = strDescrDocIncluso
        dgDocInclusi.Item(5, nPos).Value = strNumDocIncluso
        dgDocInclusi.Item(6, nPos).Value = strDataDocIncluso
        dgDocInclusi.Item(7, nPos).Value = intIDAnagrafica
        dgDocInclusi.Item(8, nPos).Value = intIDDocAttiv
        dgDocInclusi.Item(9, nPos).Value = intIDTipoDocAct
        ' Column 10 keeps the included document's amount with VAT. After the row is filled,
        ' txtAcconto is replaced with valAcconto in N format, so including several documents
        ' leaves only the last one's value; for example, 150 shows as 150.00 or 150,00 depending
        ' on the current culture.
        dgDocInclusi.Item(10, nPos).Value = ImpIvatoDOc

        '-------- NEW 2.0.3.5
        txtAcconto.Text = String.Format("{0:N}", valAcconto)

    End Sub

    'Inserisce l'intestaz dei documenti inclusi nelle Fatt Differite/ Immed
    Public Sub InsIntestazInDettagli(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal strDescrizioneDocIncluso As String)
        Dim O As Integer
        Dim nPos As Integer

        ' Appends a header row for an included document. Like InserisciRifDocIncluso, it takes the
        ' old RowCount as the new row's index, so it relies on dgDettagli having no uncommitted
        ' new row at the end.
        O = dgDettagli.RowCount
        nPos = O


        dgDettagli.Rows.Add()
        dgDettagli.Item(nCol_IDDocumento, nPos).Value = 0
        ' The number column repeats the sheet's own full number, built the same way as strNum in
        ' ModificaDoc, for example "15/XB".
        dgDettagli.Item(nCol_NumDoc, nPos).Value = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
        ' "---" in the code and unit columns, plus zeros in every quantity, price, discount and
        ' total, mark the row as a header whose amounts are all zero.
        dgDettagli.Item(nCol_CodArticolo, nPos).Value = "---"
        dgDettagli.Item(nCol_Descrizione, nPos).Value = strDescrizioneDocIncluso
        dgDettagli.Item(nCol_UnitàM, nPos).Value = "---"
        dgDettagli.Item(nCol_AliquotaIVA, nPos).Value = ""
        dgDettagli.Item(ncol_ModListino, nPos).Value = ""
        dgDettagli.Item(nCol_StoricoPrz, nPos).Value = ""
        dgDettagli.Item(nCol_Quantità, nPos).Value = 0
        dgDettagli.Item(nCol_Listino, nPos).Value = 0
        dgDettagli.Item(nCol_PrzUnit4dec, nPos).Value = 0
        dgDettagli.Item(nCol_Sconto1, nPos).Value = 0
        dgDettagli.Item(nCol_Sconto2, nPos).Value = 0
        dgDettagli.Item(nCol_Sconto3, nPos).Value = 0
        dgDettagli.Item(nCol_TotImponibile, nPos).Value = 0
        dgDettagli.Item(nCol_TotImposta, nPos).Value = 0
        ' ImportoIvato and colIDMagazzino are addressed by column name, not by an nCol_ index.
        dgDettagli.Item("ImportoIvato", nPos).Value = 0
        dgDettagli.Item(nCol_IDarticolo, nPos).Value = 0
        dgDettagli.Item(nCol_IDCodIva, nPos).Value = 0
        dgDettagli.Item(nCol_IDCategorie, nPos).Value = 0
        dgDettagli.Item(nCol_Provv, nPos).Value = 0
        dgDettagli.Item(nCol_percentRic, nPos).Value = 0
        dgDettagli.Item(nCol_prezzoAcquisto, nPos).Value = 0
        dgDettagli.Item("colIDMagazzino", nPos).Value = 0
        dgDettagli.Item(nCol_IDTipoConto, nPos).Value = 0
        ' Only the included document's ID and type carry real values. The row's own IDDocumento is
        ' 0, and the article-type column is set to 99 right after.
        dgDettagli.Item(nCol_IDDocIncluso, nPos).Value = intIDDocIncluso
        dgDettagli.Item(nCol_IDTipoDocIncluso, nPos).Value = intIDTipoDocIncluso

        'new 3.0.1.6
        dgDettagli.Item(ncol_IDTipologiaArt, nPos).Value = 99

    End Sub
End Class
