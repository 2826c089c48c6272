Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Registra is False and this is True, closing the form saves the edits through
    ''' ModificaDoc without asking.
    ''' </summary>
    Public FormApertaDaGestPag As Boolean

    Private Sub txtNumDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumDoc.KeyPress
        ' Only characters that IsNumeric accepts and Backspace pass; every other key is swallowed,
        ' so the number field takes only digits.
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = Keys.Back Then
            e.Handled = True
        End If
    End Sub
    Private Sub btnNumerazione_Click(sender As Object, e As EventArgs) Handles btnNumerazione.Click

        Try

            ' intElementoSel is cleared first, so a value still left at 0 after the chooser closes
            ' means nothing was picked.
            intElementoSel = 0
            ' The current secondary numbering is kept so it can be put back if the chooser is
            ' dismissed.
            Dim NumSec As String = Trim(cmbNr2.Text)

            'PRIMA DI APRIRE SALVO IL NUMERO DI DOCUMENTO
            'SE HO GENERATO UNA NUMERAZIONE
            'APRO SCEGLI NUMERAZIONE

            AperturaForm.visNumSec()

            ' No selection: the previous text is restored, or the box is emptied if it was blank,
            ' and no number is regenerated.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(NumSec) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = NumSec
                End If
                Exit Sub

            End If

            ' The description and numbering type are both looked up by the selected ID. The
            ' description is what numbering uses as the secondary key.
            cmbNr2.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & intElementoSel & "'"))
            txtTipoNSec.Text = Trim(cl.sqlScalar_str("SELECT TipoNumerazione FROM TabNumerazioneSec WHERE IDNumSec = '" & intElementoSel & "'"))

            ' The year comes from the picker text, so numbering follows the document date, not the
            ' current date.
            intAnnoDocumento = CDate(DataDoc.Text).Year

            Dim strNstr2 As String

            If Len2(cmbNr2.Text) = 0 Then strNstr2 = "" Else strNstr2 = Trim(cmbNr2.Text)

            ' Only new documents get a fresh number. Editing an existing one keeps its stored
            ' number even if the secondary numbering changes.
            If Registra Then
                ' The next number depends on year, secondary numbering and document type. For
                ' example, choosing another series for a new invoice dated in 2024 restarts from
                ' that series' last number for 2024.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNstr2, intTipoDocumento)
                txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same renumbering as after the chooser, driven by text typed directly into the secondary
    ''' numbering box. A blank box numbers with an empty key.
    ''' </summary>
    Private Sub cmbNr2_Validated(sender As Object, e As EventArgs)

        intAnnoDocumento = CDate(DataDoc.Text).Year

        Dim strNstr2 As String
        If Len2(cmbNr2.Text) = 0 Then strNstr2 = "" Else strNstr2 = Trim(cmbNr2.Text)

        If Registra Then
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNstr2, intTipoDocumento)
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
        End If

    End Sub
    Private Sub DataDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataDoc.Validated

        ' Any date change can move the document into another year, so the number is worked out
        ' again here.
        intAnnoDocumento = CDate(DataDoc.Text).Year
        'NUOVO VALORE NumeroDoc PRECEDENTE ANNULLATO

        Dim strNstr2 As String

        If Len2(cmbNr2.Text) = 0 Then strNstr2 = "" Else strNstr2 = Trim(cmbNr2.Text)

        ' A new document is renumbered silently. An existing one only gets its suffix updated
        ' unless the user agrees to renumber.
        If Registra Then
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNstr2, intTipoDocumento)
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
        Else
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
            ' The year stored for this document is compared with the new one. The question is only
            ' asked when the year really differs.
            Dim AnnoDoc As Integer = cl._sqlScalar_int("SELECT AnnoDocumento FROM TabDocumenti WHERE IDDocumento ='" & intIDDocumento & "'", Nothing)
            If AnnoDoc <> intAnnoDocumento Then
                Dim intResp As Integer = MessageBox.Show("Attenzione è stato cambiato l'anno del documento!" & vbCrLf & "Vuoi continuare dall'ultimo numero del " & intAnnoDocumento & "?",
                                My.Application.Info.Title, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' Only Yes assigns a new number. No and Cancel keep the old number even though the
                ' suffix already shows the new year.
                If intResp = vbYes Then
                    Dim NuovoNum As String = SQL_NuovoNumeroDoc(intAnnoDocumento, strNstr2, intTipoDocumento)
                    txtNumDoc.Text = NuovoNum
                End If

            End If
        End If

        ' After the date change, a new document rebuilds its installments, while an existing one
        ' only recomputes its payment balance.
        If Registra = True Then
            InserisciRateInCollection(False, False)
        Else
            RicalcolaSaldoPagamenti()
        End If

    End Sub


    ''' <summary>
    ''' Adds the invoiced quantity to what was already delivered on an included document's line for
    ''' one article, and stores the quantity still to deliver. With several lines for the article,
    ''' each in turn takes what it still has to receive and the last one takes the rest.
    ''' </summary>
    Public Sub AggiornaDettagliQtaInDocInclusi(intIDDocIncluso As Integer, inIDArt As Integer, valQtaInFattura As Single)
        ' The filter reads the lines of that document with that article; each is then written by
        ' its own IDRiga.
        Dim strFiltro As String = " WHERE IDDocumento = '" & intIDDocIncluso & "' AND IDArticolo = '" & inIDArt & "'"
        Dim QtaConsegnata As Single
        Dim QtaDaConsegnare As Single
        Dim myTable As DataSet = SQL_DSTabDocumentoDettaglio(strFiltro, "nPos, IDRiga")
        ' Each line is written with its own values. With no rows, nothing changes.
        For i As Integer = 0 To myTable.Tables(0).Rows.Count - 1
            QtaConsegnata = CSng(myTable.Tables(0).Rows(i)("QtaConsegnata"))
            QtaDaConsegnare = CSng(myTable.Tables(0).Rows(i)("Quantità"))
            Dim NuovoQtaConsegnata As Single = QtaConsegnata + If(i = myTable.Tables(0).Rows.Count - 1, valQtaInFattura, Math.Min(valQtaInFattura, Math.Max(QtaDaConsegnare - QtaConsegnata, 0)))
            valQtaInFattura -= NuovoQtaConsegnata - QtaConsegnata
            ' Remaining is the ordered quantity minus the new delivered total. For example, ordered
            ' 10, delivered 3, invoiced 4 gives delivered 7 and still to deliver 3.
            Dim nuovaQtaDaConsegnare As Single = QtaDaConsegnare - NuovoQtaConsegnata
            Dim strSQL As String = "UPDATE TabDocumenti_Dettaglio" &
                                " SET [QtaConsegnata] = @QtaConsegnata " &
                                ",[QtaDaConsegnare] = @QtaDaConsegnare WHERE IDRiga = @IDRiga"
            ' The Using block releases the connection even if ExecuteNonQuery throws. The quantities
            ' go in as parameters.
            Using myConn As New SqlClient.SqlConnection(strConnServer)
                Dim myCommand As New SqlClient.SqlCommand(strSQL, myConn)
                myCommand.Parameters.AddWithValue("@QtaConsegnata", NuovoQtaConsegnata)
                myCommand.Parameters.AddWithValue("@QtaDaConsegnare", nuovaQtaDaConsegnare)
                myCommand.Parameters.AddWithValue("@IDRiga", myTable.Tables(0).Rows(i)("IDRiga"))
                myConn.Open()
                myCommand.ExecuteNonQuery()
                myConn.Close()
            End Using
        Next

    End Sub
    Private Sub FormSkIntervento_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'RICHIEDI CONFERMA ANCHE SE NON HA MODIFICATO
        If dgDettagli.RowCount = 0 Then Exit Sub

        Dim valIDDoc As Integer
        ' A blank ID becomes 0, which is then passed to ModificaDoc.
        If Len2(txtIDDoc.Text) = 0 Then valIDDoc = 0 Else valIDDoc = Convert.ToInt32(txtIDDoc.Text)
        If Registra = True Then

            Dim intResp As Integer = MessageBox.Show("Attenzione documento non salvato " & vbCrLf &
                        "Vuoi salvare il documento?", My.Application.Info.Title, MessageBoxButtons.YesNoCancel,
                                        MessageBoxIcon.Question)
            ' Yes runs the checks in order: contact present, number not already used, then the
            ' optional stock check. Only the first two failures cancel the close.
            If intResp = vbYes Then
                If VerificaInserimentoNominativo() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
                If VerificaEsistNumDoc() = True Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' The stock check runs only when the AvvisaQtaInferiore parameter is on. If it
                ' fails, the message is shown, the close is cancelled and nothing is saved.
                If cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI") = True Then
                    If ConsentiInserimento() = False Then
                        MessageBoxAutoClose.Show("Inserimento annullato" & vbCrLf &
                        "Eliminare gli articoli sottoscorta dal documento", "attenzione")
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

                ' After a successful save the routine returns, so Dispose at the end is not
                ' reached on this path.
                If Registra = True Then RegistraNuovoDoc()
                Exit Sub

            ElseIf intResp = vbNo Then
                ' No discards the entry by resetting the form through NuovoDocumento before it
                ' closes.
                NuovoDocumento()
                Exit Sub
            ElseIf intResp = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If


        ElseIf FormApertaDaGestPag = True Then
            ModificaDoc(valIDDoc)

        ElseIf _bitSalvaMOdificheDocNoConfirmAllaChiusura(intTipoDocumento) = True Then
            ModificaDoc(valIDDoc)


        End If
        ' Reached only on the edit paths or when nothing is saved.
        Dispose()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Close()
    End Sub

    Private Sub lblRegNuovo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblRegNuovo.LinkClicked
        ' The quick registration is expected to leave the chosen contact ID in intElementoSel. A
        ' value of 0 keeps the name already in the box.
        AperturaForm.ApriRegRapidaNOminativo(Me, intTipoDocumento, 1, True, 0)
        Dim NomeInBox As String = Trim(txtNomInModifica.Text)

        If intElementoSel = 0 Or intElementoSel = 0 Then
            If Len2(NomeInBox) = 0 Then
                txtNomInModifica.Text = Nothing
                Exit Sub
            Else
                txtNomInModifica.Text = NomeInBox
                Exit Sub
            End If
        End If
        ' The contact's data is loaded before its default payments, which are then added
        ' automatically.
        FiltraDatiCliente(intElementoSel)
        InserisciPagamentiPredefinitiAutom()

    End Sub

    Private Sub txtTotImponibile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotImponibile.KeyPress
        ' All numeric fields share this filter: digits 48 to 57, Backspace (8), code 24, "." and
        ' "," pass. Everything else is replaced by character 0 instead of the typed key.
        Dim strAsc As Int16 = Asc(e.KeyChar)
        If strAsc < 48 _
        And strAsc <> 24 _
        And strAsc <> 8 _
        And e.KeyChar <> "." _
        And e.KeyChar <> "," Then
            strAsc = 0
        ElseIf strAsc > 57 Then
            strAsc = 0
        End If
        ' A dot is turned into a comma, so either key gives the decimal separator.
        If e.KeyChar = "." Then strAsc = 44
        ' A comma is refused as the first character.
        If txtTotImponibile.TextLength = 0 And strAsc = 44 Then
            strAsc = 0
        End If
        ' A second comma is refused. For example, typing "." into "12,5" leaves "12,5" unchanged.
        If strAsc = 44 And txtTotImponibile.Text.IndexOf(",") >= 0 Then
            strAsc = 0
        End If
        e.KeyChar = Chr(strAsc)
    End Sub

    Private Sub txtTotIVA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIVA.KeyPress
        ' Same filter as txtTotImponibile: digits, Backspace, code 24, a single comma (a dot is
        ' mapped to a comma), never in first place.
        Dim strAsc As Int16 = Asc(e.KeyChar)
        If strAsc < 48 _
        And strAsc <> 24 _
        And strAsc <> 8 _
        And e.KeyChar <> "." _
        And e.KeyChar <> "," Then
            strAsc = 0
        ElseIf strAsc > 57 Then
            strAsc = 0
        End If
        If e.KeyChar = "." Then strAsc = 44
        If txtTotIVA.TextLength = 0 And strAsc = 44 Then
            strAsc = 0
        End If
        If strAsc = 44 And txtTotIVA.Text.IndexOf(",") >= 0 Then
            strAsc = 0
        End If
        e.KeyChar = Chr(strAsc)

    End Sub
    Private Sub txtTotIvato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotIvato.KeyPress
        ' Same filter as txtTotImponibile. It is applied to the total including VAT.
        Dim strAsc As Int16 = Asc(e.KeyChar)
        If strAsc < 48 _
        And strAsc <> 24 _
        And strAsc <> 8 _
        And e.KeyChar <> "." _
        And e.KeyChar <> "," Then
            strAsc = 0
        ElseIf strAsc > 57 Then
            strAsc = 0
        End If
        If e.KeyChar = "." Then strAsc = 44
        If txtTotIvato.TextLength = 0 And strAsc = 44 Then
            strAsc = 0
        End If
        If strAsc = 44 And txtTotIvato.Text.IndexOf(",") >= 0 Then
            strAsc = 0
        End If
        e.KeyChar = Chr(strAsc)

    End Sub
    Private Sub txtRitAccontoSuImp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRitAccontoSuImp.KeyPress
        ' Same filter as txtTotImponibile. It is applied to the withholding amount that
        ' CalcoloTotali subtracts from the total.
        Dim strAsc As Int16 = Asc(e.KeyChar)
        If strAsc < 48 _
        And strAsc <> 24 _
        And strAsc <> 8 _
        And e.KeyChar <> "." _
        And e.KeyChar <> "," Then
            strAsc = 0
        ElseIf strAsc > 57 Then
            strAsc = 0
        End If
        If e.KeyChar = "." Then
            strAsc = 44
        End If
        If txtRitAccontoSuImp.TextLength = 0 And strAsc = 44 Then
            strAsc = 0
        End If
        If strAsc = 44 And txtRitAccontoSuImp.Text.IndexOf(",") >= 0 Then
            strAsc = 0
        End If
        e.KeyChar = Chr(strAsc)

    End Sub
    Private Sub txtNettoAPagare_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNettoAPagare.KeyPress
        ' Same filter as txtTotImponibile. It is applied to the net amount to pay.
        Dim strAsc As Int16 = Asc(e.KeyChar)
        If strAsc < 48 _
        And strAsc <> 24 _
        And strAsc <> 8 _
        And e.KeyChar <> "." _
        And e.KeyChar <> "," Then
            strAsc = 0
        ElseIf strAsc > 57 Then
            strAsc = 0
        End If
        If e.KeyChar = "." Then strAsc = 44
        If txtNettoAPagare.TextLength = 0 And strAsc = 44 Then
            strAsc = 0
        End If
        If strAsc = 44 And txtNettoAPagare.Text.IndexOf(",") >= 0 Then
            strAsc = 0
        End If
        e.KeyChar = Chr(strAsc)

    End Sub

    Private Sub btnRicalcola_Click(sender As Object, e As EventArgs)

        ' Totals are refreshed first, then the payment balance is recalculated.
        CalcoloTotali()
        RicalcolaSaldoPagamenti()

    End Sub
    ''' <summary>
    ''' Rebuilds every total from the grid rows plus expenses, discount and withholding. Any
    ''' exception is caught silently, leaving the remaining boxes as they were when it was thrown.
    ''' </summary>
    Sub CalcoloTotali()
        Try
            Dim ImportoSpese As Decimal
            If Len2(txtImportoSpese.Text) = 0 Then
                ImportoSpese = 0
            Else
                ImportoSpese = Convert.ToDecimal(txtImportoSpese.Text)
            End If
            Dim AliqSpese As Decimal
            If Len2(txtAliqIvaSpesa.Text) = 0 Then
                AliqSpese = 0
            Else
                AliqSpese = Convert.ToDecimal(txtAliqIvaSpesa.Text)
            End If
            ' VAT on expenses is amount times rate over 100, for example 50 at 22 gives 11.
            Dim IvaSpese As Decimal = Convert.ToDecimal((ImportoSpese * AliqSpese) / 100)


            Dim ScontoTot As Decimal

            Dim TotImp As Decimal
            Dim TotVenduto As Decimal
            Dim TotIva As Decimal
            Dim TotIvato As Decimal
            Dim TotCosto As Decimal
            Dim imponibile As Decimal
            Dim Iva As Decimal
            Dim Ivato As Decimal

            Dim qtaTotale As Single


            If Len2(txtScontoTot.Text) = 0 Then
                ScontoTot = 0
            Else
                ScontoTot = Convert.ToDecimal(txtScontoTot.Text)
            End If

            ' For each row: taxable amount and VAT by the row's rate, gross amount as entered,
            ' cost and sold amount only for rows with an account type, and quantity only for
            ' typologies other than 5 and 99.
            For i As Integer = 0 To dgDettagli.RowCount - 1

                Dim intIDCodIva As Integer
                If IsDBNull(dgDettagli.Item("IDCodIva", i).Value) Then
                    intIDCodIva = 0
                Else
                    intIDCodIva = dgDettagli.Item("IDCodIva", i).Value
                End If

                Dim IDTipoConto As Integer
                If IsDBNull(dgDettagli.Item(nCol_IDTipoConto, i).Value) Then
                    IDTipoConto = 0
                Else
                    IDTipoConto = dgDettagli.Item(nCol_IDTipoConto, i).Value
                End If
                ' Rows without an account type add nothing to cost or sold amount, but still count
                ' toward taxable amount and VAT.
                If IDTipoConto <> 0 Then

                    Dim prezzoAcquisto As Decimal
                    If IsDBNull(dgDettagli.Item(nCol_prezzoAcquisto, i).Value) Then
                        prezzoAcquisto = 0
                    Else
                        prezzoAcquisto = dgDettagli.Item(nCol_prezzoAcquisto, i).Value
                    End If

                    Dim Quantità As Decimal
                    If IsDBNull(dgDettagli.Item("Quantità", i).Value) Then
                        Quantità = 0
                    Else
                        Quantità = DbDecimal(dgDettagli.Item("Quantità", i).Value)
                    End If

                    TotCosto = TotCosto + (prezzoAcquisto * Quantità)
                    TotVenduto = TotVenduto + dgDettagli.Item(nCol_TotImponibile, i).Value
                End If
                If Len2(dgDettagli.Item(nCol_TotImponibile, i).Value) <> 0 Then
                    imponibile = dgDettagli.Item(nCol_TotImponibile, i).Value
                Else : imponibile = 0
                End If

                Dim aliq As Decimal = SQL_RicavaAliqIva(intIDCodIva)
                ' VAT is recalculated from the taxable amount and the rate looked up by code, not
                ' read from the row. A missing code is looked up as 0.
                Iva = (imponibile * aliq) / 100

                If Len2(dgDettagli.Item("ImportoIvato", i).Value) <> 0 Then
                    Ivato = dgDettagli.Item("ImportoIvato", i).Value
                Else : Ivato = 0
                End If

                TotIvato += Ivato

                TotImp = TotImp + imponibile
                TotIva = TotIva + Iva
                Dim intTipologiaArt As Integer = dgDettagli.Item("IDTipologiaArt", i).Value
                If intTipologiaArt <> 5 And intTipologiaArt <> 99 Then
                    qtaTotale = qtaTotale + DbDecimal(dgDettagli.Item("Quantità", i).Value)
                Else
                    qtaTotale = qtaTotale + 0
                End If

            Next

            ' Expenses count as sold without VAT. For example, sold 200 plus expenses 50 against
            ' cost 150 gives margin 100, which is 40%.
            TotVenduto = TotVenduto + ImportoSpese 'IMPONIBILE + SPESE SENZA IVA
            Dim TotRicavo As Decimal = TotVenduto - TotCosto
            Dim TotPercRicavo As Decimal
            ' A zero sold total shows 0% instead of dividing by zero.
            If TotVenduto <> 0 Then
                TotPercRicavo = (TotRicavo / TotVenduto) * 100
            Else
                TotPercRicavo = 0
            End If

            txtTotVenduto.Text = FormatNumber(TotVenduto, SQL_intNumDecTotDoc) 'IMPONIBILE + SPESE SENZA IVA
            txtTotCosto.Text = FormatNumber(TotCosto, SQL_intNumDecTotDoc)
            txtTotRicavo.Text = FormatNumber(TotRicavo, SQL_intNumDecTotDoc)
            txtTotPercRIcavo.Text = FormatNumber(TotPercRicavo, 2) & "%"

            ' The discount percentage cuts taxable amount and VAT, while expenses and their VAT
            ' are added undiscounted. For example, taxable 200, VAT 44, discount 10, expenses 50
            ' at 22 gives VAT 50.6 and taxable 230.
            If ScontoTot = 0 Then
                TotIva = TotIva + IvaSpese
                TotImp = TotImp + ImportoSpese

            Else
                TotIva = TotIva - (TotIva * (ScontoTot / 100)) + IvaSpese
                TotImp = TotImp - (TotImp * (ScontoTot / 100)) + ImportoSpese
            End If


            ' Net-price mode: values are rounded to the document decimals by passing through
            ' FormatNumber, and the total is their sum, 230 + 50.6 = 280.6 in the example.
            If opzInsPrzIvato.Checked = False Then

                TotImp = FormatNumber(TotImp, SQL_intNumDecTotDoc)
                TotIva = FormatNumber(TotIva, SQL_intNumDecTotDoc)
                TotIvato = TotImp + TotIva
                txtTotImponibile.Text = FormatNumber(TotImp, SQL_intNumDecTotDoc)
                txtTotIVA.Text = FormatNumber(TotIva, SQL_intNumDecTotDoc)
                txtTotIvato.Text = FormatNumber(TotIvato, SQL_intNumDecTotDoc)

            Else

                TotIvato = TotIvato
                ' Gross-price mode: the total starts from the rows' gross amounts, is discounted,
                ' then expense VAT and expenses are added. For example, 244 less 10% plus 11 plus
                ' 50 gives 280.6.
                TotIvato = TotIvato - (TotIvato * ScontoTot) / 100 + IvaSpese + ImportoSpese
                TotImp = FormatNumber(TotImp, SQL_intNumDecTotDoc)
                TotIva = FormatNumber(TotIva, SQL_intNumDecTotDoc)
                txtTotIvato.Text = FormatNumber(TotIvato, SQL_intNumDecTotDoc)
                txtTotImponibile.Text = FormatNumber(TotImp, SQL_intNumDecTotDoc)
                ' The VAT shown here is derived as total minus taxable amount, so the three boxes
                ' always agree.
                txtTotIVA.Text = FormatNumber(TotIvato - TotImp, SQL_intNumDecTotDoc)

            End If

            lblTotQta.Text = "Tot. Qtà: " & FormatNumber(qtaTotale, SQL_intNumDecQta)

            Dim TotRitAcconto As Decimal
            If Len2(txtRitAccontoSuImp.Text) = 0 Then
                TotRitAcconto = 0
            Else
                ' A blank withholding counts as 0.
                TotRitAcconto = txtRitAccontoSuImp.Text
            End If

            Dim totnetto As Decimal
            ' With suspended VAT the VAT is also taken off the net. For example, 280.6 minus
            ' withholding 20 gives 260.6, and 210 once VAT 50.6 is removed.
            If opzIvaSospesa.Checked = True Then
                totnetto = TotIvato - TotRitAcconto
                totnetto = totnetto - TotIva
                txtNettoAPagare.Text = FormatNumber(totnetto, SQL_intNumDecTotDoc)
            Else
                totnetto = TotIvato - TotRitAcconto
                txtNettoAPagare.Text = FormatNumber(totnetto, SQL_intNumDecTotDoc)
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub del_noteFattV_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_noteFattV.LinkClicked
        ' Empties the general notes box.
        txtNoteGeneriche.Clear()
    End Sub

    Private Sub del_piePagFattv_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_piePagFattv.LinkClicked
        ' Empties the footer notes box.
        cmbNotePieDiPagina.Clear()
    End Sub
End Class
