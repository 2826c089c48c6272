Imports System.IO
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports Newtonsoft.Json

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' It is assigned from the DataDoc picker in btnInsManuale_Click and in btnSpeseC_Click,
    ''' right before the expenses form receives it.
    ''' </summary>
    Private DataDocumento As Date

    ''' <summary>
    ''' Loads the customer record through SQL_DSAnagrafica. For every returned row it copies agent,
    ''' cost centre, lot-date option, suspended VAT, transmission format, price list, payment and
    ''' bank, shipping, carrier, discount, registered address, e-invoice data and delivery address
    ''' into the form. If the ID test fails, the customer fields are cleared instead. Both paths end
    ''' by refreshing the open items for the same ID.
    ''' </summary>
    Public Sub FiltraDatiCliente(ByVal intIDCliente As Integer)

        If intIDCliente <> 0 Or intIDCliente <> vbNullString Then
            Dim IDPagamento As Integer
            Dim IDListino As Integer
            Dim StringaFiltro As String
            Dim IDAgente As Integer
            Dim IDDestinazioneMerce As Integer
            Dim strCodCentroDiCosto As String
            Dim IDCentroDiCosto As Integer
            Dim bitClientePA As Boolean

            ' The ID is concatenated, in quotes, into the extra filter. If the table has no rows
            ' the loop is skipped, and every field keeps its previous value; only the link is
            ' shown and the open items are refreshed.
            Dim dsClienteInModifica As DataSet = ModSQL_ANAGRAFICA.SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDCliente & "'")

            lnkApriSkDestinatario.Visible = True

            For i As Integer = 0 To dsClienteInModifica.Tables(0).Rows.Count - 1
                ' With no associated agent, both agent boxes are emptied so that a previously
                ' loaded customer's agent does not remain on the document.
                If dsClienteInModifica.Tables(0).Rows(i)("IDAgenteAssociato") Is DBNull.Value Then
                    IDAgente = 0
                    txtIDAgente.Text = vbNullString
                    txtAgenteInModifica.Text = vbNullString
                Else
                    ' The ID box is filled first, then the agent's name is looked up in
                    ' ANAGRAFICA, and finally commissions are computed for that agent ID.
                    IDAgente = CInt(dsClienteInModifica.Tables(0).Rows(i)("IDAgenteAssociato"))
                    txtIDAgente.Text = IDAgente

                    'Cerco nominativo agente in tab.anagrafica
                    txtAgenteInModifica.Text = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & IDAgente & "'")

                    'Calcolo provvigione per agente
                    CalcolaProvvigioniinScheda(IDAgente)

                End If

                ' A null cost-centre code leaves cmbCentriDiCosto as it was. Otherwise the code is
                ' escaped with Apici, mapped to an ID in TabRifCodici and selected in the combo.
                If dsClienteInModifica.Tables(0).Rows(i)("CodCentroDiCosto") Is DBNull.Value Then
                    strCodCentroDiCosto = Nothing
                Else
                    strCodCentroDiCosto = dsClienteInModifica.Tables(0).Rows(i)("CodCentroDiCosto").ToString
                    IDCentroDiCosto = cl._sqlScalar_int("SELECT ID FROM TabRifCodici WHERE Codice ='" & Apici(strCodCentroDiCosto) & "'", Nothing)
                    cmbCentriDiCosto.SelectedValue = IDCentroDiCosto
                End If


                ' The lot-date box ends up visible and ticked only when
                ' _DataProdLottoUgualeADataDoc returns True and the customer's ModDataProdLotto is
                ' neither null nor 0. In every other case it is hidden and unticked.
                If _DataProdLottoUgualeADataDoc() = True Then
                    If (dsClienteInModifica.Tables(0).Rows(i)("ModDataProdLotto") Is DBNull.Value) Then
                        'Spuntato su datadoc in file Config
                        opzDataProduzLotto.Visible = False
                        opzDataProduzLotto.Checked = False
                    Else
                        If (dsClienteInModifica.Tables(0).Rows(i)("ModDataProdLotto") = 0) Then
                            'Spuntato su datadoc in file Config - non spuntato in tabella anagrafica
                            opzDataProduzLotto.Visible = False
                            opzDataProduzLotto.Checked = False
                        Else
                            'Spuntato su datadoc in file Config - spuntato in tabella anagrafica e impostato al cliente
                            opzDataProduzLotto.Visible = True
                            opzDataProduzLotto.Checked = True
                        End If
                    End If
                Else

                    opzDataProduzLotto.Checked = False
                    opzDataProduzLotto.Visible = False
                End If

                ' Suspended VAT applies only to document types 2, 12 and 9. There the box takes
                ' the customer's IvaSospesa value, and for every other type the box and the
                ' split-payment label are hidden and cleared.
                If intTipoDocumento = 2 Or intTipoDocumento = 12 Or intTipoDocumento = 9 Then
                    If dsClienteInModifica.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                        opzIvaSospesa.Visible = False
                        opzIvaSospesa.Checked = False
                        lblSplitPayment.Visible = False
                    Else
                        opzIvaSospesa.Visible = True
                        opzIvaSospesa.Checked = dsClienteInModifica.Tables(0).Rows(i)("IvaSospesa")
                    End If

                    ' When IvaSospesa is not null, this check is the only place that sets the
                    ' label's visibility, so it always mirrors the box.
                    If opzIvaSospesa.Checked = True Then
                        lblSplitPayment.Visible = True
                    Else
                        lblSplitPayment.Visible = False
                    End If
                Else
                    opzIvaSospesa.Visible = False
                    opzIvaSospesa.Checked = False
                    lblSplitPayment.Visible = False
                End If

                'L'utlimo è il format dell'xml che può avere la denocinazione 'FPA12' (x PA) o 'FPR12' (verso privati)
                If dsClienteInModifica.Tables(0).Rows(i)("bitClientePA") Is DBNull.Value Then
                    ' A null bitClientePA is treated as a private customer.
                    bitClientePA = False
                Else
                    bitClientePA = dsClienteInModifica.Tables(0).Rows(i)("bitClientePA")
                End If

                If bitClientePA = True Then
                    cmbFormatoTrasmissione.Text = "FPA12"
                Else
                    cmbFormatoTrasmissione.Text = "FPR12"
                End If

                ' The VAT chargeability index follows the suspended-VAT box: 3 when ticked, 1
                ' otherwise. Because the box is forced unticked outside types 2, 12 and 9, those
                ' other types always get index 1.
                If opzIvaSospesa.Checked = True Then
                    cmbEsigibilitàIVA.SelectedIndex = 3
                Else
                    cmbEsigibilitàIVA.SelectedIndex = 1
                End If

                Dim NomeCliente As String
                NomeCliente = dsClienteInModifica.Tables(0).Rows(i)("DescrizioneNominativo").ToString
                txtNomInModifica.Text = Trim(NomeCliente)

                ' Later handlers convert this text with Convert.ToInt32 to get the customer ID.
                ' These are btnInsManuale_Click and btnArticoliCLiente_Click.
                txtIDAnagrafica.Text = intIDCliente

                Dim intIDCodIva As Integer

                If dsClienteInModifica.Tables(0).Rows(i)("IDCodiceIVA") IsNot DBNull.Value Then
                    intIDCodIva = dsClienteInModifica.Tables(0).Rows(i)("IDCodiceIVA")
                End If

                'IMPOSTA LISTINO : FiltraDatiCliente

                If dsClienteInModifica.Tables(0).Rows(i)("Listino") Is DBNull.Value Then
                    ' A customer without a price list gets price list 1.
                    IDListino = 1
                    cmbListino.SelectedValue = IDListino

                Else
                    IDListino = dsClienteInModifica.Tables(0).Rows(i)("Listino")
                    cmbListino.SelectedValue = IDListino
                End If

                'IMPOSTA MODALITà PAGAMENTO: filtraDatiCliente

                If dsClienteInModifica.Tables(0).Rows(i)("IDModPagamento") Is DBNull.Value Then
                    ' A null payment mode and a payment mode of 0 both fall back to the default
                    ' from SQL_Predefinto_InTabModalitaPagamento. The resulting ID then drives
                    ' SelezionaBancaAssociataModalità, so the bank always follows the chosen
                    ' payment mode.
                    IDPagamento = SQL_Predefinto_InTabModalitaPagamento()
                    cmbPagamento.SelectedValue = IDPagamento
                Else
                    IDPagamento = dsClienteInModifica.Tables(0).Rows(i)("IDModPagamento")
                    If IDPagamento = 0 Then
                        IDPagamento = SQL_Predefinto_InTabModalitaPagamento()
                    End If
                    cmbPagamento.SelectedValue = IDPagamento
                End If

                SelezionaBancaAssociataModalità(IDPagamento)

                ' A null value clears the combo text. Otherwise the value goes through
                ' Convert.ToInt32 before being assigned to SelectedValue; the same rule applies to
                ' the port below.
                If dsClienteInModifica.Tables(0).Rows(i)("IDSpedizionaAMezzo") Is DBNull.Value Then
                    cmbAMezzo.Text = vbNullString
                Else
                    cmbAMezzo.SelectedValue = Convert.ToInt32(dsClienteInModifica.Tables(0).Rows(i)("IDSpedizionaAMezzo"))
                End If

                If dsClienteInModifica.Tables(0).Rows(i)("IDPorto") Is DBNull.Value Then
                    cmbPorto.Text = vbNullString
                Else
                    cmbPorto.SelectedValue = Convert.ToInt32(dsClienteInModifica.Tables(0).Rows(i)("IDPorto"))
                End If

                ' With no carrier, the name and the four carrier address boxes are emptied.
                ' Otherwise CaricaDatiVettore fills them from the carrier ID.
                If dsClienteInModifica.Tables(0).Rows(i)("IDVettore") Is DBNull.Value Then
                    txtVettore.Text = vbNullString
                    txtIndirizzoVettore.Clear()
                    txtComuneVettore.Clear()
                    txtCapVettore.Clear()
                    txtProvinciaVettore.Clear()
                Else
                    CaricaDatiVettore(dsClienteInModifica.Tables(0).Rows(i)("IDVettore"))
                End If

                ' The customer's discount is shown with the number of decimals returned by
                ' SQL_intNumDecTotDoc, with default settings for leading digit, parentheses and
                ' grouping.
                txtScontoTot.Text = FormatNumber(dsClienteInModifica.Tables(0).Rows(i)("Sconto"), _
                                                                ModSQL_TabParametri.SQL_intNumDecTotDoc, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

                ' The registered address parts are kept in locals so the delivery-address block
                ' below can reuse them as its fallback.
                Dim strIndirizzi1 As String
                Dim strIndirizzi2 As String
                Dim strIndirizzi3 As String
                Dim strIndirizzi4 As String
                strIndirizzi1 = dsClienteInModifica.Tables(0).Rows(i)("Indirizzo").ToString
                strIndirizzi2 = dsClienteInModifica.Tables(0).Rows(i)("Città").ToString
                strIndirizzi3 = dsClienteInModifica.Tables(0).Rows(i)("Provincia").ToString
                strIndirizzi4 = dsClienteInModifica.Tables(0).Rows(i)("Cap").ToString

                ' IDTipologia is assigned directly, without the DBNull test used for the optional
                ' columns.
                txtIDTipologiaSoggetto.Text = dsClienteInModifica.Tables(0).Rows(i)("IDTipologia")
                txtTipoContatto.Text = dsClienteInModifica.Tables(0).Rows(i)("TipoContatto").ToString
                txtRagSoc_D.Text = NomeCliente
                txtIndirizzo_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Indirizzo").ToString
                txtCittà_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Città").ToString
                txtProvincia_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Provincia").ToString
                txtCap_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Cap").ToString
                cmbNazione_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Nazione").ToString
                txtPIVA_D.Text = dsClienteInModifica.Tables(0).Rows(i)("Piva").ToString
                txtCF_D.Text = dsClienteInModifica.Tables(0).Rows(i)("CodiceFiscale").ToString

                Dim strNazione As String
                Dim strCodISONazione As String
                strNazione = Trim(cmbNazione_D.Text)
                ' The nation description is trimmed, escaped with Apici and looked up in
                ' Tab_CodiciISOStati. The trimmed ISO code becomes the buyer's country code for
                ' the e-invoice.
                strCodISONazione = Trim(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE Descrizione ='" & Apici(strNazione) & "'"))
                txtCodNazione_Committente.Text = strCodISONazione
                txtCodiceDestinatario.Text = dsClienteInModifica.Tables(0).Rows(i)("CodUfficioPA").ToString
                txtPEC.Text = dsClienteInModifica.Tables(0).Rows(i)("PEC").ToString

                ''''''''''''''''''  D E S T I N A Z I O N E    M E R C E    S E   P R E D E F I N I T A     ''''''''''''''''''''''''''''''

                ' Se non è valorizzata la destinazione predefinita, il ricevente è automaticamente quello della ragsoc

                Dim IDIndirizzoDestinazione As Integer

                If dsClienteInModifica.Tables(0).Rows(i)("IDDestinazionePred") Is DBNull.Value Then

                    ' A null default destination is handled exactly like 0, which selects the
                    ' registered address.
                    IDIndirizzoDestinazione = 0

                Else

                    IDIndirizzoDestinazione = dsClienteInModifica.Tables(0).Rows(i)("IDDestinazionePred")

                End If

                If IDIndirizzoDestinazione = 0 Then '-------> INIZIO controllo selezione automatica 1° record indir.destin.merce

                    ' With no default destination, the delivery boxes copy the customer's own
                    ' name, address and nation.
                    txtRagSociale_D2.Text = NomeCliente
                    txtIndirizzo_D2.Text = strIndirizzi1
                    txtCittà_D2.Text = strIndirizzi2
                    txtProvincia_D2.Text = strIndirizzi3
                    txtCap_D2.Text = strIndirizzi4

                    cmbNazione_D2.Text = dsClienteInModifica.Tables(0).Rows(i)("Nazione").ToString

                Else

                    ' First the destination records for the customer are counted. If there are
                    ' any, the rows for the chosen IDDestinazione are loaded, ordered by
                    ' SocietàCL2.
                    Dim ContDestMerce As Integer = SQL_ContRecInDestinazioneMerce("WHERE IDAnagrafica = '" & intIDCliente & "'")

                    If ContDestMerce <> 0 Then

                        Dim dsDestDiversa As DataSet = SQL_DSDestinazioneMerce("WHERE IDDestinazione = '" & IDIndirizzoDestinazione & "'", _
                                                                "Order by SocietàCL2")

                        ' Each row overwrites the same boxes, so with several rows the last one in
                        ' SocietàCL2 order is what stays. If the ID matches no row, the delivery
                        ' boxes keep their earlier values.
                        For iDest As Integer = 0 To dsDestDiversa.Tables(0).Rows.Count - 1

                            txtRagSociale_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("SocietàCL2").ToString
                            txtIndirizzo_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("Indirizzo2").ToString
                            txtCittà_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("Città2").ToString
                            txtProvincia_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("Provincia2").ToString
                            txtCap_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("CAP2").ToString
                            cmbNazione_D2.Text = dsDestDiversa.Tables(0).Rows(iDest)("Nazione2").ToString

                        Next iDest

                    Else

                        ' A customer with no destination records falls back to the registered
                        ' address, even if IDDestinazionePred is set.
                        txtRagSociale_D2.Text = NomeCliente
                        txtIndirizzo_D2.Text = strIndirizzi1
                        txtCittà_D2.Text = strIndirizzi2
                        txtProvincia_D2.Text = strIndirizzi3
                        txtCap_D2.Text = strIndirizzi4
                        cmbNazione_D2.Text = dsClienteInModifica.Tables(0).Rows(i)("Nazione").ToString

                    End If

                End If      '-------> FINE controllo selezione automatica 1° record indir.destin.merce

            Next i

            lnkApriSkDestinatario.Visible = True

        Else
            ' This also resets intIDCliente to 0 and hides the link.
            PulisciCampiCliente()

        End If

        ' Runs on both paths with the ID that was passed in, so the open-items view is refreshed
        ' even when the customer fields were just cleared.
        FiltraPartiteAperte(intIDCliente, False)

    End Sub

    ''' <summary>
    ''' Copies the vehicle values, as passed, into the vehicle boxes. Nothing is validated or looked
    ''' up, and the ID stays a string.
    ''' </summary>
    Public Sub FiltraDatiAuto(ByVal IDVeicoloCliente As String, ByVal strMarca As String, ByVal strModelloAuto As String, ByVal strTarga As String, _
                              ByVal strKMPercorsi As String, ByVal strTelaio As String)
        txtIDVeicoloCliente.Text = IDVeicoloCliente
        cmbMarca.Text = strMarca
        txtModelloAuto.Text = strModelloAuto
        txtTarga.Text = strTarga
        txtKMPercorsi.Text = strKMPercorsi
        txtTelaio.Text = strTelaio
    End Sub

    ''' <summary>
    ''' Resets the shared selection ID and remembers the current text, then opens the lookup form.
    ''' The combo is repopulated afterwards so new entries appear, and this can change its text. If
    ''' no element was chosen, the remembered text is put back; otherwise the chosen ID is selected.
    ''' Any exception is swallowed, leaving the combo as it is.
    ''' </summary>
    Private Sub btnAMezzo_Click(sender As Object, e As EventArgs) Handles btnAMezzo.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = cmbAMezzo.Text

            visSpedizioneAMezzo()
            PopolaCmbAMezzo()

            ' For an Integer, Nothing equals 0, so both tests check the same thing.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    cmbAMezzo.Text = vbNullString
                Else
                    cmbAMezzo.Text = SelezPrecedente
                End If
            Else
                cmbAMezzo.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same select-or-restore sequence as btnAMezzo_Click, applied to the document reason combo.
    ''' </summary>
    Private Sub btnCausale_Click(sender As Object, e As EventArgs) Handles btnCausale.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = cmbCausale.Text

            visCausale()
            PopolaCmbCausale()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    cmbCausale.Text = vbNullString
                Else
                    cmbCausale.Text = SelezPrecedente
                End If
            Else
                cmbCausale.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same select-or-restore sequence, applied to the port combo.
    ''' </summary>
    Private Sub btnPorto_Click(sender As Object, e As EventArgs) Handles btnPorto.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = cmbPorto.Text

            visPorto()
            PopolaCmbPorto()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    cmbPorto.Text = vbNullString
                Else
                    cmbPorto.Text = SelezPrecedente
                End If
            Else
                cmbPorto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same select-or-restore sequence, applied to the goods appearance combo.
    ''' </summary>
    Private Sub btnAspetto_Click(sender As Object, e As EventArgs) Handles btnAspetto.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = cmbAspetto.Text

            visAspettoBeni()
            PopolaCmbAspetto()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    cmbAspetto.Text = vbNullString
                Else
                    cmbAspetto.Text = SelezPrecedente
                End If
            Else
                cmbAspetto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the notes dialog modally. A chosen ID is resolved to its text through
    ''' SQL_FiltraInTabNoteDocumento, and that text replaces the general notes. With no choice, the
    ''' previous text is restored in trimmed form.
    ''' </summary>
    Private Sub btnNoteDoc_Click(sender As Object, e As EventArgs) Handles btnNoteDoc.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = Trim(txtNoteGeneriche.Text)
            DlgNoteDocumenti.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    txtNoteGeneriche.Text = vbNullString
                Else
                    txtNoteGeneriche.Text = SelezPrecedente
                End If
            Else
                Dim stringa As String = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGeneriche.Text = Trim(stringa)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the general notes, but resolved through SQL_FiltraInTabNotePieDiPagina into the
    ''' footer box.
    ''' </summary>
    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click
        Try
            intElementoSel = 0
            Dim SelezPrecedente As String = Trim(cmbNotePieDiPagina.Text)
            DlgNotePieDiPagina.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(SelezPrecedente) = 0 Then
                    cmbNotePieDiPagina.Text = vbNullString
                Else
                    cmbNotePieDiPagina.Text = SelezPrecedente
                End If
            Else
                Dim stringa As String = SQL_FiltraInTabNotePieDiPagina(intElementoSel)
                cmbNotePieDiPagina.Text = Trim(stringa)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when Registra is True and the grid has rows. Answering No keeps
    ''' the current document untouched; every other path calls NuovoDocumento straight away.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click

        If Registra = True Then

            If dgDettagli.Rows.Count > 0 Then
                Dim rsp As DialogResult = MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", _
                    My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)


                If rsp = DialogResult.Yes Then
                    NuovoDocumento()
                Else
                    Exit Sub
                End If
            Else
                NuovoDocumento()
            End If

        Else
            NuovoDocumento()
        End If

    End Sub

    ''' <summary>
    ''' Selects the description cell of the given row, then marks the current row as selected. The
    ''' index must be a valid row of dgDettagli.
    ''' </summary>
    Public Sub SelezionaRigaInserita(ByVal intIDIndice As Integer)
        dgDettagli(nCol_Descrizione, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True
    End Sub

    Private Sub btnArticoli_Click(sender As Object, e As EventArgs) Handles btnArticoli.Click
        ' Focus goes back to the button once insertion returns.
        InserisciArticoli()
        btnArticoli.Focus()
    End Sub

    ''' <summary>
    ''' Insertion requires a customer. CollectionArtInDoc is emptied first, so AggiornaDataGrid only
    ''' sees articles picked in this session. Type 14 opens the selection with price list 0; other
    ''' types pass the selected price list.
    ''' </summary>
    Public Sub InserisciArticoli()
        'Riprende la Form in stato di modifica dell'anagrafica e la imposta sul documento

        Dim Senderform As Form = Me
        If VerificaInserimentoNominativo() = False Then Exit Sub

        CollectionArtInDoc.Clear()

        If intTipoDocumento = 14 Then

            visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, 0, Nothing, Nothing)

        Else

            Dim IDListino As Integer = Convert.ToInt32(cmbListino.SelectedValue)
            visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, IDListino, Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Single-article path: a zero ID is ignored, otherwise the article is handed to
    ''' VerificaTipologiaArt with its warehouse and quantity.
    ''' </summary>
    Public Sub InsArticoloSelezionato(ByVal QtaInsArticolo As Single, ByVal intIDMag As Integer, ByVal intIDArt As Integer)

        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = vbNullString Then Exit Sub

        VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)

    End Sub

    ''' <summary>
    ''' When CollectionArtInDoc is empty, only the given article is inserted. Otherwise intIDArt is
    ''' ignored and every collected ID is inserted with the same warehouse and quantity. For
    ''' example, a collection {5, 8} with quantity 2 makes the calls VerificaTipologiaArt(5, mag, 2)
    ''' and VerificaTipologiaArt(8, mag, 2).
    ''' </summary>
    Public Sub AggiornaDataGrid(ByVal QtaInsArticolo As Single, ByVal intIDMag As Integer, ByVal intIDArt As Integer)

        intIDArticolo = intIDArt

        If intIDArticolo = 0 Or intIDArticolo = vbNullString Then Exit Sub

        If CollectionArtInDoc.Count = 0 Then
            VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
        Else
            For Each arg In CollectionArtInDoc
                intIDArticolo = arg
                VerificaTipologiaArt(intIDArticolo, intIDMag, QtaInsArticolo)
            Next
        End If

    End Sub

    ''' <summary>
    ''' The package count is recomputed after the deletion attempt, whether or not a row was
    ''' actually removed.
    ''' </summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        EliminaRiga()
        CalcNumColli()
    End Sub

    ''' <summary>
    ''' Removes the current grid row after confirmation, then rebuilds totals and instalments. Any
    ''' exception is swallowed silently.
    ''' </summary>
    Public Sub EliminaRiga()

        Try

            If dgDettagli.RowCount = 0 Then Exit Sub

            If dgDettagli.CurrentCell Is Nothing = True Then
                MessageBoxAutoClose.Show("Riga non selezionata.", "attenzione")
                Exit Sub
            End If

            'Seleziona la cella nella colonna con dimensione massima
            Dim count As Integer = dgDettagli.CurrentCell.RowIndex

            ' Re-selects the description cell of the current row and then the whole row, so that
            ' the row being confirmed is highlighted.
            dgDettagli(nCol_Descrizione, count).Selected = True
            dgDettagli.CurrentRow.Selected = True

            If dgDettagli.CurrentRow.Selected = False Then
                MessageBoxAutoClose.Show("Riga non selezionata.", "attenzione")
                Exit Sub
            End If

            Dim result As DialogResult = MessageBox.Show("Vuoi eliminare la riga selezionata?", _
                My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = DialogResult.Yes Then

                ' The row is removed by the index saved before the dialog opened.
                dgDettagli.Rows.RemoveAt(count)

                ' When the last row goes, the instalments are cleared too, so the next test takes
                ' the totals-and-balance path.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                ' With no instalments, totals and then the balance are recomputed. With
                ' instalments, totals are recomputed first; then, if Registra is True, the
                ' instalments are rebuilt, otherwise only the balance is recomputed.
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
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Drops the current customer: the ID is zeroed, the name is cleared and the customer fields
    ''' are reset. Errors are ignored.
    ''' </summary>
    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            intIDCliente = 0
            txtNomInModifica.Text = vbNullString
            PulisciCampiCliente()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the registered, delivery and e-invoice fields, and sets the delivery name to "IDEM".
    ''' Agent, price list, payment, carrier, discount and the registered nation box are left
    ''' untouched. intIDCliente is zeroed and the link is hidden.
    ''' </summary>
    Public Sub PulisciCampiCliente()

        txtIDAnagrafica.Text = vbNullString
        txtIDTipologiaSoggetto.Text = vbNullString
        txtTipoContatto.Text = vbNullString
        txtRagSoc_D.Text = vbNullString
        txtIndirizzo_D.Text = vbNullString
        txtCittà_D.Text = vbNullString
        txtProvincia_D.Text = vbNullString
        txtCap_D.Text = vbNullString
        txtPIVA_D.Text = vbNullString
        txtCF_D.Text = vbNullString
        txtRagSociale_D2.Text = "IDEM"
        txtIndirizzo_D2.Text = vbNullString
        txtCittà_D2.Text = vbNullString
        txtProvincia_D2.Text = vbNullString
        txtCap_D2.Text = vbNullString
        txtCodNazione_Committente.Text = vbNullString
        txtCodiceDestinatario.Text = vbNullString
        txtPEC.Text = vbNullString
        cmbNazione_D2.Text = vbNullString

        intIDCliente = 0
        lnkApriSkDestinatario.Visible = False
    End Sub

    ''' <summary>
    ''' Requires a customer, whose ID is read from txtIDAnagrafica. An empty document ID is passed
    ''' as 0. The document year is taken from DataDoc, and the insertion is opened as "Ricavo".
    ''' </summary>
    Private Sub btnInsManuale_Click(sender As Object, e As EventArgs) Handles btnInsManuale.Click
        If VerificaInserimentoNominativo() = False Then Exit Sub

        Dim Senderform As Form = Me
        Dim IDCliente As Integer = Convert.ToInt32(txtIDAnagrafica.Text)
        Dim IDDocumento As Integer

        If Len2(txtIDDoc.Text) = 0 Then
            IDDocumento = 0
        Else
            IDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If


        ' The picker text is converted to a Date. The result is also kept in DataDocumento for the
        ' expenses form.
        DataDocumento = DataDoc.Text
        intAnnoDocumento = Convert.ToInt32(DataDocumento.Year)

        InsLiberoArticoli(Me, IDDocumento, intTipoDocumento, "Ricavo", IDCliente, intAnnoDocumento)

    End Sub

    ''' <summary>
    ''' Requires a customer. The per-customer article list is given this form as owner, loaded with
    ''' the customer ID and document type, and shown modally.
    ''' </summary>
    Private Sub btnArticoliCLiente_Click(sender As Object, e As EventArgs) Handles btnArticoliCLiente.Click

        If VerificaInserimentoNominativo() = False Then Exit Sub

        Dim Senderform As Form = Me

        Dim Form_DatiArtCliente As New ElencoArtPerCLiente
        Form_DatiArtCliente.Owner = Me
        Form_DatiArtCliente.caricaDati(Convert.ToInt32(txtIDAnagrafica.Text))
        Form_DatiArtCliente.DocAttivo(intTipoDocumento)
        Form_DatiArtCliente.ShowDialog()

    End Sub


    ''' <summary>
    ''' Requires a customer. An empty document ID becomes 0, and the expenses form is opened with
    ''' the insert button visible, plus the document ID, type and DataDocumento.
    ''' </summary>
    Private Sub btnSpeseC_Click(sender As Object, e As EventArgs) Handles btnSpeseC.Click
        If VerificaInserimentoNominativo() = False Then Exit Sub

        Dim IDDocumento As Integer

        If Len2(txtIDDoc.Text) = 0 Then
            IDDocumento = 0
        Else
            IDDocumento = Convert.ToInt32(txtIDDoc.Text)
        End If

        Dim F As New Form_SpeseCalcolate
        F.Owner = Me
        'Assegna True al pulsante di inserimento dell'articolo in Documento
        F.btnAggiungiInDoc.Visible = True
        DataDocumento = DataDoc.Text
        F.DocAttivo(IDDocumento, intTipoDocumento, DataDocumento)
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both total boxes must hold text that CDec can convert. The withholding is recomputed from
    ''' imponibile and ivato, and then the instalments are refreshed according to Registra.
    ''' </summary>
    Private Sub btnRicalcolaRitenuta_Click(sender As Object, e As EventArgs) Handles btnRicalcolaRitenuta.Click
        CalcolaRitAcconto(CDec(txtTotImponibile.Text), CDec(txtTotIvato.Text))

        If Registra = True Then
            InserisciRateInCollection(False, False)
        Else
            RicalcolaSaldoPagamenti()
        End If

    End Sub

    ''' <summary>
    ''' The reminder appears only when a click ticks the box. Unticking shows nothing.
    ''' </summary>
    Private Sub opzRitenutaAcconto_Click(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.Click
        If opzRitenutaAcconto.Checked = True Then
            MessageBox.Show("Specificare per quali righe si desidera applicare la ritenuta d'acconto.  " & vbNewLine & vbNewLine & _
                            "Attivare/Disattivare attraverso il flag sulle righe del documento (colonna Rit.Acconto).", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

    ''' <summary>
    ''' Fires on every change, including ones set from code. The row-level withholding check runs
    ''' first, then the instalments are refreshed according to Registra.
    ''' </summary>
    Private Sub opzRitenutaAcconto_CheckedChanged(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.CheckedChanged

        VerificaRitAccontoSelezionata()

        If Registra = True Then
            InserisciRateInCollection(False, False)
        Else
            RicalcolaSaldoPagamenti()
        End If
    End Sub


End Class
