Imports ClosedXML.Excel


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills row numRiga with one instalment. An immediate payment mode gives a row already paid on
    ''' dataRata. Any other mode leaves the row open with its whole amount outstanding. The method
    ''' then recalculates all totals, and any exception is shown in a message box, possibly leaving
    ''' the row partly filled.
    ''' </summary>
    Sub InserisciRateInDataGrid(numRiga As Integer, intIDmodPagamento As Integer, dataRata As DateTime, valImportoRata As Decimal, strDescrPagamento As String, strDescrizioneDocumento As String, valTotImportoDoc As Decimal, strAccreditoIn As String, intIDTipoConto As Integer)

        Try
            ' A negative index writes nothing and skips the recalculation.
            If numRiga < 0 Then Exit Sub

            ' Only one row is appended, so callers must fill rows in order. An index two or more
            ' past the end raises an out of range error that the Catch below reports.
            If numRiga >= dgRatePagamenti.Rows.Count Then
                dgRatePagamenti.Rows.Add()   ' aggiunge una riga vuota SENZA creare celle
            End If

            Dim bTipoPagamentoImmediato As Boolean = False
            Dim valImportoSaldato As Decimal = 0D
            Dim valImportoResiduo As Decimal = 0D

            Dim boolEntrata As Boolean = False
            Dim boolUscita As Boolean = False
            Dim strTipoPagamento As String = ""

            'recupero la tipologia del pagamento
            strTipoPagamento = SafeText(cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDmodPagamento)).Trim

            ' in questa maniera sto verificando se è una vendita
            If intTipoDocumento = 1 OrElse intTipoDocumento = 2 OrElse intTipoDocumento = 7 OrElse intTipoDocumento = 9 OrElse intTipoDocumento = 8 Then
                boolEntrata = True
                boolUscita = False
            ElseIf intTipoDocumento = 12 Then
                boolEntrata = False
                boolUscita = True
            End If

            bTipoPagamentoImmediato = SQL_PagamentoImmediato_InTabModalitaPagamento(intIDmodPagamento)
            ' Worked example: an instalment of 250.00 with an immediate mode gets paid 250.00 and
            ' residual 0. With a deferred mode it gets paid 0, residual 250.00 and no payment
            ' date.
            If bTipoPagamentoImmediato = True Then
                dgRatePagamenti.Item("dgDataPagamento", numRiga).Value = dataRata.Date

                'imposto il valore da saldare
                valImportoSaldato = valImportoRata
            Else
                ' Keeping the payment date empty matters: RicalcolaSaldoPagamenti skips rows
                ' without a date when it picks the document's payment date.
                dgRatePagamenti.Item("dgDataPagamento", numRiga).Value = Nothing
                valImportoSaldato = 0
            End If

            'riempio le celle della variabili generiche

            valImportoResiduo = valImportoRata - valImportoSaldato

            dgRatePagamenti.Item("dgIDDocumento", numRiga).Value = intIDDocumento
            dgRatePagamenti.Item("dgIDModPagamento", numRiga).Value = intIDmodPagamento
            dgRatePagamenti.Item("dgDataRata", numRiga).Value = dataRata.Date
            dgRatePagamenti.Item("dgImportoRata", numRiga).Value = valImportoRata
            dgRatePagamenti.Item("dgDescrizionePagamento", numRiga).Value = SafeText(strDescrPagamento).Trim

            ' dgSaldato mirrors the immediate flag. RicalcolaSaldoPagamenti uses it to decide
            ' whether the row adds its paid amount or its residual.
            dgRatePagamenti.Item("dgSaldato", numRiga).Value = bTipoPagamentoImmediato

            dgRatePagamenti.Item("dgEntrata", numRiga).Value = boolEntrata
            dgRatePagamenti.Item("dgUscita", numRiga).Value = boolUscita

            'recupero la tipologia dell'incasso 
            dgRatePagamenti.Item("dgTipoDocumento", numRiga).Value = intTipoDocumento


            ' The description comes from the parameter, not the field. The document number joins
            ' number, suffix and year in that order, with no separator.
            dgRatePagamenti.Item("dgDescrizioneDoc", numRiga).Value = SafeText(strDescrizioneDocumento).Trim
            'PER IDENTIFICARE LE ENTRATE DEI PAGAMENTI 
            dgRatePagamenti.Item("dgNumeroDocumento", numRiga).Value = SafeText(txtNumDoc.Text).Trim & Trim(cmbNr2.Text) & SafeText(txtNumerazAnno.Text).Trim

            dgRatePagamenti.Item("dgImportoDocumento", numRiga).Value = valTotImportoDoc
            'ID Cliente
            dgRatePagamenti.Item("dgIDAnagrafica", numRiga).Value = intIDCliente
            ' The customer ID goes in dgIDAnagrafica, while the supplier column always gets 0 from
            ' this method.
            dgRatePagamenti.Item("dgIDFornitore", numRiga).Value = 0
            dgRatePagamenti.Item("dgRagSociale", numRiga).Value = SafeText(txtNomInModifica.Text).Trim

            'riempio le celle delle variabili di data
            ' 1) Prova a convertire la variabile DataDocumento in Nullable(Of Date)
            Dim dataDocOk As Date? = ToNullableDate(DataDocumento)

            ' 2) Inserisce la variabile DataDocumento se valida, altrimenti usa DataDoc
            If dataDocOk.HasValue Then
                dgRatePagamenti.Item("dgDataFattura", numRiga).Value = dataDocOk.Value.Date
            Else
                ' Fallback used only when DataDocumento gives no valid date.
                dgRatePagamenti.Item("dgDataFattura", numRiga).Value = DataDoc.Value.Date
            End If
            dgRatePagamenti.Item("dgAccreditoInConto", numRiga).Value = SafeText(strAccreditoIn).Trim
            dgRatePagamenti.Item("dgTipoConto", numRiga).Value = intIDTipoConto

            ' Rows are always inserted unlocked.
            dgRatePagamenti.Item("dgBloccato", numRiga).Value = False
            dgRatePagamenti.Item("dgImportoSaldato", numRiga).Value = valImportoSaldato
            dgRatePagamenti.Item("dgImportoResiduo", numRiga).Value = valImportoResiduo

            dgRatePagamenti.Item("dgTipoPagamento", numRiga).Value = strTipoPagamento


            'recupero l'Id della banca nominativo
            Dim intIDBancaAzienda As Integer = 0
            Dim intIDBancaNominativo As Integer = 0
            Dim stringaIbanBankAzienda As String = ""
            Dim stringaBancaAzienda As String = ""
            Dim strBancaNominativo As String = ""
            Dim stringaIbanBankNominativo As String = ""
            Dim stringaBancaNominativo As String = ""

            Dim ds As DataSet

            ' The company bank is filled only when the credit target is "Banca", compared trimmed
            ' and ignoring case, and txtIDBancaNs holds a non-zero ID. In every other case the
            ' company bank stays ID 0 with an empty description.
            If String.Equals(SafeText(strAccreditoIn).Trim(), "Banca", StringComparison.OrdinalIgnoreCase) Then
                intIDBancaAzienda = DbInteger(txtIDBancaNs.Text)

                If intIDBancaAzienda <> 0 Then 'il controllo ed inserimento l'ho fatto per cercare di inserire l'Iban solo quando strConto è uguale a Banca 

                    ' Name and IBAN come from two queries on the same ID. An empty IBAN gives the
                    ' name alone; otherwise the result is name followed by " iban : " and the
                    ' code, trimmed.
                    Dim strDescrizioneBancaAzienda As String = SafeText(cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda)).Trim
                    Dim strIbanBancaAzienda As String = SafeText(cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBancaAzienda)).Trim

                    If strIbanBancaAzienda <> "" Then
                        stringaIbanBankAzienda = " iban : " & strIbanBancaAzienda
                    Else
                        stringaIbanBankAzienda = ""
                    End If

                    stringaBancaAzienda = (strDescrizioneBancaAzienda & stringaIbanBankAzienda).Trim
                End If
            Else
                stringaBancaAzienda = ""
                intIDBancaAzienda = 0
            End If

            ' The customer bank is looked up whatever the credit target: it is the first default
            ' bank of the customer in NomeBanca order. With no default bank, ID 0 and an empty
            ' description are written.
            ds = SQL_DSTabBanche("WHERE IDAnagrafica = " & intIDCliente & " AND Predefinito = 1 ", "ORDER BY NomeBanca")
            If ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then

                With ds.Tables(0)
                    Dim row As DataRow = .Rows(0)                   ' prendi la prima riga restituita

                    ' Each column is checked before it is read, so a missing column leaves its
                    ' value at 0 or empty instead of failing.
                    If .Columns.Contains("IDBanca") Then
                        intIDBancaNominativo = DbInteger(row("IDBanca"))
                    End If
                    If .Columns.Contains("NomeBanca") Then
                        strBancaNominativo = SafeText(row("NomeBanca")).Trim
                    End If
                    If .Columns.Contains("IBAN") Then
                        Dim strIbanBancaNominativo As String = SafeText(row("IBAN")).Trim
                        If strIbanBancaNominativo <> "" Then
                            stringaIbanBankNominativo = " iban : " & strIbanBancaNominativo
                        End If
                    End If

                    stringaBancaNominativo = (strBancaNominativo & stringaIbanBankNominativo).Trim

                End With
            End If

            dgRatePagamenti.Item("dgIDBancaNominativo", numRiga).Value = intIDBancaNominativo
            dgRatePagamenti.Item("dgIDBancaAzienda", numRiga).Value = intIDBancaAzienda
            dgRatePagamenti.Item("dgDescrBancaAzienda", numRiga).Value = stringaBancaAzienda
            dgRatePagamenti.Item("dgDescrbancaNominativo", numRiga).Value = stringaBancaNominativo

            ' Totals are recalculated after every single row, so filling n rows runs the
            ' recalculation n times.
            RicalcolaSaldoPagamenti()

            'inserisco la codifica del pagamento se il documento è di tipo fattura
            aggiornaCodificaPagamentiInFattElettronica(intIDmodPagamento)

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'inserimento della rata nel dettaglio pagamenti." & Environment.NewLine &
                "Dettaglio errore: " & ex.Message,
                "Errore inserimento rata",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Removes the row holding the current cell after a Yes answer, then recalculates totals. An
    ''' empty grid exits before any prompt.
    ''' </summary>
    Private Sub btnEliminaPagamento_Click(sender As Object, e As EventArgs) Handles btnEliminaPagamento.Click
        If dgRatePagamenti.RowCount = 0 Then Exit Sub
        If MessageBox.Show("Vuoi eliminare la riga selezionata?" & vbCrLf & _
               "Attenzione: i pagamenti verranno rigenerati in base alla modalità selezionata.", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            Dim riga As Integer = dgRatePagamenti.CurrentCell.RowIndex
            dgRatePagamenti.Rows.RemoveAt(riga)

            RicalcolaSaldoPagamenti()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates totals directly when the grid is empty. Otherwise it recalculates only after
    ''' the user confirms.
    ''' </summary>
    Private Sub btnRicalcolaScadenza_Click(sender As Object, e As EventArgs)

        If dgRatePagamenti.RowCount = 0 Then
            RicalcolaSaldoPagamenti()
            Exit Sub
        End If

        If MessageBox.Show("Dopo l'inserimento aggiornare le rate " & vbCrLf & "Vuoi proseguire?", "Conferma inserimento Acconto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            RicalcolaSaldoPagamenti()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds every payment total from scratch out of the grid and txtNettoAPagare, so it can be
    ''' called repeatedly without accumulating. It also sets the paid checkbox, panel colour,
    ''' payment date and payment condition code. Errors are shown in a message box, and totals
    ''' written before the error stay on screen.
    ''' </summary>
    Public Sub RicalcolaSaldoPagamenti()

        Try
            ' Incoming and outgoing sums are kept apart, then combined with a sign chosen by
            ' document type.
            Dim nettoApagare As Decimal = 0
            Dim saldato As Decimal = 0
            Dim daSaldare As Decimal = 0
            Dim totRate As Decimal = 0
            Dim acconto As Decimal = 0
            Dim saldatoEntrate As Decimal = 0
            Dim daSaldareEntrate As Decimal = 0
            Dim totRateEntrate As Decimal = 0
            Dim saldatoUscite As Decimal = 0
            Dim daSaldareUscite As Decimal = 0
            Dim totRateUscite As Decimal = 0

            ' ** 1) NETTO A PAGARE **
            ' qui va messo il totale documento SOLO se tipo doc è fattura, nota credito o proforma
            nettoApagare = DbDecimal(txtNettoAPagare.Text)

            ' ** 2) SOMMO IL DOVUTO IN BASE AI PAGAMENTI IMPOSTATI **
            If dgRatePagamenti IsNot Nothing Then
                For Each row As DataGridViewRow In dgRatePagamenti.Rows

                    ' The new-row placeholder is skipped so an empty input row adds nothing.
                    If row IsNot Nothing AndAlso Not row.IsNewRow Then

                        Dim IsAcconto As Boolean = DbBoolean(row.Cells("dgAcconto").Value)
                        Dim IsPagato As Boolean = DbBoolean(row.Cells("dgSaldato").Value)
                        Dim IsEntrata As Boolean = DbBoolean(row.Cells("dgEntrata").Value)
                        Dim IsUscita As Boolean = DbBoolean(row.Cells("dgUscita").Value)

                        Dim valImportoSaldato As Decimal = DbDecimal(row.Cells("dgImportoSaldato").Value)
                        Dim valImportoResiduo As Decimal = DbDecimal(row.Cells("dgImportoResiduo").Value)
                        Dim valImportoRata As Decimal = DbDecimal(row.Cells("dgImportoRata").Value)

                        ' se è check acconto allora devo mettere il suo importo in acconto da questo risulta il totale degli acconti inseriti
                        If IsAcconto = True Then
                            ' A deposit counts with its paid amount, not its instalment amount. A
                            ' deposit row with nothing paid adds 0.
                            acconto = acconto + valImportoSaldato
                        End If

                        If IsEntrata = True Then
                            ' A paid row adds its paid amount and an open row adds its residual.
                            ' The full instalment amount always goes to the instalment total.
                            If IsPagato Then
                                saldatoEntrate = saldatoEntrate + valImportoSaldato
                            Else
                                daSaldareEntrate = daSaldareEntrate + valImportoResiduo
                            End If

                            totRateEntrate = totRateEntrate + valImportoRata
                        End If

                        If IsUscita = True Then
                            If IsPagato Then
                                saldatoUscite = saldatoUscite + valImportoSaldato
                            Else
                                daSaldareUscite = daSaldareUscite + valImportoResiduo
                            End If

                            totRateUscite = totRateUscite + valImportoRata
                        End If

                    End If

                Next
            End If

            'verifico il tipo documento se è een entrata o un uscita 
            Select Case intTipoDocumento

                ' Codes 3, 4, 10 to 14 take outgoing minus incoming. Rows written for type 12
                ' carry only dgUscita, so rows of 300 and 700 with the first paid give paid 300
                ' and instalment total 1000. Other types take incoming minus outgoing.
                Case 3, 4, 10, 11, 12, 13, 14
                    'qui ci vanno tutte quelli che sono delle entrate
                    'ovvero fatture, corrispettivi ,ricevute,ect...
                    saldato = saldatoUscite - saldatoEntrate
                    daSaldare = daSaldareUscite - daSaldareEntrate
                    totRate = totRateUscite - totRateEntrate

                Case Else
                    'qui vanno tutti quelli che sono delle uscite
                    'ordini,ddt,note di credito etc..
                    saldato = saldatoEntrate - saldatoUscite
                    daSaldare = daSaldareEntrate - daSaldareUscite
                    totRate = totRateEntrate - totRateUscite

            End Select

            ' ricalcolo perchè se spezzo i pagamenti c'è uno scaccio di qualche cent
            daSaldare = nettoApagare - saldato
            ' The outstanding amount from the loop is replaced by the net amount minus paid, so
            ' cents lost when splitting instalments do not remain. Example: net 1000 and paid
            ' 333.33+333.33+333.34 gives 0, and paid 1050 would give -50, clamped to 0.
            If daSaldare < 0 Then
                daSaldare = 0
            End If

            ' ** 4) SCRIVO I TOTALI NELLE RISPETTIVE TEXTBOX **
            txtAcconto.Text = FormatNumber(acconto, SQL_intNumDecTotDoc())
            ' Every total uses the same decimal count from SQL_intNumDecTotDoc, so rounding here
            ' follows that setting.
            txtTotImportoPagamento.Text = FormatNumber(nettoApagare, SQL_intNumDecTotDoc())
            txtSaldato.Text = FormatNumber(saldato, SQL_intNumDecTotDoc())
            txtDaSaldare.Text = FormatNumber(daSaldare, SQL_intNumDecTotDoc())
            txtTotImportoRate.Text = FormatNumber(totRate, SQL_intNumDecTotDoc())


            'valuto se il totale delle rate è sopra o sotto al prezzo totale
            If totRate > nettoApagare Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è maggiore del Tot. del documento" & vbCrLf & "Eccedenza: " & FormatNumber(totRate - nettoApagare, SQL_intNumDecTotDoc())
                lblNotaRate.ForeColor = Drawing.Color.Blue
                txtTotImportoRate.ForeColor = Drawing.Color.Blue
            ElseIf totRate < nettoApagare Then
                lblNotaRate.Visible = True
                lblNotaRate.Text = "Tot. rate è inferiore al Tot. del documento" & vbCrLf & "Differenza: " & FormatNumber(nettoApagare - totRate, SQL_intNumDecTotDoc())
                lblNotaRate.ForeColor = Drawing.Color.Red
                txtTotImportoRate.ForeColor = Drawing.Color.Red
            Else
                lblNotaRate.Text = ""
                lblNotaRate.Visible = False
                txtTotImportoRate.ForeColor = Drawing.Color.Black
            End If


            ' ** 5) IMPOSTO IL DOCUMENTO SU "SALDATO" SE TUTTO IL DOVUTO E' STATO SALDATO
            If Not dgRatePagamenti Is Nothing Then
                ' With no rows, the paid checkbox, colours, date and payment condition keep
                ' whatever values they had before.
                If Not dgRatePagamenti.RowCount = 0 Then


                    Select Case intTipoDocumento

                        ' Only these type codes update the paid state and payment condition. Every
                        ' other code leaves them unchanged.
                        Case 1, 2, 7, 8, 9, 12

                            If daSaldare <= 0 Then

                                'allora setto il check pagamento su vere e cambio il colore 
                                opzDocSaldato.Checked = True
                                panInfoPagDoc.BackColor = Drawing.Color.LightGreen

                                'salvo automaticamente nel db la data di pagamento solo se è un documento inserito
                                linkModDataSaldoDoc.Visible = True 'perchè devo permetere all'utente di fare la modifica della data pagamento anche se il documento è salvato
                                ' A valid date the user already entered is kept. The latest
                                ' payment date is searched only when the field has no valid date.
                                Dim dataSaldoDoc As Date? = ToNullableDate(txtDataSaldoDoc.Text) 'recupero la data pagamento
                                If Not dataSaldoDoc.HasValue Then 'Se non ha data valida inserita dall'utente 
                                    ' * ------------------------- *
                                    ' * CALCOLO DATA DI PAGAMENTO *
                                    ' * ------------------------- *
                                    Dim dataSaldoPagamento As Date? = Nothing
                                    'qui ricerco la data più alta che è presente tra le date di pagamento
                                    For Each row As DataGridViewRow In dgRatePagamenti.Rows
                                        ' Example: rows paid on the 10th and the 25th of the same
                                        ' month plus one row without a date give the 25th. Equal
                                        ' dates keep the first one found.
                                        If row IsNot Nothing AndAlso Not row.IsNewRow Then
                                            ' leggo il valore della cella "dgDataPagamento"
                                            Dim dataPagamento As Date? = ToNullableDate(row.Cells("dgDataPagamento").Value)

                                            ' se non è una data valida, passo alla prossima riga
                                            If Not dataPagamento.HasValue Then Continue For

                                            ' se dataSaldoPagamento è valorizzato e la data corrente NON è maggiore, allora passo alla prossima riga
                                            If dataSaldoPagamento.HasValue AndAlso dataPagamento.Value.Date <= dataSaldoPagamento.Value.Date Then
                                                Continue For
                                            End If

                                            ' qui vuol dire che non ho ancora nessuna data oppure che questa è più grande di quella salvata
                                            dataSaldoPagamento = dataPagamento.Value.Date
                                        End If
                                    Next

                                    ' alla fine, se esiste qualcosa lo scrivo
                                    If dataSaldoPagamento.HasValue Then
                                        txtDataSaldoDoc.Text = dataSaldoPagamento.Value.ToString("dd/MM/yyyy")
                                    Else
                                        ' Nothing is outstanding but no row has a payment date, so
                                        ' the document is shown as unpaid and the date mask is
                                        ' cleared.
                                        opzDocSaldato.Checked = False
                                        panInfoPagDoc.BackColor = Drawing.Color.Salmon
                                        linkModDataSaldoDoc.Visible = False
                                        txtDataSaldoDoc.Text = "  /  /"
                                    End If

                                End If

                            Else
                                'allora setto il check pagamento su false e cambio il colore 
                                opzDocSaldato.Checked = False
                                panInfoPagDoc.BackColor = Drawing.Color.Salmon
                                linkModDataSaldoDoc.Visible = False
                                txtDataSaldoDoc.Text = "  /  /"
                            End If


                            '--------------------------------------------
                            'PER GLI ORDINI SPOSTATI SOPRA

                            Dim contRate As Integer = 0
                            ' Counts real instalment rows, leaving out the new-row placeholder.
                            For Each row As DataGridViewRow In dgRatePagamenti.Rows
                                If row IsNot Nothing AndAlso Not row.IsNewRow Then
                                    contRate += 1
                                End If
                            Next

                            ' One row means full payment (TP02) and several mean instalments
                            ' (TP01). Zero counted rows leave both fields unchanged.
                            If contRate = 1 Then
                                lblCondizioniPagamento.Text = "TP02"
                                txtCondizioniPagamento.Text = "Pagamento completo"

                            ElseIf contRate > 1 Then
                                lblCondizioniPagamento.Text = "TP01"
                                txtCondizioniPagamento.Text = "Pagamento a rate"

                            End If

                    End Select


                End If

            End If

        Catch ex As Exception
            MessageBox.Show("Si è verificato un errore durante il ricalcolo del saldo dei pagamenti." & System.Environment.NewLine & System.Environment.NewLine & "Dettaglio tecnico: " & ex.Message, "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    Private Sub btnAggiungiPagamento_Click(sender As Object, e As EventArgs) Handles btnAggiungiPagamento.Click

        ' The dialog opened by AggiungiAccontoEScadenza already recalculates on close, so this
        ' second call only repeats it.
        AggiungiAccontoEScadenza("Scadenza")

        RicalcolaSaldoPagamenti()

    End Sub
    Private Sub btnAcconto_Click(sender As Object, e As EventArgs) Handles btnAcconto.Click

        ' The deposit path follows the dialog with RIcalcolaRAteNonSaldate rather than
        ' RicalcolaSaldoPagamenti.
        AggiungiAccontoEScadenza("Acconto")

        RIcalcolaRAteNonSaldate()

    End Sub

    ''' <summary>
    ''' Validates the document and opens Form_Pagamento as a modal dialog to add one payment.
    ''' "Scadenza", compared trimmed and ignoring case, opens a due date with no payment date. Any
    ''' other value opens a deposit paid on the document date. Totals are recalculated after the
    ''' dialog closes.
    ''' </summary>
    Sub AggiungiAccontoEScadenza(tipoPag As String)

        Try

            If VerificaInserimentoNominativo() = False Then
                Exit Sub
            End If

            ' A document with no detail rows cannot receive payments.
            If dgDettagli Is Nothing OrElse dgDettagli.RowCount = 0 Then
                MessageBoxAutoClose.Show("Non sono presenti articoli!", "attenzione")
                Exit Sub
            End If

            'eseguo il controllo se il documento è già completamente pagato
            If Mod_SqlDataHelper.DbDecimal(txtDaSaldare.Text) = 0 Then
                MessageBoxAutoClose.Show("Il documento risulta già saldato!" & vbCrLf & "Non è possibile aggiungere acconti o pagamenti" & vbCrLf & vbCrLf & _
                                     "Per ulteriori modifiche è necessario modificare " & vbCrLf & "lo stato saldato dei pagamenti già inseriti.", "attenzione")
                Exit Sub
            End If

            'recupero la data del documento
            Dim dataDocumento As Date? = ToNullableDate(DataDoc.Text)
            If Not dataDocumento.HasValue Then
                MessageBox.Show(
            "La data del documento non è valida." & Environment.NewLine &
            "Impossibile aggiungere acconti o scadenze.",
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
                Exit Sub
            End If

            'recupero ID nominativo
            Dim intIDAnagraficaNs As Integer = CInt(DbDecimal(txtIDAnagrafica.Text))
            If intIDAnagraficaNs = 0 Then
                MessageBox.Show(
            "Selezionare un cliente valido prima di aggiungere un pagamento.",
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
                Exit Sub
            End If

            'recupero ID pagamento
            Dim intIDModPagamento As Integer = CInt(DbDecimal(cmbPagamento.SelectedValue))
            If intIDModPagamento = 0 Then
                MessageBox.Show(
            "Selezionare una modalità di pagamento valida.",
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Warning)
                Exit Sub
            End If

            'recupero ID banca dalla form documenti
            Dim intIDBancaNominativoNs As Integer = CInt(DbDecimal(txtIDBancaNs.Text))
            ' The credit target of the payment mode is passed to the dialog as it is. The same
            ' text decides bank handling when a row is inserted.
            Dim stringaAccreditoIn As String = SafeText(SQL_AccreditoIn_InTabModalitaPagamento(intIDModPagamento))
            'recupero l'ID del conto
            Dim intIDTipoConto As Integer = cl.IDContoPerModalitàPag(intIDModPagamento, intIDBancaNominativoNs)

            'recupero ID documento ' recupero il numero del documento
            Dim intIDDoc As Integer = CInt(DbDecimal(txtIDDoc.Text))
            Dim intIDPreventivo As Integer = 0

            ' --------------------------------------------
            ' Recupero anagrafica e testo documento
            ' --------------------------------------------

            'recupero la nominatico dalla form documento
            Dim strNominativo As String = SafeText(txtNomInModifica.Text).Trim
            'recupero il numero del documento dalla form 
            Dim numeroSuffisso As String = SafeText(cmbNr2.Text).Trim
            ' The dialog receives number plus suffix. The description below uses number, year and
            ' suffix in that order, with no separators.
            Dim strNumeroDocumento As String = SafeText(txtNumDoc.Text).Trim & numeroSuffisso
            ' recupero l'anno del documento
            Dim numAnno As String = SafeText(txtNumerazAnno.Text).Trim
            'estraggo il numeroDocumento + anno 
            Dim strNumeroacUMOLATO As String = SafeText(txtNumDoc.Text).Trim & numAnno & numeroSuffisso

            'vado ad impostare la descrizione del documento 
            strDescrizioneDocumento = strNomeDocumento & " N° " & strNumeroacUMOLATO & " (" & strNominativo & ")  - del " & dataDocumento.Value.ToString("dd/MM/yyyy")

            'vado ad impostare un documento che è entrata d USCITA
            Dim bTipoPagamentoImmediato As Boolean
            Dim bTipoEntrata As Boolean

            ' Anything other than "Scadenza", including "Acconto", gives the deposit behaviour
            ' with immediate payment.
            If SafeText(tipoPag).Trim.Equals("Scadenza", StringComparison.OrdinalIgnoreCase) Then
                bTipoEntrata = False
                bTipoPagamentoImmediato = False
            Else
                bTipoEntrata = True
                bTipoPagamentoImmediato = True
            End If

            ' ------------------------
            ' Recupero date  
            ' ------------------------

            'recupero la data di scadenza
            Dim dataFattura As Date? = dataDocumento.Value.Date
            Dim dataRata As Date? = Nothing

            'Data di pagamento solo se è un pagamento immediato
            If bTipoPagamentoImmediato = True Then
                dataRata = dataDocumento.Value.Date
            End If

            ' ------------------------
            ' Calcolo importi rate e acconto
            ' ------------------------

            Dim valImportoLordo As Decimal = 0

            'qui andrà inserito nel caso abbia ripartito il pagamento 
            Dim valResiduo As Decimal = 0

            ' ------------------------
            ' var per verifica tipologia di documento E o U
            ' ------------------------
            Dim bTipoDocumento As Boolean = True 'qui lo setto in entrata 
            Dim bTipoDocumentoUscita As Boolean = False

            ' Only type 12 is sent to the dialog as outgoing. Every other type is sent as
            ' incoming.
            If intTipoDocumento = 12 Then 'qui la scrivo ad uscita
                bTipoDocumento = False
                bTipoDocumentoUscita = True
            End If

            'recupero la data di scadenza se valida
            Dim recuperaDataScadenza As Date? = ToNullableDate(txtDataSaldoDoc.Text)

            Dim dataSaldoDoc As Date? = Nothing

            Dim bFlagAggiuntivo As Boolean = False


            Using form As New Form_Pagamento

                form.Owner = Me

                'devo ispezionare il contenuto della variable tipoPag per sapere se voglio che sia un acconto o una scadenza 
                form.PopolaTipoPagamentoFattPA()
                form.cmbTipoPagamento.Text = ""
                ' A due date locks the payment type combo, while a deposit leaves it editable.
                If bTipoEntrata = False Then
                    form.lblTipoPagamento.Text = "Scadenza"
                    form.bitAcconto = False
                    form.cmbTipoPagamento.Enabled = False

                Else
                    form.lblTipoPagamento.Text = "Acconto"
                    form.bitAcconto = True
                    form.cmbTipoPagamento.Enabled = True
                End If


                ' CDec reads the displayed totals. Text that is not numeric throws, and the Catch
                ' below reports it.
                form.VisualizzaDati(intIDAnagraficaNs, intIDDoc, intTipoDocumento, strNominativo, strDescrizioneDocumento, dataDocumento.Value, strNumeroDocumento, dataFattura.Value, valResiduo, intIDModPagamento, intIDTipoConto, dataRata, stringaAccreditoIn, _
                                bTipoPagamentoImmediato, CDec(txtTotImportoPagamento.Text), "INSERIMENTO", CDec(txtSaldato.Text), CDec(txtDaSaldare.Text), intIDPreventivo, valImportoLordo, bTipoDocumento, bTipoDocumentoUscita, recuperaDataScadenza, intIDBancaNominativoNs, "", "", dataSaldoDoc, bFlagAggiuntivo)

                form.txtImportoRata.ReadOnly = False  ' OBBLIGATORIO -- rende modificabile il campo txtImportoRata
                form.btnConfermaPagato.Text = "Inserisci"

                ' Called after VisualizzaDati so the starting instalment is computed from the data
                ' just passed in.
                form.CalcolaRataInizialePerInserimento()

                form.ShowDialog()  ' Mostra la finestra come modale

            End Using

            ' Runs after the dialog closes whatever the user chose, so the totals reflect any rows
            ' the dialog added.
            RicalcolaSaldoPagamenti()

        Catch ex As Exception
            MessageBox.Show(
                "Si è verificato un errore durante l'inserimento di un acconto o di una scadenza." & Environment.NewLine & Environment.NewLine &
                "Tipo pagamento richiesto: " & Mod_SqlDataHelper.SafeText(tipoPag) & Environment.NewLine &
                "Dettaglio tecnico: " & ex.Message,
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Double-clicking a row and the edit button both open the same payment management path.
    ''' </summary>
    Private Sub dgRatePagamenti_DoubleClick(sender As Object, e As EventArgs) Handles dgRatePagamenti.DoubleClick
        ApriFormGestPagamento()
    End Sub
    Private Sub btnModificaPagamento_Click(sender As Object, e As EventArgs) Handles btnModificaPagamento.Click
        ApriFormGestPagamento()
    End Sub

End Class
