Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supports the document screen's save and close flow: it decides whether payment instalments
    ''' may be rebuilt before saving, gives a new document a fresh number when its date changes, and
    ''' asks whether to save when the form closes. DeterminaModalitaRigenerazioneRate scans the
    ''' instalment grid, and GestisciAggiornamentoRatePrimaDelSalvataggio uses that result after a
    ''' confirmation dialog to choose how InserisciRateInCollection is called. The dialog's choice
    ''' comes back through the public _ChooseAggRate field, which the owning form reads after
    ''' ShowDialog returns. Registra and intTipoDocumento are shared state that select most
    ''' branches: new versus opened document, and which document types skip the instalment
    ''' questions.
    ''' </summary>
    Public _ChooseAggRate As String
    '-----------------------------------------------------------------------------------------------------------------------------
    ' Nuovo BOOLEANO x comandare i pulsanti 'SalvaDoc', 'NuovoDoc', 'ElimRiga' e non effettuare SEGNALAZIONI ripetute
    '-------------------------------------------------------------------------------------------------------------------------
    '                                                         aggSingArticolo(),txtNumDoc_LostFocus() e 
    '                                                         txtNumerazAnno_GotFocus()

    ''---
    Private Enum ModalitaRigenerazioneRate
        ''' <summary>
        ''' Outcome of the instalment scan: Errore means the scan threw, NonConsentita means an
        ''' unpaid instalment already carries payment data, RigeneraTutte means nothing is paid, and
        ''' ConservaRateSaldate means paid instalments exist and must be kept.
        ''' </summary>
        Errore
        NonConsentita
        RigeneraTutte
        ConservaRateSaldate
    End Enum
    '
    Private Function DeterminaModalitaRigenerazioneRate(ByRef motivazione As String) As ModalitaRigenerazioneRate
        Try
            motivazione = ""
            Dim tieneRateSaldate As Boolean = False

            ' Paid rows are skipped before any other check, so a paid instalment never blocks
            ' regeneration; it only sets the flag that keeps paid rows.
            For Each dvr As DataGridViewRow In dgRatePagamenti.Rows
                ' The grid's placeholder row for new entries holds no instalment and would read as
                ' empty values.
                If dvr.IsNewRow Then Continue For

                Dim saldato As Boolean = DbBoolean(Mod_SqlDataHelper.GetGridCellValue(dvr, "dgSaldato"))
                If saldato Then
                    tieneRateSaldate = True
                    Continue For
                End If
                Dim importoSaldato As Decimal = DbDecimal(Mod_SqlDataHelper.GetGridCellValue(dvr, "dgImportoSaldato"))
                Dim bloccato As Boolean = DbBoolean(Mod_SqlDataHelper.GetGridCellValue(dvr, "dgBloccato"))
                Dim ribaEmessa As Boolean = DbBoolean(Mod_SqlDataHelper.GetGridCellValue(dvr, "colRibaEmessa"))
                Dim assegnoIncassatoTemp As Boolean = DbBoolean(Mod_SqlDataHelper.GetGridCellValue(dvr, "ColAssegnoIncassato"))
                Dim dataPagamentoTemp As Date? = ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(dvr, "dgDataPagamento"))
                Dim dataVersamentoAssegniReale As Date? = ToNullableDate(Mod_SqlDataHelper.GetGridCellValue(dvr, "ColDataVersAssegni"))
                ' Any single sign of collection activity on an unpaid row stops the scan at once.
                ' Example: rows (paid), (unpaid, 50 partially paid) and (unpaid, clean) return
                ' NonConsentita at the second row, and the third row is never read.
                If importoSaldato > 0D OrElse bloccato OrElse ribaEmessa OrElse assegnoIncassatoTemp OrElse dataPagamentoTemp.HasValue OrElse dataVersamentoAssegniReale.HasValue Then
                    motivazione = "Sono presenti rate non saldate con pagamenti parziali, blocchi, Ri.Ba. emesse oppure dati di incasso già registrati."
                    Return ModalitaRigenerazioneRate.NonConsentita
                End If
            Next
            ' This is reached only when no unpaid row had payment data. An empty grid, or one with
            ' only clean unpaid rows, gives RigeneraTutte.
            If tieneRateSaldate Then
                Return ModalitaRigenerazioneRate.ConservaRateSaldate
            End If
            Return ModalitaRigenerazioneRate.RigeneraTutte
        Catch ex As Exception
            ' The message is returned through the ByRef argument as well as shown, and callers
            ' treat Errore as a reason not to save.
            motivazione = ex.Message
            MessageBox.Show(
                "Errore durante la verifica dello storico delle rate." & vbCrLf & ex.Message,
                "Rate pagamenti",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return ModalitaRigenerazioneRate.Errore
        End Try
    End Function
    '-------------------------------------------------------------------------------------------------------------------------
    Private Function GestisciAggiornamentoRatePrimaDelSalvataggio(ByVal intIDDoc As Integer, ByVal dataDocumentoModificata As Boolean) As Boolean
        Try
            Select Case intTipoDocumento
                ' These document types have no instalments to align, so saving always goes ahead
                ' here.
                Case 1, 4, 5, 6, 7, 14 ' se ordini, preventivi, schede lavoro, proforma o note di consegna, non mostro il msg di aggiornamento Rate
                    Return True
            End Select
            ' A non-empty note label is taken as the sign that existing instalments are out of
            ' step with the document.
            Dim rateEsistenti As Boolean = Len2(lblNotaRate.Text) <> 0
            ' se non è stata cambiata Data documento o data o totale del documento non coincidono con le rate allora non vado a modificare le rate
            If Not dataDocumentoModificata AndAlso Not rateEsistenti Then
                Return True
            End If
            ' The field is cleared first so that a dialog closed without a choice leaves Nothing
            ' behind. In VB, Nothing compares as an empty string, so it matches neither expected
            ' value and the save is refused.
            _ChooseAggRate = Nothing
            Using frm As New frmMsgAggRate()
                frm.Owner = Me
                frm.frmName = Me.Name
                ' The message labels are set only when the date changed; when only the note
                ' triggered the dialog, its own default texts are shown.
                If dataDocumentoModificata Then
                    If rateEsistenti Then
                        frm.LabelMex1.Text = "Data o totale del documento sono cambiati. Le rate non risultano allineate."
                    Else
                        frm.LabelMex1.Text = "La data del documento è cambiata. Le scadenze non vengono spostate automaticamente."
                    End If
                    frm.LabelMex2.Text = "Si desidera ricalcolare le rate non protette usando la nuova data?"
                End If
                frm.ShowDialog()
            End Using
            ' The user chose to save without touching the instalments.
            If _ChooseAggRate = "NoAggRateSalvaDoc" Then
                Return True
            End If
            ' Any value other than the two known choices, Nothing included, stops the save.
            If _ChooseAggRate <> "AggRateSalvaDoc" Then
                Return False
            End If
            Dim motivazione As String = ""
            ' The grid is scanned only after the user has asked for regeneration, so a protected
            ' history is reported only when it matters.
            Dim modalita As ModalitaRigenerazioneRate = DeterminaModalitaRigenerazioneRate(motivazione)
            Select Case modalita
                Case ModalitaRigenerazioneRate.RigeneraTutte
                    ' Nothing is paid, so every instalment is rebuilt; the first argument is True
                    ' only in this case.
                    InserisciRateInCollection(True, True)
                Case ModalitaRigenerazioneRate.ConservaRateSaldate
                    ' Paid instalments exist, so the rebuild is requested with the first argument
                    ' False, while the second argument stays True in both modes.
                    InserisciRateInCollection(False, True)
                Case ModalitaRigenerazioneRate.NonConsentita
                    ' Protected history: the instalments are left as they are, and the save
                    ' continues only if the user answers Yes; No returns False and stops it.
                    Return MessageBox.Show(
                        motivazione & vbCrLf & vbCrLf &
                        "Per proteggere lo storico, le date delle scadenze resteranno invariate." & vbCrLf &
                        "La nuova data documento sarà comunque riportata in DataFattura e nelle descrizioni." & vbCrLf & vbCrLf &
                        "Vuoi continuare senza rigenerare le rate?",
                        "Rate pagamenti protette",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Warning
                    ) = DialogResult.Yes
                Case ModalitaRigenerazioneRate.Errore
                    ' The scan has already shown its own error, so the save stops without a second
                    ' message.
                    Return False
            End Select
            Return True
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante la gestione dell'aggiornamento delle rate." & vbCrLf & ex.Message,
                "Rate pagamenti",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return False
        End Try
    End Function
    '-------------------------------------------------------------------------------------------------------------------------
    Private Function AggiornaAnnoNelleRigheDettaglio(ByVal nuovoAnno As Integer) As Boolean
        Try
            ' Every real detail row gets the same year in column nCol_Anno; the placeholder row
            ' for new entries is left out.
            For Each dvr As DataGridViewRow In dgDettagli.Rows
                If dvr.IsNewRow Then Continue For
                dvr.Cells(nCol_Anno).Value = nuovoAnno
            Next
            ' If an assignment throws partway, the rows already written keep the new year and the
            ' method returns False.
            Return True
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'aggiornamento dell'anno nelle righe del documento." & vbCrLf & ex.Message,
                "Modifica documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return False
        End Try
    End Function
    '--
    Private Function VerificaDataDocumentoSalvata(ByVal intIDDoc As Integer, ByVal dataAttesa As Date) As Boolean
        Try
            ' The date is read back from the database after saving, to confirm that the new date
            ' was really stored for this document id.
            Dim dataRegistrata As Date? = ToNullableDate(cl.sqlScalar_date(
                "SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = " & intIDDoc
            ))
            ' Only the date part is compared, so a different time of day still matches, while a
            ' missing row or a NULL date gives False.
            Return dataRegistrata.HasValue AndAlso dataRegistrata.Value.Date = dataAttesa.Date
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante la verifica finale della data documento." & vbCrLf & ex.Message,
                "Verifica salvataggio",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            Return False
        End Try
    End Function
    '--
    Private Sub DataDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataDoc.Validated
        ' ho cambiato la data documento
        ' se sono in registra, in pratica non ho salvato il documento facendo si che registra=vero
        ' allora è un nuovo documento senza numero doc
        ' essendo però in modifica la data di default è la data odierna
        ' dobbiamo dargli su numDoc
        ' Dobbiamo riaggiornare la numerazione di default
        Try
            ' Only an unsaved new document is renumbered; an opened document keeps its number when
            ' its date changes.
            If Registra = False Then
                Exit Sub ' stiamo modificandoo visualizzando il documento
            End If
            Dim newdata As Date = DataDoc.Value.Date
            ' The year must be updated before the number is requested, because the new number is
            ' asked for by year, series and document type.
            intAnnoDocumento = newdata.Year
            ' The series is trimmed so that stray spaces in the series box do not change which
            ' number sequence is used.
            Dim serieCorr As String = SafeText(cmbNr2.Text).Trim()
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, serieCorr, intTipoDocumento).ToString
            ' la numerazione anno appare solo se seleziono la data del documento
            txtNumerazAnno.Text = "/" & intAnnoDocumento.ToString
            ' se sono un fornitore allora vado a riaggiornare la data della rata di default
            InserisciRateInCollection(False, False)
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'aggiornamento della data del nuovo documento." & vbCrLf & ex.Message,
                "Data documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub
    '---------------------------------------------------------------------------------------------------------------
    ' CHIUSURA PROGRAMMATA DEL FORM - BISOGNA SALVARE IL DOCUMENTO ?? 
    '---------------------------------------------------------------------------------------------------------------
    Private Sub Form_Documenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' An empty detail grid means there is nothing to save, so the handler jumps to the end and
        ' the close goes ahead.
        If dgDettagli.RowCount = 0 Then        ' se non ho inserito nulla nella griglia dettagli esco e chiudo il form
            GoTo uscita
        Else                                   ' sennò almeno 1 riga in dgDettaglio ce l'ho
            Dim intIDDoc As Integer
            ' An empty id box marks a document that has never been saved, and 0 is used as its id;
            ' a non-numeric text would make Convert.ToInt32 throw.
            If Len2(txtIDDoc.Text) = 0 Then         ' se sono in 'registra'
                intIDDoc = 0                        ' intIDDoc la setto zero
            Else                                    ' sennò
                intIDDoc = Convert.ToInt32(txtIDDoc.Text)      ' prendo l'IDDoc dell' eventuale documento aperto in modifica
            End If


            ' nuovo codice per centralizzare la registrazione 
            If Registra = True Then           ' se devo registrare 
                ' Yes saves, No discards and resets to a new document, and Cancel keeps the form
                ' open.
                Dim _ChooseDialog As DialogResult = MessageBox.Show("Attenzione documento non salvato " & vbNewLine &
                                                                    "Vuoi salvare il documento?",
                                                                    My.Application.Info.Title,
                                                                    MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If _ChooseDialog = System.Windows.Forms.DialogResult.Yes Then
                    ' Saving first makes sure the customer exists; if that fails, the close is
                    ' cancelled so the user can correct the data.
                    If VerificaInserimentoNominativo() = False Then ' se il nominativo non è presente lo inserisco not. se poi alcuni dati Not sono diversi allora li aggiorno
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' A document number that already exists cancels the close instead of saving a
                    ' duplicate.
                    If VerificaEsistNumDoc() = True Then ' se ho inserito un num doc già esistente
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' When this parameter is set, items below minimum stock need the user's
                    ' consent before the document is registered.
                    If cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI") Then
                        If ConsentiInserimento() = True Then ' Se ho autorizzato l'inserimento
                            If Registra = True Then ' se devo registrare stampo il doc e stacco i pagamenti
                                RegistraNuovoDoc()    ' registra documenti ... Salva documento  & Stampa e nella funz richiama InserisciPagamenti & ColoraDoc
                            End If
                        Else
                            ' The close is cancelled, so the user can remove the under-stock lines
                            ' and save.
                            MessageBoxAutoClose.Show("Inserimento annullato." & vbNewLine &
                                                     "Eliminare gli articoli sottoscorta dal documento.", "attenzione")
                            e.Cancel = True
                        End If
                    Else ' se non devo verificare la qta inferiore
                        If Registra = True Then ' se devo registrare stampo il doc e stacco i pagamenti
                            RegistraNuovoDoc()    ' registra documenti ... Salva documento  & Stampa e nella funz richiama InserisciPagamenti & ColoraDoc
                        End If
                    End If
                    ' The Yes path leaves before the Dispose call further down, so the normal
                    ' close sequence finishes the form.
                    Exit Sub
                ElseIf _ChooseDialog = System.Windows.Forms.DialogResult.No Then
                    ' The unsaved content is discarded by resetting to a new document, and the
                    ' close then goes ahead.
                    NuovoDocumento()
                    Exit Sub
                ElseIf _ChooseDialog = System.Windows.Forms.DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' se il documento aperto è stato modificato lo salverà in automatico
                If _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
                    ModificaDoc(intIDDoc)
                End If
            End If
            ' This is reached for opened documents only, after any automatic save.
            Me.Dispose()
            Exit Sub
        End If
uscita:

    End Sub
    '--------------------------------
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closing runs the FormClosing handler, so the save prompt and its checks apply to this
        ' button too.
        Me.Close()
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    ' Richiama il form di inserimento 'rapido' nominativo e se viene inserito ...
    ' ... inserisce il nominativo e ne recupera alcune proprietà eventualmente modificate
    '---------------------------------------------------------------------------------
    Private Sub lblRegNuovo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRegNuovo.LinkClicked
        Dim strNomInModifica As String

        ' Types 14 and 4 open quick registration with 2 as the third argument, and all other types
        ' use 1, as in the comment below.
        If intTipoDocumento = 14 Or intTipoDocumento = 4 Then ' sono un documento di magazzino
            ApriRegRapidaNOminativo(Me, intTipoDocumento, 2, True, 0)    ' APRO la finestra di inserimento NOMINATIVO RAPIDO ... SE TORNO CON VALINT>0 ...
        Else
            ApriRegRapidaNOminativo(Me, intTipoDocumento, 1, True, 0)    ' APRO la finestra di inserimento NOMINATIVO RAPIDO ... SE TORNO CON VALINT>0 ...
        End If

        ' The current name is kept so that it can be put back if the dialog returns without a new
        ' record.
        strNomInModifica = Trim(txtNomInModifica.Text)
        ' The dialog reports its result through intElementoSel; 0 means no new record was
        ' selected, so only the name box is restored or cleared.
        If intElementoSel = 0 Or intElementoSel = 0 Then                   ' .... il 1° è un FANTOCCIO, se inserisco nuovo anagrafica NonTorno a intElem. selez quindi è Zero
            If Len2(strNomInModifica) = 0 Then
                txtNomInModifica.Text = Nothing
            Else
                txtNomInModifica.Text = strNomInModifica
            End If
        Else
            ' The new customer's data is loaded first, and then the automatic default payments are
            ' inserted for that customer.
            FiltraDatiCliente(intElementoSel)     ' il nuovo nominativo lo seleziono dall' txtNomInModifica
            InserisciPagamentiPredefinitiAutom()
        End If
    End Sub
    '----------------------------------------------------------------------------------------------------------------
    ' gestisce i caratteri utilizzabili in 'txtTotImponibile_KeyPress' ( cifre, punti, virgole e backspace )
    '------------------------------------------------------------------------
    Private Sub txtTotImponibile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        ' All five amount boxes use the same filter. Digits, comma, point, Backspace and code 24
        ' pass; every other key becomes character 0.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not (keyAscii = 24 Or keyAscii = System.Windows.Forms.Keys.Back) Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                ' skip
            Else
                keyAscii = 0
            End If
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If
        ' A point is turned into a comma, so both keys enter the same decimal separator.
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' A separator is refused as the first character. Example: typing "." into an empty box
        ' gives nothing, while typing it into "12" gives "12,".
        If txtTotImponibile.TextLength = 0 And keyAscii = CShort(Asc(",")) Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        ' A second separator is refused once the text already has a comma after its first
        ' position. Example: "," typed into "12,5" is dropped.
        If keyAscii = CShort(Asc(",")) And txtTotImponibile.Text.IndexOf(",") > 0 Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        ' The possibly changed code is written back into the event, so the key is either replaced
        ' or rejected.
        e.KeyChar = Chr(keyAscii)
    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub txtTotIVA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIVA.KeyPress
        ' This box uses the same rules as txtTotImponibile: digits, one comma not in first place,
        ' and the point typed as a comma.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not (keyAscii = 24 Or keyAscii = System.Windows.Forms.Keys.Back) Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                ' skip
            Else
                keyAscii = 0
            End If
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If txtTotIVA.TextLength = 0 And keyAscii = CShort(Asc(",")) Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        If keyAscii = CShort(Asc(",")) And txtTotIVA.Text.IndexOf(",") > 0 Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    '----------------------------------------------------------------------------------------
    Private Sub txtTotIvato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIvato.KeyPress
        ' This box uses the same digit and single-comma filter as the other total boxes, with the
        ' point mapped to a comma.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not (keyAscii = 24 Or keyAscii = System.Windows.Forms.Keys.Back) Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                ' skip
            Else
                keyAscii = 0
            End If
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If txtTotIvato.TextLength = 0 And keyAscii = CShort(Asc(",")) Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        If keyAscii = CShort(Asc(",")) And txtTotIvato.Text.IndexOf(",") > 0 Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    '-------------------------------------------------------------------------------------------
    Private Sub txtRitAccontoSuImp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRitAccontoSuImp.KeyPress
        ' This withholding box uses the same digit and single-comma filter, so its text always
        ' uses the comma as the decimal separator.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not (keyAscii = 24 Or keyAscii = System.Windows.Forms.Keys.Back) Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                ' skip
            Else
                keyAscii = 0
            End If
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If txtRitAccontoSuImp.TextLength = 0 And keyAscii = CShort(Asc(",")) Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        If keyAscii = CShort(Asc(",")) And txtRitAccontoSuImp.Text.IndexOf(",") > 0 Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    '---------------------------------------------------------------------------------------------
    Private Sub txtNettoAPagare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNettoAPagare.KeyPress
        ' This box uses the same digit and single-comma filter as the other amount boxes.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not (keyAscii = 24 Or keyAscii = System.Windows.Forms.Keys.Back) Then
            If e.KeyChar = "." Or e.KeyChar = "," Then
                '  rimangono
            Else
                keyAscii = 0
            End If
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If txtNettoAPagare.TextLength = 0 And keyAscii = CShort(Asc(",")) Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        If keyAscii = CShort(Asc(",")) And txtNettoAPagare.Text.IndexOf(",") > 0 Then
            keyAscii = 0 ' ok "sb" lo fa x le STRINGHE
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    '----------------------------------------------------------
    ' Carica o Ricalcola le provvigioni
    '----------------------------------
    Public Sub SQL_RicavaProvvigioni(ByVal intIDAgente As Integer, ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)
        Try
            ' The commission rows are chosen by document id, document type and agent together.
            Dim strSQLProv As String = "SELECT * FROM ElencoProvvigioni WHERE IDDoc = " & intIDDoc & " AND TipoDoc = " & intTipoDoc &
                                       " AND IDAgente = " & intIDAgente
            Dim tabProv As New DataSet()
            Using sqlConnProv As New System.Data.SqlClient.SqlConnection(strConnServer)
                Using sqlAdapterProv As New Data.SqlClient.SqlDataAdapter(strSQLProv, sqlConnProv)
                    sqlConnProv.Open()
                    sqlAdapterProv.Fill(tabProv, "ElencoProvvigioni")
                End Using
            End Using
            ' When there is no matching row, the method returns and every commission field keeps
            ' its previous content.
            If tabProv Is Nothing Then Exit Sub
            If tabProv.Tables.Count = 0 Then Exit Sub
            If tabProv.Tables(0).Rows.Count = 0 Then Exit Sub

            Dim drProv As DataRow
            ' Each row overwrites the same fields, so when several rows match, the last row read
            ' is the one shown.
            For intCnt As Integer = 0 To (tabProv.Tables(0).Rows.Count - 1)
                drProv = tabProv.Tables(0).Rows(intCnt)

                Dim decPercProvv As Decimal = DbDecimal(drProv.Item("PercProvvigioneAgente"))
                ' The stored percentage is shown unrounded with a percent sign; amounts below use
                ' SQL_intNumDecTotDoc decimal places.
                txtPercProvvAgente.Text = Convert.ToString(decPercProvv) & "%"
                txtTotImpDocumento.Text = FormatNumber(DbDecimal(drProv.Item("TotImpDoc")), SQL_intNumDecTotDoc)

                Dim boolProvvLiquidata As Boolean = DbBoolean(drProv.Item("ProvvLiquidata"))

                opzLiquidata.Checked = boolProvvLiquidata
                Dim dataLiquidazioneNullable As Date? = ToNullableDate(drProv.Item("DataLiquidazione"))
                If dataLiquidazioneNullable.HasValue Then

                    txtDataLiquidazione.Text = DataPerDescrizione(dataLiquidazioneNullable.Value.Date)
                    dteDataLiquidazione.Value = dataLiquidazioneNullable.Value.Date

                Else
                    ' When there is no liquidation date, only the text box is cleared; the date
                    ' picker keeps whatever value it already had.
                    txtDataLiquidazione.Text = Nothing
                End If

                txtTotProvvPercAgente.Text = FormatNumber(DbDecimal(drProv.Item("TotProvvigione")), SQL_intNumDecTotDoc)

                Dim dectotProvvigioneSuArticoli As Decimal = DbDecimal(drProv.Item("TotProvvigioneSuArticolo"))
                txtTotProvvPercArticoli.Text = FormatNumber(dectotProvvigioneSuArticoli, SQL_intNumDecTotDoc)
            Next
        Catch ex As Exception
            MessageBox.Show(
                "Errore durante il caricamento delle provvigioni del documento." & vbCrLf & ex.Message,
                "Provvigioni documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try

    End Sub


    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs)
        ' The document totals are recomputed on request through CalcoloTotali.
        CalcoloTotali()
    End Sub

End Class
