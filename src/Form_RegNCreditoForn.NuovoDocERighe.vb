Partial Public Class Form_RegNCreditoForn
    Inherits System.Windows.Forms.Form

#Region "Modifica del codice Panel Header"

#Region "FORNITORE"

    ''' <summary>
    ''' Loads one supplier record by its ID and fills the header: name, ID, payment mode, subject
    ''' type and contact type, plus form-level strings for the billing address and the second
    ''' (delivery) address. The loop runs over every returned row, so with several rows the last one
    ''' wins, and with no rows nothing on the form changes.
    ''' </summary>
    Sub FiltraDatiFornitore(ByVal intIDFornitore As Integer)
        Dim strSql As String
        Dim dsCFornitore As DataSet
        Dim i As Integer
        Dim intIDPagam As Integer

        strSql = "AND IDAnagrafica ='" & intIDFornitore & "'"

        dsCFornitore = ModSQL_ANAGRAFICA.SQL_DSAnagrafica(strSql)

        For i = 0 To dsCFornitore.Tables(0).Rows.Count - 1

            ' strRagSoc is a form-level field that keeps the untrimmed name; only the text box
            ' gets the trimmed copy, and strRagSoc2 later copies the untrimmed value.
            strRagSoc = dsCFornitore.Tables(0).Rows(i)("DescrizioneNominativo").ToString
            txtNomInModifica.Text = Trim(strRagSoc)
            txtIDFornitore.Text = intIDFornitore

            'costrutto per forzare i pagamenti predefiniti se vuoto (verificare se va in form out) 22Ott2014
            If dsCFornitore.Tables(0).Rows(i)("IDModPagamento") Is System.DBNull.Value OrElse dsCFornitore.Tables(0).Rows(i)("IDModPagamento") = "0" Then
                ' A null or "0" payment mode falls back to the default mode from
                ' TabModalitaPagamento. SelectedValue is matched against IDModPagamento, the
                ' ValueMember set in PopolaModPagamenti, so the combo must be bound before this
                ' runs.
                intIDPagam = ModSQL_TabModalitaPagamento.SQL_Predefinto_InTabModalitaPagamento
                cmbPagamento.SelectedValue = intIDPagam
            Else
                ' Otherwise the supplier's own payment mode ID is selected.
                intIDPagam = dsCFornitore.Tables(0).Rows(i)("IDModPagamento")
                cmbPagamento.SelectedValue = intIDPagam
            End If

            txtIDTipologiaSoggetto.Text = dsCFornitore.Tables(0).Rows(i)("IDTipologia")
            txtTipoContatto.Text = dsCFornitore.Tables(0).Rows(i)("TipoContatto").ToString

            ' These are form-level fields, not controls: they carry the billing address, VAT
            ' number and tax code out of this routine.
            strIndirizzo = dsCFornitore.Tables(0).Rows(i)("Indirizzo").ToString
            strCitta = dsCFornitore.Tables(0).Rows(i)("Città").ToString
            strProvincia = dsCFornitore.Tables(0).Rows(i)("Provincia").ToString
            strCAP = dsCFornitore.Tables(0).Rows(i)("Cap").ToString
            strNazione = dsCFornitore.Tables(0).Rows(i)("Nazione").ToString
            strPiva = dsCFornitore.Tables(0).Rows(i)("Piva").ToString
            strCF = dsCFornitore.Tables(0).Rows(i)("CodiceFiscale").ToString

            ' A null default destination is treated as 0, and 0 means the supplier has none.
            If dsCFornitore.Tables(0).Rows(i)("IDDestinazionePred") Is System.DBNull.Value Then
                intIDDestPredefinita = 0
            Else
                intIDDestPredefinita = dsCFornitore.Tables(0).Rows(i)("IDDestinazionePred")
            End If

            ' With no default destination, the second address is a copy of the billing address.
            ' For example, a null IDDestinazionePred gives 0, so strCitta2 takes the supplier's
            ' own Città.
            If intIDDestPredefinita = 0 Then
                'mette i dati dell'anagrafica principale

                strRagSoc2 = strRagSoc
                strIndirizzo2 = dsCFornitore.Tables(0).Rows(i)("Indirizzo").ToString
                strCitta2 = dsCFornitore.Tables(0).Rows(i)("Città").ToString
                strProvincia2 = dsCFornitore.Tables(0).Rows(i)("Provincia").ToString
                strCAP2 = dsCFornitore.Tables(0).Rows(i)("Cap").ToString
                strNazione2 = dsCFornitore.Tables(0).Rows(i)("Nazione").ToString

            Else
                'controlla che ci siano destinazioni definite e se lo sono (>0) le mette
                If SQL_ContRecInDestinazioneMerce("WHERE IDAnagrafica = '" & intIDFornitore & "' AND IDDestinazione = '" & intIDDestPredefinita & "'") <> 0 Then
                    ' The default destination is read by its own ID only when the supplier has
                    ' that destination row.
                    Dim dsDestFatt As DataSet = SQL_DSDestinazioneMerce("WHERE IDDestinazione = '" & intIDDestPredefinita & "'", "Order by SocietàCL2")
                    Dim ii As Integer

                    ' If several destination rows match, the last one read supplies the second
                    ' address.
                    For ii = 0 To dsDestFatt.Tables(0).Rows.Count - 1
                        strRagSoc2 = dsDestFatt.Tables(0).Rows(ii)("SocietàCL2").ToString
                        strIndirizzo2 = dsDestFatt.Tables(0).Rows(ii)("Indirizzo2").ToString
                        strCitta2 = dsDestFatt.Tables(0).Rows(ii)("Città2").ToString
                        strProvincia2 = dsDestFatt.Tables(0).Rows(ii)("Provincia2").ToString
                        strCAP2 = dsDestFatt.Tables(0).Rows(ii)("CAP2").ToString
                        strNazione2 = dsDestFatt.Tables(0).Rows(ii)("Nazione2").ToString
                    Next

                Else
                    'mette i dati dell'anagrafica principale
                    strRagSoc2 = strRagSoc
                    ' Same fallback as the no-default branch: the supplier has a default ID but no
                    ' matching destination row, so the billing address is used.
                    strIndirizzo2 = dsCFornitore.Tables(0).Rows(i)("Indirizzo").ToString
                    strCitta2 = dsCFornitore.Tables(0).Rows(i)("Città").ToString
                    strProvincia2 = dsCFornitore.Tables(0).Rows(i)("Provincia").ToString
                    strCAP2 = dsCFornitore.Tables(0).Rows(i)("Cap").ToString
                    strNazione2 = dsCFornitore.Tables(0).Rows(i)("Nazione").ToString
                End If

            End If

        Next


    End Sub
