Imports System.Math
Imports System.Linq
Imports System.Data.SqlTypes

Imports ObveVik.Mod_SqlDataHelper

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPrezzo As Label

#Region "Variabili  Datagrid"

#End Region

    ''' <summary>
    ''' Recomputes one row from its quantity, three cascaded percentage discounts, price and VAT
    ''' code. It writes the net amount, tax and gross amount back into the row, then the one-unit
    ''' discounted prices and, for rows with an account type, the margin. Last it refreshes the
    ''' document totals. numRiga must be a valid row index.
    ''' </summary>
    Public Sub CalcoliInDettagli(ByVal numRiga As Integer)

        Dim intIDArticolo As Integer                'variabile contenente idArticolo

        Dim QuantitàXPrzUnitInd4Dec As Decimal      'variabile contenente il prezzo  * quantità..  importo totale riga dettaglio
        Dim valImpostaRiga As Decimal               'variabile contenente l'imposta della riga in dettaglio
        Dim ImportoTotaleRiga As Decimal            'variabile contenente l'importo totale della riga contenente iva

        Dim intIDCodiceIVA As Integer
        Dim AliquotaIVA As Decimal                  '= Valore aliquota iva predefinita

        Dim valQuantità As Decimal                  'imp dell'articolo nel movimento magazzino.. può essere negativa se reso o caricodacorrisp,positiva se carico diverso o vendita..
        Dim valImportoRigaSenzaImposta As Decimal   'variabile contente importo unitario
        Dim valPrzIvaIncl As Decimal                'variabile contente importo unitario
        Dim valPrzIvaEscluso As Decimal             'variabile contente importo unitario

        Dim valPrezzoScontato4DEC As Decimal
        Dim valImportoScontatoIvato As Decimal

        '--------- SCONTI VALORIZZATI ----------------------------------------
        Dim sconto1 As Decimal
        Dim sconto2 As Decimal
        Dim sconto3 As Decimal
        Dim sconto4 As Decimal
        Dim sconto5 As Decimal

        intIDArticolo = dgDettagli(nCol_IDarticolo, numRiga).Value
        intIDCodiceIVA = Convert.ToInt32(dgDettagli(nCol_IDCodIva, numRiga).Value)

        ' An empty cell counts as 0, and that 0 is written back into the cell. A lone comma or
        ' minus sign, which CDec cannot convert, also counts as 0 but stays in the cell. The three
        ' discount cells below follow the same rule.
        If Len2(dgDettagli(nCol_Quantità, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Quantità, numRiga).Value.ToString() = "," Then
                valQuantità = 0
            ElseIf dgDettagli(nCol_Quantità, numRiga).Value.ToString() = "-" Then
                valQuantità = 0
            Else
                valQuantità = CDec(dgDettagli(nCol_Quantità, numRiga).Value)
            End If
        Else
            valQuantità = 0
            dgDettagli(nCol_Quantità, numRiga).Value = valQuantità
        End If

        If Len2(dgDettagli(nCol_Sconto1, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto1, numRiga).Value.ToString() = "," Then
                sconto1 = 0
            ElseIf dgDettagli(nCol_Sconto1, numRiga).Value.ToString() = "-" Then
                sconto1 = 0
            Else
                sconto1 = CDec(dgDettagli(nCol_Sconto1, numRiga).Value)
            End If
        Else
            sconto1 = 0
            dgDettagli(nCol_Sconto1, numRiga).Value = sconto1
        End If


        If Len2(dgDettagli(nCol_Sconto2, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto2, numRiga).Value.ToString() = "," Then
                sconto2 = 0
            ElseIf dgDettagli(nCol_Sconto2, numRiga).Value.ToString() = "-" Then
                sconto2 = 0
            Else
                sconto2 = CDec(dgDettagli(nCol_Sconto2, numRiga).Value)
            End If
        Else
            sconto2 = 0
            dgDettagli(nCol_Sconto2, numRiga).Value = sconto2
        End If


        If Len2(dgDettagli(nCol_Sconto3, numRiga).Value) <> 0 Then
            If dgDettagli(nCol_Sconto3, numRiga).Value.ToString() = "," Then
                sconto3 = 0
            ElseIf dgDettagli(nCol_Sconto3, numRiga).Value.ToString() = "-" Then
                sconto3 = 0
            Else
                sconto3 = CDec(dgDettagli(nCol_Sconto3, numRiga).Value)
            End If
        Else
            sconto3 = 0
            dgDettagli(nCol_Sconto3, numRiga).Value = sconto3
        End If

        ' The grid holds only three discounts. The fourth and fifth slots of CalcImportXQtaESconti
        ' get 0, which leaves the value unchanged.
        sconto4 = 0
        sconto5 = 0

        valPrzIvaEscluso = dgDettagli(nCol_PrzIvaEscl, numRiga).Value


        ' Net mode copies the VAT-exclusive price into the four-decimal unit price column,
        ' computes the discounted net total, applies tax to that total and rounds the gross.
        ' Example: price 100, quantity 2 and discounts 10 and 5 give net 171; at a 22 rate the tax
        ' is 37.62 and the gross 208.62.
        If Not opzInsPrzIvato.Checked Then
            '   ANZITUTTO AGGIORNO I PREZZI CON LA GRIGLIA
            dgDettagli(nCol_PrzUnit4dec, numRiga).Value = valPrzIvaEscluso

            '   IN QUESTA FUNZIONE, PERVARIE CHIAMATE, CALCOLO:

            '   A - L'IMPORTO NETTO DELLA RIGA, SENZA IMPOSTE, MA SCONTATO.
            '   B - L'IMPOSTA RELATIVAMENTE ALL'IMPORTO NETTO SCONTATO
            '   C - IMPORTO TOTALE DELLA RIGA CON LE IMPOSTE

            valImportoRigaSenzaImposta = CalcImportXQtaESconti(valPrzIvaEscluso, valQuantità, sconto1, sconto2, sconto3, sconto4, sconto5)
            valImpostaRiga = CalcImpostaRiga(intIDCodiceIVA, valImportoRigaSenzaImposta)
            ImportoTotaleRiga = CalcImportoTotaleRiga(valImportoRigaSenzaImposta, valImpostaRiga)

        Else
            ' Gross mode applies discounts and quantity to the VAT-inclusive price to get the
            ' gross total. The net part comes from scorporoIVA and the tax is the difference, so
            ' net plus tax always equals the gross exactly. Unlike the net branch, the gross is
            ' not rounded here.
            Dim valPrzIvato As Decimal = dgDettagli(ncol_PrzIvaIncl, numRiga).Value

            ImportoTotaleRiga = CalcImportXQtaESconti(valPrzIvato, valQuantità, sconto1, sconto2, sconto3, sconto4, sconto5)
            valImportoRigaSenzaImposta = Modulo_IvaPredefinita.scorporoIVA(ImportoTotaleRiga, intIDCodiceIVA)
            valImpostaRiga = ImportoTotaleRiga - valImportoRigaSenzaImposta
        End If


        ' The taxable column and the Importo column both receive the same net amount, and
        ' ImportoIvato gets the gross. In net mode the net and tax are stored unrounded; only the
        ' gross went through CalcImportoTotaleRiga.
        dgDettagli(nCol_TotImponibile, numRiga).Value = valImportoRigaSenzaImposta
        dgDettagli(nCol_TotImposta, numRiga).Value = valImpostaRiga

        dgDettagli(nCol_Importo, numRiga).Value = valImportoRigaSenzaImposta
        dgDettagli(ncol_ImportoIvato, numRiga).Value = ImportoTotaleRiga

        ' The unit discounted prices use a quantity of 1 and always start from the VAT-exclusive
        ' price, whichever entry mode is active. With price 100 and discounts 10 and 5, the unit
        ' net is 85.5 and, at a 22 rate, the unit gross is 104.31.
        Dim valQuantitàUnitaria As Decimal = 1

        '--------------------------------------------------------------------------------------------
        '   NUOVI CALCOLI CHE TENGONO CONTO DEGLI SCONTI --->   Ex prezzo scontato
        '       USCITE E MEMORIZZATE SU TABELLA -> dgDettagli("PrzUnitScontato", numRiga).Value, dgDettagli("PrzUnitScontatoIvato", numRiga).Value
        '           valPrezzoScontato per 1 solo pezzo
        '--------------------------------------------------------------------------------------------

        Dim valPrzIvaEsclus As Decimal = dgDettagli(nCol_PrzIvaEscl, numRiga).Value

        valPrzIvaIncl = dgDettagli(ncol_PrzIvaIncl, numRiga).Value

        ' Discounts are read again straight from the cells. The empty-cell branches above wrote 0
        ' back, so an empty cell arrives here as a number; a lone comma or minus sign keeps the 0
        ' set above.
        If IsNumeric(dgDettagli(nCol_Sconto1, numRiga).Value) Then sconto1 = dgDettagli(nCol_Sconto1, numRiga).Value
        If IsNumeric(dgDettagli(nCol_Sconto2, numRiga).Value) Then sconto2 = dgDettagli(nCol_Sconto2, numRiga).Value
        If IsNumeric(dgDettagli(nCol_Sconto3, numRiga).Value) Then sconto3 = dgDettagli(nCol_Sconto3, numRiga).Value
        sconto4 = 0
        sconto5 = 0

        ' The VAT code is read by column name here, while the first part of the method used
        ' nCol_IDCodIva; both must refer to the same column.
        Dim valIDCodIvaRiga As Decimal = dgDettagli("IDCodIva", numRiga).Value

        valPrezzoScontato4DEC = CalcImportXQtaESconti(valPrzIvaEsclus, valQuantitàUnitaria, sconto1, sconto2, sconto3, sconto4, sconto5)

        Dim valImpostaRigaScontata = CalcImpostaRiga(valIDCodIvaRiga, valPrezzoScontato4DEC)
        valImportoScontatoIvato = CalcImportoTotaleRiga(valPrezzoScontato4DEC, valImpostaRigaScontata)

        dgDettagli("PrzUnitScontato", numRiga).Value = valPrezzoScontato4DEC
        dgDettagli("PrzUnitScontatoIvato", numRiga).Value = valImportoScontatoIvato

        Dim intIDTipoMov As Integer
        ' A DBNull account type counts as 0, and with 0 the margin column is left as it was.
        If Not IsDBNull(dgDettagli(nCol_IDTipoConto, numRiga).Value) Then
            intIDTipoMov = dgDettagli(nCol_IDTipoConto, numRiga).Value
        Else
            intIDTipoMov = 0
        End If

        If intIDTipoMov <> 0 Then

            Dim przArticoloInAcq As Decimal

            If Not IsDBNull(dgDettagli("prezzoAcquisto", numRiga).Value) Then
                przArticoloInAcq = dgDettagli("prezzoAcquisto", numRiga).Value
            Else
                przArticoloInAcq = 0
            End If

            ' The margin is the discounted net total minus purchase price times quantity; the
            ' purchase price gets no discount. Example: a net total of 171 for 2 pieces bought at
            ' 60 gives 171 - 120 = 51. A DBNull purchase price counts as 0, so the margin then
            ' equals the whole net total.
            Dim importoAcquisto As Decimal = przArticoloInAcq * valQuantità

            Dim Ricavo As Decimal = CalcImportXQtaESconti(valPrzIvaEsclus, valQuantità, sconto1, sconto2, sconto3, sconto4, sconto5) - importoAcquisto

            dgDettagli("TotImponibileRicavo", numRiga).Value = Ricavo
        End If

        '--------------------------------------------------------------------------------------------
        CalcoloTotali()

        ' CalcoloTotali runs after this row's cells are written, so it sees the new values.
        ' InserisciRateInCollection follows only when Registra is True.
        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub

    ' funzione che calcola prezzoUnitario*Qta*sconti
    Public Function CalcImportXQtaESconti(przUnitario As Decimal, qta As Decimal, valSc1 As Decimal, valsc2 As Decimal, valsc3 As Decimal, valsc4 As Decimal, valsc5 As Decimal) As Decimal
        ' Each discount is a percentage of the price left by the previous one, not of the starting
        ' price. Example: 100 with 10 and 5 gives 90, then 85.5, not 85; times quantity 2 that is
        ' 171. Zero discounts leave the price unchanged, a zero quantity gives 0, and nothing is
        ' rounded.
        Dim ValoreScontato As Decimal = przUnitario - przUnitario * valSc1 / 100
        ValoreScontato = ValoreScontato - ValoreScontato * valsc2 / 100
        ValoreScontato = ValoreScontato - ValoreScontato * valsc3 / 100
        ValoreScontato = ValoreScontato - ValoreScontato * valsc4 / 100
        ValoreScontato = ValoreScontato - ValoreScontato * valsc5 / 100
        Return qta * ValoreScontato
    End Function


    '   FUNZIONE DI CALCOLO DELL'IMPOSTA PER UNA SINGOLA RIGA,SUCCESSIVAMENTE SARA SOMMATA AL TOTALE DEI RECORD
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer, valImponibileRiga As Decimal) As Decimal
        '                --> valImponibileRiga  formattare nelle altre parti quando si chiam questa..
        valImponibileRiga = valImponibileRiga
        ' The rate is looked up by VAT code id through Mod_TabCodiciIva and used as a percentage:
        ' 171 at 22 gives 37.62. No rounding happens here.
        Dim aliquotaCoseno As Decimal = Mod_TabCodiciIva.SQL_RicavaAliqIva(IntIDCodIva)
        Return Convert.ToDecimal(valImponibileRiga * aliquotaCoseno / 100)
    End Function


    '   FUNZIONE DI CALCOLO DELL'IMPORTO TOTALE DELLA RIGA , (IMPONIBILE+IMPOSTA)
    '   SUCCESSIVAMENTE SARA SOMMATA AL TOTALE DEI RECORD
    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal, ByVal valImpostaRiga As Decimal) As Decimal
        ' FormatNumber rounds to the configured number of price decimals and returns text, which
        ' the Decimal return type turns back into a number. With two decimals, 171 + 37.6234 gives
        ' 208.62.
        Return FormatNumber(valImponibileRiga + valImpostaRiga, ModSQL_TabParametri.SQL_intNumDecPrz)
    End Function


    ''' <summary>
    ''' Switches the column layout first, then recomputes every row from index 0 up to RowCount, so
    ''' every stored amount follows the new entry mode. Focus then returns to the barcode box.
    ''' </summary>
    Private Sub opzInsPrzIvato_Click(sender As Object, e As EventArgs) Handles opzInsPrzIvato.Click
        SelezionaIvatoNonIvato()

        Dim numRiga As Integer = 0
        Do Until numRiga = dgDettagli.RowCount
            CalcoliInDettagli(numRiga)

            numRiga += 1
        Loop

        txtBarcode.Focus()
    End Sub

    ''' <summary>
    ''' Switches the visible price, discounted-price, amount and purchase-price columns between
    ''' VAT-inclusive and VAT-exclusive. It then refreshes the display text for the current row and
    ''' reformats both price boxes. Any exception ends the method without a message.
    ''' </summary>
    Public Sub SelezionaIvatoNonIvato()
        Try
            If opzInsPrzIvato.Checked = True Then
                ' The list-price column of the active mode follows the vis_PrzListinoVendita
                ' setting; the other mode's price column is always hidden.
                dgDettagli.Columns(ncol_PrzIvaIncl).Visible = Mod_creaFileCfgVB._MostraColInVBanco("vis_PrzListinoVendita")
                dgDettagli.Columns(nCol_PrzIvaEscl).Visible = False
                dgDettagli.Columns("PrzUnitScontato").Visible = False


                If Mod_creaFileCfgVB._MostraColInVBanco("vis_PrzUnitScontato") = True Then
                    dgDettagli.Columns("PrzUnitScontatoIvato").Visible = True
                Else
                    dgDettagli.Columns("PrzUnitScontatoIvato").Visible = False
                End If

                ' When both the net and gross amount columns are hidden they stay hidden, so a
                ' layout that hides amounts survives the switch. Otherwise only the column of the
                ' active mode is shown. The purchase-price pair below follows the same rule.
                If dgDettagli.Columns(nCol_Importo).Visible = False And dgDettagli.Columns(ncol_ImportoIvato).Visible = False Then
                Else
                    dgDettagli.Columns(ncol_ImportoIvato).Visible = True
                    dgDettagli.Columns(nCol_Importo).Visible = False
                End If

                lblPrezzo.Text = "Prezzo ivato"
                txtPrezzo.Visible = False

                If dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False And dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False Then
                Else
                    dgDettagli.Columns(ncol_przAcquistoIvato).Visible = True
                    dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False
                End If
            Else
                dgDettagli.Columns(ncol_PrzIvaIncl).Visible = False
                dgDettagli.Columns(nCol_PrzIvaEscl).Visible = Mod_creaFileCfgVB._MostraColInVBanco("vis_PrzListinoVendita")

                ' Net mode mirrors the branch above: the VAT-inclusive list-price column is
                ' hidden, and PrzUnitScontato follows vis_PrzUnitScontato while its VAT-inclusive
                ' twin is hidden.
                If dgDettagli.Columns(nCol_Importo).Visible = False And dgDettagli.Columns(ncol_ImportoIvato).Visible = False Then
                Else
                    dgDettagli.Columns(ncol_ImportoIvato).Visible = False
                    dgDettagli.Columns(nCol_Importo).Visible = True
                End If

                If Mod_creaFileCfgVB._MostraColInVBanco("vis_PrzUnitScontato") = True Then
                    dgDettagli.Columns("PrzUnitScontato").Visible = True
                Else
                    dgDettagli.Columns("PrzUnitScontato").Visible = False
                End If

                dgDettagli.Columns("PrzUnitScontatoIvato").Visible = False

                If dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False And dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False Then
                Else
                    dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False
                    dgDettagli.Columns(nCol_prezzoAcquisto).Visible = True
                End If

                lblPrezzo.Text = "Prezzo"
                txtPrezzoIvato.Visible = False
            End If

            ' CurrentRow picks the row, so ScriviDescrizioneDisplay is called only when the grid
            ' has rows.
            If dgDettagli.RowCount = 0 Then
            Else
                Dim numRiga As Integer
                numRiga = dgDettagli.CurrentRow.Index

                ScriviDescrizioneDisplay(numRiga)
            End If

            Dim valPrz As Decimal
            Dim valPrzIvato As Decimal

            ' Both price boxes are normalised: empty text becomes 0, and the value is rewritten
            ' with the configured price decimals. For example, 12 with two decimals is shown with
            ' two zero decimals.
            If Len2(txtPrezzo.Text) = 0 Then
                valPrz = 0
            Else
                valPrz = CDec(txtPrezzo.Text)
            End If
            txtPrezzo.Text = FormatNumber(valPrz, ModSQL_TabParametri.SQL_intNumDecPrz)

            If Len2(txtPrezzoIvato.Text) = 0 Then
                valPrzIvato = 0
            Else
                valPrzIvato = CDec(txtPrezzoIvato.Text)
            End If
            txtPrezzoIvato.Text = FormatNumber(valPrzIvato, ModSQL_TabParametri.SQL_intNumDecPrz)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a cell opens the dialog for its column: price list, serial/lot, warehouse,
    ''' VAT rate or account type. Only the block whose column index matches does anything, and all
    ''' but serial/lot also require the clicked cell to be selected. Any exception is shown in an
    ''' error message box.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try
            ' --- Guard clause: tabella vuota o indici non validi ---
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

            Dim numColonna As Integer = e.ColumnIndex
            Dim numRiga As Integer = e.RowIndex

            ' Sicurezza aggiuntiva: indice riga non deve superare il numero di righe
            If numRiga >= dgDettagli.Rows.Count Then Exit Sub

            If numColonna = ncol_ModListino Then
                If dgDettagli.Rows(numRiga).Cells("ModListino").Selected = True Then 'se la cella è selezionata
                    Dim intIDArticolo As Integer = DbInteger(dgDettagli(nCol_IDarticolo, numRiga).Value)
                    Dim intIdCodiceIva As Integer = DbInteger(dgDettagli(nCol_IDCodIva, numRiga).Value)

                    dgDettagli.Rows(numRiga).DefaultCellStyle.BackColor = Color.White
                    ' The row colour is reset to white before this check, so a row without an item
                    ' id still loses its highlight but opens no dialog. Exit Sub leaves the whole
                    ' handler.
                    If intIDArticolo = 0 Then Exit Sub

                    Dim formModListini As New frmModListini() With {
                .Owner = Me
            }
                    formModListini.dgListini.RowTemplate.Height = 30
                    formModListini.Inizializza(Me, intIDArticolo, intIdCodiceIva, numRiga)

                    formModListini.StartPosition = FormStartPosition.Manual

                    ' Places the dialog over the grid by adding the form, keypad panel, header
                    ' panel and grid offsets, plus small fixed pixel shifts. The warehouse dialog
                    ' below uses the same placement.
                    Dim X As Integer = Me.Location.X + Me.PanelTastierino.Location.X + dgDettagli.Location.X + 5
                    Dim Y As Integer = Me.Location.Y + Me.PanelTastierino.Location.Y + Me.panelNominativo.Height + dgDettagli.Location.Y - 10

                    formModListini.Location = New Point(X, Y)
                    formModListini.ShowDialog()
                End If
            End If

            ' The serial/lot dialog opens only for typology 2 (lot) or 3 (serial), the same values
            ' the formatting methods use. It gets the quantity as Single and is told which grid
            ' row it belongs to.
            If numColonna = ncol_SerialeLotto Then
                Dim intIDArticolo As Integer = DbInteger(dgDettagli.Rows(numRiga).Cells(nCol_IDarticolo).Value)
                Dim intIDTipoLoga As Integer = DbInteger(dgDettagli.Rows(numRiga).Cells(ncol_IDTipologiaArt).Value)
                Dim intTipoDocum As Integer = intTipoDocumento
                Dim intIDMagazz As Integer = DbInteger(dgDettagli.Rows(numRiga).Cells("colIDMagazzino").Value)
                Dim sing As Single = CSng(DbDecimal(dgDettagli.Rows(numRiga).Cells("Quantità").Value))

                Dim formAssegnaSerialiLotti As Form_CaricaSerialiLotti
                If intIDTipoLoga = 2 OrElse intIDTipoLoga = 3 Then
                    formAssegnaSerialiLotti = New Form_CaricaSerialiLotti()
                    formAssegnaSerialiLotti.Owner = Me
                    formAssegnaSerialiLotti.InizializzaForm(intIDArticolo, intIDTipoLoga, intTipoDocum, intIDMagazz, sing, Me)
                    formAssegnaSerialiLotti.IdentificaRigaDatagrid(numRiga)
                    formAssegnaSerialiLotti.ShowDialog()
                End If
            End If

            If numColonna = nCol_Magazzino Then
                If dgDettagli.Rows(numRiga).Cells("Magazzino").Selected = True Then 'se la cella è selezionata
                    Dim intIDMag As Integer = DbInteger(dgDettagli("colIDMagazzino", numRiga).Value)
                    Dim lngIDArticolo As Integer = DbInteger(dgDettagli.Rows(numRiga).Cells(nCol_IDarticolo).Value)

                    dgDettagli.Rows(numRiga).DefaultCellStyle.BackColor = Color.White
                    ' Same early exit as the price-list block: the highlight is cleared first, and
                    ' a row with no item id opens no warehouse dialog.
                    If lngIDArticolo = 0 Then Exit Sub

                    Dim formModMagazzino As New frmModMagazzini() With {
                .Owner = Me
            }
                    formModMagazzino.dgMagazzini.RowTemplate.Height = 30
                    formModMagazzino.Inizializza(Me, intIDMag, numRiga)

                    formModMagazzino.StartPosition = FormStartPosition.Manual

                    Dim X As Integer = Me.Location.X + Me.PanelTastierino.Location.X + dgDettagli.Location.X + 5
                    Dim Y As Integer = Me.Location.Y + Me.PanelTastierino.Location.Y + Me.panelNominativo.Height + dgDettagli.Location.Y - 10

                    formModMagazzino.Location = New Point(X, Y)
                    formModMagazzino.ShowDialog()

                    ' The warehouse id is read again after ShowDialog returns, so a warehouse the
                    ' dialog wrote into the row is used. Stock is then looked up for the item in
                    ' that warehouse, using the row's typology, size, colour, lot, lot dates and
                    ' supplier, and stored in the stock column.
                    Dim IDNuovoMag As Integer = DbInteger(dgDettagli("colIDMagazzino", numRiga).Value)
                    Dim idTipologiaArt As Integer = DbInteger(dgDettagli(ncol_IDTipologiaArt, numRiga).Value)
                    Dim Taglia As String = SafeText(dgDettagli(ncol_Taglia, numRiga).Value).Trim()
                    Dim Colore As String = SafeText(dgDettagli(ncol_Colore, numRiga).Value).Trim()
                    Dim SerialeLotto As String = SafeText(dgDettagli(ncol_SerialeLotto, numRiga).Value).Trim()
                    Dim DataScadenzaLotto As Date? = ToNullableDate(dgDettagli(ncol_DataScadLotto, numRiga).Value)
                    Dim DataProdLotto As Date? = ToNullableDate(dgDettagli(nCol_DataProdLotto, numRiga).Value)
                    Dim idFornRif As Integer = DbInteger(dgDettagli(ncol_IdFornRif, numRiga).Value)

                    dgDettagli("colIDMagazzino", numRiga).Value = IDNuovoMag
                    dgDettagli(ncol_Giacenza, numRiga).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(lngIDArticolo, IDNuovoMag, idTipologiaArt, Taglia, Colore, SerialeLotto, DataScadenzaLotto, DataProdLotto, idFornRif, 0)
                End If
            End If

            ' The VAT dialog receives the row's current VAT code and the row index.
            If numColonna = nCol_AliquotaIVA Then 'se clicco sulla colonna della iva
                If dgDettagli.Rows(numRiga).Cells("AliquotaIVA").Selected = True Then
                    Dim intIDCodiceIVA As Integer = DbInteger(dgDettagli(nCol_IDCodIva, numRiga).Value)

                    dgDettagli.Rows(numRiga).DefaultCellStyle.BackColor = Color.White

                    Dim FormModIVA As New frmModAliquote() With {
                .Owner = Me
            }
                    FormModIVA.Inizializza(Me, intIDCodiceIVA, numRiga)
                    FormModIVA.ShowDialog()
                End If
            End If

            ' Rows with account type 0 exit before the dialog opens, so only rows that already
            ' have an account type can change it. The dialog is preset to the Ricavo typology,
            ' shows its choose button and is given this form and row as its caller.
            If numColonna = ncol_TipoConto Then 'se clicco sulla colonna del tipo di conto
                If dgDettagli.Rows(numRiga).Cells("colTipoConto").Selected = True Then
                    Dim idTipoConto = DbInteger(dgDettagli.Rows(numRiga).Cells(nCol_IDTipoConto).Value)

                    dgDettagli.Rows(numRiga).DefaultCellStyle.BackColor = Color.White
                    If idTipoConto = 0 Then Exit Sub


                    Dim formTipoConto As New DlgTipoConto() With {
                .Owner = Me
            }
                    formTipoConto.VisualizzaDati(Nothing)
                    formTipoConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                    formTipoConto.btnScegli.Visible = True
                    formTipoConto.FormChiamante = Me
                    formTipoConto.numRIgaDgFormChiamante = numRiga
                    formTipoConto.cmbTipologia.Text = "Ricavo"
                    formTipoConto.ShowDialog()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("Errore durante la modifica della riga dettaglio." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore dettaglio", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Walks every row and sets the serial/lot and expiry cells by article typology. Typology 2
    ''' (lot) makes both editable, 3 (serial) makes only the serial editable, and anything else
    ''' locks both in light grey. The typology cell is read directly, so each row needs a value
    ''' there, and the rule must match FormattaCellaLottiEScadenze.
    ''' </summary>
    Public Sub FormattaDGCelleLottiEScadenze()
        Dim Numriga As Integer = 0
        Dim idArticolo As Integer
        Dim idTipologiaArt As Integer

        Do Until Numriga = dgDettagli.RowCount
            idTipologiaArt = dgDettagli(ncol_IDTipologiaArt, Numriga).Value

            If idTipologiaArt = 2 Then '  LOTTO

                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).ReadOnly = False

                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).ReadOnly = False

            ElseIf idTipologiaArt = 3 Then '   SERIALE

                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).ReadOnly = False

                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).ReadOnly = True

            Else

                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(Numriga).Cells(ncol_SerialeLotto).ReadOnly = True

                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
                dgDettagli.Rows(Numriga).Cells(ncol_DataScadLotto).ReadOnly = True
            End If

            Numriga += 1
        Loop
    End Sub

    ''' <summary>
    ''' Locks the amount, tax and purchase-price columns on every row in Gainsboro.
    ''' CalcoliInDettagli writes the amounts and taxes, so a manual edit would be overwritten at the
    ''' next recompute.
    ''' </summary>
    Public Sub FormattaDGCelleImporto()
        Dim Numriga As Integer = 0
        Do Until Numriga = dgDettagli.RowCount
            dgDettagli.Rows(Numriga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(nCol_Importo).ReadOnly = True

            dgDettagli.Rows(Numriga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(ncol_ImportoIvato).ReadOnly = True

            dgDettagli.Rows(Numriga).Cells(nCol_prezzoAcquisto).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(nCol_prezzoAcquisto).ReadOnly = True


            dgDettagli.Rows(Numriga).Cells(ncol_przAcquistoIvato).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(ncol_przAcquistoIvato).ReadOnly = True

            dgDettagli.Rows(Numriga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(nCol_TotImponibile).ReadOnly = True

            dgDettagli.Rows(Numriga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
            dgDettagli.Rows(Numriga).Cells(nCol_TotImposta).ReadOnly = True

            Numriga += 1
        Loop
    End Sub

    '   NON FACCIO UN CICLO N VOLTE FORMATTA CELLA è PER UNA CELLA
    Public Sub FormattaCellaPrezziEImporti(ByVal numRiga As Integer)
        ' Applies the same locking as FormattaDGCelleImporto to a single row; the two lists of
        ' columns must stay identical.
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_Importo).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(ncol_ImportoIvato).ReadOnly = True

        dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_prezzoAcquisto).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(ncol_przAcquistoIvato).ReadOnly = True

        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImponibile).ReadOnly = True
        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells(nCol_TotImposta).ReadOnly = True
    End Sub

    '   NON FACCIO CICLO MA DATO UNA SOLA CELLA SU CUI AGISCO
    Public Sub FormattaCellaLottiEScadenze(ByVal numRiga As Integer, ByVal intIDTipologiaArt As Integer)
        ' Single-row form of FormattaDGCelleLottiEScadenze, with the typology passed in instead of
        ' read from the cell; both must apply the same rule.
        If intIDTipologiaArt = 2 Then '  LOTTO
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = False
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = False

        ElseIf intIDTipologiaArt = 3 Then '  SERIALE
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.White
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = False
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True

        Else
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(ncol_SerialeLotto).ReadOnly = True

            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells(ncol_DataScadLotto).ReadOnly = True
        End If
    End Sub
End Class
