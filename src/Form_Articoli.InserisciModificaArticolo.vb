Imports System.Data
Imports System.Data.SqlClient
Imports Saraff.Twain
Imports System.IO
Imports System.Linq

Imports Zen.Barcode

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Form-level copy of the trimmed cover-image source path, set on every save before attachments
    ''' are copied.
    ''' </summary>
    Dim str_PathFileAllegato As String
    ''' <summary>
    ''' Barcode counter value. When it is not zero, each save writes it to
    ''' TAB_PARAMETRI.LastCountBarcode; zero means there is nothing to save.
    ''' </summary>
    Dim intLastCountBarcode As Integer

    ''' <summary>
    ''' Normalises the description when the box loses focus, and writes it back only if it actually
    ''' changed.
    ''' </summary>
    Private Sub txtDescrizione_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            WhiteColor(txtDescrizione)

            ' Setting Text below could fire events that lead back here; the flag makes any such
            ' nested call return without normalising again.
            If _normalizzazioneDescrizioneArticoloInCorso Then Exit Sub

            _normalizzazioneDescrizioneArticoloInCorso = True

            Dim descrizioneNormalizzata As String = NormalizzaDescrizioneArticolo(txtDescrizione.Text)

            If txtDescrizione.Text <> descrizioneNormalizzata Then
                txtDescrizione.Text = descrizioneNormalizzata
                ' Replacing Text resets the caret, so it is moved to the end to keep the user's
                ' position natural.
                txtDescrizione.SelectionStart = txtDescrizione.TextLength
            End If
        Catch ex As Exception
            ' Failures are only reported to the user; the description is left as it was.
            MessageBox.Show("Errore durante la normalizzazione della descrizione articolo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            _normalizzazioneDescrizioneArticoloInCorso = False
        End Try
    End Sub


    ''' <summary>
    ''' Saves the form as either a new article (Registra True) or an update of the article whose ID
    ''' is in txtIDArticolo. Both paths run duplicate checks first, then write the article, its
    ''' barcode row, price lists and kit components, and refresh the dependent views. Every early
    ''' Exit Sub leaves the database untouched except where noted below.
    ''' </summary>
    Public Sub InserisciModificaArticolo()
        Try

            ' The description is normalised before verificaInserimento, so the validation sees the
            ' same text that will be saved.
            txtDescrizione.Text = NormalizzaDescrizioneArticolo(txtDescrizione.Text)

            verificaInserimento()

            ' Validation failure ends the save silently here; verificaInserimento is responsible
            ' for telling the user what is wrong.
            If campiOK = False Then Exit Sub

            campiOK = True

            Dim sngPeso As Single
            Dim strPathFileAllegato As String
            Dim strNomeFileAllegato As String
            Dim strUmPeso As String
            Dim strUm As String
            Dim intIDTipologiaArticolo As Integer
            Dim sngProvvigione As Single
            Dim strCodiceArticolo As String
            Dim strCodMultiplo As String
            Dim strBarcode As String
            Dim strDescrizione As String
            Dim strIDContoAcq As Integer
            Dim strNoteArticolo As String
            Dim sngQtaMin As Single
            Dim sngQtaRiordino As Single
            Dim Cod_Iva As Integer
            Dim DescrIva As String
            Dim AliqIva As Decimal
            Dim sngListino As Single
            Dim strIDTipoDiTaglia As Integer
            Dim strIDCatArticolo As Integer
            Dim strIDFornitore As Integer
            Dim intID_ContoVend As Integer
            Dim strMarcaArticolo As String
            Dim strNomeFileAllegatoScheda As String
            Dim sngPrezzoAcquisto As Single
            Dim strCampoLibero1 As String
            Dim strCampoLibero2 As String
            Dim dblEcoContributo As Single
            Dim dblSconto As Double
            Dim sngSc1 As Single
            Dim sngSc2 As Single
            Dim sngSc3 As Single
            Dim sngScForn1 As Single
            Dim sngScForn2 As Single
            Dim sngScForn3 As Single
            Dim decPrzUltimoAcq As Decimal
            Dim strNomeConto As String = ""
            Dim decPrzEcoContrib As Decimal
            Dim dblIVAEcoContrib As Double
            Dim decPrzUltimoAcqIva As Decimal
            Dim intIDRilevamento As Integer?
            Dim decImpRilevamento As Decimal?
            Dim strCodArtSostituito As String
            Dim strModell As String
            Dim strMarcaVeicolo As String
            Dim strTipo As String
            Dim strSerie As String

            ' Codes and barcode are trimmed, so "  AB100 " is saved and checked for duplicates as
            ' "AB100".
            strCodiceArticolo = Trim(txtCodArticolo.Text)
            strBarcode = Trim(txtBarcode.Text)
            strDescrizione = NormalizzaDescrizioneArticolo(txtDescrizione.Text)
            strUm = Trim(cmbUM.Text)
            strUmPeso = Trim(cmbUmPeso.Text)
            ' The typology combo text is turned into an ID. That ID later decides the branches for
            ' typology 4 (sizes and colours grid) and typology 5 (no size update or movement
            ' panel).
            intIDTipologiaArticolo = RIcavaIDTipologiaArt(Trim(cmbTipologiaArticolo.Text))

            ' This pattern repeats for the optional text fields: an empty field becomes "" and
            ' anything else is trimmed, so nothing is ever passed on as Nothing except the
            ' replaced code.
            If Len2(txtModello.Text) = 0 Then
                strModell = ""
            Else
                strModell = Trim(txtModello.Text)
            End If

            If Len2(cmbMarcaVeicolo.Text) = 0 Then
                strMarcaVeicolo = ""
            Else
                strMarcaVeicolo = Trim(cmbMarcaVeicolo.Text)
            End If

            If Len2(txtTipo.Text) = 0 Then
                strTipo = ""
            Else
                strTipo = Trim(txtTipo.Text)
            End If

            If Len2(txtSerie.Text) = 0 Then
                strSerie = ""
            Else
                strSerie = Trim(txtSerie.Text)
            End If


            If Len2(txtCodMultiplo.Text) = 0 Then
                strCodMultiplo = ""
            Else
                strCodMultiplo = Trim(txtCodMultiplo.Text)
            End If

            ' Numeric boxes go through DbDecimal and then Single. The commission is also written
            ' back to the box formatted with two decimals in the current culture, for example 5
            ' shows as 5,00 under Italian settings.
            sngProvvigione = Convert.ToSingle(DbDecimal(txtProvvigione.Text))
            txtProvvigione.Text = sngProvvigione.ToString("N2")

            strNoteArticolo = Trim(txtNoteArticolo.Text)
            strCampoLibero1 = Trim(txtCampoLibero1.Text)
            strCampoLibero2 = Trim(txtCampoLibero2.Text)
            sngQtaMin = Convert.ToSingle(DbDecimal(txtQtàMinima.Text))
            sngQtaRiordino = Convert.ToSingle(DbDecimal(txtQtàRiordino.Text))
            ' The VAT code comes from the combo's selected value; its rate is then looked up in
            ' the database and passed to both save routines.
            Cod_Iva = ValoreSelezionatoComboInteger(cmbCodiceIVA)
            DescrIva = ""
            AliqIva = SQL_RicavaAliqIva(Cod_Iva)

            If Len2(cmbMarcaArticolo.Text) = 0 Then
                strMarcaArticolo = ""
            Else
                strMarcaArticolo = Trim(cmbMarcaArticolo.Text)
            End If
            strIDTipoDiTaglia = ValoreSelezionatoComboInteger(cmbTipoDiTaglia)
            strIDCatArticolo = ValoreSelezionatoComboInteger(cmbCat)
            ' Account IDs are taken from text boxes through DbInteger, not from combos.
            intID_ContoVend = DbInteger(txtIDContoVendita.Text)
            strIDContoAcq = DbInteger(txtIDcontoAcq.Text)
            ' Convert.ToSingle keeps about seven significant digits, so a purchase price of
            ' 12345.6789 is stored as roughly 12345.68. The last-purchase price below stays
            ' Decimal throughout.
            sngPrezzoAcquisto = Convert.ToSingle(DbDecimal(txtPrzAcq4Dec.Text))
            dblEcoContributo = Convert.ToSingle(DbDecimal(txtEcoContributo.Text))

            If Len2(txtCodArtSostituito.Text) = 0 Then
                ' Unlike the other optional fields, an empty replaced code is passed as Nothing
                ' rather than "".
                strCodArtSostituito = Nothing
            Else
                strCodArtSostituito = Trim(txtCodArtSostituito.Text)
            End If
            sngSc1 = Convert.ToSingle(DbDecimal(txtSc1.Text))
            sngSc2 = Convert.ToSingle(DbDecimal(txtSc2.Text))
            sngSc3 = Convert.ToSingle(DbDecimal(txtSc3.Text))

            sngScForn1 = Convert.ToSingle(DbDecimal(txtScForn1.Text))
            sngScForn2 = Convert.ToSingle(DbDecimal(txtScForn2.Text))
            sngScForn3 = Convert.ToSingle(DbDecimal(txtScForn3.Text))

            decPrzUltimoAcq = DbDecimal(txtPrzSc4Dec.Text)
            ' The VAT-inclusive last-purchase price is derived from the net price and the VAT
            ' code, and both values are saved.
            decPrzUltimoAcqIva = CalcoloIVA(decPrzUltimoAcq, Cod_Iva)

            sngPeso = Convert.ToSingle(DbDecimal(txtPeso.Text))

            ' Tells the save routines whether the associated-elements grid holds any rows when the
            ' save starts.
            Dim dgTaglieEColoriHasRows As Boolean = dgElementiArtAss.RowCount <> 0

            If Len2(txtPathFIleImmagine_Cover.Text) = 0 Then
                strPathFileAllegato = ""
            Else
                strPathFileAllegato = Trim(txtPathFIleImmagine_Cover.Text)
            End If
            If Len2(txtNomeFileImmagine_Cover.Text) = 0 Then
                strNomeFileAllegato = ""
            Else
                strNomeFileAllegato = Trim(txtNomeFileImmagine_Cover.Text)
            End If
            ' The trimmed source path is also kept in the form-level field for use outside this
            ' method.
            str_PathFileAllegato = strPathFileAllegato

            ' The returned mode decides where cover images go. "NoCopia" copies nothing, "Locale"
            ' copies under the application folder, and "Personalizzato" uses the configured
            ' folder; any other value also copies nothing.
            Dim PathAllegatiArticoli As String = _tipologiaPathArticoli()

            If PathAllegatiArticoli <> "NoCopia" Then

                If PathAllegatiArticoli = "Locale" Then

                    ' For example, with strCartellaArchivio = "Archivio" the target is
                    ' <application folder>\Archivio\AllegatiArticoli, created on first use.
                    Dim path As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiArticoli"

                    If Directory.Exists(path) = False Then
                        Directory.CreateDirectory(path)
                    End If


                    ' A copy needs both a source path and a file name. A file already present in
                    ' the target folder is kept as is, and a missing source file is skipped
                    ' without any message.
                    If Len2(strPathFileAllegato) <> 0 And Len2(strNomeFileAllegato) <> 0 Then

                        If File.Exists(path & "\" & strNomeFileAllegato) Then
                        Else
                            If File.Exists(strPathFileAllegato) Then
                                File.Copy(strPathFileAllegato, path & "\" & strNomeFileAllegato, True)
                            End If

                        End If

                    End If

                ElseIf PathAllegatiArticoli = "Personalizzato" Then

                    ' Same copy rules as the local case, but the destination folder comes from
                    ' _pathAllegatiArticoli.
                    Dim path As String = _pathAllegatiArticoli()

                    If Directory.Exists(path) = False Then
                        Directory.CreateDirectory(path)
                    End If


                    If Len2(strPathFileAllegato) <> 0 And Len2(strNomeFileAllegato) <> 0 Then

                        If File.Exists(path & "\" & strNomeFileAllegato) Then
                        Else
                            If File.Exists(strPathFileAllegato) Then
                                File.Copy(strPathFileAllegato, path & "\" & strNomeFileAllegato, True)
                            End If
                        End If

                    End If

                End If

            End If


            ' Passed unchanged as False to both the insert and the update routine.
            Dim NoLimit As Boolean = False


            Dim varIDMagAssociato As Integer

            ' Index 0 of the warehouse combo means no associated warehouse and is saved as ID 0;
            ' any other choice is looked up by its displayed name.
            If cmbMagAssociato.SelectedIndex = 0 Then
                varIDMagAssociato = 0
            Else
                varIDMagAssociato = SQL_RicavaIDMagazzino(cmbMagAssociato.Text)
            End If


            If Registra = True Then

                ' The insert-count limit is checked before any duplicate test or write. When it is
                ' exceeded, a message is shown, the browser launch is attempted with any failure
                ' ignored, and nothing is saved.
                If LimiteMaxInserimentoSuperatoArticoli() = True Then
                    MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf & "Per acquistare la versione completa contattare Studio Esempio " & vbCrLf & "email: info@studioesempio.example" & vbCrLf & "sito web: http://www.studioesempio.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Try
                        System.Diagnostics.Process.Start("http://www.studioesempio.example")
                    Catch ex As Exception

                    End Try
                    Exit Sub
                End If

                ' For a new article no ID exists yet, so Nothing is passed; the article brand text
                ' is passed along with the code.
                If SQL_VerEsistenzaCodArt(strCodiceArticolo, Nothing, cmbMarcaArticolo.Text) = True Then
                    MessageBoxAutoClose.Show("Codice Articolo esistente!", "attenzione")
                    txtCodArticolo.Focus()
                    Exit Sub
                End If

                If SQL_VerEsistenzaCodArt(txtCodArtSostituito.Text, Nothing, cmbMarcaArticolo.Text) = True Then
                    MessageBoxAutoClose.Show("Codice Articolo Sostituito esistente!", "attenzione")
                    txtCodArtSostituito.Focus()
                    Exit Sub
                End If

                ' The barcode is also checked against every existing article before insert; a
                ' match stops the save and puts focus on the barcode box.
                If SQL_verEsistenzaBarcode(txtBarcode.Text, Nothing) = True Then
                    MessageBoxAutoClose.Show("Codice a Barre esistente!", "attenzione")
                    txtBarcode.Focus()
                    Exit Sub
                End If


                ' A quantity in the quick-load box needs ConsentiCaricoVeloce to return True;
                ' otherwise the whole insert is abandoned.
                If Len2(txtQtaCaricoIniziale.Text) <> 0 Then
                    If ConsentiCaricoVeloce() = False Then
                        Exit Sub
                    End If

                End If

                Me.Cursor = Cursors.WaitCursor
                attendere.Show()

                ' Arguments are positional and follow this routine's own signature. The literal 0,
                ' 0.0F and "" values fill fixed slots, and the update call below uses a different
                ' order (for example, DescrIva comes before the discounts there), so argument
                ' lists cannot be copied between the two calls.
                intIDArticolo = SQL_Registra_ARTICOLO(intIDTipologiaArticolo,
                                                      strCodiceArticolo,
                                                      strCodArtSostituito,
                                            Trim(txtCodFornitore.Text),
                                            strIDCatArticolo,
                                             strDescrizione,
                                             strUm,
                                             Cod_Iva, 0, sngPrezzoAcquisto,
                                             CalcoloIVA(sngPrezzoAcquisto, Cod_Iva),
                                             strBarcode,
                                             strNoteArticolo,
                                             sngQtaMin,
                                             dgTaglieEColoriHasRows,
                                             "",
                                             "",
                                             Trim(txtMisure.Text),
                                             sngProvvigione,
                                             strIDContoAcq,
                                             intID_ContoVend,
                                             strCampoLibero1,
                                             strCampoLibero2,
                                             dblEcoContributo,
                                             0.0F,
                                             sngSc1,
                                             sngSc2,
                                             sngSc3,
                                             DescrIva,
                                             AliqIva,
                                             sngPeso,
                                             strPathFileAllegato,
                                             strUmPeso,
                                             strIDTipoDiTaglia,
                                             sngScForn1,
                                             sngScForn2,
                                             sngScForn3,
                                             decPrzUltimoAcq,
                                             decPrzUltimoAcqIva,
                                             "",
                                             strNomeFileAllegato,
                                             NoLimit,
                                             strModell,
                                             strMarcaVeicolo,
                                             strTipo,
                                             strSerie,
                                             strCodMultiplo,
                                             varIDMagAssociato,
                                             sngQtaRiordino,
                                             strMarcaArticolo,
                                             "",
                                             Nothing)

                ' Putting the new ID in the text box is what lets the next save, now in update
                ' mode, find this article.
                txtIDArticolo.Text = intIDArticolo

                ' The main barcode of a new article is always added to BARCODE_VARIANTI, even when
                ' it is empty.
                Sql_InserisciInTabBARCODE_VARIANTI_Articoli(intIDArticolo, strBarcode)

                If intLastCountBarcode <> 0 Then

                    cl._sql_comando_BelbeRel(String.Format("UPDATE TAB_PARAMETRI SET LastCountBarcode = {0}", intLastCountBarcode))

                End If


                ' Kit components are written only when the grid has rows, and only after the
                ' article ID exists.
                If dgElementiArtAss.RowCount <> 0 Then
                    Call RegistraElementiProdAssemblato(intIDArticolo)
                End If


                ' Order matters here: the total count is refreshed, the dataset is reloaded on the
                ' new ID, and then the price lists are created using the VAT code.
                ConteggioTotArticoli()

                filldatasetandview(intIDArticolo)

                RegistraPrezziListino(intIDArticolo, Cod_Iva)

                ' For every typology except 5, the size type is refreshed and the movements panel
                ' and quick-load button are made available.
                If intIDTipologiaArticolo <> 5 Then
                    AggiornaTipoTaglieSelezionata()
                    panMovimentiArticolo.Enabled = True
                    btnCaricoRapido.Visible = True
                End If

                Me.Cursor = Cursors.Default
                Attendere.Close()
                MessageBoxAutoClose.Show("Registrazione articolo effettuata!", "info")
                btnRegArt.Text = "Modifica"
                Me.MnuInseriscieDuplica.Text = "Duplica"
                lblFornitore.Text = " Ultimo Fornitore"
                ' Switching to update mode means a second click on the save button modifies this
                ' article instead of inserting a copy.
                Registra = False

                ' When selezionaArt is open, this form's Owner is treated as that form and moved
                ' to its last row so the new article is shown.
                If VerificaFormAperto("selezionaArt") Then
                    CType(Me.Owner, selezionaArt).SpostaUltimaRiga()
                End If

            Else
                ' Update mode: the article ID comes from the text box filled when the article was
                ' loaded or inserted.
                intIDArticolo = DbInteger(txtIDArticolo.Text)

                Dim TipologiaRegistrata As Integer = SQL_RicavaIDTipologiaArticolo(intIDArticolo)

                ' Changing the typology of an article that already has stock movements asks for
                ' confirmation; movements are counted for the current company only.
                If TipologiaRegistrata <> intIDTipologiaArticolo Then

                    Dim cont As Integer
                    Dim strSqlCont As String
                    strSqlCont = String.Format("SELECT COUNT(*) FROM MovimentazioneArticoli WHERE IDAzienda = {0} AND IDArticolo = {1}", intIDAziendaCorrente, intIDArticolo)

                    cont = cl._sqlScalar_int(strSqlCont, Nothing)

                    If cont > 0 Then

                        If MessageBox.Show("Attenzione è stata modificata la tipologia dell'articolo " & vbCrLf _
                                           & "ma esistono dei movimenti associati. " & vbCrLf _
                                           & " " & vbCrLf _
                                           & "Confermi anche la modifica della tipologia? " & vbCrLf, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            ' Answering No puts the stored typology back into the combo, and the
                            ' ID is then derived again from the combo, so the original typology is
                            ' saved.
                            cmbTipologiaArticolo.Text = RIcavaNomeTipologiaArt(TipologiaRegistrata)
                        End If

                    End If

                End If

                intIDTipologiaArticolo = RIcavaIDTipologiaArt(Trim(cmbTipologiaArticolo.Text))


                ' Here the current ID is passed, unlike the insert branch, which passes Nothing.
                If SQL_verEsistenzaBarcode(txtBarcode.Text, intIDArticolo) = True Then
                    MessageBoxAutoClose.Show("Codice a Barre esistente!", "attenzione")
                    txtBarcode.Focus()
                    Exit Sub
                End If

                ' The barcode image is regenerated before the article-code checks below, so it
                ' happens even when one of them then ends the save.
                ProcedAggiornImgBarcode(intIDArticolo, Trim(txtBarcode.Text))


                If SQL_VerEsistenzaCodArt(strCodiceArticolo, intIDArticolo, cmbMarcaArticolo.Text) = True Then
                    MessageBoxAutoClose.Show("Codice Articolo esistente!", "attenzione")
                    txtCodArticolo.Focus()
                    Exit Sub
                End If

                If SQL_VerEsistenzaCodArt(txtCodArtSostituito.Text, intIDArticolo, cmbMarcaArticolo.Text) = True Then
                    MessageBoxAutoClose.Show("Codice Articolo sostituito esistente!", "attenzione")
                    txtCodArtSostituito.Focus()
                    Exit Sub
                End If


                Me.Cursor = Cursors.WaitCursor
                attendere.Show()

                ' The update writes every field at once. opzProdottoSfuso.Checked is passed here
                ' but not in the insert call.
                SQL_AggARTICOLI(intIDArticolo,
                             intIDTipologiaArticolo,
                             strCodiceArticolo,
                             strCodArtSostituito,
                            Trim(txtCodFornitore.Text),
                            strIDCatArticolo,
                             strDescrizione,
                             Trim(cmbUM.Text),
                             Cod_Iva,
                             sngPrezzoAcquisto,
                             CalcoloIVA(sngPrezzoAcquisto, Cod_Iva),
                             strBarcode,
                             strNoteArticolo,
                             sngQtaMin,
                             dgTaglieEColoriHasRows,
                             opzProdottoSfuso.Checked,
                             "",
                             "",
                             Trim(txtMisure.Text),
                             sngProvvigione,
                             strIDContoAcq,
                             intID_ContoVend,
                             strCampoLibero1,
                             strCampoLibero2,
                             dblEcoContributo,
                             DescrIva,
                             sngSc1,
                             sngSc2,
                             sngSc3,
                             AliqIva,
                             sngPeso,
                             strPathFileAllegato,
                             strUmPeso,
                             strIDTipoDiTaglia,
                             sngScForn1,
                             sngScForn2,
                             sngScForn3,
                             decPrzUltimoAcq,
                             decPrzUltimoAcqIva,
                             strNomeFileAllegato,
                             NoLimit,
                             strModell, strMarcaVeicolo,
                             strTipo, strSerie, strCodMultiplo, varIDMagAssociato, sngQtaRiordino, strMarcaArticolo, "",
                             Nothing)


                'confronto se il codice articolo è stato modificato


                'leggo il codice articolo salvato nel database
                Dim strCodArtRegistrato As String
                ' The code stored on the article's movement rows is compared with the new code;
                ' when both are non-empty and differ, all movement rows for this article ID take
                ' the new code. For example, AB-100 becomes AB-101 on every movement.
                strCodArtRegistrato = cl.sqlScalar_str(String.Format("SELECT CodiceArticolo FROM MovimentazioneArticoli WHERE IDArticolo = {0}", intIDArticolo))

                'controllo se il 2 codici sono diversi
                If Len2(strCodArtRegistrato) <> 0 And Len2(strCodiceArticolo) <> 0 Then
                    If Trim(strCodArtRegistrato) <> Trim(strCodiceArticolo) Then
                        'ho trovato una variazione e metto in database la variazione
                        cl._sql_comando(String.Format("UPDATE MovimentazioneArticoli SET CodiceArticolo = '{0}' WHERE IDArticolo = {1}", Apici(strCodiceArticolo), intIDArticolo))

                    End If
                End If


                ' The COUNT(*) result read as a bit is True when an 'Articolo' barcode row exists. In that
                ' case the 'Articolo' row is overwritten, even with an empty barcode; otherwise a
                ' row is inserted only when the barcode is non-empty.
                If cl.sqlScalar_bit(String.Format("SELECT COUNT(*) FROM BARCODE_VARIANTI WHERE IDArticolo = {0} AND Tipologia = 'Articolo'", intIDArticolo)) = True Then
                    cl._sql_comando(String.Format("UPDATE BARCODE_VARIANTI SET [Barcode] = '{0}' WHERE IDArticolo = {1} AND Tipologia = 'Articolo'", Trim(Apici(strBarcode)), intIDArticolo))
                Else
                    If Len2(strBarcode) <> 0 Then
                        Sql_InserisciInTabBARCODE_VARIANTI_Articoli(intIDArticolo, strBarcode)
                    End If

                End If

                ' Same counter persistence as in insert mode, done after the barcode rows are
                ' written.
                If intLastCountBarcode <> 0 Then
                    cl._sql_comando_BelbeRel(String.Format("UPDATE TAB_PARAMETRI SET LastCountBarcode = {0}", intLastCountBarcode))
                End If


                ' Update mode modifies existing price lists, whereas insert mode creates them.
                ModificaPrezziListino(intIDArticolo, Cod_Iva)


                ' Stored components are deleted before the grid is registered again, which avoids
                ' duplicates. Both branches then clear the grid and reload it from the database,
                ' so it shows what was actually saved.
                If SQL_VerifEsistIDArtInARTICOLI_PROD(intIDArticolo) = True Then
                    SQL_EliminaInArticolo_Prod(intIDArticolo)
                    Call RegistraElementiProdAssemblato(intIDArticolo)
                    dgElementiArtAss.Rows.Clear()
                    FiltraArtAssemblXIDArticolo(intIDArticolo)
                Else
                    Call RegistraElementiProdAssemblato(intIDArticolo)
                    dgElementiArtAss.Rows.Clear()
                    FiltraArtAssemblXIDArticolo(intIDArticolo)

                End If

                ' Typology 4 reloads the sizes and colours grid for the size type held in
                ' txtIDTaglia.
                If intIDTipologiaArticolo = 4 Then
                    Dim sngIDTipoDiTagliaSelez As Integer
                    sngIDTipoDiTagliaSelez = DbInteger(txtIDTaglia.Text)
                    PopolaDgTaglieEColori(intIDArticolo, sngIDTipoDiTagliaSelez)
                End If

                ' The new purchase price, VAT code, code, description, category and typology are
                ' passed on to the ARTICOLI_PROD data. The sales and purchase report and the
                ' detail totals are then recalculated.
                SQL_AggiornaPrezzoInARTICOLI_PROD(intIDArticolo, sngPrezzoAcquisto, Cod_Iva, Trim(txtCodArticolo.Text), strDescrizione, strIDCatArticolo, intIDTipologiaArticolo)
                FiltraRapportoVenditeAcqXIDArt(intIDArticolo)
                CalcolaTotaliDett()

                Me.Cursor = Cursors.Default
                attendere.Close()
                MessageBoxAutoClose.Show("Variazione articolo effettuata", "Attenzione")
            End If

            ' Reached only after a complete insert or update; any early Exit Sub leaves the
            ' previous label unchanged.
            lblArticolo.Text = strDescrizione

        Catch ex As Exception
            ' Errors are reported with Err.Number and the method name and are not rethrown. The
            ' wait cursor is restored and the attendere window is closed first.
            Me.Cursor = Cursors.Default
            attendere.Close()
            MessageBoxAutoClose.Show(ex.Message & vbCrLf &
                                     "Codice errore: " & Err.Number & vbCrLf &
                                     "Sub InserisciModificaArticolo", "Attenzione")

        End Try
    End Sub

    ''' <summary>
    ''' Refills the model, type and series fields for the chosen vehicle make.
    ''' </summary>
    Private Sub cmbMarca_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If AttivaFiltroInCmb = 0 Then Exit Sub
            If cmbMarcaVeicolo Is Nothing Then Exit Sub
            ' Skips calls with no selection or a null value, and calls where SelectedValue is
            ' still a DataRowView, as happens with data binding before ValueMember takes effect.
            If cmbMarcaVeicolo.SelectedValue Is Nothing OrElse cmbMarcaVeicolo.SelectedValue Is DBNull.Value OrElse TypeOf cmbMarcaVeicolo.SelectedValue Is DataRowView Then Exit Sub

            PopolaTxtModelloArt()
            PopolaTxTipo()
            PopolaTxSerieArt()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dei dati collegati alla marca veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the article-code label when the article brand changes. Typed text with no selected
    ''' value still goes through; only the DataRowView state seen during binding is skipped.
    ''' </summary>
    Private Sub cmbMarcaArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMarcaArticolo.TextChanged
        Try
            If cmbMarcaArticolo Is Nothing Then Exit Sub
            If cmbMarcaArticolo.SelectedValue IsNot Nothing AndAlso TypeOf cmbMarcaArticolo.SelectedValue Is DataRowView Then Exit Sub

            gestioneLabelCodArt()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dell'etichetta codice articolo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
