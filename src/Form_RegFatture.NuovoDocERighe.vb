Imports System.Data.OleDb
Imports System.Security.Cryptography.Xml
Imports ClosedXML.Excel
Imports System.IO

Partial Public Class Form_RegFatture
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the supplier's registry record. For each returned row it sets the name,
    ''' ID, payment method, cost centre, subject type, contact type and address fields. It also
    ''' works out the goods-delivery address. When several rows come back, the last row's values are
    ''' the ones that stay.
    ''' </summary>
    Public Sub FiltraDatiFornitore(ByVal intIDFornitore As Integer)
        Dim dsPag_Ana As DataSet = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitore & "'")
        Dim intPredef As Integer
        For i As Integer = 0 To dsPag_Ana.Tables(0).Rows.Count - 1
            strRagSoc = dsPag_Ana.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
            txtNomInModifica.Text = Trim(strRagSoc)
            txtIDFornitore.Text = intIDFornitore

            ' A missing or "0" payment method falls back to the default from TabModalitaPagamento.
            ' Otherwise the supplier's own method is selected. Both cases work through
            ' SelectedValue, so PopolaModPagamenti must have bound the combo first.
            If dsPag_Ana.Tables(0).Rows(i).Item("IDModPagamento") Is DBNull.Value OrElse dsPag_Ana.Tables(0).Rows(i).Item("IDModPagamento") = "0" Then
                intPredef = SQL_Predefinto_InTabModalitaPagamento()
                cmbPagamento.SelectedValue = intPredef
            Else
                intPredef = dsPag_Ana.Tables(0).Rows(i).Item("IDModPagamento")
                cmbPagamento.SelectedValue = intPredef
            End If

            Dim CodCentroDiCosto As String
            ' A null cost centre code leaves cmbCentriDiCosto as it was. A non-null code is turned
            ' into its TabRifCodici ID, because the combo is bound by ID (see
            ' PopolaCentroDiCosto), not by code.
            If dsPag_Ana.Tables(0).Rows(i).Item("CodCentroDiCosto") Is DBNull.Value Then
                CodCentroDiCosto = Nothing
            Else
                CodCentroDiCosto = dsPag_Ana.Tables(0).Rows(i).Item("CodCentroDiCosto").ToString
                Dim IDCodCentroDiCosto As Integer = cl._sqlScalar_int("SELECT ID FROM TabRifCodici WHERE Codice ='" & Replace(CodCentroDiCosto, "'", "''") & "'", Nothing)
                cmbCentriDiCosto.SelectedValue = IDCodCentroDiCosto
            End If

            txtIDTipologiaSoggetto.Text = dsPag_Ana.Tables(0).Rows(i).Item("IDTipologia")
            txtTipoContatto.Text = dsPag_Ana.Tables(0).Rows(i).Item("TipoContatto").ToString
            ' The address, tax ID and fiscal code go into variables declared outside this method,
            ' so their values remain after the call returns.
            strIndirizzo = dsPag_Ana.Tables(0).Rows(i).Item("Indirizzo").ToString
            strCitta = dsPag_Ana.Tables(0).Rows(i).Item("Città").ToString
            strProvincia = dsPag_Ana.Tables(0).Rows(i).Item("Provincia").ToString
            strCAP = dsPag_Ana.Tables(0).Rows(i).Item("Cap").ToString
            strNazione = dsPag_Ana.Tables(0).Rows(i).Item("Nazione").ToString
            strPiva = dsPag_Ana.Tables(0).Rows(i).Item("Piva").ToString
            strCF = dsPag_Ana.Tables(0).Rows(i).Item("CodiceFiscale").ToString

            'Destinazione Merce
            If dsPag_Ana.Tables(0).Rows(i).Item("IDDestinazionePred") Is DBNull.Value Then
                intIDDestPredefinita = 0
            Else
                intIDDestPredefinita = dsPag_Ana.Tables(0).Rows(i).Item("IDDestinazionePred")
            End If

            ' The delivery address defaults to the supplier's own address. It does so when no
            ' preferred destination ID is set (null becomes 0). It also does so when one is set
            ' but the supplier has no matching row in the goods-destination table.
            If intIDDestPredefinita = 0 Then
                strRagSoc2 = strRagSoc
                strIndirizzo2 = dsPag_Ana.Tables(0).Rows(i).Item("Indirizzo").ToString
                strCitta2 = dsPag_Ana.Tables(0).Rows(i).Item("Città").ToString
                strProvincia2 = dsPag_Ana.Tables(0).Rows(i).Item("Provincia").ToString
                strCAP2 = dsPag_Ana.Tables(0).Rows(i).Item("Cap").ToString
                strNazione2 = dsPag_Ana.Tables(0).Rows(i).Item("Nazione").ToString
            Else
                If SQL_ContRecInDestinazioneMerce("WHERE IDAnagrafica = '" & intIDFornitore & "' AND IDDestinazione = '" & intIDDestPredefinita & "'") <> 0 Then
                    Dim dsDest As DataSet = SQL_DSDestinazioneMerce("WHERE IDDestinazione = '" & intIDDestPredefinita & "'", "Order by SocietàCL2")
                    ' If the destination query returns several rows, each overwrites the previous
                    ' one, so the last row in SocietàCL2 order wins.
                    For j As Integer = 0 To dsDest.Tables(0).Rows.Count - 1
                        strRagSoc2 = dsDest.Tables(0).Rows(j).Item("SocietàCL2").ToString
                        strIndirizzo2 = dsDest.Tables(0).Rows(j).Item("Indirizzo2").ToString
                        strCitta2 = dsDest.Tables(0).Rows(j).Item("Città2").ToString
                        strProvincia2 = dsDest.Tables(0).Rows(j).Item("Provincia2").ToString
                        strCAP2 = dsDest.Tables(0).Rows(j).Item("CAP2").ToString
                        strNazione2 = dsDest.Tables(0).Rows(j).Item("Nazione2").ToString
                    Next
                Else
                    strRagSoc2 = strRagSoc
                    strIndirizzo2 = dsPag_Ana.Tables(0).Rows(i).Item("Indirizzo").ToString
                    strCitta2 = dsPag_Ana.Tables(0).Rows(i).Item("Città").ToString
                    strProvincia2 = dsPag_Ana.Tables(0).Rows(i).Item("Provincia").ToString
                    strCAP2 = dsPag_Ana.Tables(0).Rows(i).Item("Cap").ToString
                    strNazione2 = dsPag_Ana.Tables(0).Rows(i).Item("Nazione").ToString
                End If
            End If

        Next
    End Sub

    'Eventi del GotFocus e Lostfocus della data
    Private Sub dteDataFattura_GotFocus(sender As System.Object, e As System.EventArgs) Handles dteDataFattura.GotFocus
        ' Highlights the date picker while it has focus. The matching LostFocus handler restores
        ' white.
        YellowColor(dteDataFattura)
    End Sub

    Private Sub dteDataFattura_LostFocus(sender As System.Object, e As System.EventArgs) Handles dteDataFattura.LostFocus
        WhiteColor(dteDataFattura)
    End Sub

    Private Sub txtNumDoc_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumFatt.GotFocus
        YellowColor(txtNumFatt)
    End Sub

    Private Sub txtNumDoc_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNumFatt.LostFocus
        WhiteColor(txtNumFatt)
    End Sub
    Private Sub txtNotaDescrizione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotaDescrizione.GotFocus
        YellowColor(txtNotaDescrizione)
    End Sub

    Private Sub txtNotaDescrizione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotaDescrizione.LostFocus
        WhiteColor(txtNotaDescrizione)
    End Sub

    Private Sub txtImportoFattura_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        YellowColor(txtTotIvato)
    End Sub

    Private Sub txtImportoFattura_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        WhiteColor(txtTotIvato)

        ' An empty gross total counts as 0. Otherwise the text is converted with Convert.ToDecimal
        ' under the current culture, and the field is rewritten with 2 decimals.
        Dim txtImport1 As Decimal
        If Len2(txtTotIvato.Text) = 0 Then
            txtImport1 = 0
        Else
            txtImport1 = Convert.ToDecimal(txtTotIvato.Text)
        End If

        txtTotIvato.Text = FormatNumber(txtImport1, 2)
        Dim Imponibile As Decimal
        Dim IDCodIva As Integer

        ' Splits the VAT-inclusive total into a taxable amount with scorporoIVA. It then computes
        ' the VAT on that taxable amount using the same code.
        Imponibile = scorporoIVA(txtImport1, IDCodIva)
        txtTotImponibile.Text = FormatNumber(Imponibile, 2)
        txtTotIVA.Text = FormatNumber(Modulo_IvaPredefinita.CalcoloIVAApplicata(Imponibile, IDCodIva), 2)
    End Sub

    'Procedura che permette di svuotare tutte le caselle di testo poste nel form Fatture
    Public Sub PulisciCampi()
        'Svuotamento delle variabili
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        ' Resets the header, totals, withholding-tax controls, payment data, instalments, lines
        ' and attachments so a new invoice starts from a blank state.
        lblNotaRate.Text = Nothing
        intIDFattura = 0
        txtIDFornitore.Text = 0
        txtIDFornitore.Text = 0
        txtNomInModifica.Text = Nothing
        txtIDFattura.Text = intIDFattura
        cmbCentriDiCosto.Text = Nothing
        txtNumDoc.Text = Nothing
        txtDescrizioneConto.Text = Nothing
        txtIDConto.Text = Nothing
        cmbPagamento.Text = Nothing
        txtNumFatt.Text = Nothing
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing
        txtImporto.Text = Nothing
        txtDescrizione.Text = Nothing
        txtTotImponibile.Text = FormatNumber(0, 2)
        txtTotIVA.Text = FormatNumber(0, 2)
        txtTotIvato.Text = FormatNumber(0, 2)
        txtRitAccontoSuImp.Text = FormatNumber(0, 2)
        txtNettoAPagare.Text = FormatNumber(0, 2)
        txtPercRitAcconto.Enabled = False
        txtPercRitAccSuImp.Enabled = False
        lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
        txtPercRitAcconto.Text = Nothing
        lblRitAccontoSuImpon.Enabled = False
        txtRitAccontoSuImp.Enabled = False
        lblNettoAPagare.Enabled = False
        txtNettoAPagare.Enabled = False
        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing
        ' Runs after the three totals have been zeroed, so the withholding-tax calculation starts
        ' from zero amounts.
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text.ToString)
        opzRitenutaAcconto.Checked = False

        Dim IDAliquotaIvaPredef As Integer
        'cerca l'ID Predefinita

        IDAliquotaIvaPredef = cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing)

        ' The VAT combo is set to the default rate read from TAB_PARAMETRI rather than cleared.
        ' New lines then get that rate unless the user changes it.
        cmbIVA.SelectedValue = IDAliquotaIvaPredef
        cmbPagamento.Text = Nothing
        txtAcconto.Text = Nothing
        txtSaldato.Text = FormatNumber(0, 2)
        txtDaSaldare.Text = FormatNumber(0, 2)
        txtTotImportoPagamento.Text = FormatNumber(0, 2)
        txtDataSaldoDoc.Text = ""
        opzDocSaldato.Checked = False
        ' With the "paid" option unchecked, the payment panel goes back to the unpaid colour, and
        ' the link to change the payment date is hidden.
        panInfoPagDoc.BackColor = Color.Salmon
        linkModDataSaldoDoc.Visible = False
        'svuotare la rate
        dgRatePagamenti.Rows.Clear()
        ' The credit-note grid is unbound before its rows are cleared, because Rows.Clear throws
        ' on a data-bound DataGridView.
        dbPagNotaAccredito.DataSource = Nothing
        dbPagNotaAccredito.Rows.Clear()

        'Svuotare i dettagli
        dgDettagli.Rows.Clear()
        'Svuotare i file allegati
        dgFileAllegati.Rows.Clear()
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        ' Hides the picture preview and points the browser at an empty address, so no attachment
        ' from the previous invoice stays on screen.
        WebBrowser1.Navigate("")
    End Sub
    Private Sub txtImportoFattura_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        ' Filters keys for the gross total box. Digits 48–57, code 8 (backspace), 24, "." and ","
        ' pass. Anything else, including "-", is turned into character 0. For example, pressing
        ' "a" (97) is above 57 and is suppressed.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii < 48 And KeyAscii <> 24 And KeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            KeyAscii = 0
        ElseIf KeyAscii > 57 Then
            KeyAscii = 0
        End If

        ' A typed "." is rewritten as "," (44), so the decimal separator is always the comma.
        If e.KeyChar = "." Then
            KeyAscii = 44
        End If

        ' A comma cannot be the first character. A second comma is rejected whenever one already
        ' exists past position 0, which is the only place the previous rule allows it.
        If txtTotIvato.TextLength = 0 And KeyAscii = 44 Then
            KeyAscii = 0
        End If

        If KeyAscii = 44 And txtTotIvato.Text.IndexOf(",") > 0 Then
            KeyAscii = 0
        End If

        e.KeyChar = Chr((KeyAscii))
    End Sub

    'Nuova Fattura
    Public Sub NuovoDocumentoDuplicato()
        ' Starts a new invoice but keeps the supplier, the lines and the other fields already on
        ' screen. Only the invoice number and dates are reset, and a new internal number is
        ' issued.
        Registra = True
        btnRegistra.Text = "Registra"

        txtNumFatt.Text = Nothing
        dteDataFattura.Value = DataNow.Date
        dteDataRegDoc.Value = DataNow.Date
        ' The document year comes from the registration date just set to today. The numbering
        ' below therefore uses the current year.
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

        ' An empty series selection becomes an empty string, so SQL_NuovoNumeroDoc always receives
        ' a non-null series.
        Dim strNumDoc As String = ""
        If Len2(cmbNr2.Text) = 0 Then
            strNumDoc = ""
        Else
            strNumDoc = Trim(cmbNr2.Text)
        End If

        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumDoc, intTipoDocumento)
        ' Rebuilds the instalment collection for the copied lines.
        InserisciRateInCollection()
    End Sub
    Public Sub PopolaCmbIva()
        Dim ds As DataSet
        ds = SQL_DSTabellaCodiciIva(Nothing)
        ' Binds the VAT combo with IDCodiceIva as its value. AggiungiRiga and PulisciCampi read
        ' and set SelectedValue as that ID.
        cmbIVA.DataSource = ds.Tables("TabellaCodiciIva")
        cmbIVA.DisplayMember = "Descrizione"
        cmbIVA.ValueMember = "IDCodiceIva"
    End Sub
    Public Sub PopolaModPagamenti()
        Dim ds As DataSet
        ds = SQL_DSTabModalitaPagamento(Nothing)
        ' Binds payment methods by IDModPagamento, which is the value FiltraDatiFornitore assigns
        ' from the supplier record.
        cmbPagamento.DataSource = ds.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub
    Public Sub PopolaCentroDiCosto()
        ' Only TabRifCodici rows whose object is 'CentriCosto' are listed. The combo's value is
        ' the row ID, which AggiungiRiga stores in the line.
        Dim strsql As String = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"
        Dim ds As DataSet = cl._DataSet(strsql, "TabRifCodici")
        cmbCentriDiCosto.DataSource = ds.Tables("TabRifCodici")
        cmbCentriDiCosto.DisplayMember = "Descrizione"
        cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    Private Sub btnDescIVA_Click(sender As System.Object, e As System.EventArgs) Handles btnDescIVA.Click
        Try
            ' Opens the VAT codes window, which is expected to leave the chosen ID in
            ' intElementoSel; that value is reset to 0 first. The combo is reloaded so new or
            ' edited codes appear. Reloading changes the selection, so the previous text is
            ' restored when nothing was chosen. Any exception is caught and ignored.
            intElementoSel = 0
            Dim strAppoggio As String
            strAppoggio = cmbIVA.Text
            visCodiciIva(Me)
            PopolaCmbIva()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strAppoggio) = 0 Then
                    cmbIVA.Text = Nothing
                Else
                    cmbIVA.Text = strAppoggio
                End If
            Else
                cmbIVA.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnNuovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuovo.Click
        ' Confirmation is asked only in new-document mode ("Registra") when lines already exist.
        ' In any other state the form is reset directly.
        If btnRegistra.Text = "Registra" Then
            If dgDettagli.Rows.Count > 0 Then
                If MessageBox.Show("Attenzione documento non salvato! Vuoi annullare il documento in corso?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    NuovoDocumento()
                End If
            Else
                NuovoDocumento()
            End If
        Else
            NuovoDocumento()
        End If
    End Sub


    'Nuova Fattura
    Public Sub NuovoDocumento()
        ' Unlike NuovoDocumentoDuplicato, this clears everything. The document year is taken from
        ' the registration date currently shown, not from today.
        Registra = True
        btnRegistra.Text = "Registra"
        DataDocumento = dteDataRegDoc.Value
        intAnnoDocumento = DataDocumento.Year
        CollectionArtInDoc.Clear()
        dgDettagli.Rows.Clear()

        If opzInsPrzIvato.Checked = True Then
            lblImporto.Text = "Importo Ivato"
            dgDettagli.Columns(3).HeaderText = "Importo ivato"
        Else
            lblImporto.Text = "Importo iva escl"
            dgDettagli.Columns(3).HeaderText = "Importo iva escl"
        End If

        ' PulisciCampi empties txtNumDoc, so the new number must be assigned after it, not before.
        PulisciCampi()
        Dim strNumDoc As String = ""
        If Len2(cmbNr2.Text) = 0 Then
            strNumDoc = ""
        Else
            strNumDoc = Trim(cmbNr2.Text)
        End If
        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumDoc, intTipoDocumento)
        ' Focus goes to the supplier name so the user selects a supplier before entering lines.
        txtNomInModifica.Focus()


    End Sub

    Private Sub btnAggiungiAlDoc_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiungiAlDoc.Click
        ' A line can be added only after a supplier and an invoice number exist, and when a
        ' description is present. Amount and other fields may be empty and become 0.
        If VerificaInserimentoFornitore() = True Then
            'Controlli
            If Len2(txtDescrizione.Text) = 0 Then
                MessageBox.Show("Inserire la descrizione!", "Campo Obbligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDescrizione.Focus()
                Exit Sub
            End If

            AggiungiRiga()
            txtImporto.Focus()
        End If
    End Sub
    Public Sub AggiungiRiga()
        ' Builds a detail row from the input fields. Empty amount, VAT, account type or cost
        ' centre become 0. IDs go into hidden columns and readable descriptions into display
        ' columns. The row's totals are then computed.
        Dim intCodIva As Integer
        Dim ImportoArt As Decimal
        Dim intIDTipoConto As Integer
        Dim intIDCentroDiCosto As Integer
        If Len2(txtImporto.Text) = 0 Then
            ImportoArt = 0
        Else
            ImportoArt = Convert.ToDecimal(txtImporto.Text)
        End If

        If Len2(cmbIVA.Text) = 0 Then
            intCodIva = 0
        Else
            intCodIva = Convert.ToInt32(cmbIVA.SelectedValue)
        End If

        If Len2(txtIDConto.Text) = 0 Then
            intIDTipoConto = 0
        Else
            intIDTipoConto = Convert.ToInt32(txtIDConto.Text)
        End If

        If Len2(cmbCentriDiCosto.Text) = 0 Then
            intIDCentroDiCosto = 0
        Else
            intIDCentroDiCosto = Convert.ToInt32(cmbCentriDiCosto.SelectedValue)
        End If

        ' In VAT-inclusive mode the typed amount is converted to net here. The grid therefore
        ' always stores net amounts, and CalcoliInDettagli adds the VAT back for display.
        If opzInsPrzIvato.Checked = True Then
            ImportoArt = scorporoIVA(ImportoArt, intCodIva)
        End If

        Dim NumIndice As Integer = 0
        ' Assumes the grid has no user new-row placeholder. Otherwise RowCount before Add would
        ' not equal the index of the added row.
        NumIndice = dgDettagli.RowCount 'conta le righe del datagrid prima dell'inserimento della nuova riga
        dgDettagli.Rows.Add() 'inserisce una riga nuova vuota
        dgDettagli.Item(1, NumIndice).Value = 0 'inserisce con valore 0 l'iD della riga nella colonna ID
        dgDettagli.Item(nCol_Importo4Dec, NumIndice).Value = FormatNumber(ImportoArt, SQL_intNumDecPrz())
        dgDettagli.Item(6, NumIndice).Value = Trim(txtDescrizione.Text)
        dgDettagli.Item(nCol_IDTipoConto, NumIndice).Value = intIDTipoConto
        Dim Calc As Boolean = New Boolean
        ' A new Boolean is False, so new lines start unmarked in the withholding-tax column.
        dgDettagli.Item("Col_CalcRitAcconto", NumIndice).Value = Calc
        dgDettagli.Item(nCol_IDCodIva, NumIndice).Value = intCodIva
        '------------ SEZIONE CODICE IVA -----------------------------------
        ' Aliquote iva
        If intCodIva = 0 Then
            dgDettagli.Item(nCol_AliquotaIVA, NumIndice).Value = "Selezionare Aliquota"
        Else
            dgDettagli.Item(nCol_AliquotaIVA, NumIndice).Value = SQL_RicavaDescrIva(intCodIva).ToString & "  (Apri...)"
        End If
        '-------------------------------------------------------------------

        '------------ SEZIONE TIPO DI CONTO --------------------------------
        ' Tipo di Conto
        dgDettagli.Item(nCol_IDTipoConto, NumIndice).Value = intIDTipoConto
        ' A zero account type shows a generic prompt. Otherwise the description is looked up in
        ' Tab_TipoConto. The ID stays in its own column, and that ID is what ScriviNeiDettagli
        ' saves.
        If intIDTipoConto = 0 Then
            dgDettagli.Item(ncol_TipoConto, NumIndice).Value = "Tipo di Conto  (Apri...)"
        Else
            Dim strTipoDiConto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto ='" & intIDTipoConto & "'"))
            dgDettagli.Item(ncol_TipoConto, NumIndice).Value = strTipoDiConto & "  (Apri...)"
        End If
        '-------------------------------------------------------------------

        '------------ Centri di Costo --------------------------------
        ' Tipo di CdCosto
        dgDettagli.Item(ncol_IDCentroDiCosto, NumIndice).Value = intIDCentroDiCosto
        ' Same pattern for the cost centre: the description is looked up by TabRifCodici ID only
        ' when the ID is non-zero.
        If intIDCentroDiCosto = 0 Then
            dgDettagli.Item(ncol_CentroDiCosto, NumIndice).Value = "Centri di Costo  (Apri...)"
        Else
            Dim strCentroDiCosto As String = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabRifCodici WHERE ID ='" & intIDCentroDiCosto & "'"))
            dgDettagli.Item(ncol_CentroDiCosto, NumIndice).Value = strCentroDiCosto & "  (Apri...)"
        End If
        '-------------------------------------------------------------------

        CalcoliInDettagli(NumIndice)

        ' Instalments are rebuilt only while registering a new invoice, so editing lines of a
        ' saved one leaves its instalments alone.
        If Registra = True Then InserisciRateInCollection()
        'Selezione su  riga nuova inserita

        SelezionaRigaInserita(NumIndice)


    End Sub
    'Selezione nel DataGrid della riga inserita
    Public Sub SelezionaRigaInserita(ByVal intIDIndice As Integer)
        ' Selects the amount cell of the row just added, and the grid's current row.
        dgDettagli.Item(3, intIDIndice).Selected = True
        dgDettagli.CurrentRow.Selected = True
    End Sub
    Public Sub CalcoliInDettagli(ByVal numRiga As Integer)
        ' Recomputes one line from its VAT code and the net amount in column 2. Tax = net × rate /
        ' 100. Column 3 shows net plus tax in VAT-inclusive mode, otherwise the net. Example: 100
        ' at 22% gives tax 22, and column 3 shows 122 or 100.
        Dim intCodIva As Integer = Convert.ToInt32(dgDettagli.Item(nCol_IDCodIva, numRiga).Value)
        Dim decImporto As Decimal = dgDettagli.Item(2, numRiga).Value
        Dim decImponibile As Decimal = decImporto
        dgDettagli.Item("TotImponibile", numRiga).Value = FormatNumber(decImponibile, SQL_intNumDecPrz)

        Dim decImposta As Decimal
        decImposta = CalcImpostaRiga(intCodIva, decImponibile)
        ' The tax is stored unformatted and unrounded, while the taxable amount is formatted with
        ' SQL_intNumDecPrz decimals.
        dgDettagli.Item("TotImposta", numRiga).Value = decImposta

        Dim decImportoTotale As Decimal
        If opzInsPrzIvato.Checked = True Then
            lblImporto.Text = "Importo Ivato"
            dgDettagli.Columns(3).HeaderText = "Importo ivato"
            decImportoTotale = CalcImportoTotaleRiga(decImponibile, decImposta)
            dgDettagli.Item(3, numRiga).Value = FormatNumber(decImportoTotale, SQL_intNumDecPrz)
        Else
            lblImporto.Text = "Importo iva escl"
            dgDettagli.Columns(3).HeaderText = "Importo iva escl"
            dgDettagli.Item(3, numRiga).Value = FormatNumber(decImporto, SQL_intNumDecPrz)
        End If
        dgDettagli.Item("col_Importo", numRiga).Style.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        ' Document totals are recomputed after every line change, so header totals follow the
        ' grid.
        CalcoloTotali()
    End Sub
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer, ByVal valImponibileRiga As Decimal) As Decimal
        Dim decAliq As Decimal
        valImponibileRiga = valImponibileRiga
        ' The rate is looked up by code ID. The result is not rounded: 33.33 at 22% gives 7.3326.
        decAliq = Mod_TabCodiciIva.SQL_RicavaAliqIva(IntIDCodIva)
        Return valImponibileRiga * decAliq / 100
    End Function

    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal, ByVal valImpostaRiga As Decimal) As Decimal
        Return valImponibileRiga + valImpostaRiga
    End Function


    'Procedura che gestisce la scrittura in tabella Dettagli del Documento
    Public Sub ScriviNeiDettagli(ByVal intIDregFatt As Integer)
        ' Saves every grid row, in grid order, as a detail record of the invoice identified by
        ' intIDregFatt. Each row is inserted on its own, so the header record must already exist.
        Dim IDcodIva As Integer
        Dim aliq As Decimal
        Dim imponib As Decimal
        Dim impost As Decimal
        Dim totale As Decimal
        Dim desc As String
        Dim calc As Boolean
        Dim intIDTipoConto As Integer
        Dim intIDCentroDiCosto As Integer
        Dim ExcludeFromReports As Boolean = False

        Dim i As Integer = 0
        While i <> dgDettagli.RowCount

            ' Relies on fixed column positions: 2 for the taxable amount, 6 for the description, 7
            ' for the tax and 8 for the total. The rate is read again from the VAT table at save
            ' time rather than from the grid.
            IDcodIva = dgDettagli.Item(nCol_IDCodIva, i).Value
            aliq = SQL_RicavaAliqIva(IDcodIva)
            imponib = dgDettagli.Item(2, i).Value
            desc = dgDettagli.Item(6, i).Value
            impost = dgDettagli.Item(7, i).Value
            totale = dgDettagli.Item(8, i).Value

            ' An empty withholding flag, account type or cost centre is saved as False or 0
            ' instead of failing the conversion.
            If Len2(dgDettagli.Item(nCol_CalcRitAcconto, i).Value) = 0 Then
                calc = False
            Else
                calc = dgDettagli.Item(nCol_CalcRitAcconto, i).Value
            End If

            If Len2(dgDettagli.Item(nCol_IDTipoConto, i).Value) = 0 Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, i).Value
            End If

            If Len2(dgDettagli.Item(ncol_IDCentroDiCosto, i).Value) = 0 Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = dgDettagli.Item(ncol_IDCentroDiCosto, i).Value
            End If


            ' The two zeros and ExcludeFromReports are always saved with the same values for every
            ' line.
            SQl_InsertInTabRegFatturaPagamenti_Dettaglio(intIDregFatt, imponib, IDcodIva, aliq, desc, impost, totale, intIDTipoConto, calc, 0, 0, intIDCentroDiCosto, ExcludeFromReports)
            i += 1
        End While

    End Sub

    Private Sub txtImporto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporto.GotFocus
        YellowColor(txtImporto)
    End Sub

    Private Sub txtImporto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporto.LostFocus
        ' Normalises the amount after editing. Empty text, a lone "," or a lone "-" become 0.
        ' Other text is converted to Decimal under the current culture, 0 if it is not a number.
        ' The result is then shown with SQL_intNumDecPrz decimals.
        WhiteColor(txtImporto)
        If InStr(txtImporto.Text, ",") = 0 And Len(txtImporto.Text) - InStrRev(txtImporto.Text, ".") <> 3 Then txtImporto.Text = txtImporto.Text.Replace(".", ",")
        Dim TipoNumero As Decimal
        If Len2(txtImporto.Text) <> 0 Then
            If txtImporto.Text = "," Then
                TipoNumero = 0
            ElseIf txtImporto.Text = "-" Then
                TipoNumero = 0
            Else
                If Not Decimal.TryParse(txtImporto.Text, TipoNumero) Then TipoNumero = 0
            End If
        Else
            TipoNumero = 0
        End If
        txtImporto.Text = FormatNumber(TipoNumero, SQL_intNumDecPrz)
    End Sub

    Private Sub cmbIVA_GotFocus(sender As Object, e As System.EventArgs) Handles cmbIVA.GotFocus
        YellowColor(cmbIVA)
    End Sub

    Private Sub cmbIVA_LostFocus(sender As Object, e As System.EventArgs) Handles cmbIVA.LostFocus
        WhiteColor(cmbIVA)
    End Sub

    Public Function VerificaInserimentoFornitore() As Boolean
        ' The supplier is checked before the invoice number, so only the first missing item is
        ' reported. Only a missing invoice number moves focus to its field.
        If Len2(txtIDFornitore.Text) = 0 OrElse txtIDFornitore.Text = 0 Then
            MessageBox.Show("Selezionare un  Fornitore dall'Archivio!", "Nessun Nominativo selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If Len2(txtNumFatt.Text) = 0 Or txtNumFatt.Text = Nothing Then
            MessageBox.Show("Inserire numero Fattura Fornitore!", "Nessun numero inserito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtNumFatt.Focus()
            Return False
        End If

        Return True
    End Function

End Class
