Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Recomputes one row in place (numRiga is the zero-based grid row) and then the totals of the
    ''' whole document, so calling it once per row reruns CalcoloTotali each time. Example in net
    ''' mode: price 100, quantity 2 and discounts 10, 5, 0 give a taxable amount of 171; at a rate
    ''' of 22 the VAT is 37.62 and the line total is 208.62.
    ''' </summary>
    Public Sub CalcoliInDettagli(ByVal numRiga As Integer)
        Dim IntIDArticolo As Integer
        Dim prezzo As Decimal
        Dim Imponibile As Decimal
        Dim Imposta As Decimal
        Dim TotImponibileRicavo As Decimal
        Dim qta As Decimal
        Dim PrezzoSingRiga As Decimal
        Dim TotRiga As Decimal
        Dim sc1 As Decimal
        Dim sc2 As Decimal
        Dim sc3 As Decimal
        Dim IntIDCodIva As Integer
        Dim prmQta As Single
        Dim prmScorteMinime As Single
        Dim prmScortaRiga As Single
        Dim prmQtaDaConsegnare As Single
        Dim PrmDicitura As String
        Dim numGruppoAgg As Integer
        Dim rsRicerca As DataSet
        Dim numArtProvvig As Integer
        Dim IntIDTipoConto As Integer
        Dim prezzoAcq As Decimal
        Dim totPrezzoAcquisto As Decimal

        PrmDicitura = ""
        numGruppoAgg = 0

        IntIDArticolo = dgDettagli.Item(nCol_IDarticolo, numRiga).Value

        IntIDCodIva = Convert.ToInt32(dgDettagli.Item(nCol_IDCodIva, numRiga).Value)

        ' A blank quantity becomes 0 and is written back into the cell, so later reads of that
        ' cell see a number. A lone "," or "-", as left while typing, also counts as 0, but the
        ' cell keeps its text. Any other value is converted implicitly under Option Strict Off.
        If Len2((dgDettagli.Item(nCol_Quantità, numRiga).Value)) = 0 Then
            qta = 0
            dgDettagli.Item(nCol_Quantità, numRiga).Value = qta
        Else
            If dgDettagli.Item(nCol_Quantità, numRiga).Value.ToString = "," Then
                qta = 0
            ElseIf dgDettagli.Item(nCol_Quantità, numRiga).Value.ToString = "-" Then
                qta = 0
            Else
                qta = dgDettagli.Item(nCol_Quantità, numRiga).Value
            End If
        End If

        ' The three discounts follow the same rule as the quantity. A blank becomes 0 in the cell
        ' itself, while a lone "," or "-" is treated as 0 for this calculation only.
        If Len2((dgDettagli.Item(nCol_Sconto1, numRiga).Value)) = 0 Then
            sc1 = 0
            dgDettagli.Item(nCol_Sconto1, numRiga).Value = sc1
        Else
            If dgDettagli.Item(nCol_Sconto1, numRiga).Value.ToString = "," Then
                sc1 = 0
            ElseIf dgDettagli.Item(nCol_Sconto1, numRiga).Value.ToString = "-" Then
                sc1 = 0
            Else
                sc1 = dgDettagli.Item(nCol_Sconto1, numRiga).Value
            End If
        End If

        If Len2((dgDettagli.Item(nCol_Sconto2, numRiga).Value)) = 0 Then
            sc2 = 0
            dgDettagli.Item(nCol_Sconto2, numRiga).Value = sc2
        Else
            If dgDettagli.Item(nCol_Sconto2, numRiga).Value.ToString = "," Then
                sc2 = 0
            ElseIf dgDettagli.Item(nCol_Sconto2, numRiga).Value.ToString = "-" Then
                sc2 = 0
            Else
                sc2 = dgDettagli.Item(nCol_Sconto2, numRiga).Value
            End If
        End If


        If Len2((dgDettagli.Item(nCol_Sconto3, numRiga).Value)) = 0 Then
            sc3 = 0
            dgDettagli.Item(nCol_Sconto3, numRiga).Value = sc3
        Else
            If dgDettagli.Item(nCol_Sconto3, numRiga).Value.ToString = "," Then
                sc3 = 0
            ElseIf dgDettagli.Item(nCol_Sconto3, numRiga).Value.ToString = "-" Then
                sc3 = 0
            Else
                sc3 = dgDettagli.Item(nCol_Sconto3, numRiga).Value
            End If
        End If

        ' The net unit price is read in both modes. In net mode it drives the calculation and is
        ' also copied into the four-decimal unit price column.
        prezzo = CDec(Me.dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value)

        If opzInsPrzIvato.Checked = False Then


            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = prezzo

            ' Net mode: the discounts apply to the net price, VAT is worked out on the resulting
            ' taxable amount, and the line total is the sum of the two.
            Imponibile = CalcImportXQtaESconti(prezzo, qta, sc1, sc2, sc3, 0, 0)
            Imposta = Me.CalcImpostaRiga(IntIDCodIva, Imponibile)
            TotRiga = Me.CalcImportoTotaleRiga(Imponibile, Imposta)

        Else
            ' VAT-inclusive mode: the discounts apply to the gross price to give the line total,
            ' scorporoIVA derives the taxable part from that total, and the VAT is the remainder.
            ' Taxable amount plus VAT therefore always equals the total exactly. With a gross
            ' price of 122, quantity 1 and no discounts, the total is 122 and the VAT column holds
            ' 122 minus whatever scorporoIVA returns.
            Dim prmPrezzoIvatoSingRiga As Decimal
            prmPrezzoIvatoSingRiga = Me.dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value
            TotRiga = CalcImportXQtaESconti(prmPrezzoIvatoSingRiga, qta, sc1, sc2, sc3, 0, 0)
            Imponibile = scorporoIVA(TotRiga, IntIDCodIva)
            Imposta = TotRiga - Imponibile
        End If

        ' In both modes Importo receives the taxable amount and ImportoIvato the total.
        ' SelezionaIvatoNonIvato only decides which of the two columns is visible.
        dgDettagli.Item(nCol_TotImponibile, numRiga).Value = Imponibile
        dgDettagli.Item(nCol_TotImposta, numRiga).Value = Imposta
        dgDettagli.Item(nCol_Importo, numRiga).Value = Imponibile
        dgDettagli.Item(ncol_ImportoIvato, numRiga).Value = TotRiga


        ' When intTipoDocumento is 4 or 5, the quantity still to deliver is the row quantity minus
        ' the delivered quantity, held as Single. For example, a quantity of 10 with 4 delivered
        ' leaves 6. A delivered quantity above the row quantity gives a negative result.
        If intTipoDocumento = 4 Or intTipoDocumento = 5 Then
            prmQta = dgDettagli.Item(ncol_QtaConsegnata, numRiga).Value
            prmQtaDaConsegnare = Convert.ToSingle(qta) - prmQta
            dgDettagli.Item(ncol_QtaDaConsegnare, numRiga).Value = prmQtaDaConsegnare
        End If

        '<summary>
        'calcolo imponibile (Prezzo - sconto 1 - .... -sconto 5) meno prezzo di costo per calcolare ricavo
        '</summary>
        Dim prezzoLordo As Decimal
        Dim prezzoNetto As Decimal
        Dim scontoRiga1 As Decimal
        Dim scontoRiga2 As Decimal
        Dim scontoRiga3 As Decimal

        ' The margin re-reads the net price cell and takes the discounts as sc1 to sc3, so a lone
        ' "," or "-" still left in a discount cell counts as 0 here too. The margin starts from
        ' the net price column even in VAT-inclusive mode.
        prezzoLordo = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value
        scontoRiga1 = sc1
        scontoRiga2 = sc2
        scontoRiga3 = sc3

        ' A DBNull account type counts as 0. An account type of 0 skips the margin entirely,
        ' leaving TotImponibileRicavo with whatever value it already held.
        If Not IsDBNull(Me.dgDettagli.Item(nCol_IDTipoConto, numRiga).Value) Then
            IntIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, numRiga).Value
        Else
            IntIDTipoConto = 0
        End If


        'prezzo acquisto
        If IntIDTipoConto <> 0 Then

            ' A null purchase cost counts as 0, which makes the margin equal to the full
            ' discounted revenue of the line.
            If Not IsDBNull(Me.dgDettagli.Item("prezzoAcquisto", numRiga).Value) Then
                prezzoAcq = dgDettagli.Item("prezzoAcquisto", numRiga).Value
            Else
                prezzoAcq = 0
            End If

            ' Discounts reduce only the sale price, never the purchase cost. For example, price
            ' 100, discounts 10 and 5, quantity 2 and a cost of 60 give 171 − 120 = 51. The result
            ' is stored as text formatted to SQL_intNumDecPrz decimals.
            totPrezzoAcquisto = (prezzoAcq * qta)
            TotImponibileRicavo = CalcImportXQtaESconti(prezzoLordo, qta, scontoRiga1, scontoRiga2, scontoRiga3, 0, 0) - totPrezzoAcquisto
            dgDettagli.Item("TotImponibileRicavo", numRiga).Value = FormatNumber(TotImponibileRicavo, SQL_intNumDecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If

        ' Totals are refreshed only after all of this row's cells have been written, so they
        ' include its new values; the payment step follows them.
        Me.CalcoloTotali()

        'Gestione e aggiornamento della blocco tot saldo finale
        If Registra = True Then
            Me.InserisciRateInCollection(False, False)
        Else
            Me.RicalcolaSaldoPagamenti()

        End If


    End Sub

    ''' <summary>
    ''' Applies up to five percentage discounts in cascade, each one to the amount left by the
    ''' previous one, then multiplies by the quantity. A price of 100 with discounts of 10 and 5
    ''' becomes 90 and then 85.5, not the 85 a plain 15 would give; times a quantity of 2 that is
    ''' 171. A discount of 0 leaves the amount unchanged, 100 brings it to zero, and a negative
    ''' value raises it. CalcoliInDettagli always passes 0 for the fourth and fifth discounts.
    ''' </summary>
    Public Function CalcImportXQtaESconti(ByVal przUnitario As Decimal, ByVal qta As Decimal,
                                    ByVal valSc1 As Decimal, ByVal valsc2 As Decimal,
                                     ByVal valsc3 As Decimal, ByVal valsc4 As Decimal,
                                    ByVal valsc5 As Decimal) As Decimal

        Dim importoScontato1 As Decimal
        Dim importoScontato2 As Decimal
        Dim importoScontato3 As Decimal
        Dim importoScontato4 As Decimal
        Dim importoScontato As Decimal

        importoScontato1 = przUnitario - ((przUnitario * valSc1) / 100)
        importoScontato2 = importoScontato1 - ((importoScontato1 * valsc2) / 100)
        importoScontato3 = importoScontato2 - ((importoScontato2 * valsc3) / 100)
        importoScontato4 = importoScontato3 - ((importoScontato3 * valsc4) / 100)
        importoScontato = importoScontato4 - ((importoScontato4 * valsc5) / 100)

        Return qta * importoScontato

    End Function


    ''' <summary>
    ''' Returns the taxable amount times the rate from SQL_RicavaAliqIva divided by 100, so that
    ''' rate is used as a percentage: 171 at 22 gives 37.62. No rounding happens here, and the
    ''' Decimal result keeps every digit.
    ''' </summary>
    Public Function CalcImpostaRiga(ByVal IntIDCodIva As Integer,
                                    ByVal valImponibileRiga As Decimal) As Decimal


        valImponibileRiga = valImponibileRiga
        Dim valoreAliquota As Decimal
        valoreAliquota = SQL_RicavaAliqIva(IntIDCodIva)
        CalcImpostaRiga = Convert.ToDecimal(valImponibileRiga * valoreAliquota / 100)

    End Function

    ''' <summary>
    ''' Gives the line total as taxable amount plus VAT. It is used only in net mode; the
    ''' VAT-inclusive path takes its total from the discounted gross price.
    ''' </summary>
    Public Function CalcImportoTotaleRiga(ByVal valImponibileRiga As Decimal,
                                          ByVal valImpostaRiga As Decimal) As Decimal

        CalcImportoTotaleRiga = valImponibileRiga + valImpostaRiga

    End Function

    ''' <summary>
    ''' Swaps the visible columns first, then recalculates rows 0 through RowCount − 1, so rows
    ''' entered in one mode are recomputed under the other. Each pass also reruns the document
    ''' totals and the payment step.
    ''' </summary>
    Private Sub opzInsPrzIvato_Click(sender As Object, e As EventArgs) Handles opzInsPrzIvato.Click
        Dim numRiga As Integer
        Me.SelezionaIvatoNonIvato()
        numRiga = 0

        While numRiga <> dgDettagli.RowCount
            Me.CalcoliInDettagli(numRiga)
            numRiga = numRiga + 1
        End While
    End Sub

    ''' <summary>
    ''' Shows either the VAT-inclusive or the net price column, amount column, price text box and
    ''' label, and hides the other set. The price box that becomes visible is reformatted to
    ''' SQL_intNumDecPrz decimals, and a blank box becomes a formatted zero.
    ''' </summary>
    Sub SelezionaIvatoNonIvato()
        Dim prezzo As Decimal

        If opzInsPrzIvato.Checked = True Then

            Me.dgDettagli.Columns(ncol_PrzIvaIncl).Visible = True

            Me.dgDettagli.Columns(nCol_PrzIvaEscl).Visible = False

            Me.dgDettagli.Columns(ncol_ImportoIvato).Visible = True

            Me.dgDettagli.Columns(nCol_Importo).Visible = False

            ' The empty Then branch keeps both purchase-cost columns hidden when neither was
            ' visible. The two are swapped only when one of them is already shown.
            If Me.dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False And Me.dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False Then

            Else
                Me.dgDettagli.Columns(ncol_przAcquistoIvato).Visible = True

                Me.dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False
            End If

            Me.lblPrezzo.Text = "Prezzo ivato"
            Me.txtPrezzoIvato.Visible = True
            Me.txtPrezzo.Visible = False

            If Len2(Me.txtPrezzoIvato.Text) = 0 Then
                prezzo = 0
            Else
                prezzo = Me.txtPrezzoIvato.Text
            End If

            Dim numdecPrz As String
            Dim prmDecPrice As String
            numdecPrz = (SQL_intNumDecPrz())
            prmDecPrice = FormatNumber(prezzo, numdecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Me.txtPrezzoIvato.Text = prmDecPrice
        Else
            Me.dgDettagli.Columns(ncol_PrzIvaIncl).Visible = False

            Me.dgDettagli.Columns(nCol_PrzIvaEscl).Visible = True

            Me.dgDettagli.Columns(ncol_ImportoIvato).Visible = False

            Me.dgDettagli.Columns(nCol_Importo).Visible = True

            ' Same rule in net mode: the purchase columns change only when one of them is already
            ' visible.
            If Me.dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False And Me.dgDettagli.Columns(nCol_prezzoAcquisto).Visible = False Then

            Else
                Me.dgDettagli.Columns(ncol_przAcquistoIvato).Visible = False

                Me.dgDettagli.Columns(nCol_prezzoAcquisto).Visible = True
            End If

            Me.lblPrezzo.Text = "Prezzo"

            Me.txtPrezzoIvato.Visible = False

            Me.txtPrezzo.Visible = True

            If Len2(Me.txtPrezzo.Text) = 0 Then
                prezzo = 0
            Else
                prezzo = Me.txtPrezzo.Text
            End If


            Dim numdecPrz As String
            Dim prmDecPrice As String
            numdecPrz = (SQL_intNumDecPrz())
            prmDecPrice = FormatNumber(prezzo, numdecPrz, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Me.txtPrezzo.Text = prmDecPrice
        End If

    End Sub

    Private Sub opzStampaSchedaTrasporto_Click(sender As Object, e As EventArgs) Handles opzStampaSchedaTrasporto.Click
        Me.AbilitaDisabilitaSkrasporti()
    End Sub

    ''' <summary>
    ''' The transport panel and its notice label follow the checkbox. Calling this after setting
    ''' Checked in code brings the sheet into line without a click.
    ''' </summary>
    Sub AbilitaDisabilitaSkrasporti()
        If Me.opzStampaSchedaTrasporto.Checked Then
            Me.lblAvvisoTipoReport.Visible = True
            Me.panSkTrasporto.Visible = True
        Else
            Me.lblAvvisoTipoReport.Visible = False
            Me.panSkTrasporto.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Saves the seven carrier fields, resets intElementoSel to 0 and opens the ApriVettore lookup.
    ''' A choice is detected only when intElementoSel becomes nonzero, so the reset keeps a value
    ''' left from an earlier lookup from counting as a new choice.
    ''' </summary>
    Private Sub btnVettore_Click(sender As Object, e As EventArgs) Handles btnVettore.Click
        Try

            Dim Rssegmento As DataSet
            Dim bConOggi As Boolean
            Dim i As Integer
            Dim prmVettore As String
            Dim prmIndirizzo As String
            Dim prmComune As String
            Dim prmCap As String
            Dim prmProvVettore As String
            Dim PrmTelefono As String
            Dim PrmPIva As String

            intElementoSel = 0
            prmVettore = Trim(Me.txtVettore.Text)
            prmIndirizzo = Trim(Me.txtIndirizzoVettore.Text)
            prmComune = Trim(Me.txtComuneVettore.Text)
            prmCap = Trim(Me.txtCapVettore.Text)
            prmProvVettore = Trim(Me.txtProvinciaVettore.Text)
            PrmTelefono = Trim(Me.txtTelVettore.Text)
            PrmPIva = Trim(Me.txtPivaVettore.Text)


            ApriVettore(Me, Nothing)

            ' No choice was made: the values saved before the lookup opened are put back.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                Me.txtVettore.Text = prmVettore
                Me.txtIndirizzoVettore.Text = prmIndirizzo
                Me.txtComuneVettore.Text = prmComune
                Me.txtCapVettore.Text = prmCap
                Me.txtProvinciaVettore.Text = prmProvVettore
                Me.txtTelVettore.Text = PrmTelefono
                Me.txtPivaVettore.Text = PrmPIva
            Else
                ' A carrier was chosen: its record comes from SQL_DSAnagraficaVettore. Every
                ' returned row overwrites all seven fields, so the last row wins. If no rows come
                ' back, the fields keep their current contents.
                Rssegmento = SQL_DSAnagraficaVettore(intElementoSel, 4)

                For i = 0 To Rssegmento.Tables(0).Rows.Count - 1

                    Me.txtVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("DescrizioneNominativo"))
                    Me.txtIndirizzoVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Indirizzo"))
                    Me.txtComuneVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Città"))
                    Me.txtCapVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Cap"))
                    Me.txtProvinciaVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Provincia"))
                    Me.txtTelVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Telefono"))
                    Me.txtPivaVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Piva"))

                Next
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the carrier fields from a known carrier ID without opening the lookup. It behaves like
    ''' the button when the query returns several rows (the last one wins) or none (the fields are
    ''' left unchanged).
    ''' </summary>
    Sub CaricaDatiVettore(ByVal intIDVettore As Integer)
        Dim Rssegmento As DataSet
        Dim bConOggi As Boolean
        Dim i As Integer

        Rssegmento = SQL_DSAnagraficaVettore(intIDVettore, 4)

        For i = 0 To Rssegmento.Tables(0).Rows.Count - 1
            Me.txtVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("DescrizioneNominativo"))
            Me.txtIndirizzoVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Indirizzo"))
            Me.txtComuneVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Città"))
            Me.txtCapVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Cap"))
            Me.txtProvinciaVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Provincia"))
            Me.txtTelVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Telefono"))
            Me.txtPivaVettore.Text = SafeText(Rssegmento.Tables(0).Rows(i).Item("Piva"))
        Next

    End Sub

    Private Sub txtVettore_GotFocus(sender As Object, e As EventArgs) Handles txtRagSocCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtVettore)
    End Sub
    Private Sub txtVettore_LostFocus(sender As Object, e As EventArgs) Handles txtVettore.LostFocus
        Me.txtVettore.BackColor = Color.AliceBlue
    End Sub
    ''' <summary>
    ''' Each transport-sheet text box is highlighted through VariabiliGlobali.YellowColor on
    ''' GotFocus and reset to AliceBlue on LostFocus. A new field needs both handlers, each with its
    ''' own Handles clause, to behave the same way.
    ''' </summary>
    Private Sub txtIndirizzoVettore_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoVettore.GotFocus
        VariabiliGlobali.YellowColor(txtIndirizzoVettore)
    End Sub

    Private Sub txtIndirizzoVettore_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoVettore.LostFocus
        Me.txtIndirizzoVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneVettore_GotFocus(sender As Object, e As EventArgs) Handles txtComuneVettore.GotFocus
        VariabiliGlobali.YellowColor(txtComuneVettore)
    End Sub
    Private Sub txtComuneVettore_LostFocus(sender As Object, e As EventArgs) Handles txtComuneVettore.LostFocus
        Me.txtComuneVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapVettore_GotFocus(sender As Object, e As EventArgs) Handles txtCapVettore.GotFocus
        VariabiliGlobali.YellowColor(txtCapVettore)
    End Sub
    Private Sub txtCapVettore_LostFocus(sender As Object, e As EventArgs) Handles txtCapVettore.LostFocus
        Me.txtCapVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvinciaVettore_GotFocus(sender As Object, e As EventArgs) Handles txtProvinciaVettore.GotFocus
        VariabiliGlobali.YellowColor(txtProvinciaVettore)
    End Sub
    Private Sub txtProvinciaVettore_LostFocus(sender As Object, e As EventArgs) Handles txtProvinciaVettore.LostFocus
        Me.txtProvinciaVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtPivaVettore_GotFocus(sender As Object, e As EventArgs) Handles txtPivaVettore.GotFocus
        VariabiliGlobali.YellowColor(txtPivaVettore)
    End Sub
    Private Sub txtPivaVettore_LostFocus(sender As Object, e As EventArgs) Handles txtPivaVettore.LostFocus
        Me.txtPivaVettore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtTelVettore_GotFocus(sender As Object, e As EventArgs) Handles txtTelVettore.GotFocus
        VariabiliGlobali.YellowColor(txtTelVettore)
    End Sub
    Private Sub txtTelVettore_LostFocus(sender As Object, e As EventArgs) Handles txtTelVettore.LostFocus
        Me.txtTelVettore.BackColor = Color.AliceBlue
    End Sub

    ''' <summary>
    ''' The client block uses the same focus pair for each field.
    ''' </summary>
    Private Sub txtRagSocCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtRagSocCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtRagSocCommittente)
    End Sub
    Private Sub txtRagSocCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtRagSocCommittente.LostFocus
        Me.txtRagSocCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtIndirizzoCommittente)
    End Sub
    Private Sub txtIndirizzoCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoCommittente.LostFocus
        Me.txtIndirizzoCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCOmuneCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtCOmuneCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtCOmuneCommittente)
    End Sub
    Private Sub txtCOmuneCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtCOmuneCommittente.LostFocus
        Me.txtCOmuneCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtCapCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtCapCommittente)
    End Sub
    Private Sub txtCapCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtCapCommittente.LostFocus
        Me.txtCapCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtProvCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtProvCommittente)
    End Sub
    Private Sub txtProvCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtProvCommittente.LostFocus
        Me.txtProvCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtPivaCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtPivaCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtPivaCommittente)
    End Sub
    Private Sub txtPivaCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtPivaCommittente.LostFocus
        Me.txtPivaCommittente.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtTelCommittente_GotFocus(sender As Object, e As EventArgs) Handles txtTelCommittente.GotFocus
        VariabiliGlobali.YellowColor(txtTelCommittente)
    End Sub
    Private Sub txtTelCommittente_LostFocus(sender As Object, e As EventArgs) Handles txtTelCommittente.LostFocus
        Me.txtTelCommittente.BackColor = Color.AliceBlue
    End Sub


    ''' <summary>
    ''' The loader block follows the same highlight-and-reset pattern.
    ''' </summary>
    Private Sub txtRagSocCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtRagSocCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtRagSocCaricatore)
    End Sub
    Private Sub txtRagSocCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtRagSocCaricatore.LostFocus
        Me.txtRagSocCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtIndirizzoCaricatore)
    End Sub
    Private Sub txtIndirizzoCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoCaricatore.LostFocus
        Me.txtIndirizzoCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtComuneCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtComuneCaricatore)
    End Sub
    Private Sub txtComuneCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtComuneCaricatore.LostFocus
        Me.txtComuneCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtCapCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtCapCaricatore)
    End Sub
    Private Sub txtCapCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtCapCaricatore.LostFocus
        Me.txtCapCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtProvCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtProvCaricatore)
    End Sub
    Private Sub txtProvCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtProvCaricatore.LostFocus
        Me.txtProvCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtPivaCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtPivaCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtPivaCaricatore)
    End Sub
    Private Sub txtPivaCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtPivaCaricatore.LostFocus
        Me.txtPivaCaricatore.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtTelCaricatore_GotFocus(sender As Object, e As EventArgs) Handles txtTelCaricatore.GotFocus
        VariabiliGlobali.YellowColor(txtTelCaricatore)
    End Sub
    Private Sub txtTelCaricatore_LostFocus(sender As Object, e As EventArgs) Handles txtTelCaricatore.LostFocus
        Me.txtTelCaricatore.BackColor = Color.AliceBlue
    End Sub


    ''' <summary>
    ''' The owner block repeats the pattern. LostFocus always sets AliceBlue instead of restoring
    ''' the previous colour, so any other background given to a field is lost once focus leaves it.
    ''' </summary>
    Private Sub txtRagSocProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtRagSocProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtRagSocProprietario)
    End Sub
    Private Sub txtRagSocProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtRagSocProprietario.LostFocus
        Me.txtRagSocProprietario.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtIndirizzoProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtIndirizzoProprietario)
    End Sub
    Private Sub txtIndirizzoProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoProprietario.LostFocus
        Me.txtIndirizzoProprietario.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtComuneProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtComuneProprietario)
    End Sub
    Private Sub txtComuneProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtComuneProprietario.LostFocus
        Me.txtComuneProprietario.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtCapProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtCapProprietario)
    End Sub
    Private Sub txtCapProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtCapProprietario.LostFocus
        Me.txtCapProprietario.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtProvProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtProvProprietario)
    End Sub
    Private Sub txtProvProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtProvProprietario.LostFocus
        Me.txtProvProprietario.BackColor = Color.AliceBlue
    End Sub
    Private Sub txtPivaProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtPivaProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtPivaProprietario)
    End Sub
    Private Sub txtPivaProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtPivaProprietario.LostFocus
        Me.txtPivaProprietario.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtTelProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtTelProprietario.GotFocus
        VariabiliGlobali.YellowColor(txtTelProprietario)
    End Sub
    Private Sub txtTelProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtTelProprietario.LostFocus
        Me.txtTelProprietario.BackColor = Color.AliceBlue
    End Sub


    ''' <summary>
    ''' The name of the person filling in the sheet is highlighted in the same way.
    ''' </summary>
    Private Sub txtNominativoCompilatore_GotFocus(sender As Object, e As EventArgs) Handles txtNominativoCompilatore.GotFocus
        VariabiliGlobali.YellowColor(txtNominativoCompilatore)
    End Sub
    Private Sub txtNominativoCompilatore_LostFocus(sender As Object, e As EventArgs) Handles txtNominativoCompilatore.LostFocus
        Me.txtNominativoCompilatore.BackColor = Color.AliceBlue
    End Sub


    ''' <summary>
    ''' The loading-place address fields are the last group that uses the same GotFocus/LostFocus
    ''' pair.
    ''' </summary>
    Private Sub txtIndirizzoLuogoCarico_GotFocus(sender As Object, e As EventArgs) Handles txtIndirizzoLuogoCarico.GotFocus
        VariabiliGlobali.YellowColor(txtIndirizzoLuogoCarico)
    End Sub
    Private Sub txtIndirizzoLuogoCarico_LostFocus(sender As Object, e As EventArgs) Handles txtIndirizzoLuogoCarico.LostFocus
        Me.txtIndirizzoLuogoCarico.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtComuneLuogoCarico_GotFocus(sender As Object, e As EventArgs) Handles txtComuneLuogoCarico.GotFocus
        VariabiliGlobali.YellowColor(txtComuneLuogoCarico)
    End Sub
    Private Sub txtComuneLuogoCarico_LostFocus(sender As Object, e As EventArgs) Handles txtComuneLuogoCarico.LostFocus
        Me.txtComuneLuogoCarico.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtCapLuogoCarico_GotFocus(sender As Object, e As EventArgs) Handles txtCapLuogoCarico.GotFocus
        VariabiliGlobali.YellowColor(txtCapLuogoCarico)
    End Sub
    Private Sub txtCapLuogoCarico_LostFocus(sender As Object, e As EventArgs) Handles txtCapLuogoCarico.LostFocus
        Me.txtCapLuogoCarico.BackColor = Color.AliceBlue
    End Sub

    Private Sub txtProvLuogoCarico_GotFocus(sender As Object, e As EventArgs) Handles txtProvLuogoCarico.GotFocus
        VariabiliGlobali.YellowColor(txtProvLuogoCarico)
    End Sub
    Private Sub txtProvLuogoCarico_LostFocus(sender As Object, e As EventArgs) Handles txtProvLuogoCarico.LostFocus
        Me.txtProvLuogoCarico.BackColor = Color.AliceBlue
    End Sub
End Class
