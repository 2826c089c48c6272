Option Explicit On
Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the payment-instalment grid for one document and type, one grid row per row from the
    ''' payment query. Every failure is caught here and shown in a message box, so callers never see
    ''' an exception. Document ID and type in the grid come from the parameters, not from the query
    ''' row.
    ''' </summary>
    Public Sub FiltraPagamentiAlFornitore(intIDDoc As Integer, intTipoDoc As Integer)
        Try
            ' The grid is cleared first, so each early exit below leaves it empty rather than
            ' showing the previous document's instalments.
            DgRatePagamenti.Rows.Clear()

            ' A zero or negative ID has nothing to load, so the grid simply stays empty.
            If intIDDoc <= 0 Then Exit Sub

            ' The filter text is added after the query's own conditions, and the second argument
            ' is passed as Nothing.
            Dim Ds As DataSet = SQL_DSTabPagamenti("AND IDDocumento = " & intIDDoc & " AND TipoDocumento = " & intTipoDoc, Nothing)
            ' No data set, no table or no rows all end the same way: an empty grid and no message.
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then Exit Sub

            With Ds.Tables(0)
                For Each rw As DataRow In .Rows
                    Dim intIDPagamento As Integer = DbInteger(rw("IDPagamento"))
                    Dim intIDModPagamento As Integer = DbInteger(rw("IDModPagamento"))
                    Dim dtmDataScadenzaRata As Date? = ToNullableDate(rw("DataScadenzaRata"))
                    Dim dtmDataPagamento As Date? = ToNullableDate(rw("DataPagamento"))
                    Dim dtmDataFattura As Date? = ToNullableDate(rw("DataFattura"))
                    Dim dtmDataVersamentoAsseg As Date? = ToNullableDate(rw("DataVersamentoAssegno"))
                    Dim curImportoRata As Decimal = DbDecimal(rw("ImportoRata"))
                    Dim curImportoDocumento As Decimal = DbDecimal(rw("ImportoDocumento"))
                    Dim curImportoSaldato As Decimal = DbDecimal(rw("ImportoSaldato"))
                    Dim curImportoResiduo As Decimal = DbDecimal(rw("ImportoResiduo"))
                    Dim strDescrizionePagamento As String = SafeText(rw("DescrizionePagamento")).Trim
                    Dim strDescrizioneDoc As String = SafeText(rw("DescrizioneDoc")).Trim
                    Dim strNumDoc As String = SafeText(rw("NumeroDocumento")).Trim
                    Dim strRagSociale As String = SafeText(rw("RagSociale_Nominativo")).Trim
                    Dim strAccreditoInConto As String = SafeText(rw("AccreditoIn")).Trim
                    Dim bolSaldato As Boolean = DbBoolean(rw("Saldato"))
                    Dim bolEntrata As Boolean = DbBoolean(rw("Entrata"))
                    Dim bolUscita As Boolean = DbBoolean(rw("Uscita"))
                    Dim bolBloccato As Boolean = DbBoolean(rw("Bloccato"))
                    Dim bolAcconto As Boolean = DbBoolean(rw("Acconto"))
                    Dim intTipoContoAddebito As Integer = DbInteger(rw("IDTipoConto"))
                    Dim intIDAnagraficaAddebito As Integer = DbInteger(rw("IDAnagrafica"))
                    ' Starts at 0 and keeps that value when the result set has no IDFornitore
                    ' column, so the grid cell is never left unset.
                    Dim intIDFornitore As Integer = 0
                    ' The column is checked first because reading a missing column from a DataRow
                    ' would throw. Every other column is read without this guard.
                    If .Columns.Contains("IDFornitore") Then
                        intIDFornitore = DbInteger(rw("IDFornitore"))
                    End If
                    Dim intIDBancaNominativo As Integer = DbInteger(rw("IDBancaNominativo"))
                    Dim IntIDBancaAzienda As Integer = DbInteger(rw("IDBancaAzienda"))
                    Dim strDescrBancaAzienda As String = SafeText(rw("DescrBancaAzienda")).Trim
                    Dim strDescrbancaNominativo As String = SafeText(rw("DescrbancaNominativo")).Trim
                    Dim strNoteRata As String = SafeText(rw("Note")).Trim
                    Dim strTipoPagamento As String = SafeText(rw("TipoPagamento")).Trim
                    Dim bolAssegnoIncassato As Boolean = DbBoolean(rw("AssegnoIncassato"))

                    ' The new row's index equals the count read before Add only while the grid has
                    ' no user add-row at the bottom.
                    Dim r As Integer = DgRatePagamenti.RowCount
                    DgRatePagamenti.Rows.Add()

                    DgRatePagamenti("dgIDPagamento", r).Value = intIDPagamento
                    DgRatePagamenti("dgIDDocumento", r).Value = intIDDoc
                    DgRatePagamenti("dgIDModPagamento", r).Value = intIDModPagamento
                    ' Only the date part is stored. A missing date writes Nothing, so the cell
                    ' shows blank instead of a default date. The same pattern is repeated for the
                    ' invoice, payment and cheque-deposit dates.
                    If dtmDataScadenzaRata.HasValue = True Then
                        DgRatePagamenti("dgDataRata", r).Value = dtmDataScadenzaRata.Value.Date
                    Else
                        DgRatePagamenti("dgDataRata", r).Value = Nothing
                    End If
                    DgRatePagamenti("dgImportoRata", r).Value = curImportoRata
                    DgRatePagamenti("dgDescrizionePagamento", r).Value = strDescrizionePagamento
                    DgRatePagamenti("dgSaldato", r).Value = bolSaldato
                    DgRatePagamenti("dgEntrata", r).Value = bolEntrata
                    DgRatePagamenti("dgUscita", r).Value = bolUscita
                    DgRatePagamenti("dgAcconto", r).Value = bolAcconto
                    DgRatePagamenti("dgTipoDocumento", r).Value = intTipoDoc
                    DgRatePagamenti("dgDescrizioneDoc", r).Value = strDescrizioneDoc
                    DgRatePagamenti("dgNumeroDocumento", r).Value = strNumDoc
                    DgRatePagamenti("dgImportoDocumento", r).Value = curImportoDocumento
                    DgRatePagamenti("dgIDAnagrafica", r).Value = intIDAnagraficaAddebito
                    DgRatePagamenti("dgIDFornitore", r).Value = intIDFornitore
                    DgRatePagamenti("dgRagSociale", r).Value = strRagSociale
                    If dtmDataFattura.HasValue = True Then
                        DgRatePagamenti("dgDataFattura", r).Value = dtmDataFattura.Value.Date
                    Else
                        DgRatePagamenti("dgDataFattura", r).Value = Nothing
                    End If
                    DgRatePagamenti("dgAccreditoInConto", r).Value = strAccreditoInConto
                    If dtmDataPagamento.HasValue = True Then
                        DgRatePagamenti("dgDataPagamento", r).Value = dtmDataPagamento.Value.Date
                    Else
                        DgRatePagamenti("dgDataPagamento", r).Value = Nothing
                    End If
                    DgRatePagamenti("dgTipoConto", r).Value = intTipoContoAddebito
                    DgRatePagamenti("dgBloccato", r).Value = bolBloccato
                    DgRatePagamenti("dgImportoSaldato", r).Value = curImportoSaldato
                    DgRatePagamenti("dgImportoResiduo", r).Value = curImportoResiduo
                    DgRatePagamenti("dgIDBancaNominativo", r).Value = intIDBancaNominativo
                    DgRatePagamenti("dgIDBancaAzienda", r).Value = IntIDBancaAzienda
                    DgRatePagamenti("dgDescrBancaAzienda", r).Value = strDescrBancaAzienda
                    DgRatePagamenti("dgDescrbancaNominativo", r).Value = strDescrbancaNominativo
                    DgRatePagamenti("dgNote", r).Value = strNoteRata
                    DgRatePagamenti("dgTipoPagamento", r).Value = strTipoPagamento
                    DgRatePagamenti("ColAssegnoIncassato", r).Value = bolAssegnoIncassato
                    If dtmDataVersamentoAsseg.HasValue = True Then
                        DgRatePagamenti("ColDataVersAssegni", r).Value = dtmDataVersamentoAsseg.Value.Date
                    Else
                        DgRatePagamenti("ColDataVersAssegni", r).Value = Nothing
                    End If
                Next
            End With
        Catch ex As Exception
            ' Only the exception message is shown. Rows added before the failure stay in the grid.
            MessageBox.Show("Errore durante il caricamento dei pagamenti del fornitore." & vbCrLf & "Dettaglio errore: " & ex.Message,
                            "Errore pagamenti fornitore",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the document totals into the total boxes first, then the payment balance.
    ''' </summary>
    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs)
        'CALCOLO I TOTALI DEL DOCUMENTO 
        CalcoloTotali()
        'ricalcola saldo pagamenti
        RicalcolaSaldoPagamenti()
    End Sub

    ''' <summary>
    ''' Rebuilds taxable amount, VAT, grand total and total quantity from the detail grid, the total
    ''' discount percentage and the shipping cost with its own VAT rate. Empty text boxes count as
    ''' zero. Non-numeric text makes the conversions throw, and this method does not catch that.
    ''' </summary>
    Sub CalcoloTotali()
        ' Assigning Nothing to a Decimal gives 0, so an empty VAT rate box means the shipping cost
        ' carries no VAT.
        Dim IntAliq_Sp_Trasporto As Decimal
        Dim CurImportoSpese As Decimal
        If Len2(txtImportoSpese.Text) = 0 Then
            CurImportoSpese = 0
        Else
            CurImportoSpese = Convert.ToDecimal(txtImportoSpese.Text)
        End If
        If Len2(txtAliqIvaSpesa.Text) = 0 Then
            IntAliq_Sp_Trasporto = Nothing
        Else
            IntAliq_Sp_Trasporto = Convert.ToDecimal(txtAliqIvaSpesa.Text)
        End If
        'CALCOLO IMPORTO IVATO DELLA SPESA DI TRASPORTO
        Dim CurImportoIvatoSpese_Trasporto As Decimal = Convert.ToDecimal(CurImportoSpese * IntAliq_Sp_Trasporto / 100)
        Dim CurTotImponibileRiga, CurTotIVARiga, CurSconto As Decimal
        Dim fltQta, fltTotQta As Single
        If Len2(txtScontoTot.Text) = 0 Then
            ' Nothing becomes 0 here too, so an empty discount box takes the no-discount branch
            ' below.
            CurSconto = Nothing
        Else
            CurSconto = Convert.ToSingle(txtScontoTot.Text)
        End If
        Dim K As Integer
        Dim z As Decimal
        Dim curImportoIvato, TotScontoImporto, TotImporto, TotQtà As Decimal
        Dim CurTotImponibileExe As Decimal
        Dim CurTotFattura As Decimal
        ' Each detail row adds its taxable amount to TotImporto, its computed VAT to TotQtà, its
        ' VAT-inclusive amount to TotScontoImporto and its quantity to fltTotQta.
        For intIndice As Integer = 0 To dgDettagli.RowCount - 1
            ' A null VAT code becomes 0 before the rate lookup.
            If IsDBNull(dgDettagli("IDCodIva", intIndice).Value) = False Then
                K = dgDettagli("IDCodIva", intIndice).Value
            Else
                K = 0
            End If
            ' The taxable cell is read only when Len2 reports content. An empty cell counts as 0.
            If Len2(dgDettagli.Item(nCol_TotImponibile, intIndice).Value) Then
                CurTotImponibileRiga = dgDettagli.Item(nCol_TotImponibile, intIndice).Value
            Else
                CurTotImponibileRiga = 0
            End If

            CurTotImponibileExe = CurTotImponibileRiga

            ' VAT per row is recomputed from the rate found for the row's VAT code, not read from
            ' the grid. Example: taxable 100 at rate 22 adds 22.
            z = Mod_TabCodiciIva.SQL_RicavaAliqIva(K)
            CurTotIVARiga = CDec(CurTotImponibileExe * z / 100)
            If Len2(dgDettagli.Item("ImportoIvato", intIndice).Value) Then
                curImportoIvato = CDec(dgDettagli.Item("ImportoIvato", intIndice).Value)
            Else
                curImportoIvato = 0
            End If
            TotScontoImporto += curImportoIvato
            ' Rows with type 5 or 99 add 0 to the total quantity, though their amounts are still
            ' summed.
            Dim intIDTipologiaArt As Integer = dgDettagli.Item("IDTipologiaArt", intIndice).Value
            If intIDTipologiaArt <> 5 And intIDTipologiaArt <> 99 Then
                fltQta = dgDettagli.Item("Quantità", intIndice).Value
            Else
                fltQta = 0
            End If
            'calcoli della riga
            TotImporto += CurTotImponibileExe
            TotQtà += CurTotIVARiga
            fltTotQta += fltQta
        Next

        'determino il il totale aggiungendo l'iva della spsa di trasporto
        If CurSconto = 0 Then
            TotQtà += CurImportoIvatoSpese_Trasporto
            TotImporto += CurImportoSpese
        Else
            'film sconto su IVA
            TotQtà -= (TotQtà * (CurSconto / 100))
            TotQtà += CurImportoIvatoSpese_Trasporto
            'filmsconto su importo imponibile
            TotImporto -= (TotImporto * (CurSconto / 100))
            TotImporto += CurImportoSpese
        End If

        ' Net-price mode builds the grand total from the rounded taxable and VAT sums.
        ' Price-inclusive mode starts from the summed VAT-inclusive row amounts instead.
        If opzInsPrzIvato.Checked = False Then
            'CALCOLO IL TOTALE DEL DOCUMENTO AGGIUNGENDO A TOTIMPONIBILE E TOTALE IVA L'IMPORTO E l'IVA DELLE SPESE IVATE
            TotImporto = FormatNumber(TotImporto, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            TotQtà = FormatNumber(TotQtà, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            CurTotFattura = TotImporto + TotQtà
            txtTotImponibile.Text = FormatNumber(TotImporto, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtTotIVA.Text = FormatNumber(TotQtà, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtTotIvato.Text = FormatNumber(CurTotFattura, ModSQL_TabParametri.SQL_intNumDecTotDoc)
        Else
            ' Price-inclusive total: discount the summed inclusive amounts, then add shipping VAT
            ' and cost. Example: 122 with 10 percent, shipping 10 at 22: 122 - 12.2 + 2.2 + 10 =
            ' 122.
            CurTotFattura = TotScontoImporto
            CurTotFattura = CurTotFattura - (CurTotFattura * CurSconto / 100) + CurImportoIvatoSpese_Trasporto + CurImportoSpese
            TotImporto = FormatNumber(TotImporto, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            TotQtà = FormatNumber(TotQtà, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtTotIvato.Text = FormatNumber(CurTotFattura, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            txtTotImponibile.Text = FormatNumber(TotImporto, ModSQL_TabParametri.SQL_intNumDecTotDoc)
            ' VAT shown here is the difference between grand total and taxable amount. TotImporto
            ' already includes the discount and shipping applied above, so in the example the
            ' result is 122 - 100 = 22.
            txtTotIVA.Text = FormatNumber(CurTotFattura - TotImporto, ModSQL_TabParametri.SQL_intNumDecTotDoc)
        End If
        ' Uses the quantity decimal setting, not the document-total one.
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(fltTotQta, ModSQL_TabParametri.SQL_intNumDecQta)

    End Sub

    ''' <summary>
    ''' Each GotFocus/LostFocus pair below highlights the control while it has focus and restores
    ''' the normal color when focus leaves.
    ''' </summary>
    Private Sub txtNumDoc_GotFocus(sender As Object, e As EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub

    Private Sub txtNumDoc_LostFocus(sender As Object, e As EventArgs) Handles txtNumDoc.LostFocus
        WhiteColor(txtNumDoc)
    End Sub

    Private Sub txtNumFatt_GotFocus(sender As Object, e As EventArgs) Handles txtNumFatt.GotFocus
        YellowColor(txtNumFatt)
    End Sub

    Private Sub txtNumFatt_LostFocus(sender As Object, e As EventArgs) Handles txtNumFatt.LostFocus
        WhiteColor(txtNumFatt)
    End Sub

    Private Sub cmbNr2_GotFocus(sender As Object, e As EventArgs) Handles cmbNr2.GotFocus
        YellowColor(cmbNr2)
    End Sub

    Private Sub cmbNr2_LostFocus(sender As Object, e As EventArgs) Handles cmbNr2.LostFocus
        WhiteColor(cmbNr2)
    End Sub

    Private Sub txtCodArticolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    Private Sub txtCodMultiplo_GotFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.GotFocus
        YellowColor(txtCodMultiplo)
    End Sub

    Private Sub txtCodMultiplo_LostFocus(sender As Object, e As EventArgs) Handles txtCodMultiplo.LostFocus
        WhiteColor(txtCodMultiplo)
    End Sub

    Private Sub txtBarcode_GotFocus(sender As Object, e As EventArgs) Handles txtBarcode.GotFocus
        YellowColor(txtBarcode)
    End Sub

    Private Sub txtBarcode_LostFocus(sender As Object, e As EventArgs) Handles txtBarcode.LostFocus
        WhiteColor(txtBarcode)
        ' The barcode message is hidden only when the box is left empty. A message about a typed
        ' code stays visible.
        If Len2(txtBarcode.Text) = 0 Then
            lblMsgBarcode.Visible = False
        End If
    End Sub

    Private Sub txtQta_GotFocus(sender As Object, e As EventArgs) Handles txtQta.GotFocus
        YellowColor(txtQta)
    End Sub

    Private Sub txtQta_LostFocus(sender As Object, e As EventArgs) Handles txtQta.LostFocus
        WhiteColor(txtQta)
        ' A typed dot is turned into a comma, so under a comma-decimal culture "1.5" is read as
        ' one and a half.
        txtQta.Text = txtQta.Text.Replace(".", ",")
        Dim fltQta As Single
        If Len2(txtQta.Text) <> 0 Then
            ' A lone comma or minus sign is accepted while typing but cannot be converted, so both
            ' are treated as 0.
            If txtQta.Text = "," Then
                fltQta = 0
            ElseIf txtQta.Text = "-" Then
                fltQta = 0
            Else
                fltQta = CType(txtQta.Text, Single)
            End If
        Else
            fltQta = 0
        End If
        ' The box is rewritten with the parsed number, so an empty box shows 0 after focus leaves.
        ' Any other text that cannot be converted throws at the CType above.
        txtQta.Text = fltQta
    End Sub

    Private Sub txtNoteGeneriche_GotFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub

    Private Sub txtNoteGeneriche_LostFocus(sender As Object, e As EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)
    End Sub

    Private Sub cmbNotePieDiPagina_GotFocus(sender As Object, e As EventArgs) Handles cmbNotePieDiPagina.GotFocus
        YellowColor(cmbNotePieDiPagina)
    End Sub

    Private Sub cmbNotePieDiPagina_LostFocus(sender As Object, e As EventArgs) Handles cmbNotePieDiPagina.LostFocus
        WhiteColor(cmbNotePieDiPagina)
    End Sub

    Private Sub cmbPagamento_GotFocus(sender As Object, e As EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub

    Private Sub cmbPagamento_LostFocus(sender As Object, e As EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub

    ''' <summary>
    ''' Opens the picker for the current document type and reads the choice from intElementoSel.
    ''' Type 21 passes 1 to the picker, every other type passes 2. Errors are shown in a message box.
    ''' </summary>
    Private Sub btnVisFornitori_Click(sender As Object, e As EventArgs) Handles btnVisFornitori.Click

        Try
            ' Reset before the picker opens, so closing it without a choice leaves 0 and the
            ' previous name is kept.
            intElementoSel = 0
            If intTipoDocumento = 21 Then
                AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 1)
            Else
                AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 2)
            End If
            Dim strTxt As String
            strTxt = Trim(txtNomInModifica.Text)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' Without a selection, the name box is restored to its trimmed text, or cleared
                ' when that is empty.
                If Len2(strTxt) = 0 Then txtNomInModifica.Text = Nothing Else txtNomInModifica.Text = strTxt
            Else
                ' The chosen ID is stored in both the field and the box before the supplier data
                ' and default payments are loaded from it.
                intIDFornitore = intElementoSel
                txtIDFornitore.Text = intIDFornitore
                FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dei dati del nominativo." & vbCrLf & "Dettaglio errore: " & ex.Message,
                            My.Application.Info.Title,
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one contact's data into the header and recipient fields. It also picks the payment
    ''' method, its bank and the cost centre. With no matching row nothing changes; with several
    ''' rows the last one wins.
    ''' </summary>
    Sub FiltraDatiFornitore(intIDFornitore As Integer)
        'FILTRO I DATI DAL FORNITORE SELEZIONATO
        Dim Ds As DataSet = SQL_DSAnagrafica("AND IDAnagrafica = " & intIDFornitore)
        For intNum As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            Dim strRagSoc As String = Ds.Tables(0).Rows(intNum).Item("DescrizioneNominativo").ToString
            txtNomInModifica.Text = Trim(strRagSoc)
            txtIDFornitore.Text = intIDFornitore
            Dim intIDModPagamento As Integer
            ' A null or "0" payment method falls back to the default method from the
            ' payment-method table.
            If Ds.Tables(0).Rows(intNum).Item("IDModPagamento") Is DBNull.Value OrElse Ds.Tables(0).Rows(intNum).Item("IDModPagamento") = "0" Then
                intIDModPagamento = ModSQL_TabModalitaPagamento.SQL_Predefinto_InTabModalitaPagamento
                cmbPagamento.SelectedValue = intIDModPagamento
            Else
                intIDModPagamento = CInt(Ds.Tables(0).Rows(intNum).Item("IDModPagamento"))
                cmbPagamento.SelectedValue = intIDModPagamento
            End If
            '************* seleziono la banca associata alla modalità di pagamento selezionata 07-06-2017 ************
            SelezionaBancaAssociataModalità(intIDModPagamento)
            Dim strCCosto As String
            Dim intTemp As Integer
            ' A null cost-centre code leaves the combo as it was. Otherwise the code's ID is
            ' looked up in TabRifCodici, with single quotes doubled inside the literal.
            If Ds.Tables(0).Rows(intNum).Item("CodCentroDiCosto") Is DBNull.Value Then
                strCCosto = Nothing
            Else
                strCCosto = Ds.Tables(0).Rows(intNum).Item("CodCentroDiCosto").ToString
                intTemp = cl._sqlScalar_int("SELECT ID FROM TabRifCodici WHERE Codice ='" & strCCosto.Replace("'", "''") & "'", Nothing)
                cmbCentriDiCosto.SelectedValue = intTemp
            End If
            'cerca in tabRif cod il codice e seleziona la descrizione 
            Dim strIndir_D = Ds.Tables(0).Rows(intNum).Item("Indirizzo").ToString
            Dim strCitta_D = Ds.Tables(0).Rows(intNum).Item("Città").ToString
            Dim strProv_D = Ds.Tables(0).Rows(intNum).Item("Provincia").ToString
            Dim strCap_D = Ds.Tables(0).Rows(intNum).Item("Cap").ToString

            ' Like the other fields, this value is read with ToString, so a null gives an empty box.
            txtIDTipologiaSoggetto.Text = Ds.Tables(0).Rows(intNum).Item("IDTipologia").ToString
            txtTipoContatto.Text = Ds.Tables(0).Rows(intNum).Item("TipoContatto").ToString

            txtRagSoc_D.Text = strRagSoc
            txtIndirizzo_D.Text = strIndir_D
            txtCittà_D.Text = strCitta_D
            txtProvincia_D.Text = strProv_D
            txtCap_D.Text = strCap_D

            cmbNazione_D.Text = Ds.Tables(0).Rows(intNum).Item("Nazione").ToString

            txtPIVA_D.Text = Ds.Tables(0).Rows(intNum).Item("Piva").ToString
            txtCF_D.Text = Ds.Tables(0).Rows(intNum).Item("CodiceFiscale").ToString
            'AGGIORNA DATI INTESTATARIO
            lnkAggiornaDatiIntestatario.Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Opens the notes dialog and reads the chosen note ID from intElementoSel after it closes. A
    ''' choice replaces the notes text with that note's trimmed text; otherwise the previous trimmed
    ''' text is kept. Errors are swallowed.
    ''' </summary>
    Private Sub btnNoteDoc_Click(sender As Object, e As EventArgs) Handles btnNoteDoc.Click
        Try
            intElementoSel = 0
            Dim strTxt As String
            strTxt = Trim(txtNoteGeneriche.Text)
            DlgNoteDocumenti.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTxt) = 0 Then txtNoteGeneriche.Text = Nothing Else txtNoteGeneriche.Text = strTxt
            Else
                Dim strTemp As String = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGeneriche.Text = Trim(strTemp)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the document notes, but the footer list is refilled right after the dialog
    ''' closes and before the chosen ID is applied as SelectedValue.
    ''' </summary>
    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click
        Try
            intElementoSel = 0
            Dim strTxt As String
            strTxt = cmbNotePieDiPagina.Text
            DlgNotePieDiPagina.ShowDialog()
            PopolaNotePièDiPagina()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strTxt) = 0 Then cmbNotePieDiPagina.Text = Nothing Else cmbNotePieDiPagina.Text = strTxt
            Else
                cmbNotePieDiPagina.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when Registra is True and the detail grid has rows. Answering No
    ''' keeps the current document. In every other case a new document starts at once.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        If Registra = True Then
            If dgDettagli.Rows.Count > 0 Then
                If MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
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
    ''' Resets the form for a new document. The steps are: set the Registra flag and button caption,
    ''' clear the articles-used collection and the fields, then take the next number.
    ''' </summary>
    Public Sub NuovoDocumento()
        Registra = True
        btnRegistra.Text = "Registra"
        'RESETTA LA COLLECTION DEGLI ARTICOLI PRECEDENTEMENTE UTILIZZATI
        CollectionArtInDoc.Clear()
        'SVUOTA LE CELLE
        PulisciCampi()
        Dim strSigDoc As String
        ' An empty series combo is passed as an empty string, so the number is computed for the
        ' year and type without a series.
        If Len2(cmbNr2.Text) = 0 Then
            strSigDoc = ""
        Else
            strSigDoc = Trim(cmbNr2.Text)
        End If
        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strSigDoc, intTipoDocumento)

        txtNomInModifica.Focus()
        ' Price-list rows from the previous document are cleared last, after the focus moves to
        ' the name box.
        DTListini.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Returns False and shows a message when no contact is chosen (empty ID or "0"). It does the
    ''' same when the invoice number is empty, except for types 15 and 21. Example: type 15 with a
    ''' contact and no number returns True.
    ''' </summary>
    Function VerificaInserimentoFornitore() As Boolean
        If Len2(txtIDFornitore.Text) = 0 Or txtIDFornitore.Text = "0" Then
            If intTipoDocumento = 21 Then
                MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Else
                MessageBoxAutoClose.Show("Selezionare un Fornitore dall'Archivio!", "attenzione")
            End If
            VerificaInserimentoFornitore = False
            Exit Function
        ElseIf Len2(txtNumFatt.Text) = 0 Or txtNumFatt.Text = Nothing Then
            If intTipoDocumento = 15 Or intTipoDocumento = 21 Then
                VerificaInserimentoFornitore = True
                Exit Function
            Else
                MessageBoxAutoClose.Show("Inserire il numero della Fattura da registrare!", "attenzione")
                txtNumFatt.Focus()
                VerificaInserimentoFornitore = False
                Exit Function
            End If
        End If
        VerificaInserimentoFornitore = True
    End Function

    ''' <summary>
    ''' Selects the description cell of the given row, then also marks whatever row is current as
    ''' selected.
    ''' </summary>
    Sub SelezionaRigaInserita(intIDIndice As Integer)
        'SELEZIONA LA RIGA APPENA INSERITA
        dgDettagli(nCol_Descrizione, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True
    End Sub

    Private Sub btnArticoli_Click(sender As Object, e As EventArgs) Handles btnArticoli.Click
        'NUOVA MASCHERA SELEZIONE ARTICOLI
        InserisciArticoli()
    End Sub

    ''' <summary>
    ''' Article selection opens only after VerificaInserimentoFornitore succeeds. The articles-used
    ''' collection is cleared first, and the price-inclusive option is passed to the selector.
    ''' </summary>
    Sub InserisciArticoli()
        '************** controllo che sia inserito un fornitore prima di inserire un articolo ***************
        If VerificaInserimentoFornitore() = True Then
            CollectionArtInDoc.Clear()
            AperturaForm.visArtInSelArt(Me, intTipoDocumento, opzInsPrzIvato.Checked, 0, Nothing, Nothing)
            btnArticoli.Focus()
        Else
            Exit Sub
        End If

    End Sub

End Class