#End Region


    ''' <summary>
    ''' The focused input turns yellow and goes back to white when focus leaves. The same pair is
    ''' used for the other inputs below.
    ''' </summary>
    Private Sub dteDataFattura_GotFocus(sender As Object, e As System.EventArgs) Handles dteDataFattura.GotFocus
        YellowColor(dteDataFattura)
    End Sub
    Private Sub dteDataFattura_LostFocus(sender As Object, e As System.EventArgs) Handles dteDataFattura.LostFocus
        WhiteColor(dteDataFattura)
    End Sub
    Private Sub txtNumFatt_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumFatt.GotFocus
        YellowColor(txtNumFatt)
    End Sub
    Private Sub txtNumFatt_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumFatt.LostFocus
        WhiteColor(txtNumFatt)
    End Sub
    Private Sub txtNotaDescrizione_GotFocus(sender As Object, e As System.EventArgs) Handles txtNotaDescrizione.GotFocus
        YellowColor(txtNotaDescrizione)
    End Sub
    Private Sub txtNotaDescrizione_LostFocus(sender As Object, e As System.EventArgs) Handles txtNotaDescrizione.LostFocus
        WhiteColor(txtNotaDescrizione)
    End Sub
    ''' <summary>
    ''' Without a Handles clause these two run only when attached with AddHandler. Both act on
    ''' txtTotIvato, not on a control named after the handler.
    ''' </summary>
    Private Sub txtImportoFattura_GotFocus(sender As Object, e As System.EventArgs)
        YellowColor(txtTotIvato)
    End Sub

    ''' <summary>
    ''' On leaving, the gross total is parsed, shown again with 2 decimals, and split into taxable
    ''' amount and VAT. intIDCodIva is fixed at 0, so both scorporoIVA and CalcoloIVAApplicata get
    ''' code 0. An empty box becomes 0, so all three boxes show 0 with 2 decimals. Text that is not
    ''' a number makes Convert.ToDecimal throw a FormatException.
    ''' </summary>
    Private Sub txtImportoFattura_LostFocus(sender As Object, e As System.EventArgs)
        WhiteColor(txtTotIvato)

        Dim fImpInserito As Decimal
        Dim fImponibile As Decimal
        Dim intIDCodIva As Integer

        If Len2(txtTotIvato.Text) = 0 Then
            fImpInserito = 0
        Else
            fImpInserito = Convert.ToDecimal(txtTotIvato.Text)
        End If

        txtTotIvato.Text = FormatNumber(fImpInserito, 2)

        intIDCodIva = 0

        fImponibile = Modulo_IvaPredefinita.scorporoIVA(fImpInserito, intIDCodIva) ' tolte queste 2 variabili private
        txtTotImponibile.Text = FormatNumber(fImponibile, 2)

        txtTotIVA.Text = FormatNumber(CalcoloIVAApplicata(fImponibile, intIDCodIva), 2)
    End Sub

