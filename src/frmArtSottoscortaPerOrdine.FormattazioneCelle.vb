Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Drawing
Imports System
Imports System.ComponentModel
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.IO
Imports System.Xml

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the value of the cell just entered into txtValoreCella. Only the quantity, discount,
    ''' package-count and the two price columns are shown. All other columns leave the text box
    ''' unchanged. Any error, such as a DBNull that cannot convert, is swallowed, and the box keeps
    ''' its previous text.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEnter
        Try
            '------ se il datagrid non ha righe esce subito
            If dgDettagli.Rows.Count = 0 Then Exit Sub

            Dim c As DataGridViewCell = dgDettagli.CurrentCell
            Dim idxColonna As Integer = c.ColumnIndex
            Dim idxRiga As Integer = c.RowIndex

            ' Column positions are looked up by name through FnumCol on every entry. The checks
            ' below therefore still work after the user reorders or hides columns.
            Dim intPosColQta As Integer = FnumCol(dgDettagli, "Quantità")
            Dim intPosColDto As Integer = FnumCol(dgDettagli, "Sconto1")
            Dim intPosColSD1 As Integer = FnumCol(dgDettagli, "Sconto2")
            Dim intPosColSD2 As Integer = FnumCol(dgDettagli, "Sconto3")
            Dim intPosColNumColli As Integer = FnumCol(dgDettagli, "NumColli")

            ' Numeric cells are converted through Single before display, so a value keeps only
            ' about seven significant digits in the text box.
            Dim valCella As Single

            If idxColonna = intPosColQta Or idxColonna = intPosColDto Or idxColonna = intPosColSD1 Or idxColonna = intPosColSD2 Or idxColonna = intPosColNumColli Then
                valCella = dgDettagli.Item(idxColonna, idxRiga).Value
                txtValoreCella.Text = CStr(valCella)
            ElseIf idxColonna = FnumCol(dgDettagli, "PrzIvaEscl") Then

                ' Both price columns are shown with SQL_intNumDecPrz decimal places. For example,
                ' 12.5 with 3 decimals appears as 12,500 under a comma-decimal culture.
                Dim Prz As Decimal = dgDettagli.Item("PrzIvaEscl", idxRiga).Value
                txtValoreCella.Text = FormatNumber(Prz, SQL_intNumDecPrz())

            ElseIf idxColonna = FnumCol(dgDettagli, "PrzIvaIncl") Then

                Dim Prz As Decimal = dgDettagli.Item("PrzIvaIncl", idxRiga).Value
                txtValoreCella.Text = FormatNumber(Prz, SQL_intNumDecPrz())

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs for every cell each time it is painted. It restyles the whole row of the cell being
    ''' formatted, locks or unlocks the compensation cells, writes placeholder text into empty
    ''' serial/lot cells, and normalises numbers typed with a leading comma. Errors are swallowed,
    ''' so a row missing one of the named columns is simply left unstyled.
    ''' </summary>
    Private Sub dgDettagli_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting
        Try
            Dim idxRiga As Integer = e.RowIndex
            Dim idxCol As Integer = e.ColumnIndex

            ' A RowIndex of -1 is the header row. It gets no styling and is only marked as already
            ' formatted.
            If idxRiga >= 0 Then

                Dim dgvRow As DataGridViewRow = dgDettagli.Rows(idxRiga)
                Dim nome_colonna As String
                Dim IntIDTipologiaArt As Integer
                Dim intIDForRif As Integer
                ' Both IDs are read as Integer, so a DBNull in either column throws and skips the
                ' formatting for that cell.
                IntIDTipologiaArt = dgDettagli.Item("IDTipologiaArt", idxRiga).Value
                intIDForRif = dgDettagli.Item("IdFornRiferimento", idxRiga).Value
                nome_colonna = dgDettagli.Columns(idxCol).Name

                ' These computed and stock columns get a fixed gray background on every pass,
                ' whatever the article type.
                dgDettagli.Rows(idxRiga).Cells("Importo").Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(idxRiga).Cells("ImportoIvato").Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(idxRiga).Cells("col_quantitàMinima").Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(idxRiga).Cells("col_quantitàOrdinata").Style.BackColor = Color.Gainsboro
                dgDettagli.Rows(idxRiga).Cells("Giacenza").Style.BackColor = Color.Gainsboro

                dgDettagli.Rows(idxRiga).Cells("TotImponibileRicavo").Style.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)


                ' Type 5 rows with a supplier name but a reference supplier ID of 0 get the
                ' placeholder "Gestisci compenso", and their compensation amount and paid-flag
                ' cells are locked. Type 5 rows that do have a reference supplier leave those two
                ' cells editable on a white background.
                If IntIDTipologiaArt = 5 Then
                    If IsDBNull(dgDettagli.Item("NomeFornitoreRif", idxRiga).Value) = False And intIDForRif = 0 Then
                        dgDettagli.Item("NomeFornitoreRif", idxRiga).Value = "Gestisci compenso"
                        dgDettagli.Rows(idxRiga).Cells("NomeFornitoreRif").Style.BackColor = Color.LightCyan
                        dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").Style.BackColor = Color.Gainsboro
                        dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").Style.BackColor = Color.Gainsboro
                        dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").ReadOnly = True
                        dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").ReadOnly = True
                    Else
                        dgDettagli.Rows(idxRiga).Cells("NomeFornitoreRif").Style.BackColor = Color.GhostWhite
                        dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").Style.BackColor = Color.GhostWhite
                        dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").Style.BackColor = Color.GhostWhite
                        dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").ReadOnly = False
                        dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").ReadOnly = False
                    End If
                Else
                    dgDettagli.Rows(idxRiga).Cells("NomeFornitoreRif").Style.BackColor = Color.GhostWhite
                    dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").Style.BackColor = Color.Gainsboro
                    dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").Style.BackColor = Color.Gainsboro
                    dgDettagli.Rows(idxRiga).Cells("col_ImportoCompenso").ReadOnly = True
                    dgDettagli.Rows(idxRiga).Cells("col_CompSaldato").ReadOnly = True
                End If

                ' Type 3 rows show "Seriale mancante" and type 2 rows show "Lotto mancante" in red
                ' when SerialeLotto is null or empty. Writing the placeholder into Value raises
                ' formatting again. That second pass takes the equal-to-placeholder branch, so the
                ' text stays red, while any real serial or lot is drawn in black.
                If IntIDTipologiaArt = 3 Then
                    If nome_colonna = "SerialeLotto" Then
                        If IsDBNull(dgDettagli.Item("SerialeLotto", idxRiga).Value) = True Or Len2(CStr(dgDettagli.Item("SerialeLotto", idxRiga).Value)) = 0 Then
                            dgDettagli.Item("SerialeLotto", idxRiga).Value = "Seriale mancante"
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        ElseIf dgDettagli.Item("SerialeLotto", idxRiga).Value <> "Seriale mancante" Then
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Black
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        ElseIf dgDettagli.Item("SerialeLotto", idxRiga).Value = "Seriale mancante" Then
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        End If
                    End If
                ElseIf IntIDTipologiaArt = 2 Then
                    If nome_colonna = "SerialeLotto" Then
                        If IsDBNull(dgDettagli.Item("SerialeLotto", idxRiga).Value) = True Or Len2(CStr(dgDettagli.Item("SerialeLotto", idxRiga).Value)) = 0 Then
                            dgDettagli.Item("SerialeLotto", idxRiga).Value = "Lotto mancante"
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        ElseIf dgDettagli.Item("SerialeLotto", idxRiga).Value <> "Lotto mancante" Then
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Black
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        ElseIf dgDettagli.Item("SerialeLotto", idxRiga).Value = "Lotto mancante" Then
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.ForeColor = Color.Red
                            dgDettagli.Rows(idxRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                        End If
                    End If
                End If

                ' A value whose text starts with a comma, such as ",5", is rewritten through
                ' FormatNumber with its default settings. The same check is repeated for each
                ' discount column and for NumColli.
                If nome_colonna = "Quantità" Then
                    If Convert.ToString(dgDettagli.Item("Quantità", idxRiga).Value).ToString.StartsWith(",") = True Then dgDettagli.Item("Quantità", idxRiga).Value = FormatNumber(dgDettagli.Item("Quantità", idxRiga).Value)
                End If

                If nome_colonna = "Sconto1" Then
                    If Convert.ToString(dgDettagli.Item("Sconto1", idxRiga).Value).ToString.StartsWith(",") = True Then dgDettagli.Item("Sconto1", idxRiga).Value = FormatNumber(dgDettagli.Item("Sconto1", idxRiga).Value)
                End If

                If nome_colonna = "Sconto2" Then
                    If Convert.ToString(dgDettagli.Item("Sconto2", idxRiga).Value).ToString.StartsWith(",") = True Then dgDettagli.Item("Sconto2", idxRiga).Value = FormatNumber(dgDettagli.Item("Sconto2", idxRiga).Value)
                End If

                If nome_colonna = "Sconto3" Then
                    If Convert.ToString(dgDettagli.Item("Sconto3", idxRiga).Value).ToString.StartsWith(",") = True Then dgDettagli.Item("Sconto3", idxRiga).Value = FormatNumber(dgDettagli.Item("Sconto3", idxRiga).Value)
                End If

                If nome_colonna = "NumColli" Then
                    ' NumColli may be empty, so it is only reformatted when it has text. The other
                    ' columns are converted as they stand.
                    If Len2(CStr(dgDettagli.Item("NumColli", idxRiga).Value)) <> 0 Then
                        If Convert.ToString(dgDettagli.Item("NumColli", idxRiga).Value).ToString.StartsWith(",") = True Then dgDettagli.Item("NumColli", idxRiga).Value = FormatNumber(dgDettagli.Item("NumColli", idxRiga).Value)
                    End If
                End If

            Else
                e.FormattingApplied = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgDettagli_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgDettagli.CellMouseDown
        Dim Conta As Integer = dgDettagli.RowCount
    End Sub

    ''' <summary>
    ''' Computes the markup of one row as (net sale price − supplier price) / supplier price × 100,
    ''' rounded to a whole percent. For example, a sale price of 12 against a supplier price of 10
    ''' gives 20. If the markup is below the threshold in txtPercRicaricoMinimo, it shows a warning
    ''' and returns True.
    ''' </summary>
    Public Function VerificaPercentualeRicaricoMinimoInCella(ByVal numRiga As Integer) As Boolean
        Try
            Dim przAcReale As Decimal
            Dim przVe As Decimal
            Dim percRicavato As Decimal
            Dim percInseritaInTxt As Decimal

            przVe = dgDettagli.Item("PrzIvaEscl", numRiga).Value
            Dim IDartic As Integer = dgDettagli.Item("IDarticolo", numRiga).Value
            ' An Integer compared with Nothing is compared with 0. A row without an article ID
            ' therefore skips the check and the function returns the default False.
            If IDartic <> Nothing Then
                ' The purchase price comes from ARTICOLI.PrezzoFornitore, not from the grid. A
                ' zero price makes the division throw, and the Catch then returns False without
                ' any warning.
                przAcReale = cl._sqlScalar_dec("SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = '" & IDartic & "'")
                percRicavato = ((przVe - przAcReale) / przAcReale) * 100
                ' FormatNumber returns a string rounded to 0 decimals, which is converted back to
                ' Decimal. A markup of 19.6 therefore compares as 20.
                percRicavato = FormatNumber(percRicavato, 0)
                percInseritaInTxt = _VisStatoCampoTesto("txtPercRicaricoMinimo", "")

                If percRicavato < percInseritaInTxt Then
                    MessageBox.Show("È stato inserito un ricarico del " & percRicavato & "%", "Attezione!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return True
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Applies the same markup test to every grid row. It marks both price cells red on failing
    ''' rows and white on passing rows, so a later call clears marks left by an earlier one. It
    ''' returns True if at least one row is below the threshold.
    ''' </summary>
    Public Function VerificaPercentualeRicaricoMinimoInDoc() As Boolean
        Dim percentRicaricoDaTxt As Decimal
        ' The threshold is read once, outside the Try, and reused for all rows.
        percentRicaricoDaTxt = _VisStatoCampoTesto("txtPercRicaricoMinimo", "")

        Try
            Dim przAcquistoRe As Decimal
            Dim przVe As Decimal
            Dim IDartic As Integer
            Dim percRicaricoLiq As Decimal
            Dim numRiga As Integer
            Dim lgThereAreBadProducts As Boolean = False

            ' The loop walks from row 0 up to RowCount − 1. Rows with article ID 0 keep whatever
            ' colour they had.
            Do Until numRiga = dgDettagli.RowCount
                Try
                IDartic = dgDettagli.Item("IDarticolo", numRiga).Value

                If IDartic <> Nothing Then
                    przVe = dgDettagli.Item("PrzIvaEscl", numRiga).Value
                    przAcquistoRe = cl._sqlScalar_dec("SELECT PrezzoFornitore FROM ARTICOLI WHERE IDArticolo = '" & IDartic & "'")
                    percRicaricoLiq = ((przVe - przAcquistoRe) / przAcquistoRe) * 100
                    percRicaricoLiq = FormatNumber(percRicaricoLiq, 0)

                    If percRicaricoLiq < percentRicaricoDaTxt Then
                        lgThereAreBadProducts = True
                        dgDettagli.Rows(numRiga).Cells("PrzIvaEscl").Style.BackColor = Color.Red
                        dgDettagli.Rows(numRiga).Cells("PrzIvaIncl").Style.BackColor = Color.Red
                    Else
                        dgDettagli.Rows(numRiga).Cells("PrzIvaEscl").Style.BackColor = Color.White
                        dgDettagli.Rows(numRiga).Cells("PrzIvaIncl").Style.BackColor = Color.White
                    End If
                End If
                Catch exRiga As Exception
                End Try
                numRiga += 1
            Loop

            ' A row that throws, for example because its supplier price is 0, is skipped and keeps
            ' its colour. The remaining rows are still checked and recoloured.
            Return lgThereAreBadProducts

        Catch ex As Exception
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Only rows of type 2 have their DataScadLotto validated, through VerificaInserimentoData. On
    ''' failure the user is told, the serial/lot and expiry columns are made visible, the expiry
    ''' cell is selected and False is returned. Every other type returns True.
    ''' </summary>
    Public Function verificaInsDataScadenzaLottoSuRiga(ByVal numRiga As Integer) As Boolean
        If Not IsDBNull(dgDettagli.Item("IDTipologiaArt", numRiga).Value) Then
            If dgDettagli.Item("IDTipologiaArt", numRiga).Value = 2 Then
                If VerificaInserimentoData(dgDettagli.Item("DataScadLotto", numRiga).Value) = False Then
                    MessageBox.Show("Data Scadenza Lotto errata", "Errore di inserimento Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dgDettagli.Columns("SerialeLotto").Visible = True
                    dgDettagli.Columns("DataScadLotto").Visible = True
                    dgDettagli.Item("DataScadLotto", numRiga).Selected = True
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Applies up to five percentage discounts in cascade, each on the price left by the previous
    ''' one, then multiplies the result by the quantity. For example, a price of 100 with discounts
    ''' of 10 and 5 gives 90, then 85.5. With a quantity of 2 the result is 171. A zero discount
    ''' leaves the price unchanged.
    ''' </summary>
    Public Function CalcImportXQtaESconti(przUnitario As Decimal, qta As Decimal, valSc1 As Decimal, valsc2 As Decimal, valsc3 As Decimal, valsc4 As Decimal, valsc5 As Decimal) As Decimal
        Dim importoU As Decimal
        Dim imp1 As Decimal
        Dim imp2 As Decimal
        Dim imp3 As Decimal
        Dim imp4 As Decimal
        Dim importoTot As Decimal

        importoU = przUnitario - ((przUnitario * (valSc1)) / 100)
        imp1 = importoU - ((importoU * (valsc2)) / 100)
        imp2 = imp1 - ((imp1 * (valsc3)) / 100)
        imp3 = imp2 - ((imp2 * (valsc4)) / 100)
        imp4 = imp3 - ((imp3 * (valsc5)) / 100)

        importoTot = qta * imp4
        Return importoTot
    End Function

    ''' <summary>
    ''' Returns the tax of a row as its taxable amount times the rate for IntIDCodIva, divided by
    ''' 100. For example, a taxable amount of 200 at rate 22 gives 44. No rounding is applied here.
    ''' </summary>
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer, valImponibileRiga As Decimal) As Decimal
        'FUNZIONE CHE CALCOLA IL NUOVO IMPORTO DELLA CELLA IMPOSTA DOPO INSERIMENTO NUOVA QUANTITA'
        Dim aliq As Decimal


        aliq = Mod_TabCodiciIva.SQL_RicavaAliqIva(IntIDCodIva)

        valImponibileRiga = valImponibileRiga
        Return (valImponibileRiga) * aliq / 100
    End Function

    ''' <summary>
    ''' Adds the tax to the taxable amount. For example, 200 + 44 = 244.
    ''' </summary>
    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal, ByVal valImpostaRiga As Decimal) As Decimal
        Return valImponibileRiga + valImpostaRiga
    End Function

    ''' <summary>
    ''' Rounds a price by text manipulation, assuming a comma as decimal separator. It locates the
    ''' comma, takes the third decimal digit, and turns it into 4 if it is 5. Later digits are
    ''' dropped, and Math.Round then applies SQL_intNumDecTotDoc decimals. Because prezzo is ByRef,
    ''' the caller's variable is overwritten as well.
    ''' </summary>
    Public Function arrotondamento(ByRef prezzo As Decimal) As Decimal
        Dim intPos As Integer
        ' The Decimal becomes a string in the current culture. The scan below counts the
        ' characters before the comma.
        Dim strPrezzo As String = prezzo
        Dim Pos As Integer = 0

        For r = 0 To strPrezzo.Length - 1
            If strPrezzo(r) = "," Then
                Exit For
            Else
                Pos = Pos + 1

            End If

        Next

        If Pos = strPrezzo.Length Then
            prezzo = Math.Round(prezzo, SQL_intNumDecTotDoc)
            Return prezzo
        End If

        'pos = intero numero in Posizione virgola


        intPos = Pos + 4

        'intPos = intero in POSIZIONE cifra arrotondamento
        Dim Numero As String = Nothing


        'numero = stringa

        If strPrezzo.Length < intPos Then
            ' Short strings are padded with zeros so that the third decimal exists. For example,
            ' "12,3" becomes "12,300".
            strPrezzo = strPrezzo.PadRight(intPos, "0"c)
        End If

        ' After this step intPos indexes the third character after the comma. For "12,3455" the
        ' comma is at 2 and intPos is 5, which holds the digit 5.
        intPos = intPos - 1

        Dim NumeroDigit As String = strPrezzo(intPos)
        'Numerodigit = carattere numero arrotondato

        If CInt(NumeroDigit) = 5 Then

            ' Trace for "12,3455": the digit 5 becomes 4, giving "12,344". With
            ' SQL_intNumDecTotDoc = 2 that rounds to 12,34.
            NumeroDigit = "4"

        End If

        'prendo tutto il prezzo fino alla cifra da arrotondare esclusa.
        For k = 0 To intPos - 1

            ' Copies everything before the digit being adjusted. The adjusted digit is appended
            ' next.
            Numero = Numero & strPrezzo(k)

        Next

        'aggiungo l'ultimo numero arrotondato a Numero (che contiene già tutti i numeri prima del numero arrotondato
        Numero = Numero & NumeroDigit

        ' The rebuilt string is converted back to Decimal using the current culture.
        prezzo = Numero

        prezzo = Math.Round(prezzo, SQL_intNumDecTotDoc)

        Return prezzo

    End Function

    ''' <summary>
    ''' Makes the computed amount and purchase-price cells of one row gray and read-only. This keeps
    ''' the user from typing into values that the other calculation methods produce.
    ''' </summary>
    Public Sub FormattaCellaPrezziEImporti(numRiga As Integer)
        dgDettagli.Rows(numRiga).Cells("Importo").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("Importo").ReadOnly = True

        dgDettagli.Rows(numRiga).Cells("ImportoIvato").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("ImportoIvato").ReadOnly = True

        dgDettagli.Rows(numRiga).Cells("prezzoAcquisto").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("prezzoAcquisto").ReadOnly = True

        dgDettagli.Rows(numRiga).Cells("przAcquistoIvato").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("przAcquistoIvato").ReadOnly = True

        dgDettagli.Rows(numRiga).Cells("TotaleImponibile").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("TotaleImponibile").ReadOnly = True

        dgDettagli.Rows(numRiga).Cells("TotaleImposta").Style.BackColor = Color.Gainsboro
        dgDettagli.Rows(numRiga).Cells("TotaleImposta").ReadOnly = True
    End Sub

    ''' <summary>
    ''' Styles the serial, expiry and production-date cells according to article type. Type 2 (lot)
    ''' shows all three in light yellow. Type 3 (serial) turns only the expiry cell gray. Every
    ''' other type turns all three gray. All three cells are read-only in every case.
    ''' </summary>
    Public Sub FormattaCellaLottiEScadenze(ByVal numRiga As Integer, intIDTipologiaArt As Integer)
        If intIDTipologiaArt = 2 Then 'articoli lotto
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataScadLotto").Style.BackColor = Color.LightYellow
            dgDettagli.Rows(numRiga).Cells("DataScadLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataProdLotto").Style.BackColor = Color.LightYellow
            dgDettagli.Rows(numRiga).Cells("DataProdLotto").ReadOnly = True

        ElseIf intIDTipologiaArt = 3 Then 'articoli seriale
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataScadLotto").Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells("DataScadLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataProdLotto").Style.BackColor = Color.LightYellow
            dgDettagli.Rows(numRiga).Cells("DataProdLotto").ReadOnly = True
        Else
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells("SerialeLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataScadLotto").Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells("DataScadLotto").ReadOnly = True

            dgDettagli.Rows(numRiga).Cells("DataProdLotto").Style.BackColor = Color.LightGray
            dgDettagli.Rows(numRiga).Cells("DataProdLotto").ReadOnly = True
        End If
    End Sub


    ''' <summary>
    ''' Reloads the list first, then enables the supplier-order panel and disables the
    ''' customer-order panel. Only one of the two panels is ever active.
    ''' </summary>
    Private Sub opzOrdineFornitore_Click(sender As Object, e As EventArgs) Handles opzOrdineFornitore.Click
        PopolaDatagridArticoliDaOrdinare()

        PanOpzOrdineAcquistoFornitore.BackColor = Color.White
        PanOpzOrdineAcquistoFornitore.Enabled = True

        PanOpzOrdineCliente.BackColor = SystemColors.ControlLight
        PanOpzOrdineCliente.Enabled = False
    End Sub

    ''' <summary>
    ''' Mirror of the supplier option: reloads the grid, then activates only the customer-order
    ''' panel.
    ''' </summary>
    Private Sub opzOrdineCliente_Click(sender As Object, e As EventArgs) Handles opzOrdineCliente.Click
        PopolaDatagridArticoliDaOrdinare()

        PanOpzOrdineCliente.BackColor = Color.White
        PanOpzOrdineCliente.Enabled = True

        PanOpzOrdineAcquistoFornitore.BackColor = SystemColors.ControlLight
        PanOpzOrdineAcquistoFornitore.Enabled = False
    End Sub

    ''' <summary>
    ''' Only reloads the grid. Any effect of this choice has to come from how
    ''' PopolaDatagridArticoliDaOrdinare reads it.
    ''' </summary>
    Private Sub opzUltimoForn_Click(sender As Object, e As EventArgs) Handles opzUltimoForn.Click
        PopolaDatagridArticoliDaOrdinare()
    End Sub

    Private Sub opzFornPrezzoBasso_Click(sender As Object, e As EventArgs) Handles opzFornPrezzoBasso.Click
        PopolaDatagridArticoliDaOrdinare()
    End Sub

    Private Sub btnColonne_Click(sender As Object, e As EventArgs) Handles btnColonne.Click
        ' Layout entries are stored under the document type plus 100. For example,
        ' intTipoDocumento 3 is saved as IDTipoDoc 103.
        Dim IDTipoDoc As Integer = intTipoDocumento + 100
        Dim strVarDgDaPassare As String = "dgDettagli"

        'CREAZIONE CARTELLA PRINCIPALE E WRITING DOCUMENTO XML COLONNE
        VerificaEsistDirectoryConfigurazione()

        ' Creates Colonne.xml with an empty ColonneDg root on first use, so the XPath query and
        ' the DocumentElement appends below always find a root.
        If Not File.Exists(pathCartellaConfig() & "\Colonne.xml") Then
            Dim Xmlwt As XmlTextWriter
            Xmlwt = New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
            Xmlwt.WriteStartDocument(True)
            Xmlwt.Formatting = Formatting.Indented
            Xmlwt.Indentation = 2

            Xmlwt.WriteStartElement("ColonneDg")
            Xmlwt.WriteEndElement()

            Xmlwt.WriteEndDocument()
            Xmlwt.Close()
        End If


        '       CICLO FOR X RACCOLTA DATI COLONNE
        For i As Integer = 0 To dgDettagli.ColumnCount - 1
            ' Index is saved from DisplayIndex, the on-screen position, and Width is the column's
            ' current width.
            Dim nomeCol As String = dgDettagli.Columns(i).Name
            Dim intIndexCol As Integer = dgDettagli.Columns(i).DisplayIndex
            Dim HeadText As String = dgDettagli.Columns(i).HeaderText
            Dim minWidthCol As Integer = dgDettagli.Columns(i).Width
            Dim visibleCol As Boolean = dgDettagli.Columns(i).Visible

            ' Columns listed in ArrayColonneDaNascondere are never written to the file.
            If InArray(ArrayColonneDaNascondere, nomeCol) = False Then

                'CONTROLLARE SE ESISTE UNA RIGA XML CON STESSI VALORI PASSATI IN EXECUTE PER DIMENSIONI IN QUESTIONE
                Dim xmlR As System.Xml.XmlDocument = New System.Xml.XmlDocument
                Dim file_configR As String
                Dim dimensioni As Integer
                file_configR = pathCartellaConfig() & "\Colonne.xml"
                ' The file is reloaded for every column. Each newly written entry is therefore
                ' found by the next query.
                xmlR.Load(file_configR)

                ' An entry matches on both IDTipoDoc and the column name. An existing entry is
                ' left as it is, so this loop only adds columns that are missing and never updates
                ' saved layouts.
                Dim lista As XmlNodeList = xmlR.SelectNodes("/ColonneDg/" & strVarDgDaPassare & "[@IDTipoDoc='" & IDTipoDoc & "' and @Col='" & nomeCol & "']")
                dimensioni = lista.Count

                If dimensioni = 0 Then 'RIGA INESISTENTE


                    'MODIFICO NODO XML INSERENDO DATI COLONNA DI FUORI CICLO_________________________________________________________________________________________________________
                    Dim xmlDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument
                    Dim file_config As String
                    file_config = pathCartellaConfig() & "\Colonne.xml"
                    xmlDoc.Load(file_config)

                    Dim nodo As System.Xml.XmlNode
                    ' Each new element is named after the grid, dgDettagli, and carries IDTipoDoc
                    ' and Col attributes. Those are the keys the query above filters on.
                    nodo = xmlDoc.CreateNode(System.Xml.XmlNodeType.Element, strVarDgDaPassare, Nothing)

                    Dim attributo As System.Xml.XmlAttribute = xmlDoc.CreateAttribute("IDTipoDoc")
                    attributo.Value = IDTipoDoc
                    nodo.Attributes.Append(attributo)

                    Dim attributo1 As System.Xml.XmlAttribute = xmlDoc.CreateAttribute("Col")
                    attributo1.Value = nomeCol
                    nodo.Attributes.Append(attributo1)

                    xmlDoc.DocumentElement.AppendChild(nodo)

                    '------------------NOME COLONNA------------------------
                    Dim nodoNome As System.Xml.XmlNode = xmlDoc.CreateElement("Name")
                    nodoNome.InnerText = nomeCol

                    '------------------indice COLONNA------------------------
                    Dim nodoIndex As System.Xml.XmlNode = xmlDoc.CreateElement("Index")
                    nodoIndex.InnerText = intIndexCol

                    Dim nodoHead As System.Xml.XmlNode = xmlDoc.CreateElement("HeaderText")
                    nodoHead.InnerText = HeadText

                    '------------------larghezza minima COLONNA------------------------
                    Dim nodoSize As System.Xml.XmlNode = xmlDoc.CreateElement("Width")
                    nodoSize.InnerText = minWidthCol

                    '------------------visibile COLONNA------------------------
                    Dim nodoVisible As System.Xml.XmlNode = xmlDoc.CreateElement("Visible")
                    ' The Boolean is stored as the text "True" or "False".
                    nodoVisible.InnerText = visibleCol

                    'appendo le dimensioni minime al nodo dimensioni
                    nodo.AppendChild(nodoNome)
                    nodo.AppendChild(nodoIndex)
                    nodo.AppendChild(nodoHead)
                    nodo.AppendChild(nodoSize)
                    nodo.AppendChild(nodoVisible)

                    'appendo nodo configurazione al padre radice principale
                    xmlDoc.DocumentElement.AppendChild(nodo)

                    'salva il file xml
                    xmlDoc.Save(pathCartellaConfig() & "\Colonne.xml")
                End If
            End If
        Next i

        ' Comparing an Integer with Nothing means comparing it with 0. The dialog therefore opens
        ' unless IDTipoDoc is 0.
        If IDTipoDoc <> Nothing Then

            ' ColonneDg receives the same type ID, grid name and hidden-column list used to write
            ' the file. It is opened modally, owned by this form.
            Dim frmCol As New ColonneDg
            frmCol.IdTipoDocumento = IDTipoDoc
            frmCol.strNomeDatagrid = strVarDgDaPassare
            frmCol.PopolaDg(ArrayColonneDaNascondere)
            frmCol.Owner = Me
            frmCol.ShowDialog()
        End If


    End Sub


End Class
