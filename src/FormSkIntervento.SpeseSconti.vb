Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The empty-text check runs before the Enter test, so any key pressed while the code box is
    ''' empty only puts the focus back there. Enter then takes one of three paths, chosen by how
    ''' many articles have exactly this multiple code.
    ''' </summary>
    Private Sub txtCodMultiplo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodMultiplo.KeyDown
        If VerificaInserimentoNominativo() = False Then Exit Sub
        Dim intIDListino As Int32 = Convert.ToInt32(cmbListino.SelectedValue)
        If VerificaLunghezzaNulla.Len2(txtCodMultiplo.Text) = 0 Then
            txtCodMultiplo.Focus() : Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            ' intResult counts exact matches. Zero sends the user to a prefix search or to
            ' new-article registration. More than one opens the chooser on exact matches. Exactly
            ' one inserts the article straight away.
            Dim intResult As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(Mod_FunzioniSQL.Apici(txtCodMultiplo.Text)) & "'", Nothing)
            If intResult = 0 Then
                ' With no exact match, a LIKE query with a trailing % checks for codes that start
                ' with the typed text. For example, "AB1" would also find "AB12" and "AB1X". Only
                ' when that also finds nothing is the user offered a new article.
                If VariabiliGlobali.cl._sqlScalar_int(" SELECT COUNT(*) FROM  ARTICOLI WHERE CodiceMultiplo LIKE '" & Trim(Mod_FunzioniSQL.Apici(txtCodMultiplo.Text)) & "%'", Nothing) > 0 Then
                    Dim findart As New selezionaArt
                    findart.Owner = Me
                    findart.opzCheInizianoPer.Checked = True
                    findart.txtCodMultiplo.Text = txtCodMultiplo.Text
                    ' The chooser gets the document type, whether prices are VAT-inclusive, and
                    ' the selected price list, so the prices it shows fit this document.
                    findart.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, intIDListino, Nothing, Nothing)
                    findart.Text = My.Application.Info.Title & " - Elenco Articoli"
                    findart.saltaUltimoFocus = True
                    findart.txtCodMultiplo.Focus()
                    findart.ShowDialog()
                    txtCodMultiplo.Focus()
                Else
                    'INSERISCI NUOVO ARTICOLO
                    If MessageBox.Show("Codice Multiplo non trovato. " & vbCrLf &
                                       "Si desidera Registrare un Nuovo Articolo e inserirlo nel documento?" & vbCrLf &
                                       "Si: Registra e inserisci " & vbCrLf &
                                       "No: Chiudi", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        ' The trimmed code is kept before the article form opens, so it can be
                        ' prefilled into the new record.
                        Dim CodMnltTemp As String = Trim(txtCodMultiplo.Text)
                        Dim frmArticoli As New Form_Articoli
                        ' The article form opens only if verificaPrivilegi grants privilege 3 to
                        ' the connected user. Otherwise nothing happens.
                        If verificaPrivilegi(3, VariabiliGlobali.intIDUtenteConnesso) = True Then
                            frmArticoli.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                            frmArticoli.Owner = Me
                            ' AttivaFiltroInCmb is 0 while the combos are filled and the fields
                            ' cleared for a new article. It is set to 1 only afterwards.
                            frmArticoli.AttivaFiltroInCmb = 0
                            frmArticoli.PopolaComboBox()
                            frmArticoli.PulisciCampi()
                            frmArticoli.NuovoArticolo()
                            frmArticoli.AttivaFiltroInCmb = 1
                            frmArticoli.intTipoDocAttivo = intTipoDocumento
                            frmArticoli.txtCodMultiplo.Text = CodMnltTemp
                            ' bitInserimentoDaDoc and intTipoDocAttivo tell the article form that
                            ' it was opened from a document of this type.
                            frmArticoli.bitInserimentoDaDoc = True
                            frmArticoli.ShowDialog()
                        End If
                    End If
                End If
            ElseIf intResult > 1 Then 'Se ci sono più articoli con lo stesso codice multiplo
                Dim findart As New selezionaArt
                findart.Owner = Me
                ' Here the chooser starts in exact-match mode with the same code, because several
                ' articles share it and the user must pick one.
                findart.opzUgualeACodArt.Checked = True
                findart.txtCodMultiplo.Text = txtCodMultiplo.Text
                findart.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, intIDListino, Nothing, Nothing)
                findart.Text = My.Application.Info.Title & " - Elenco Articoli"
                findart.saltaUltimoFocus = True
                findart.txtCodMultiplo.Focus()
                findart.ShowDialog()
            Else
                'INSERIMENTO RAPIDO DA CODICE MULTIPLO
                Dim strCodMultiplo As String = Trim(txtCodMultiplo.Text)
                ' With exactly one match, the article ID is stored in the form's intIDArticolo
                ' field. The description is then read by that ID, and txtInserimentorapido fills
                ' the line from it.
                intIDArticolo = VariabiliGlobali.cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceMultiplo = '" & Trim(Mod_FunzioniSQL.Apici(txtCodMultiplo.Text)) & "'", Nothing)
                txtDescrArticolo.Text = Trim(VariabiliGlobali.cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))
                txtInserimentorapido(intIDArticolo)
                ' After a quick insert, focus goes to the quantity. txtFocusSu records
                ' "txtCodArticolo" as the control to return to.
                txtQta.Focus() : txtQta.Focus()
                txtFocusSu.Text = "txtCodArticolo"
            End If
        End If
    End Sub
    Private Sub btnAnteprimaOrdineLavoro_Click(sender As Object, e As EventArgs) Handles btnAnteprimaOrdineLavoro.Click
        ' An ID of 0 means the document has never been saved, so there is nothing to preview.
        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione") : Exit Sub
        End If
        Try
            ' The saved TotaleImponibile is compared with the one on screen. A difference means
            ' the form holds changes not yet saved, and the preview stops. If the query or the
            ' conversion throws, the check is skipped and the preview goes ahead.
            If VariabiliGlobali.cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione") : Exit Sub
            End If
        Catch ex As Exception

        End Try
        ' The visibility of the category column and the lot production-date option pass the form's
        ' current layout choices on to the printed work order. The date option is passed as 1 or
        ' 0.
        Dim opzCategoria As Boolean = dgDettagli.Columns("categoria").Visible
        Dim intOpzDataProduzione As Integer
        If opzDataProduzLotto.Checked = True Then intOpzDataProduzione = 1 Else intOpzDataProduzione = 0
        Dim PrezIvato = opzInsPrzIvato.Checked
        Dim form As New StampaDoc
        ' The work order is rendered with the "DocOrdineLavoro" layout and shown modally.
        form.StampaDocumento(intIDDoc, "DocOrdineLavoro", PrezIvato, intOpzDataProduzione, intTipoDocumento, Nothing, True, 0)
        form.ShowDialog()
    End Sub
    Private Sub btnStampaOrdineLavoro_Click(sender As Object, e As EventArgs) Handles btnStampaOrdineLavoro.Click
        ' This uses the same saved-document and unchanged-total checks as the preview. It then
        ' sends the document to printer selection instead of a viewer.
        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione") : Exit Sub
        End If
        Try
            If VariabiliGlobali.cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'") <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione") : Exit Sub
            End If
        Catch ex As Exception

        End Try
        Dim intOpzDataProduzione As Integer
        If opzDataProduzLotto.Checked = True Then intOpzDataProduzione = 1 Else intOpzDataProduzione = 0
        ' The ID is also written to the form's intIDDocumento field before the one-item collection
        ' is built from it.
        intIDDocumento = intIDDoc
        Dim PrezIvato = opzInsPrzIvato.Checked
        Dim cltProviderStampaDoc As Object
        ' ApriSceltaStampante receives the documents to print as a Collection. Here it holds only
        ' this document's ID.
        cltProviderStampaDoc = New Collection From {
            {intIDDocumento}
        }
        Call ApriSceltaStampante(Me, intTipoDocumento, cltProviderStampaDoc, intOpzDataProduzione, "DocOrdineLavoro")
    End Sub

    Private Sub txtDescrArticolo_MouseMove(sender As Object, e As MouseEventArgs) Handles txtDescrArticolo.MouseMove
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, VariabiliGlobali._PathGuida, HelpNavigator.Topic, "")
    End Sub
    Private Sub lblSpesapredefinita_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSpesapredefinita.LinkClicked
        ' The default charge is saved under a key made of "lblSpesapredefinita" and the document
        ' type, so each document type keeps its own default. For example, type 3 gives
        ' "lblSpesapredefinita3".
        Dim strTipoDoc As String = CStr(intTipoDocumento)
        'REGISTRAZIONE SPESA PREDEFINITA
        _Agg_StatoCampoTesto("lblSpesapredefinita" & strTipoDoc, Me.Name, txtIdSpesa.Text)

        ' Saving an empty charge ID clears the default. The message reports which of the two
        ' happened.
        If VerificaLunghezzaNulla.Len2(txtIdSpesa.Text) <> 0 Then
            MessageBoxAutoClose.Show("Spesa predefinita salvata correttamente.", "attenzione")
        Else
            MessageBoxAutoClose.Show("Spesa predefinita annullata.", "attenzione")
        End If
    End Sub
    Private Sub lmk_AnnullaSpesaAggintiva_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lmk_AnnullaSpesaAggintiva.LinkClicked
        ' Removing the extra charge empties its ID and description. It sets the rate, amount and
        ' tax to zero, with the same decimals used elsewhere.
        txtIdSpesa.Text = Nothing
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, 2)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        ' Totals are recomputed before the installments are rebuilt. Every handler that changes
        ' the charge or the discount keeps this same order.
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub
    Private Sub btnSpese_Click(sender As Object, e As EventArgs) Handles btnSpese.Click
        ' intElementoSel is a shared field that the charge list sets to the chosen ID. It is reset
        ' first, so a 0 afterwards means nothing was chosen.
        intElementoSel = 0
        Dim intIdSpesa As Integer

        ' The current charge values are saved before the list opens. If no choice is made, they
        ' are written back and reformatted, so the charge stays as it was.
        Dim strDescrSpesa As String = Trim(txtSpesa.Text)
        Dim dcSpesa As Decimal = CDec(txtImportoSpese.Text)
        Dim dcAliq As Decimal = CDec(txtAliqIvaSpesa.Text)
        Dim dcImposta As Decimal = CDec(txtImpostaSpesa.Text)
        AperturaForm.VisSpese(Me, intTipoDocumento, "Ricavo")
        If intElementoSel = 0 Or intElementoSel = 0 Then
            txtSpesa.Text = strDescrSpesa 'Ritorna la descrizione inserita precedentemente
            txtImportoSpese.Text = FormatNumber(dcSpesa, SQL_intNumDecTotDoc)
            txtAliqIvaSpesa.Text = FormatNumber(dcAliq, 2)
            txtImpostaSpesa.Text = FormatNumber(dcImposta, SQL_intNumDecTotDoc)
            Exit Sub
        End If
        ' The chosen ID is stored in txtIdSpesa, which the default-charge link later saves.
        ' CalcInserisciSpesa then loads that charge's description, rate and price.
        txtIdSpesa.Text = intElementoSel : intIdSpesa = intElementoSel
        CalcInserisciSpesa(intIdSpesa)
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub

    Private Sub txtImportoSpese_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImportoSpese.KeyPress
        ' Only digits, backspace (8), ASCII 24, comma, point and minus get through. Any other
        ' character is replaced with Chr(0), so it is not inserted.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then keyAscii = 0
        If keyAscii > 57 Then keyAscii = 0
        ' A point is turned into a comma, so both keys type the decimal separator. A comma is
        ' refused in an empty box, and a second comma is refused once one is already in the text.
        ' For example, "12" then "." gives "12,".
        If e.KeyChar = "." Then keyAscii = 44
        If txtImportoSpese.TextLength = 0 And keyAscii = 44 Then keyAscii = 0    'blocca l'inserimento della virgola se è la prima
        If keyAscii = 44 And txtImportoSpese.Text.IndexOf(",") >= 0 Then keyAscii = 0
        e.KeyChar = Chr(keyAscii)
    End Sub
    Private Sub txtImportoSpese_Validated(sender As Object, e As EventArgs) Handles txtImportoSpese.Validated
        ' bitAvviaFiltro must be True for the tax to be recalculated. Otherwise the edit is left
        ' as typed.
        If bitAvviaFiltro = False Then Exit Sub
        Dim Importo, AliqIva As Decimal
        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then Importo = 0.0 Else Importo = Convert.ToDecimal(txtImportoSpese.Text)
        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then AliqIva = 0.0 Else AliqIva = Convert.ToDecimal(txtAliqIvaSpesa.Text)
        ' Tax is the amount times the rate over 100. For example, 150,00 at 22 gives 33,00. An
        ' empty amount or rate counts as 0.
        Dim Imposta As Decimal = Convert.ToDecimal(Importo * AliqIva / 100)
        txtImportoSpese.Text = FormatNumber(Importo, SQL_intNumDecTotDoc)
        txtAliqIvaSpesa.Text = FormatNumber(AliqIva, 2)
        txtImpostaSpesa.Text = FormatNumber(Imposta, SQL_intNumDecTotDoc)
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub
    Private Sub txtAliqIvaSpesa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAliqIvaSpesa.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' This is the same filter as for the charge amount, so the VAT rate accepts digits, one
        ' comma (a point becomes a comma) and minus.
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," And e.KeyChar <> "-" Then keyAscii = 0
        If keyAscii > 57 Then keyAscii = 0
        If e.KeyChar = "." Then keyAscii = 44
        If txtAliqIvaSpesa.TextLength = 0 And keyAscii = 44 Then keyAscii = 0    'blocca l'inserimento della virgola se è la prima
        If keyAscii = 44 And txtAliqIvaSpesa.Text.IndexOf(",") >= 0 Then keyAscii = 0
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' When the rate changes, the tax is recomputed from the current amount, exactly as after an
    ''' amount edit. Totals and installments are then refreshed.
    ''' </summary>
    Private Sub txtAliqIvaSpesa_Validated(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.Validated
        If bitAvviaFiltro = False Then Exit Sub
        Dim Importo, AliqIva As Decimal
        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then Importo = 0.0 Else Importo = Convert.ToDecimal(txtImportoSpese.Text)
        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then AliqIva = 0.0 Else AliqIva = Convert.ToDecimal(txtAliqIvaSpesa.Text)
        Dim Imposta As Decimal = Convert.ToDecimal(Importo * AliqIva / 100)
        txtImportoSpese.Text = FormatNumber(Importo, SQL_intNumDecTotDoc)
        txtAliqIvaSpesa.Text = FormatNumber(AliqIva, 2)
        txtImpostaSpesa.Text = FormatNumber(Imposta, SQL_intNumDecTotDoc)
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub
    Private Sub txtScontoTot_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScontoTot.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' The overall discount uses the same filter but without the minus sign, so a negative
        ' discount cannot be typed.
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then keyAscii = 0
        If keyAscii > 57 Then keyAscii = 0
        If e.KeyChar = "." Then keyAscii = 44
        If txtScontoTot.TextLength = 0 And keyAscii = 44 Then keyAscii = 0    'blocca l'inserimento della virgola se è la prima
        If keyAscii = 44 And txtScontoTot.Text.IndexOf(",") >= 0 Then keyAscii = 0
        e.KeyChar = Chr(keyAscii)
    End Sub
    Private Sub txtScontoTot_Validated(sender As Object, e As EventArgs) Handles txtScontoTot.Validated
        CalcoloTotali()
        InserisciRateInCollection(False, False)
    End Sub
    Private Sub txtScontoTot_GotFocus(sender As Object, e As EventArgs) Handles txtScontoTot.GotFocus
        Call YellowColor(txtScontoTot)
    End Sub
    Private Sub txtScontoTot_LostFocus(sender As Object, e As EventArgs) Handles txtScontoTot.LostFocus
        Call WhiteColor(txtScontoTot)
        Dim Sconto As Decimal
        ' An empty discount becomes 0. Whatever is left is reformatted with the document-total
        ' decimals when the box loses focus.
        If VerificaLunghezzaNulla.Len2(txtScontoTot.Text) = 0 Then Sconto = 0.0 Else Sconto = Convert.ToDecimal(txtScontoTot.Text)
        txtScontoTot.Text = (FormatNumber(Sconto, SQL_intNumDecTotDoc))
    End Sub
    Private Sub txtImportoSpese_GotFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.GotFocus
        Call YellowColor(txtImportoSpese)
    End Sub
    Private Sub txtImportoSpese_LostFocus(sender As Object, e As EventArgs) Handles txtImportoSpese.LostFocus
        Call WhiteColor(txtImportoSpese)
        Dim Importo As Decimal
        ' An empty amount becomes 0 before formatting, so the box never stays blank after leaving
        ' it.
        If VerificaLunghezzaNulla.Len2(txtImportoSpese.Text) = 0 Then Importo = 0.0 Else Importo = DbDecimal(txtImportoSpese.Text)
        txtImportoSpese.Text = FormatNumber(Importo, SQL_intNumDecTotDoc)
    End Sub
    Private Sub txtAliqIvaSpesa_GotFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.GotFocus
        Call YellowColor(txtAliqIvaSpesa)
    End Sub
    Private Sub txtAliqIvaSpesa_LostFocus(sender As Object, e As EventArgs) Handles txtAliqIvaSpesa.LostFocus
        Dim Aliq As Decimal
        ' An empty rate becomes 0 before it is formatted.
        If VerificaLunghezzaNulla.Len2(txtAliqIvaSpesa.Text) = 0 Then Aliq = 0.0 Else Aliq = DbDecimal(txtAliqIvaSpesa.Text)
        txtAliqIvaSpesa.Text = FormatNumber(Aliq, 2)
        Call WhiteColor(txtAliqIvaSpesa)
    End Sub
    Private Sub txtInsScInRighe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInsScInRighe.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' The per-line discount value accepts digits and one comma only, with a point turned into
        ' a comma.
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then keyAscii = 0
        If keyAscii > 57 Then keyAscii = 0
        If e.KeyChar = "." Then keyAscii = 44
        If txtInsScInRighe.TextLength = 0 And keyAscii = 44 Then keyAscii = 0    'blocca l'inserimento della virgola se è la prima
        If keyAscii = 44 And txtInsScInRighe.Text.IndexOf(",") >= 0 Then keyAscii = 0
        e.KeyChar = Chr(keyAscii)
    End Sub
    Private Sub btnSelSconto_Click(sender As Object, e As EventArgs) Handles btnSelSconto.Click
        Dim valSconto As Decimal
        ' An empty value is passed as 0. The dialog gets the value, the discount kind from
        ' cmbSelSconto and the current row count of the detail grid.
        If VerificaLunghezzaNulla.Len2(txtInsScInRighe.Text) = 0 Then valSconto = 0 Else valSconto = Convert.ToDecimal(txtInsScInRighe.Text)
        Dim strSconto As String = Trim(cmbSelSconto.Text)
        Dim intTotRIghe As Integer = dgDettagli.RowCount
        Dim frmAgg As New AggScontiInRighe
        frmAgg.Owner = Me
        frmAgg.valSconto = valSconto
        frmAgg.strSconto = strSconto
        frmAgg.intTotRIghe = intTotRIghe
        frmAgg.ShowDialog()
    End Sub
    Private Sub CalcInserisciSpesa(intIDSpeseDoc As Integer)
        Dim Importo, Aliquota, Imposta As Decimal
        Dim sqlscandTemp As SqlClient.SqlDataReader
        ' The reader is opened with CloseConnection, so closing it also closes its connection. If
        ' several rows come back, the last row's values win.
        sqlscandTemp = VariabiliGlobali.cl._command_for_SqlDataReader("SELECT Descrizione, AliquotaIVA, Prezzo FROM SpeseDocumento WHERE IDSpesaDoc = '" & intIDSpeseDoc & "' ORDER BY Descrizione").ExecuteReader(CommandBehavior.CloseConnection)
        While sqlscandTemp.Read
            txtSpesa.Text = Trim(sqlscandTemp("Descrizione"))
            ' A null rate or price is read as 0. If the charge ID finds no row, the amount and
            ' rate stay at their Decimal default of 0, and the description is left unchanged.
            If sqlscandTemp("AliquotaIVA") Is DBNull.Value Then Aliquota = 0.0 Else Aliquota = CDec(sqlscandTemp("AliquotaIVA"))
            If sqlscandTemp("Prezzo") Is DBNull.Value Then Importo = 0.0 Else Importo = CDec(sqlscandTemp("Prezzo"))
        End While
        sqlscandTemp.Close()
        ' The tax uses the same formula as the manual edits. For example, a price of 50 at 22%
        ' gives 11.
        Imposta = Convert.ToDecimal(Importo * Aliquota / 100)
        txtAliqIvaSpesa.Text = String.Format("{0:N2}", (Aliquota))
        txtImportoSpese.Text = FormatNumber(Importo, SQL_intNumDecTotDoc)
        txtImpostaSpesa.Text = FormatNumber(Imposta, SQL_intNumDecTotDoc)
    End Sub
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click
        ' The bank list reports the choice through intElementoSel. A 0 after the dialog means no
        ' bank was picked, and nothing changes.
        intElementoSel = 0
        AperturaForm.visElencoBanche(Me, 0)
        If intElementoSel = 0 Or intElementoSel = 0 Then Exit Sub
        Dim Nome As String
        Dim Banca As String = VariabiliGlobali.cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")
        Dim Iban As String
        Dim ibanTmp As String = VariabiliGlobali.cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")
        ' The label always starts with "Iban: ". The IBAN itself follows only when the bank has
        ' one.
        If ibanTmp.Length = 0 Then Iban = "Iban: " Else Iban = "Iban: " & ibanTmp
        txtIDBancaNs.Text = intElementoSel
        txtBancaAzienda.Text = Trim(Banca)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & Iban
        ' Nome joins the bank name and the IBAN text with no separator. It becomes the bank
        ' description stored on each installment.
        Nome = Banca & Iban
        Dim x As Integer
        ' Only when Registra is True are the installments updated. Rows paid by "Banca" get this
        ' bank's ID and description, and every other row is reset to 0 and an empty string.
        If Registra = True Then
            For x = 0 To dgRatePagamenti.RowCount - 1
                If CStr(dgRatePagamenti.Item("dgAccreditoInConto", x).Value) = "Banca" Then
                    dgRatePagamenti.Item("dgIDBancaAzienda", x).Value = intElementoSel
                    dgRatePagamenti.Item("dgDescrBancaAzienda", x).Value = Nome
                Else
                    dgRatePagamenti.Item("dgIDBancaAzienda", x).Value = 0
                    dgRatePagamenti.Item("dgDescrBancaAzienda", x).Value = ""
                End If
            Next
        End If
    End Sub
    Private Sub SelezionaBancaAssociataMOdalità(intModPag As Integer)
        ' A payment method with its own bank shows that bank. A result of 0 falls back to the
        ' company's default bank.
        Dim IDBanca As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento ='" & intModPag & "'", Nothing)
        If IDBanca <> 0 Then
            DatiBancaPerIDBanca(IDBanca)
        Else
            BancaPredefinitaAzienda()
        End If
    End Sub
    Public Sub BancaPredefinitaAzienda()
        ' The Boolean True stored in a String becomes "True", which the query compares with
        ' Predefinito. IDAnagrafica 0 picks out the banks belonging to the company itself.
        Dim strBPredefinita As String = True
        Dim IDAnagraficaAzienda As Integer = 0
        Dim intIDBanca As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = '" & IDAnagraficaAzienda & "' AND Predefinito = '" & strBPredefinita & "'", Nothing)
        DatiBancaPerIDBanca(intIDBanca)
    End Sub
    Public Sub DatiBancaPerIDBanca(intIDBancaAzienda As Integer)
        Dim dsBancaAzienda As New DataSet
        ' Every row returned for this ID writes the ID, name and IBAN label to the form, so the
        ' last row decides. When no row comes back, the controls keep their previous values.
        dsBancaAzienda = VariabiliGlobali.cl._DataSet("SELECT * FROM TabBanche WHERE IDBanca = '" & intIDBancaAzienda & "'", "TabBanche")
        Dim x As Integer
        Dim Banca As String
        Dim Iban As String
        With dsBancaAzienda
            For x = 0 To .Tables(0).Rows.Count - 1
                If .Tables(0).Rows(x).Item("NomeBanca") Is DBNull.Value OrElse .Tables(0).Rows(x).Item("NomeBanca") = "" Then
                    Banca = ""
                Else
                    Banca = .Tables(0).Rows(x).Item("NomeBanca")
                End If
                If .Tables(0).Rows(x).Item("IBAN") Is DBNull.Value OrElse .Tables(0).Rows(x).Item("IBAN") = "" Then
                    Iban = "Iban: "
                Else
                    Iban = "Iban: " & .Tables(0).Rows(x).Item("IBAN")
                End If
                txtIDBancaNs.Text = intIDBancaAzienda
                txtBancaAzienda.Text = Trim(Banca)
                lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & Iban
            Next
        End With
    End Sub
    Private Sub cmbPagamento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPagamento.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when the code
        ' sets the combo. Loading a document therefore does not replace its bank.
        Dim idPagamento As Integer = cmbPagamento.SelectedValue
        SelezionaBancaAssociataMOdalità(idPagamento)
    End Sub
End Class