#End Region

#Region "ROUTINE x PULIRE I CONTROLLI"

    ''' <summary>
    ''' Resets the header, totals, withholding, payment and attachment controls for a blank
    ''' document. The supplier and invoice ID boxes are set to "0" rather than emptied, and the
    ''' form-level intIDFattura goes back to 0.
    ''' </summary>
    Sub PulisciCampi()

        'campi fattura
        dgImportoRata.DefaultCellStyle.Format = "N" & SQL_intNumDecTotDoc()
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc())
        lblNotaRate.Text = Nothing
        intIDFattura = 0
        txtIDFornitore.Text = 0
        txtIDFattura.Text = intIDFattura
        txtNumDoc.Text = Nothing
        txtNomInModifica.Text = Nothing
        txtDescrizioneConto.Text = Nothing
        txtIDConto.Text = Nothing
        cmbPagamento.Text = Nothing
        txtNumFatt.Text = Nothing
        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtImporto.Text = Nothing
        txtDescrizione.Text = Nothing
        txtTotImponibile.Text = FormatNumber(0, 2)
        txtTotIVA.Text = FormatNumber(0, 2)
        txtTotIvato.Text = FormatNumber(0, 2)
        ''ritacc
        txtRitAccontoSuImp.Text = FormatNumber(0, 2)
        txtNettoAPagare.Text = FormatNumber(0, 2)
        'disabilto insieme a ritAcconto
        txtPercRitAcconto.Enabled = False
        txtPercRitAccSuImp.Enabled = False
        lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
        txtPercRitAcconto.Text = Nothing
        lblRitAccontoSuImpon.Enabled = False
        txtRitAccontoSuImp.Enabled = False
        lblNettoAPagare.Enabled = False
        txtNettoAPagare.Enabled = False

        'forzo calcolo ritacc
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)
        opzRitenutaAcconto.Checked = False

        ' The default VAT code comes from AliquotaPredef in TAB_PARAMETRI. It matches only if
        ' PopolaCmbIva has already bound cmbIVA with IDCodiceIva as its ValueMember.
        Dim intCodIva As Integer = cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing)
        cmbIVA.SelectedValue = intCodIva
        cmbPagamento.Text = Nothing
        txtAcconto.Text = Nothing
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtSaldato.Text = FormatNumber(0, 2)
        txtDaSaldare.Text = FormatNumber(0, 2)
        txtTotImportoPagamento.Text = FormatNumber(0, 2)
        lblNotaRate.Text = Nothing
        txtDataSaldoDoc.Text = ""
        opzDocSaldato.Checked = False
        ' The salmon panel goes with the unticked settled option and the hidden date-edit link.
        panInfoPagDoc.BackColor = Color.Salmon
        linkModDataSaldoDoc.Visible = False
        'tabpagdett
        dgRatePagamenti.Rows.Clear()
        dgDettagli.Rows.Clear()
        dgFileAllegati.Rows.Clear()
        PictureBox1.Visible = False
        ' The attachment preview goes back to an empty browser with the picture hidden.
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
    End Sub

#End Region

    ''' <summary>
    ''' Save flow: check that a supplier is set, check payment types and amounts, then check the
    ''' supplier invoice number. Next come the numbering check and the duplicate supplier-invoice
    ''' check. Finally the document is inserted when Registra is True, or updated by the ID in
    ''' txtIDFattura. Any failed check leaves without saving.
    ''' </summary>
    Private Sub btnRegistra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegistra.Click

        'verifica che sia immesso un Fornitore (in caso è un conto)
        If Len2(txtIDFornitore.Text) = 0 OrElse Trim(txtIDFornitore.Text) = "0" Then
            MessageBox.Show("Inserire un Fornitore dall'elenco!", "Campo Obbligatorio",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNomInModifica.Focus()
            Exit Sub
        End If

        'controlla anche gli importi ok dentro
        If TipologiaPagamenti_Inserita() = False Then Exit Sub

        If Len2(txtNumFatt.Text) = 0 Then
            MessageBox.Show("Inserire il numero della Fattura da registrare!", "Campo Obbligatorio",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNumFatt.Focus()
            Exit Sub
        End If

        ' DataDocumento and intAnnoDocumento are form-level fields. The year comes from the
        ' registration date, and VerificaEsistNumDoc uses it for its numbering lookup.
        DataDocumento = dteDataRegDoc.Text
        intAnnoDocumento = DataDocumento.Year
        ' txtNumDoc must hold a whole number; empty or non-numeric text throws here, before any
        ' check or save.
        Dim intNumDocumento As Integer = Convert.ToInt32(txtNumDoc.Text)

        ' This local intIDFattura shadows the form-level field of the same name, so this block
        ' does not change the field.
        Dim intIDFattura As Integer
        If Len2(txtIDFattura.Text) = 0 Then
            intIDFattura = 0
        Else
            intIDFattura = Convert.ToInt32(txtIDFattura.Text)
        End If

        'se ok allora verifico che non abbia inserito un numero documento già esistente  vedi sotto
        'le verifiche vanno fatte o prima del lancio di registra o all'interno delle procedure lanciate

        ''''''verifica--se-esistente-allora-aggiorna-numero-doc-
        If VerificaEsistNumDoc() = True Then Exit Sub

        ' The numbering check just before this can stop the save only in edit mode; for a new
        ' document, a taken number is replaced and the save goes on. This call then stops the save
        ' when SQL_VerifEsistFatturaFornitore returns True.
        If SQL_VerifEsistFatturaFornitore(True) = True Then Exit Sub

        ' Registra is set to True by NuovoDocumento and NuovoDocumentoDuplicato, and the button
        ' reads "Registra" in that mode.
        If Registra = True Then
            Inserisci()
        Else
            ModificaDoc(intIDFattura)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when editing a document whose number clashes with an existing one of the
    ''' same type and year; in that case the user is warned and focus moves to the number box. For a
    ''' new document, a clash gets a fresh number from SQL_NuovoNumeroDoc written into txtNumDoc,
    ''' and the function returns False so the caller saves with that number.
    ''' </summary>
    Function VerificaEsistNumDoc() As Boolean
        'identico anche in RegNCreditoForn

        Dim strNumDoc As String
        Dim strNumDoc2 As String
        Dim StrAnnoDoc As String
        Dim StrTipoDocumento As String
        Dim StrDataDoc As String
        Dim intIDNumDoc As Integer
        Dim radDocEsistente As Boolean
        Dim strConfrontoNumDoc As String

        ' The document's own ID is passed only in the edit branch; the new-document branch passes
        ' 0 instead.
        If Len2(txtIDFattura.Text) = 0 Then
            intIDNumDoc = 0
        Else
            intIDNumDoc = Convert.ToInt32(txtIDFattura.Text)
        End If


        If Len2(cmbNr2.Text) = 0 Then
            strNumDoc2 = Nothing
        Else
            strNumDoc2 = Trim(cmbNr2.Text)
        End If

        ' The comparison key is the trimmed document number followed by the trimmed suffix from
        ' cmbNr2.
        strConfrontoNumDoc = Trim(txtNumDoc.Text) & strNumDoc & Trim(strNumDoc2)


        If Registra = True Then
            'controlla se il numdoc esiste
            If _VerificaNumerazioneEsistente(strConfrontoNumDoc, 0, intTipoDocumento, True, intAnnoDocumento) > 0 Then
                'aggiorno n.Documento del cliente

                '*******refresh num doc
                DataDocumento = VariabiliGlobali.DataNow.Date
                ' On a clash the year is taken again from today's date, not from the registration
                ' date picker, and the fresh number is drawn for that year.
                intAnnoDocumento = DataDocumento.Year

                If Len2(cmbNr2.Text) = 0 Then
                    strNumDoc2 = ""
                Else
                    strNumDoc2 = Trim(cmbNr2.Text)
                End If

                ' The number box is overwritten directly, so the save that follows uses the new
                ' number.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumDoc2, intTipoDocumento)
                radDocEsistente = False

            End If

        Else
            'controlla se il numdoc esiste in modifica
            If _VerificaNumerazioneEsistente(strConfrontoNumDoc, intIDNumDoc, intTipoDocumento, False, intAnnoDocumento) > 0 Then

                ' The message shows the number together with the cmbNr2 suffix, the same pair that
                ' was checked.
                MessageBox.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(cmbNr2.Text) & _
                                " è già esistente!" & vbNewLine & _
                                vbNewLine & "E' necessario assegnare un altro numero" & vbNewLine _
                                & "", "ATTENZIONE", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumDoc.Focus()

                radDocEsistente = True
            Else
                radDocEsistente = False
            End If

        End If

        Return radDocEsistente

    End Function


#Region "FATTURE PASSIVE"

#Region "Anagrafica Prodotto e Conto"

#Region ""

    ''' <summary>
    ''' Binds the VAT combo to the TabellaCodiciIva table. Rebinding replaces the list, so any
    ''' earlier selection is lost unless the caller sets it again, as btnDescIVA_Click does.
    ''' </summary>
    Sub PopolaCmbIva()
        Dim dsCodiceIva As DataSet = SQL_DSTabellaCodiciIva(Nothing)
        'Popolamento della combo codice iva
        cmbIVA.DataSource = dsCodiceIva.Tables("TabellaCodiciIva")
        cmbIVA.DisplayMember = "Descrizione"
        cmbIVA.ValueMember = "IDCodiceIva"
    End Sub

    ''' <summary>
    ''' Binds the payment combo by IDModPagamento. FiltraDatiFornitore relies on this binding when
    ''' it sets SelectedValue.
    ''' </summary>
    Sub PopolaModPagamenti()
        Dim dsModPagam As DataSet = SQL_DSTabModalitaPagamento(Nothing)
        'Popolamento della combo Modalita Pagamento
        cmbPagamento.DataSource = dsModPagam.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub

    ''' <summary>
    ''' intElementoSel is cleared, the VAT codes screen is opened, and the combo is reloaded. If
    ''' intElementoSel is nonzero afterwards, that code is selected; otherwise the earlier text is
    ''' put back. Any exception is swallowed, leaving the combo as the reload left it.
    ''' </summary>
    Private Sub btnDescIVA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDescIVA.Click
        Try
            intElementoSel = 0

            Dim strDescrIva As String = cmbIVA.Text

            AperturaForm.visCodiciIva(Me)
            PopolaCmbIva()

            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strDescrIva) = 0 Then
                    cmbIVA.Text = Nothing
                Else
                    cmbIVA.Text = strDescrIva
                End If
            Else
                cmbIVA.SelectedValue = intElementoSel

            End If

        Catch ex As Exception
        End Try

    End Sub

