Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'pubbliche a tutto il form

    'variabili per Griglia

    'tasto numerazioni secondarie
    Private Sub btnNumerazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNumerazione.Click
        ' The user picks a secondary numbering series, and the document is then renumbered in that
        ' series. The combo text is saved first so that making no choice leaves the combo as it
        ' was.
        Try
            'metodo dubbio
            intElementoSel = 0
            Dim strTestoAppoggio As String
            strTestoAppoggio = cmbNr2.Text

            visNumSec()
            'combo numsec
            PopolaNumSecondaria()
            ' For an Integer, Nothing equals 0, so both tests ask the same thing: was no series
            ' picked?
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                ' With no pick, the saved text is put back, and a combo that was empty before
                ' stays empty.
                If Len2(strTestoAppoggio) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = strTestoAppoggio
                End If

            Else
                cmbNr2.SelectedValue = intElementoSel

                ' The year of the registration date, the trimmed series text (empty when no series
                ' is given) and the document type together select the numbering sequence.
                intAnnoDocumento = dbInteger(dteDataRegDoc.Value.Year)
                Dim strNrSecondario As String
                If Len2(cmbNr2.Text) = 0 Then
                    strNrSecondario = ""
                Else
                    strNrSecondario = Trim(cmbNr2.Text)
                End If
                ' Here the new number gets a slash and the year appended, so number 15 in year Y
                ' shows as 15/Y. The Validated handlers below write the number without that
                ' suffix.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNrSecondario, intTipoDocumento) & "/" & Convert.ToString(intAnnoDocumento)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try
    End Sub

    ''' <summary>
    ''' The number is requested again whenever the series text is left after a change, but only
    ''' while Registra is True.
    ''' </summary>
    Private Sub cmbNr2_Validated(sender As Object, e As EventArgs) Handles cmbNr2.Validated
        intAnnoDocumento = dbInteger(dteDataRegDoc.Value.Year)
        If Registra = True Then
            Dim strNrSecondario As String
            If Len2(cmbNr2.Text) = 0 Then
                strNrSecondario = ""
            Else
                strNrSecondario = Trim(cmbNr2.Text)
            End If
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNrSecondario, intTipoDocumento)
        End If
    End Sub
    ''' <summary>
    ''' A new date can fall in a different year, so the number is requested again for that year's
    ''' sequence when the date control is left. The series text is prepared here even when Registra
    ''' is False, but then it is not used.
    ''' </summary>
    Private Sub dteDataRegDoc_Validated(sender As Object, e As EventArgs) Handles dteDataRegDoc.Validated
        intAnnoDocumento = dbInteger(dteDataRegDoc.Value.Year)
        Dim strNrSecondario As String
        If Len2(cmbNr2.Text) = 0 Then
            strNrSecondario = ""
        Else
            strNrSecondario = Trim(cmbNr2.Text)
        End If
        If Registra = True Then txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNrSecondario, intTipoDocumento)

    End Sub


    'registra nuovo nominativo
    Private Sub lblRegNuovo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRegNuovo.LinkClicked
        Try
            ' This is cleared for the same reason as in btnNumerazione_Click: a nonzero value
            ' after the call means a supplier was actually picked.
            intElementoSel = 0
            ' Document type 17 passes 1 as the third argument and every other type passes 2. The
            ' form itself, the type and the other arguments are handed on unchanged.
            If intTipoDocumento = 17 Then
                ApriRegRapidaNOminativo(Me, intTipoDocumento, 1, True, 0)
            Else
                ApriRegRapidaNOminativo(Me, intTipoDocumento, 2, True, 0)
            End If

            Dim answer As String
            answer = Trim(txtNomInModifica.Text)
            ' With no pick, the name box keeps its own text trimmed of spaces, or is emptied if it
            ' held nothing else.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(answer) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = answer
                End If

            Else
                ' The supplier's data are loaded before the default payments are inserted, and the
                ' two calls run in that order every time a supplier is picked.
                intIDFornitore = intElementoSel
                '-------> QUESTONE INCOMPRENSIBILE!!!
                '-------> forse devo ripetere cercando sulla base di scelta "test" o "dett"

                Me.txtIDFornitore.Text = intIDFornitore
                FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "errore")
        End Try
    End Sub

    'validazione textmbox per permettere solo numerici
    Private Sub txtTotImponibile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        ' Only digits, backspace, key code 24 and a single decimal comma are allowed. A dot is
        ' turned into a comma, so typing 12 then . gives 12,. A comma is refused in an empty box.
        ' Any other key is replaced by Chr(0) before it reaches the box.
        Dim intControlloNumerico As Int16
        intControlloNumerico = Asc(e.KeyChar)
        If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            intControlloNumerico = 0
        ElseIf intControlloNumerico > 57 Then
            intControlloNumerico = 0
        End If
        ' Dot and comma both end up as code 44, so the two decimal-separator rules below only need
        ' to test for the comma.
        If e.KeyChar = "." Then intControlloNumerico = 44
        If txtTotImponibile.TextLength = 0 And intControlloNumerico = 44 Then
            intControlloNumerico = 0
        End If
        ' A comma already in the text at a position after the first character stops a second one,
        ' so 12,5 cannot become 12,5,3.
        If intControlloNumerico = 44 And (txtTotImponibile.Text.IndexOf(",") > 0) Then
            intControlloNumerico = 0
        End If
        e.KeyChar = Chr(intControlloNumerico)
    End Sub

    'validazione textmbox per permettere solo numerici
    Private Sub txtTotIVA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIVA.KeyPress
        ' This is the same filter as txtTotImponibile_KeyPress, applied to the IVA total box and
        ' checked against that box's own text.
        Dim intControlloNumerico As Int16
        intControlloNumerico = Asc(e.KeyChar)
        If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            intControlloNumerico = 0
        ElseIf intControlloNumerico > 57 Then
            intControlloNumerico = 0
        End If
        If e.KeyChar = "." Then intControlloNumerico = 44
        If txtTotIVA.TextLength = 0 And intControlloNumerico = 44 Then
            intControlloNumerico = 0
        End If
        If intControlloNumerico = 44 And (txtTotIVA.Text.IndexOf(",") > 0) Then
            intControlloNumerico = 0
        End If
        e.KeyChar = Chr(intControlloNumerico)
    End Sub

    'validazione textmbox per permettere solo numerici
    Private Sub txtTotIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTotIvato.KeyPress
        ' This is the same filter again, for the VAT-included total box.
        Dim intControlloNumerico As Int16
        intControlloNumerico = Asc(e.KeyChar)
        If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            intControlloNumerico = 0
        ElseIf intControlloNumerico > 57 Then
            intControlloNumerico = 0
        End If
        If e.KeyChar = "." Then intControlloNumerico = 44
        If txtTotIvato.TextLength = 0 And intControlloNumerico = 44 Then
            intControlloNumerico = 0
        End If
        If intControlloNumerico = 44 And (txtTotIvato.Text.IndexOf(",") > 0) Then
            intControlloNumerico = 0
        End If
        e.KeyChar = Chr(intControlloNumerico)
    End Sub

    'verifica se nella lista lotti o scadenze c'è il carattere separatore ed estraggo i valori e lo mette nella tabella dedicata
    Public Function verificaInsDataScadenzaLottoSuRiga(numRiga As Integer) As Boolean
        'verifico il tipo articolo
        If Not IsDBNull(dgDettagli(nCol_IDTipologiaArt, numRiga).Value) AndAlso dgDettagli(nCol_IDTipologiaArt, numRiga).Value = 2 Then
            'verifico che sia una data e provo a metterla nella colonna giusta
            If VerificaInserimentoData(dgDettagli(ncol_DataScadLotto, numRiga).Value) = False Then
                ' non è una data - metto la form in visibile e do l'attributo errato
                MessageBoxAutoClose.Show("Data Scadenza Lotto errata", "errore")
                ' A type-2 row with an expiry date that VerificaInserimentoData rejects shows the
                ' lot columns, selects the faulty cell for correction and returns False. Rows of
                ' any other type, and type-2 rows with a valid date, return True without checks.
                dgDettagli.Columns("SerialeLotto").Visible = True
                dgDettagli.Columns("DataScadLotto").Visible = True
                dgDettagli.Item(ncol_DataScadLotto, numRiga).Selected = True 'seleziono la data errata per l'editing
                Return False
            Else
                Return True
            End If
        Else
            Return True ' lascio libero di metterci quello che vuole anche se è sbagliato
        End If
    End Function

    'formatto le celle della griglia come dev'essere coerentemente con il tipo di articolo
    Public Sub FormattaDGCelleLottiEScadenze()
        ' Every row is checked against its own article type. Type 2 may edit serial, expiry and
        ' production date. Type 3 may edit only the serial. Any other type may edit none of them.
        ' Locked cells are greyed so the user sees which are usable.
        Dim numRiga As Integer = 0
        With dgDettagli
            Dim intIDTipologiaArt As Integer
            For numRiga = 0 To .RowCount - 1
                ' The type is read from the row's own cell, so it must already be filled for the
                ' row to get the right branch.
                intIDTipologiaArt = dgDettagli(nCol_IDTipologiaArt, numRiga).Value

                If intIDTipologiaArt = 2 Then
                    'sono articoli: normale
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = False
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = False
                Else
                    If intIDTipologiaArt = 3 Then

                        'sono articoli
                        dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                        dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
                        dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                        dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                        dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightGray
                        dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

                    Else

                        'non sono articoli
                        dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.LightGray
                        dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = True
                        dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                        dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                        dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightGray
                        dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

                    End If
                End If
            Next
        End With
    End Sub
    'formatto cella lotti e scadenze griglia
    Public Sub FormattaCellaLottiEScadenze(ByVal numRiga As Integer, ByVal intIDTipologiaArt As Integer)
        ' This applies the same three rules as FormattaDGCelleLottiEScadenze to a single row, but
        ' takes the type as an argument instead of reading it from the grid. The two methods must
        ' be kept in step, or a row looks different after a full reformat.
        With dgDettagli
            If intIDTipologiaArt = 2 Then
                'sono articoli: normale
                dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
                dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = False
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.White
                dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = False
            Else
                If intIDTipologiaArt = 3 Then

                    'sono articoli
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.White
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = False
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

                Else

                    'non sono articoli
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(numRiga).Cells(nCol_SerialeLotto).ReadOnly = True
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).Style.BackColor = Color.LightGray
                    dgDettagli.Rows(numRiga).Cells(nCol_DataProdLotto).ReadOnly = True

                End If
            End If
        End With
    End Sub

    'formatto le celle importo della griglia in sola lettura
    Public Sub FormattaDGCelleImporto()
        ' Importo, ImportoIvato, TotImponibile and TotImposta are written only by
        ' CalcoliInDettagli. They are locked and shaded Gainsboro on every row so the user cannot
        ' type over computed values.
        Dim numRiga As Integer = 0
        With dgDettagli
            For numRiga = 0 To .RowCount - 1
                'celle calcolate dal programma: sola lettura su sfondo grigio
                dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True
                dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True

            Next
        End With
    End Sub

    'formatto cella prezzi e importi griglia
    Public Sub FormattaCellaPrezziEImporti(ByVal numRiga As Integer)
        ' This is the one-row version of FormattaDGCelleImporto, with the same four columns and
        ' the same style.
        With dgDettagli
            'celle calcolate dal programma: sola lettura su sfondo grigio
            dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True
            dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True
            dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True
            dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True


        End With
    End Sub
    'formatto con i dati mancanti la quantita qualifica se non manualmente inseriti (ma basta già l'evento cellvalidate)
    Public Sub CalcoliInDettagli(numRiga As Integer)
        ' This recalculates one row from its quantity, price and three discounts. It writes the
        ' taxable amount, tax and total back into the row's computed cells, then the discounted
        ' unit price and its VAT-included value, then refreshes the footer totals through
        ' CalcoloTotali.
        Dim decPrzUnitFinaleScontato4d As Decimal 'lo mettiamo come prezzo di costo in articoli - da origine
        Dim decImponibileRiga2d As Decimal
        Dim decImpostaRiga2d As Decimal
        Dim decImportoTotaleRiga2d As Decimal 'totale riga da visualizzare finale
        Dim decPrezzoIvato As Decimal
        Dim decPrezzoIvato4d As Decimal

        Dim intIDArt As Integer
        intIDArt = dgDettagli(nCol_IDarticolo, numRiga).Value
        Dim inCodIva As Integer
        inCodIva = Convert.ToInt32(dgDettagli(nCol_IDCodIva, numRiga).Value)
        Dim decQuantita As Decimal
        Dim decPrzUnitario As Decimal
        Dim decSconto1 As Decimal
        Dim decSconto2 As Decimal
        Dim decSconto3 As Decimal

        ' Len2 of the cell is used as a truth value. A non-empty cell is converted to Decimal. An
        ' empty one becomes 0, and that 0 is written back so the cell is not left blank. A lone
        ' comma or minus sign, which the discount key filter lets through as a first character,
        ' counts as 0 instead of failing the conversion.
        If Len2(dgDettagli(nCol_Quantità, numRiga).Value) Then
            If dgDettagli(nCol_Quantità, numRiga).Value.ToString = "," Then
                decQuantita = 0
            ElseIf dgDettagli(nCol_Quantità, numRiga).Value.ToString = "-" Then
                decQuantita = 0
            Else
                decQuantita = dgDettagli(nCol_Quantità, numRiga).Value
            End If
        Else
            decQuantita = 0
            dgDettagli(nCol_Quantità, numRiga).Value = decQuantita
        End If
        ' The three discounts are read the same way as the quantity: blank becomes 0 written back
        ' to the cell, and a lone comma or minus becomes 0.
        If Len2(dgDettagli(nCol_Sconto1, numRiga).Value) Then
            If dgDettagli(nCol_Sconto1, numRiga).Value.ToString = "," Then
                decSconto1 = 0
            ElseIf dgDettagli(nCol_Sconto1, numRiga).Value.ToString = "-" Then
                decSconto1 = 0
            Else
                decSconto1 = dgDettagli(nCol_Sconto1, numRiga).Value
            End If
        Else
            decSconto1 = 0
            dgDettagli(nCol_Sconto1, numRiga).Value = decSconto1
        End If
        If Len2(dgDettagli(nCol_Sconto2, numRiga).Value) Then
            If dgDettagli(nCol_Sconto2, numRiga).Value.ToString = "," Then
                decSconto2 = 0
            ElseIf dgDettagli(nCol_Sconto2, numRiga).Value.ToString = "-" Then
                decSconto2 = 0
            Else
                decSconto2 = dgDettagli(nCol_Sconto2, numRiga).Value
            End If
        Else
            decSconto2 = 0
            dgDettagli(nCol_Sconto2, numRiga).Value = decSconto2
        End If
        If Len2(dgDettagli(nCol_Sconto3, numRiga).Value) Then
            If dgDettagli(nCol_Sconto3, numRiga).Value.ToString = "," Then
                decSconto3 = 0
            ElseIf dgDettagli(nCol_Sconto3, numRiga).Value.ToString = "-" Then
                decSconto3 = 0
            Else
                decSconto3 = dgDettagli(nCol_Sconto3, numRiga).Value
            End If

        Else
            decSconto3 = 0
            dgDettagli(nCol_Sconto3, numRiga).Value = decSconto3
        End If

        ' The net price column is read in both modes, because the discounted unit price further
        ' down is always derived from it, even when the row is priced VAT-included.
        decPrzUnitario = dgDettagli(ncol_PrzIvaEscl, numRiga).Value
        ' In net mode, discounted price times quantity gives the taxable amount, the tax follows
        ' from the VAT code's rate, and the total is their sum. Example: price 100, quantity 2,
        ' discounts 10 and 5 give 100 → 90 → 85.5, and times 2 that is 171. At a rate of 22 the
        ' tax is 37.62 and the total 208.62.
        If opzInsPrzIvato.Checked = False Then
            dgDettagli(nCol_PrzUnit4dec, numRiga).Value = decPrzUnitario
            'privati dell'iva
            decImponibileRiga2d = CalcImportXQtaESconti(decPrzUnitario, decQuantita, decSconto1, decSconto2, decSconto3, 0, 0)
            decImpostaRiga2d = CalcImpostaRiga(inCodIva, decImponibileRiga2d)
            decImportoTotaleRiga2d = CalcImportoTotaleRiga(decImponibileRiga2d, decImpostaRiga2d)
        Else
            ' In VAT-included mode, the discounted VAT-included total is computed first.
            ' scorporoIVA takes the taxable part out of it for the row's VAT code, and the tax is
            ' whatever remains, so taxable plus tax always equals the total here.
            decPrezzoIvato = dgDettagli(ncol_PrzIvaIncl, numRiga).Value
            decImportoTotaleRiga2d = CalcImportXQtaESconti(decPrezzoIvato, decQuantita, decSconto1, decSconto2, decSconto3, 0, 0)
            decImponibileRiga2d = scorporoIVA(decImportoTotaleRiga2d, inCodIva)
            decImpostaRiga2d = decImportoTotaleRiga2d - decImponibileRiga2d
        End If
        ' Importo mirrors the taxable amount and ImportoIvato the total. SelezionaIvatoNonIvato
        ' shows one of the two depending on the mode.
        dgDettagli(nCol_TotImponibile, numRiga).Value = decImponibileRiga2d
        dgDettagli(nCol_TotImposta, numRiga).Value = decImpostaRiga2d
        dgDettagli(nCol_Importo, numRiga).Value = decImponibileRiga2d
        dgDettagli(ncol_ImportoIvato, numRiga).Value = decImportoTotaleRiga2d

        'calcolo unitario in 4 decimali ai fini dell'inserimento nell'articolo
        decPrzUnitFinaleScontato4d = CalcImportXQtaESconti(decPrzUnitario, 1, decSconto1, decSconto2, decSconto3, 0, 0)

        ' aggiorno colonna prz unit scontati e colonna total con qta
        dgDettagli("PrzUnitarioAcquisto", numRiga).Value = decPrzUnitFinaleScontato4d
        ' The call just above uses quantity 1 to give the discounted unit price (85.5 in the
        ' example). Its VAT-included counterpart is built the same way as a net-mode row total:
        ' 85.5 plus 18.81 at a rate of 22.
        Dim decImpostaRiga4dIvato As Decimal = CalcImpostaRiga(inCodIva, decPrzUnitFinaleScontato4d)
        decPrezzoIvato4d = CalcImportoTotaleRiga(decPrzUnitFinaleScontato4d, decImpostaRiga4dIvato)
        dgDettagli("PrzUnitarioAcquistoivato", numRiga).Value = decPrezzoIvato4d 'come colonna non utile ma da lasciare

        'ricalcolo i totali a piedi pagina
        CalcoloTotali()

    End Sub

    ''' <summary>
    ''' Up to five percentage discounts are applied one after another, each to the price left by the
    ''' previous one, and the result is multiplied by the quantity. Discounts compound: 10 and 10 on
    ''' 100 give 81, not 80. A discount of 100 brings the price to 0, and a negative one raises it
    ''' (-10 on 100 gives 110). Callers here always pass 0 for the last two.
    ''' </summary>
    Public Function CalcImportXQtaESconti(przUnitario As Decimal, qta As Decimal, valSc1 As Decimal, valsc2 As Decimal, valsc3 As Decimal, Optional valsc4 As Decimal = 0, Optional valsc5 As Decimal = 0) As Decimal
        '-> Definita qui ma copiata pari pari da quella in Form_Utility, perch con il menu non ci vado sempre dentro
        Dim PrzSc1 As Decimal
        Dim PrzSc2 As Decimal
        Dim PrzSc3 As Decimal
        Dim PrzSc4 As Decimal
        Dim PrzScFin As Decimal
        Dim ImportTotRiga As Decimal
        '-> principio degli sconti a scalare
        'sc1 :%
        PrzSc1 = przUnitario - (przUnitario * valSc1 / 100)
        'sc2 :market%
        PrzSc2 = PrzSc1 - (PrzSc1 * valsc2 / 100)
        'sc3 :market%
        PrzSc3 = PrzSc2 - (PrzSc2 * valsc3 / 100)
        'sc4 :market%
        PrzSc4 = PrzSc3 - (PrzSc3 * valsc4 / 100)
        'sc5 :%
        PrzScFin = PrzSc4 - (PrzSc4 * valsc5 / 100)

        ' Quantity 1 makes the result the discounted unit price, and quantity 0 makes it 0
        ' whatever the discounts are.
        ImportTotRiga = qta * PrzScFin
        CalcImportXQtaESconti = ImportTotRiga

    End Function

    ''' <summary>
    ''' The tax is the taxable amount times the rate divided by 100. SQL_RicavaAliqIva looks the
    ''' rate up for the VAT code, and the result passes through dbDecimal. Example: 171 at 22 gives
    ''' 37.62.
    ''' </summary>
    Public Function CalcImpostaRiga(IntIDCodIva As Integer, valImponibileRiga As Decimal) As Decimal
        'calcolo imposta che genera la riga
        valImponibileRiga = valImponibileRiga ' ARROT.
        Dim decImportoIva As Decimal
        Dim decAliquotaIva As Decimal
        decAliquotaIva = SQL_RicavaAliqIva(IntIDCodIva)
        decImportoIva = (valImponibileRiga * decAliquotaIva) / 100 'ARROT.
        CalcImpostaRiga = dbDecimal(decImportoIva)
    End Function

    ''' <summary>
    ''' In net mode this gives both the row total and the VAT-included unit price. In VAT-included
    ''' mode the total is computed directly instead.
    ''' </summary>
    Public Function CalcImportoTotaleRiga(valImponibileRiga As Decimal, valImpostaRiga As Decimal) As Decimal
        'restituisce il totale riga da visualizzare finale
        CalcImportoTotaleRiga = valImponibileRiga + valImpostaRiga 'ARROT.

    End Function

    ''' <summary>
    ''' The columns and the price box are switched first, then every row is recalculated in the new
    ''' mode so the amounts match what is shown. numRiga and rowM advance together, so each row from
    ''' 0 to RowCount - 1 is processed once, and an empty grid is left as it is.
    ''' </summary>
    Private Sub opzInsPrzIvato_Click(sender As Object, e As EventArgs) Handles opzInsPrzIvato.Click
        SelezionaIvatoNonIvato()
        'adeguiamo i prezzi in tabella
        Dim numRiga As Integer = 0
        With dgDettagli
            Dim rowM As Integer
            For rowM = 0 To .RowCount - 1
                CalcoliInDettagli(numRiga)
                numRiga += 1
            Next
        End With
    End Sub

    'prende lo switch ivato non ivato e setta griglie e label prezzi
    Public Sub SelezionaIvatoNonIvato()
        ' Exactly one of each pair is shown: the VAT-included or the net price column, unit-price
        ' column and amount column. The price box and its label are swapped to match. The box left
        ' visible is reformatted to SQL_intNumDecPrz decimals, and an empty box shows as 0 at that
        ' precision.
        Dim decPrezzoPrinc As Decimal
        If opzInsPrzIvato.Checked = True Then
            'aggiungo dopo il prezzo scontato
            dgDettagli.Columns(ncol_PrzIvaIncl).Visible = True
            'togliamo quello senza iva
            dgDettagli.Columns(ncol_PrzIvaEscl).Visible = False
            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = True
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = False
            dgDettagli.Columns(ncol_ImportoIvato).Visible = True
            dgDettagli.Columns(nCol_Importo).Visible = False
            lblPrezzo.Text = "Prezzo ivato"
            txtPrezzoIvato.Visible = True

            txtPrezzo.Visible = False
            If Len2(txtPrezzoIvato.Text) = 0 Then
                decPrezzoPrinc = 0
            Else
                decPrezzoPrinc = txtPrezzoIvato.Text
            End If
            txtPrezzoIvato.Text = FormatNumber(decPrezzoPrinc, SQL_intNumDecPrz)

        Else
            'togliemo dopo il prezzo scontato
            dgDettagli.Columns(ncol_PrzIvaIncl).Visible = False
            'rimettiamo quello senza iva
            dgDettagli.Columns(ncol_PrzIvaEscl).Visible = True
            dgDettagli.Columns("PrzUnitarioAcquistoivato").Visible = False
            dgDettagli.Columns("PrzUnitarioAcquisto").Visible = True
            dgDettagli.Columns(ncol_ImportoIvato).Visible = False
            dgDettagli.Columns(nCol_Importo).Visible = True
            lblPrezzo.Text = "Prezzo"
            txtPrezzoIvato.Visible = False
            txtPrezzo.Visible = True
            If Len2(txtPrezzo.Text) = 0 Then
                decPrezzoPrinc = 0
            Else
                decPrezzoPrinc = txtPrezzo.Text
            End If
            txtPrezzo.Text = FormatNumber(decPrezzoPrinc, SQL_intNumDecPrz)

        End If


    End Sub

    'tutti le procedure da gestire sugli eventi QualificaPrezzoEImponibile_DetCentrale() sulla griglia dgDettagli
    Private Sub dgDettagli_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValidated

    End Sub

    Private Sub dgDettagli_EditModeChanged(sender As Object, e As EventArgs) Handles dgDettagli.EditModeChanged

    End Sub

    Private Sub dgDettagli_RowHeaderCellChanged(sender As Object, e As DataGridViewRowEventArgs) Handles dgDettagli.RowHeaderCellChanged

    End Sub

    Private Sub dgDettagli_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValueChanged

    End Sub

    Private Sub dgDettagli_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        ' A key filter is attached to the grid's editing TextBox according to the column being
        ' edited. Quantity and both price columns get TextBox_KeyPress, the three discount columns
        ' get TextBox_sconti_KeyPress, and both lot date columns get MaskedtxtBox_KeyPress. The
        ' helper boxes txtDgModifica and txtDataScadenza are emptied when editing starts.
        Dim intColonnaCorrente As Integer
        intColonnaCorrente = dgDettagli.CurrentCell.ColumnIndex
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_sconti_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf MaskedtxtBox_KeyPress
        End If
        If intColonnaCorrente = nCol_Quantità Or intColonnaCorrente = ncol_PrzIvaEscl Or intColonnaCorrente = ncol_PrzIvaIncl _
            Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
            txtDgModifica.Text = Nothing
        ElseIf intColonnaCorrente = nCol_Sconto1 Or intColonnaCorrente = nCol_Sconto2 Or intColonnaCorrente = nCol_Sconto3 _
            Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
        If intColonnaCorrente = ncol_DataScadLotto Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf MaskedtxtBox_KeyPress
            txtDataScadenza.Text = ""
        End If
        If intColonnaCorrente = nCol_DataProdLotto Then
            Dim tb As TextBox = DirectCast(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf MaskedtxtBox_KeyPress
            txtDataScadenza.Text = ""
        End If

    End Sub
    'validazione textmbox per permettere solo numerici, in questo caso anche di lettere - non permette comunque l'inserimento di una lettera
    Private Sub MaskedtxtBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' In the expiry and production date columns, only digits, slash, backspace and key code 24
        ' get through, and any other key becomes Chr(0). In other columns keys pass untouched.
        ' txtDataScadenza receives the cell text as it stood before this key was applied.
        Dim intColonnaCorrente As Integer
        Dim currCell As DataGridViewCell = dgDettagli.CurrentCell
        intColonnaCorrente = currCell.ColumnIndex
        Dim numRiga As Integer = currCell.RowIndex

        ' This AddHandler is paired with the RemoveHandler at the end of the method, so one call
        ' leaves the box's subscriptions as they were.
        Dim tb As TextBox = sender
        ' Add your handler.  It will get fired before dgDettagli's handler.
        AddHandler tb.KeyPress, AddressOf MaskedtxtBox_KeyPress

        Dim intControlloNumerico As Int16
        intControlloNumerico = Asc(e.KeyChar)
        If intColonnaCorrente = ncol_DataScadLotto Then
            txtDataScadenza.Text = tb.Text
            If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 And e.KeyChar <> "/" Then
                intControlloNumerico = 0
            ElseIf intControlloNumerico > 57 Then
                intControlloNumerico = 0
            End If
            e.KeyChar = Chr(intControlloNumerico)

        End If
        If intColonnaCorrente = nCol_DataProdLotto Then
            txtDataScadenza.Text = tb.Text
            If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 And e.KeyChar <> "/" Then
                intControlloNumerico = 0
            ElseIf intControlloNumerico > 57 Then
                intControlloNumerico = 0
            End If
            e.KeyChar = Chr(intControlloNumerico)

        End If
        RemoveHandler tb.KeyPress, AddressOf MaskedtxtBox_KeyPress

    End Sub

    'validazione textmbox per permettere solo numerici
    Private Sub TextBox_sconti_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim intColonnaCorrente As Integer
        ' Keys are filtered only while the current cell is a quantity, price or discount column.
        ' Digits, backspace, key code 24, comma, minus and dot pass. A dot becomes a comma. A
        ' second comma or a second minus anywhere in the text is dropped. Unlike the total boxes,
        ' a comma or minus may be typed first, which is why CalcoliInDettagli reads a lone "," or
        ' "-" as 0.
        intColonnaCorrente = dgDettagli.CurrentCell.ColumnIndex
        If intColonnaCorrente = nCol_Quantità Or intColonnaCorrente = ncol_PrzIvaEscl Or intColonnaCorrente = ncol_PrzIvaIncl _
            Or intColonnaCorrente = nCol_Sconto1 Or intColonnaCorrente = nCol_Sconto2 Or intColonnaCorrente = nCol_Sconto3 _
        Then
            Dim tb As TextBox = sender
            ' Add your handler.  It will get fired before dgDettagli's handler.
            AddHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress
            Dim intControlloNumerico As Int16
            intControlloNumerico = Asc(e.KeyChar)
            If intControlloNumerico < 48 And intControlloNumerico <> 24 And intControlloNumerico <> 8 _
                                           And intControlloNumerico <> 44 And intControlloNumerico <> 45 And intControlloNumerico <> 46 Then
                intControlloNumerico = 0
            ElseIf intControlloNumerico > 57 Then
                intControlloNumerico = 0
            End If
            If e.KeyChar = "." Then intControlloNumerico = 44
            ' The search starts at index 0 here, so an existing comma at any position, including
            ' the first, blocks another. For example, ,5 refuses a second comma.
            If intControlloNumerico = 44 And (tb.Text.IndexOf(",") >= 0) Then
                intControlloNumerico = 0
            End If
            ' The minus sign is limited to one per cell in the same way. This is how negative
            ' discounts, which raise the price in CalcImportXQtaESconti, can be entered.
            If intControlloNumerico = 45 And (tb.Text.IndexOf("-") >= 0) Then
                intControlloNumerico = 0
            End If
            e.KeyChar = Chr(intControlloNumerico)
            RemoveHandler tb.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub
    'fine tutti le procedure da gestire sulla griglia dgDettagli - ci sono anche reg veloce, ClickNuovoArticolo, RicercaArticolo e InserimentoDescrizioneInRiga

    '=====================================================================
End Class