#End Region


#Region "NUOVO e SUCCESSIVO"


    ''' <summary>
    ''' Confirmation is asked only in new-document mode when the grid already has lines. In edit
    ''' mode, or with an empty grid, the form resets at once.
    ''' </summary>
    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click

        If btnRegistra.Text = "Registra" Then

            If dgDettagli.Rows.Count > 0 Then

                ' The DialogResult is held as an Integer and compared with DialogResult.Yes.
                Dim result As Integer = MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If result = DialogResult.Yes Then
                    NuovoDocumento()
                End If

            Else

                NuovoDocumento()

            End If
        Else

            NuovoDocumento()

        End If

    End Sub

    ''' <summary>
    ''' The order matters: mode, dates, collection and grid, labels, then PulisciCampi, then the new
    ''' number. The number must come last because PulisciCampi empties txtNumDoc.
    ''' </summary>
    Sub NuovoDocumento()

        Registra = True              'registrazione nuovo documento
        btnRegistra.Text = "Registra"

        txtNumFatt.Text = Nothing
        dteDataFattura.Value = VariabiliGlobali.DataNow.Date

        dteDataRegDoc.Value = VariabiliGlobali.DataNow.Date
        DataDocumento = dteDataRegDoc.Value
        intAnnoDocumento = DataDocumento.Year

        CollectionArtInDoc.Clear()
        dgDettagli.Rows.Clear()

        If opzInsPrzIvato.Checked = True Then
            lblImporto.Text = "Importo Ivato"
            ' Column 3 shows either the gross or the net amount, depending on opzInsPrzIvato;
            ' CalcoliInDettagli applies the same rule per line.
            dgDettagli.Columns(3).HeaderText = "Importo ivato"
        Else
            lblImporto.Text = "Importo iva escl"
            dgDettagli.Columns(3).HeaderText = "Importo iva escl"
        End If

        PulisciCampi()

        Dim strNumPad As String = ""
        If Len2(cmbNr2.Text) = 0 Then
            strNumPad = ""
        Else
            strNumPad = Trim(cmbNr2.Text)
        End If

        ' The next number depends on the year, the cmbNr2 suffix and intTipoDocumento.
        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumPad, intTipoDocumento)

        txtNomInModifica.Focus()

    End Sub

    ''' <summary>
    ''' Like NuovoDocumento, but it skips PulisciCampi and keeps the grid rows and header fields.
    ''' Only the mode, dates, invoice number, collection and document number are reset, and then the
    ''' installments are rebuilt.
    ''' </summary>
    Sub NuovoDocumentoDuplicato()

        Registra = True              'registrazione nuovo documento
        btnRegistra.Text = "Registra"

        txtNumFatt.Text = Nothing
        dteDataFattura.Value = VariabiliGlobali.DataNow.Date

        dteDataRegDoc.Value = VariabiliGlobali.DataNow.Date
        DataDocumento = dteDataRegDoc.Value
        intAnnoDocumento = DataDocumento.Year

        CollectionArtInDoc.Clear()

        If opzInsPrzIvato.Checked = True Then
            lblImporto.Text = "Importo Ivato"
            dgDettagli.Columns(3).HeaderText = "Importo ivato"
        Else
            lblImporto.Text = "Importo iva escl"
            dgDettagli.Columns(3).HeaderText = "Importo iva escl"
        End If

        Dim strNumPad As String = ""
        If Len2(cmbNr2.Text) = 0 Then
            strNumPad = ""
        Else
            strNumPad = Trim(cmbNr2.Text)
        End If

        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumPad, intTipoDocumento)

        InserisciRateInCollection()

    End Sub


#End Region

#End Region

#Region "INSERIMENTO NUOVO PRODOTTO in fattura"

    ''' <summary>
    ''' A line is added only when VerificaInserimentoFornitore passes and a description is present.
    ''' Focus then returns to the amount box for the next line.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiungiAlDoc.Click


        If VerificaInserimentoFornitore() = True Then

            If Len2(txtDescrizione.Text) = 0 Then
                MessageBox.Show("Inserire la descrizione!", "Campo Obbligatorio",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDescrizione.Focus()
                Exit Sub
            End If

            AggiungiRiga()

            txtImporto.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reads the amount, VAT code and account type, and appends one grid row. When prices are
    ''' entered VAT-inclusive, the amount is first netted with scorporoIVA, so nCol_Importo4Dec
    ''' holds the net amount in both modes. CalcoliInDettagli then fills the tax and totals.
    ''' </summary>
    Sub AggiungiRiga()
        'per aggiungere la riga in dettagli servono i dati del conto...solo se compilati i conti e la descrizione vai avanti

        Dim fImportoInserito As Decimal
        Dim fImponibile As Decimal
        Dim intIDCodIva As Integer
        Dim intNumRiga As Integer
        Dim IDTipoConto As Integer
        Dim fImpostaApplicata As Decimal

        If Len2(txtImporto.Text) = 0 Then
            fImportoInserito = 0
        Else
            ' The amount is parsed with the current culture; non-numeric text throws here, before
            ' any row is added.
            fImportoInserito = Convert.ToDecimal(txtImporto.Text)
        End If


        ' An empty VAT combo gives code 0, and the line then shows "Selezionare Aliquota".
        If Len2(cmbIVA.Text) = 0 Then
            intIDCodIva = 0
        Else
            intIDCodIva = Convert.ToInt32(cmbIVA.SelectedValue)
        End If

        If Len2(txtIDConto.Text) = 0 Then
            IDTipoConto = 0
        Else
            IDTipoConto = Convert.ToInt32(txtIDConto.Text)
        End If

        If opzInsPrzIvato.Checked = True Then
            fImportoInserito = Modulo_IvaPredefinita.scorporoIVA(fImportoInserito, intIDCodIva)
        End If

        fImportoInserito = fImportoInserito

        intNumRiga = 0

        'inserimento conto
        intNumRiga = dgDettagli.RowCount
        dgDettagli.Rows.Add()
        dgDettagli(1, intNumRiga).Value = 0


        ' The net amount is stored as a formatted string, using the price decimal count from
        ' settings.
        dgDettagli(nCol_Importo4Dec, intNumRiga).Value = FormatNumber(fImportoInserito, SQL_intNumDecPrz())

        'orig
        dgDettagli(nCol_IDCodIva, intNumRiga).Value = intIDCodIva
        dgDettagli(6, intNumRiga).Value = Trim(txtDescrizione.Text)
        dgDettagli(nCol_IDTipoConto, intNumRiga).Value = IDTipoConto

        ' bRitAcc is never assigned, so every new line starts with CalcRitAcconto set to False.
        Dim bRitAcc As Boolean

        dgDettagli("CalcRitAcconto", intNumRiga).Value = bRitAcc

        dgDettagli(nCol_IDCodIva, intNumRiga).Value = intIDCodIva


        If intIDCodIva = 0 Then
            dgDettagli(nCol_AliquotaIVA, intNumRiga).Value = "Selezionare Aliquota"
        Else
            dgDettagli(nCol_AliquotaIVA, intNumRiga).Value = SQL_RicavaDescrIva(intIDCodIva).ToString() & "  (Apri...)"
        End If

        dgDettagli(nCol_IDTipoConto, intNumRiga).Value = IDTipoConto

        If IDTipoConto = 0 Then
            dgDettagli(ncol_TipoConto, intNumRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            ' The account description is looked up in Tab_TipoConto; both this cell and the VAT
            ' cell get the "(Apri...)" suffix.
            Dim strDescrizioneConto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & IDTipoConto & "'"))
            dgDettagli(ncol_TipoConto, intNumRiga).Value = strDescrizioneConto & "  (Apri...)"
        End If

        ' CalcoliInDettagli also refreshes the document totals. Installments are rebuilt only for
        ' a new document.
        CalcoliInDettagli(intNumRiga)

        If Registra = True Then InserisciRateInCollection()

        SelezionaRigaInserita(intNumRiga)

    End Sub

    ''' <summary>
    ''' Selects the column 3 cell of the given row, then the whole current row.
    ''' </summary>
    Sub SelezionaRigaInserita(ByVal intIDIndice As Integer)
        dgDettagli.Item(3, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Recomputes one line from the net amount in nCol_Importo4Dec, then refreshes the document
    ''' totals. For example, a net of 100 with a 22 rate gives tax 22; column 3 then shows 122 in
    ''' VAT-inclusive mode, or 100 otherwise.
    ''' </summary>
    Sub CalcoliInDettagli(ByVal numRiga As Integer)
        Dim fImportoInserito As Decimal
        Dim fImponibile As Decimal
        Dim intIDCodIva As Integer
        Dim fImpostaApplicata As Decimal

        intIDCodIva = Convert.ToInt32(dgDettagli(nCol_IDCodIva, numRiga).Value)

        ' The cell holds a formatted string, which is converted back to Decimal here.
        fImportoInserito = dgDettagli(nCol_Importo4Dec, numRiga).Value
        fImponibile = fImportoInserito

        dgDettagli("TotImponibile", numRiga).Value = FormatNumber(fImponibile, SQL_intNumDecPrz())
        Dim fImposta As Decimal = CalcImpostaRiga(intIDCodIva, fImponibile)
        ' The tax is stored as an unformatted Decimal, while TotImponibile holds a formatted
        ' string.
        dgDettagli("TotImposta", numRiga).Value = fImposta    'tolte estensioni .00

        If opzInsPrzIvato.Checked = True Then
            lblImporto.Text = "Importo Ivato"
            dgDettagli.Columns(3).HeaderText = "Importo ivato"

            'importo prima in dettaglio diventa imponibile
            Dim fImportoLordoRiga = CalcImportoTotaleRiga(fImponibile, fImposta)
            dgDettagli(3, numRiga).Value = FormatNumber(fImportoLordoRiga, SQL_intNumDecPrz())
        Else
            lblImporto.Text = "Importo iva escl"
            dgDettagli.Columns(3).HeaderText = "Importo iva escl"
            dgDettagli(3, numRiga).Value = FormatNumber(fImportoInserito, SQL_intNumDecPrz())
        End If


        dgDettagli("col_Importo", numRiga).Style.Format = "N" & Convert.ToString(SQL_intNumDecPrz)

        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' Tax is the taxable amount times the rate divided by 100, with no rounding. For example,
    ''' 33.33 at a rate of 22 gives 7.3326.
    ''' </summary>
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer, ByVal valImponibileRiga As Decimal) As Decimal
        Dim fAliquotaIva As Decimal

        valImponibileRiga = valImponibileRiga
        fAliquotaIva = SQL_RicavaAliqIva(IntIDCodIva)
        Return valImponibileRiga * fAliquotaIva / 100

    End Function

    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal, ByVal valImpostaRiga As Decimal) As Decimal
        Return valImponibileRiga + valImpostaRiga

    End Function

#End Region

#Region "SCRITTURA DETTAGLI"

    ''' <summary>
    ''' Writes every grid row as a detail record of the invoice intIDregFatt, so the invoice header
    ''' must already have its ID. The amount and tax come from columns 7 and 8. Every row is sent
    ''' with tipoDocINCASSO 0 and forzaSegnoToZero False.
    ''' </summary>
    Public Sub ScriviNeiDettagli(ByVal intIDregFatt As Integer)

        'cicla dentro dgDettagli e scrive nel db tutto ciò che c'è
        Dim i As Integer              'contatore cicli
        Dim intIDCodIva As Integer
        Dim fNewAliquota As Decimal
        Dim fPrzSenzaIva As Decimal
        Dim fImportoRiga As Decimal
        Dim fImpostaRiga As Decimal
        Dim strDescrProdotto As String
        Dim blCalcRitAcconto As Boolean
        Dim intIDTipoConto As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim tipoDocINCASSO As Integer = 0
        Dim forzaSegnoToZero As Boolean = False

        For i = 0 To dgDettagli.RowCount - 1

            intIDCodIva = dgDettagli(nCol_IDCodIva, i).Value
            ' The rate is read again from the VAT code at save time, not taken from the grid.
            fNewAliquota = SQL_RicavaAliqIva(intIDCodIva)
            fPrzSenzaIva = dgDettagli(nCol_Importo4Dec, i).Value
            strDescrProdotto = dgDettagli(6, i).Value
            fImportoRiga = dgDettagli(7, i).Value
            fImpostaRiga = dgDettagli(8, i).Value

            ' Empty optional cells become False or 0, so lines added without these values still
            ' save.
            If Len2(dgDettagli(nCol_CalcRitAcconto, i).Value) = 0 Then
                blCalcRitAcconto = False
            Else
                blCalcRitAcconto = dgDettagli(nCol_CalcRitAcconto, i).Value
            End If

            If Len2(dgDettagli(nCol_IDTipoConto, i).Value) = 0 Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = dgDettagli(nCol_IDTipoConto, i).Value
            End If

            If Len2(dgDettagli("col_IDDocIncluso", i).Value) = 0 Then
                intIDDocIncluso = 0
            Else
                intIDDocIncluso = dgDettagli("col_IDDocIncluso", i).Value
            End If

            If Len2(dgDettagli("col_IDTipoDocIncluso", i).Value) = 0 Then
                intIDTipoDocIncluso = 0
            Else
                intIDTipoDocIncluso = dgDettagli("col_IDTipoDocIncluso", i).Value
            End If

            ModSQLTabRegFatturaPagamenti.SQl_InsertInTabRegFatturaPagamenti_Dettaglio(intIDregFatt, fPrzSenzaIva, intIDCodIva, fNewAliquota, _
                            strDescrProdotto, fImportoRiga, fImpostaRiga, intIDTipoConto, blCalcRitAcconto, _
                            intIDDocIncluso, intIDTipoDocIncluso, tipoDocINCASSO, forzaSegnoToZero)
        Next

    End Sub

#End Region

#Region "DOC.FATTURE PASSIVE.Calcolo importo lordo IVA"

    Private Sub txtImporto_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporto.GotFocus
        YellowColor(txtImporto)
    End Sub

#End Region

#End Region

End Class
