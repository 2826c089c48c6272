' Drives the program's accounting and utility windows as a user would. Each test inserts its own
' rows, opens a window, sets its controls, presses its buttons, then checks both what the window
' shows and what reached the database. Rows the tests create carry the MARCA prefix in a text
' column, and each Finally block deletes by that prefix or puts back the setting it changed, so
' the shared database returns to its earlier state even when an assertion fails. Message boxes are
' answered by RispostaAiMessaggi, and most tests assert that its collected texts are empty or hold
' exact messages. Small helpers turn dates into SQL literals, read euro amounts from labels and
' find grid rows by a cell's text.
Imports System.Windows.Forms
Imports ObveVik

''' <summary>
''' Accounting (journals, VAT, accounts, ledger) and utilities (memo, reminders, commissions, manual,
''' DATEV, bulk updates, tax code, e-mail, planner).
''' </summary>
Public Class ContabilitaUtilitaTests

    ''' <summary>
    ''' Prefix put into every text the tests write, so cleanup can remove exactly their rows with
    ''' LIKE 'TEST CONTUT%' and leave everything else in the shared database alone.
    ''' </summary>
    Private Const MARCA As String = "TEST CONTUT"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test: settings are
    ''' loaded, user 1 becomes the connected user and the company with the lowest IDAzienda becomes
    ''' current. With no AZIENDA rows, MIN returns NULL and CInt throws, failing every test before
    ''' it starts.
    ''' </summary>
    Public Sub New()
        Banco.Prepara()
        VariabiliGlobali.intIDUtenteConnesso = 1
        VariabiliGlobali.intIDAziendaCorrente = CInt(Banco.Scalare("SELECT MIN(IDAzienda) FROM AZIENDA"))
    End Sub

    ''' <summary>
    ''' Reads an amount shown in Italian format. The euro sign is dropped and the rest is parsed
    ''' with it-IT grouping and decimal separators, so '1.234,56 €' becomes 1234.56. A label that
    ''' does not hold a number throws, which fails the test.
    ''' </summary>
    Private Shared Function Importo(etichetta As Label) As Decimal
        Return Decimal.Parse(etichetta.Text.Replace("€", "").Trim, Globalization.NumberStyles.Number, New Globalization.CultureInfo("it-IT"))
    End Function

    ''' <summary>A cash payment typed in a new entry shows in the journal and moves its totals.</summary>
    <Fact>
    Public Sub PrimaNota_ScritturaNuovaNelGiornaleENeiSaldi()
        ' The Finally below deletes the journal row even when an assertion inside the window
        ' fails.
        Try
            ' Yes answers any confirmation the save may ask for, but the check after the window
            ' closes requires that no box appeared at all.
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of PrimaNotaContabile)(
                    AddressOf visPrimaNotaContabile,
                    Sub(pn)
                        ' The totals are read before the new entry so that the checks compare
                        ' differences and not absolute values, which depend on whatever else is in
                        ' the shared database.
                        Dim uscitePrima = Importo(pn.lblTotUscite)
                        Dim saldoPrima = Importo(pn.lblSaldo)
                        ' The entry window is opened by the journal's New button, nested inside
                        ' the journal's own window, so the journal is still open to be read
                        ' afterwards.
                        ConFinestra(Of NuovoMovimentoContabile)(
                            Sub() pn.btnNuovo.PerformClick(),
                            Sub(m)
                                ' An outflow typed with a decimal comma, as an Italian user would;
                                ' the database check below expects Uscite = 122.
                                m.opzUscita.Checked = True
                                m.txtOperazione.Text = MARCA & " cancelleria"
                                m.txtImporto.Text = "122,00"
                                m.btnSalva.PerformClick()
                            End Sub)
                        ' Only rows whose Operazione starts with MARCA belong to this test, and
                        ' exactly one is expected.
                        Dim righe = pn.dgPrimaNota.Rows.Cast(Of DataGridViewRow)().Where(Function(x) CStr(x.Cells("Operazione").Value).StartsWith(MARCA)).ToList()
                        Assert.Single(righe)
                        Assert.Equal(122D, CDec(righe(0).Cells("Uscite").Value))
                        ' Worked: with an outflow total T and a balance S before, the 122 outflow
                        ' gives T + 122 and S - 122.
                        Assert.Equal(uscitePrima + 122D, Importo(pn.lblTotUscite))
                        Assert.Equal(saldoPrima - 122D, Importo(pn.lblSaldo))
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            ' Checked in the database after the window has closed: the row must also record Cassa
            ' as the side the money left.
            Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Operazione = '" & MARCA & " cancelleria' AND Uscite = 122 AND AccreditoIn = 'Cassa'"))
        Finally
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Operazione LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' Formats a date as a quoted yyyy-MM-dd literal for the SQL strings, so 13 February 2018
    ''' becomes '2018-02-13'.
    ''' </summary>
    Private Shared Function Sql(d As Date) As String
        Return "'" & d.ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>
    ''' Returns the first row whose cell in the given column, read as a string, equals the value, or
    ''' Nothing when none does. Callers use it both to find a row and to assert that one is gone.
    ''' </summary>
    Private Shared Function Riga(dg As DataGridView, colonna As String, valore As String) As DataGridViewRow
        Return dg.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(x) CStr(x.Cells(colonna).Value) = valore)
    End Function

    ''' <summary>A VAT code of the test with that rate (removed with the other rows marked MARCA).</summary>
    Private Shared Function CodiceIvaDiProva(aliquota As Integer) As Integer
        ' The code is 'T' followed by the rate and the description is MARCA followed by the rate,
        ' so the cleanup by description prefix removes it.
        Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione) VALUES ('T" & aliquota & "', " & aliquota & ", '" & MARCA & " " & aliquota & "')")
        ' MAX picks the newest matching row, so a leftover row with the same description does not
        ' hide the one just inserted.
        Return CInt(Banco.Scalare("SELECT MAX(IDCodiceIva) FROM TabellaCodiciIva WHERE Descrizione = '" & MARCA & " " & aliquota & "'"))
    End Function

    ''' <summary>Invoices, credit notes and journal entries with VAT go to their register and totals.</summary>
    <Fact>
    Public Sub PrimaNotaIva_RegistriETotaliDelPeriodo()
        ' A single day, used as both ends of the window's range, so the three rows inserted below
        ' are expected to be the only ones in the period.
        Dim giorno As New Date(2018, 2, 13)
        Try
            ' Sales invoice (type 2): taxable 100 and VAT 22.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, DescrizioneDoc, TotaleImponibile, TotaleIVA, NettoAPagare) VALUES (2, " & Sql(giorno) & ", 2018, '" & MARCA & " fattura', 100, 22, 122)")
            ' Credit note (type 12): taxable 10 and VAT 2.2. The assertions expect it in the sales
            ' register, subtracted from the sales totals.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, DescrizioneDoc, TotaleImponibile, TotaleIVA, NettoAPagare) VALUES (12, " & Sql(giorno) & ", 2018, '" & MARCA & " nota credito', 10, 2.2, 12.2)")
            ' Purchase entry typed in the journal: a 61 cost split into 50 taxable and 11 VAT on a
            ' 22% test code. The assertions expect it on the purchase side.
            Banco.Esegui("INSERT INTO TabPrimaNotaContabile (Data, Operazione, Entrate, Uscite, ImportoDoc, IDCodiceIva, ImportoIva, ImportoImponibile, Tipologia, TipoDocumento, IDAzienda) VALUES (" & Sql(giorno) & ", '" & MARCA & " carburante', 0, 61, 61, " & CodiceIvaDiProva(22) & ", 11, 50, 'Costo', 0, 1)")
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of PrimaNotaIVA)(
                    AddressOf visPrimaNotaIva,
                    Sub(f)
                        ' The date option is selected before start and end are set, so the range
                        ' below is the filter the grid uses.
                        f.opzDate.Checked = True
                        f.dteDataInizio.Value = giorno
                        f.dteDataFine.Value = giorno
                        ' Three rows are expected: the invoice, the credit note and the journal
                        ' entry.
                        Assert.Equal(3, f.dgPrimaNotaIva.Rows.Count)
                        Assert.Equal("Vendite", CStr(Riga(f.dgPrimaNotaIva, "Operazione", MARCA & " nota credito").Cells("Registro").Value))
                        Assert.Equal("Acquisti", CStr(Riga(f.dgPrimaNotaIva, "Operazione", MARCA & " carburante").Cells("Registro").Value))
                        ' Worked: sales taxable is 100 - 10 = 90, and sales VAT is 22 - 2.2 =
                        ' 19.8.
                        Assert.Equal(90D, Importo(f.lblImponibileVendite))
                        Assert.Equal(19.8D, Importo(f.lblIvaVendite))
                        ' Purchase VAT is the 11 of the journal entry.
                        Assert.Equal(11D, Importo(f.lblIvaAcquisti))
                        ' Sales VAT exceeds purchase VAT, so the label reads as an amount to pay:
                        ' 19.8 - 11 = 8.8.
                        Assert.Equal("IVA da versare:", f.lblSaldoIvaT.Text)
                        Assert.Equal(8.8D, Importo(f.lblSaldoIva))
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
        Finally
            ' Each statement removes only rows carrying MARCA, so rows already in the database are
            ' untouched.
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabDocumenti WHERE DescrizioneDoc LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Operazione LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' The VAT calendar of a year: what is due per quarter, credit carried to the next quarters,
    ''' the legal deadline, and a deadline set by the user for a quarter.
    ''' </summary>
    <Fact>
    Public Sub ScadenzarioIva_TrimestriCreditoEScadenze()
        ' A past year at a fixed distance from today. The expected quarter figures hold only if
        ' the three rows below are that year's only VAT movements.
        Dim anno As Integer = DataNow.Year - 7
        ' Whether custom deadlines already exist decides two things: whether the test sets one,
        ' and whether cleanup may empty the table.
        Dim scadenzaPrima = Banco.Conta("TabImpostaScadenzaIVA", "1 = 1")
        Try
            ' Q1: cash takings of 122 on the 22% test code, giving 22 of sales VAT.
            Banco.Esegui("INSERT INTO TabPrimaNotaContabile (Data, Operazione, Entrate, Uscite, ImportoDoc, IDCodiceIva, ImportoIva, ImportoImponibile, Tipologia, TipoDocumento, IDAzienda) VALUES (" & Sql(New Date(anno, 2, 10)) & ", '" & MARCA & " incasso', 122, 0, 122, " & CodiceIvaDiProva(22) & ", 22, 100, 'Ricavo', 0, 1)")
            ' Q2: purchase invoice (type 3) with VAT 50.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, DescrizioneDoc, TotaleImponibile, TotaleIVA, NettoAPagare) VALUES (3, " & Sql(New Date(anno, 5, 10)) & ", " & anno & ", '" & MARCA & " acquisto', 250, 50, 300)")
            ' Q3: sales invoice with VAT 30.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, DescrizioneDoc, TotaleImponibile, TotaleIVA, NettoAPagare) VALUES (2, " & Sql(New Date(anno, 8, 10)) & ", " & anno & ", '" & MARCA & " vendita', 150, 30, 180)")
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of ScadenzarioIVA)(
                    AddressOf visScadenzarioIVA,
                    Sub(f)
                        ' The year is chosen, then the year box's validating handler is called
                        ' directly so the grid is rebuilt for that year before it is read.
                        f.cmbAnno.SelectedItem = anno
                        f.cmbNr2_Validating()
                        ' Maps quarter number 1 to 4 onto grid rows 0 to 3.
                        Dim q = Function(n As Integer) f.dgScadenze.Rows(n - 1)
                        ' Q1 owes its 22 of sales VAT, expected due on 16 May of the same year.
                        Assert.Equal(22D, CDec(q(1).Cells("DaVersare").Value))
                        Assert.Equal(New Date(anno, 5, 16), CDate(q(1).Cells("Scadenza").Value))
                        ' Q2 has only the 50 of purchase VAT, so nothing is due and the quarter is
                        ' in credit.
                        Assert.Equal(0D, CDec(q(2).Cells("DaVersare").Value))
                        Assert.Equal("A credito", CStr(q(2).Cells("Stato").Value))
                        ' Q3 starts with the 50 credit, which covers its 30 of sales VAT. That
                        ' leaves 0 due and 50 - 30 = 20 carried on.
                        Assert.Equal(50D, CDec(q(3).Cells("CreditoPrecedente").Value))
                        Assert.Equal(0D, CDec(q(3).Cells("DaVersare").Value))
                        ' Q4 inherits the 20 credit, and its deadline falls on 16 March of the
                        ' following year.
                        Assert.Equal(20D, CDec(q(4).Cells("CreditoPrecedente").Value))
                        Assert.Equal(New Date(anno + 1, 3, 16), CDate(q(4).Cells("Scadenza").Value))

                        ' A custom deadline is set only when the table started empty, because
                        ' cleanup then deletes every row in it. When rows were already there, this
                        ' part is skipped so they are not lost.
                        If scadenzaPrima = 0 Then
                            ' The selected row decides which quarter the new deadline is for, here
                            ' Q1.
                            f.dgScadenze.CurrentCell = q(1).Cells("Periodo")
                            ConFinestra(Of DlgImpostaScadenzeIVA)(
                                Sub() f.btnImpostaScadenza.PerformClick(),
                                Sub(d)
                                    ' Day 10 of month 6 replaces the Q1 deadline with 10 June of
                                    ' the test year, which the grid's first row must show once the
                                    ' dialog closes.
                                    d.nudGiorno.Value = 10
                                    d.nudMese.Value = 6
                                    d.btnSalva.PerformClick()
                                End Sub)
                            Assert.Equal(New Date(anno, 6, 10), CDate(f.dgScadenze.Rows(0).Cells("Scadenza").Value))
                        End If
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
        Finally
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE '" & MARCA & "%'")
            If scadenzaPrima = 0 Then Banco.Esegui("DELETE FROM TabImpostaScadenzaIVA")
            Banco.Esegui("DELETE FROM TabDocumenti WHERE DescrizioneDoc LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Operazione LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>The account chosen for an operation is the one the accounting reads for it.</summary>
    <Fact>
    Public Sub ContiPredefiniti_IlContoSceltoVaAllOperazione()
        ' The current default takings account, put back in Finally.
        Dim idPrima As Integer = cl.idCorrispettiviVenditaPredef()
        ' Any other revenue account: the lowest id that differs from the current one. With no such
        ' account, Scalare returns NULL and CInt throws.
        Dim idNuovo As Integer = CInt(Banco.Scalare("SELECT MIN(IDTipoConto) FROM Tab_TipoConto WHERE Tipologia = 'Ricavo' AND IDTipoConto <> " & idPrima))
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of frmContiPredefiniti)(
                    Sub() visContiPredefiniti(Nothing),
                    Sub(f)
                        ' Selecting the takings row makes the combo show that operation's account,
                        ' which must be the current default.
                        Dim rw = Riga(f.dgGrid, "OperazioneAssociata", "Corrispettivi di vendita")
                        f.dgGrid.CurrentCell = rw.Cells("OperazioneAssociata")
                        Assert.Equal(idPrima, CInt(f.cmbConto.SelectedValue))
                        ' The new account is picked in the combo and saved for the selected
                        ' operation. Yes answers any confirmation.
                        ModFinestreContabili.ScegliInCombo(f.cmbConto, idNuovo)
                        f.btnInsert.PerformClick()
                    End Sub)
            End Using
            ' The lookup the accounting uses now returns the new account, and the table stores
            ' that account's description beside it. Both texts are compared after Trim.
            Assert.Equal(idNuovo, cl.idCorrispettiviVenditaPredef())
            Assert.Equal(CStr(Banco.Scalare("SELECT Descrizione FROM Tab_TipoConto WHERE IDTipoConto = " & idNuovo)).Trim,
                         CStr(Banco.Scalare("SELECT DescrizioneConto FROM TabContiPredefiniti WHERE OperazioneAssociata = 'Corrispettivi di vendita'")).Trim)
        Finally
            ' Puts the original account back whether or not the assertions passed.
            Banco.Esegui("UPDATE TabContiPredefiniti SET IDConto = " & idPrima & " WHERE OperazioneAssociata = 'Corrispettivi di vendita'")
        End Try
    End Sub

    ''' <summary>A new account typed in the chart of accounts gets its code, section and group.</summary>
    <Fact>
    Public Sub PianoDeiConti_NuovoContoConCodiceESezione()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of DlgTipoConto)(
                    Sub() visTipoConto("", Nothing),
                    Sub(f)
                        ' New clears the form for a fresh account before its fields are filled.
                        f.btnNuovo.PerformClick()
                        f.txtDescrizione.Text = MARCA & " noleggi"
                        ' The code is typed in two parts, '99' and '07'; the database check
                        ' expects them stored joined as '9907'.
                        f.txtCodConto1.Text = "99"
                        f.txtCodConto2.Text = "07"
                        ' A cost account. The check below expects the program to derive section
                        ' 'Economico' and group 'EC' from this type.
                        f.cmbTipologiaConto.Text = "Costo"
                        f.btnInsert.PerformClick()
                        ' The grid already lists the new account before the window closes.
                        Assert.NotNull(Riga(f.dgGrid, "Descrizione", MARCA & " noleggi"))
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            Assert.Equal(1, Banco.Conta("Tab_TipoConto", "Descrizione = '" & MARCA & " noleggi' AND CodConto = '9907' AND Tipologia = 'Costo' AND SezioneBilancio = 'Economico' AND A = 'EC'"))
        Finally
            Banco.Esegui("DELETE FROM Tab_TipoConto WHERE Descrizione LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' A transfer from cash to a bank writes the two journal rows that move the two balances;
    ''' opened again it shows the transfer and deletes both rows; the two sides must differ.
    ''' </summary>
    <Fact>
    Public Sub Giroconto_DueRigheInPrimaNotaLetteEdEliminateInsieme()
        Try
            ' A bank row with no linked contact. MAX on the next line picks the newest id, so a
            ' leftover bank with the same name does not interfere.
            Banco.Esegui("INSERT INTO TabBanche (NomeBanca, IDAnagrafica) VALUES ('" & MARCA & " banca', 0)")
            Dim idBanca = CInt(Banco.Scalare("SELECT MAX(IDBanca) FROM TabBanche WHERE NomeBanca = '" & MARCA & " banca'"))
            ' Yes answers any question, including one asked when the transfer is deleted later.
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of Giroconto)(
                    Sub() visGiroconto(Nothing, 0, True),
                    Sub(f)
                        ' The destination is set to cash while the source stays as the window
                        ' opened it. The save is expected to be refused with the message checked
                        ' next, and nothing written.
                        ModFinestreContabili.ScegliInCombo(f.cmbA, "C")
                        f.txtImporto.Text = "500"
                        f.btnSalva.PerformClick()
                        Assert.Contains("due conti diversi", r.Messaggi.Last())
                        ' Bank entries in the combo are keyed 'B' followed by the bank id.
                        ModFinestreContabili.ScegliInCombo(f.cmbA, "B" & idBanca)
                        f.txtDescrizione.Text = MARCA & " versamento"
                        f.btnSalva.PerformClick()
                    End Sub)
                ' Only the refusal above was shown; the valid save produced no message.
                Assert.Single(r.Messaggi)
                ' The cash side is an outflow of 500 marked GIRO, and its id is what links the
                ' pair.
                Dim uscita = CInt(Banco.Scalare("SELECT IDPrimaNotaContabile FROM TabPrimaNotaContabile WHERE Operazione = '" & MARCA & " versamento' AND AccreditoIn = 'Cassa' AND Uscite = 500 AND CodContropartita = 'GIRO'"))
                ' The bank side is an inflow of 500 whose IDDocumento holds the negated id of the
                ' cash row. For example, cash row 57 gives IDDocumento -57.
                Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Operazione = '" & MARCA & " versamento' AND AccreditoIn = 'Banca' AND IDBanca = " & idBanca & " AND Entrate = 500 AND IDDocumento = " & -uscita))

                ' Reopened by the cash row's id and not as new (False), the window must show both
                ' sides and the amount with two decimals.
                ConFinestra(Of Giroconto)(
                    Sub() visGiroconto(Nothing, uscita, False),
                    Sub(f)
                        Assert.Equal("Cassa", f.cmbDa.Text)
                        Assert.Equal("Banca: " & MARCA & " banca", f.cmbA.Text)
                        Assert.Equal("500,00", f.txtImporto.Text)
                        f.btnElimina.PerformClick()
                    End Sub)
            End Using
            ' The delete removed both rows, not only the one used to open the window.
            Assert.Equal(0, Banco.Conta("TabPrimaNotaContabile", "Operazione LIKE '" & MARCA & "%'"))
        Finally
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Operazione LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabBanche WHERE NomeBanca LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' The day's takings are split into taxable and VAT and written as a cash receipt on the
    ''' takings account; without a default rate the rate is asked first, and without one nothing opens.
    ''' </summary>
    <Fact>
    Public Sub Corrispettivi_ScorporoIvaEAliquotaChiestaPrima()
        ' The default VAT rate setting, put back in Finally.
        Dim aliquotaPrima = CInt(Banco.Scalare("SELECT AliquotaPredef FROM TAB_PARAMETRI"))
        Dim iva10 = CodiceIvaDiProva(10)
        Try
            ' With no default rate, opening the takings is expected to ask for a rate first.
            Banco.Esegui("UPDATE TAB_PARAMETRI SET AliquotaPredef = 0")
            Using r As New RispostaAiMessaggi()
                ' Cancelling the rate window must leave the setting at 0.
                ConFinestra(Of frmImpostaAliqIva)(Sub() visCorrispettivi(Nothing), Sub(f) f.btnAnnulla.PerformClick())
                Assert.Equal(0, CInt(Banco.Scalare("SELECT AliquotaPredef FROM TAB_PARAMETRI")))

                ' Nested: the takings window is expected to appear once the rate window, filled by
                ' the inner call, is saved with the 10% test code.
                ConFinestra(Of InsMovCorrisp)(
                    Sub() ConFinestra(Of frmImpostaAliqIva)(
                        Sub() visCorrispettivi(Nothing),
                        Sub(f)
                            ModFinestreContabili.ScegliInCombo(f.cmbCodIva, iva10)
                            f.btnSalva.PerformClick()
                        End Sub),
                    Sub(f)
                        ' The chosen code has been carried into the takings window.
                        Assert.Equal(iva10, CInt(f.cmbCodIva.SelectedValue))
                        ' Worked: 110 gross at 10% splits into 100 taxable and 10 VAT (110 / 1.10
                        ' = 100), as the database check below expects.
                        f.txtImporto.Text = "110"
                        f.txtNote.Text = MARCA
                        f.btnRegistra.PerformClick()
                        Assert.Equal(110D, CDec(Riga(f.dgCorrispettivi, "Note", MARCA).Cells("Entrate").Value))
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            ' The entry is a cash receipt marked CORR on the account that
            ' idCorrispettiviVenditaPredef returns.
            Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Note = '" & MARCA & "' AND Entrate = 110 AND ImportoImponibile = 100 AND ImportoIva = 10 AND IDCodiceIva = " & iva10 &
                                        " AND CodContropartita = 'CORR' AND AccreditoIn = 'Cassa' AND IDTipoConto = " & cl.idCorrispettiviVenditaPredef()))
        Finally
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE '" & MARCA & "%'")
            Banco.Esegui("UPDATE TAB_PARAMETRI SET AliquotaPredef = " & aliquotaPrima)
            ' These rows are found by Note, since that is where MARCA was written.
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Note = '" & MARCA & "'")
        End Try
    End Sub

    ''' <summary>
    ''' Amount of the named line in a statement grid, or 0 when the line is absent, so a statement
    ''' without that line still gives a number to compare.
    ''' </summary>
    Private Shared Function Voce(dg As DataGridView, nome As String) As Decimal
        Dim rw = Riga(dg, "Voce", nome)
        Return If(rw Is Nothing, 0D, CDec(rw.Cells("Importo").Value))
    End Function

    ''' <summary>Cash and open customer instalments enter the assets and the net worth.</summary>
    <Fact>
    Public Sub SituazionePatrimoniale_CassaECreditiNelPatrimonio()
        Try
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of frmSituazionePatrimonio)(
                    Sub()
                        Dim f As New frmSituazionePatrimonio
                        f.ShowDialog()
                    End Sub,
                    Sub(f)
                        ' Net cash is the asset line minus the overdraft line, so the check holds
                        ' whether the cash balance is positive or negative.
                        Dim cassa = Voce(f.dgAttivita, "Cassa") - Voce(f.dgPassivita, "Cassa (scoperto)")
                        Dim crediti = Voce(f.dgAttivita, "Crediti verso clienti")
                        ' Net worth is read from the part of the label after its colon and parsed
                        ' in Italian format.
                        Dim netto = Decimal.Parse(f.lblPatrimonioNetto.Text.Split(":"c)(1).Replace("€", "").Trim, New Globalization.CultureInfo("it-IT"))
                        ' Rows are added while the window is open, both dated yesterday: a cash
                        ' inflow of 1000 and an unpaid customer instalment of 300. The refresh
                        ' button then reloads the statement.
                        Banco.Esegui("INSERT INTO TabPrimaNotaContabile (Data, Operazione, Entrate, Uscite, AccreditoIn, IDBanca, TipoDocumento, IDAzienda) VALUES (" & Sql(DataNow.Date.AddDays(-1)) & ", '" & MARCA & " incasso', 1000, 0, 'Cassa', 0, 0, 1)")
                        Banco.Esegui("INSERT INTO TabPagamenti (DescrizioneDoc, ImportoRata, Entrata, Uscita, Saldato, DataFattura, TipoDocumento) VALUES ('" & MARCA & "', 300, 1, 0, 0, " & Sql(DataNow.Date.AddDays(-1)) & ", 2)")
                        f.btnAggiorna.PerformClick()
                        Assert.Equal(cassa + 1000D, Voce(f.dgAttivita, "Cassa") - Voce(f.dgPassivita, "Cassa (scoperto)"))
                        Assert.Equal(crediti + 300D, Voce(f.dgAttivita, "Crediti verso clienti"))
                        ' Worked: net worth grows by 1000 + 300 = 1300. The expected text is built
                        ' with the program's own TestoImporto, so the formatting matches.
                        Assert.EndsWith(TestoImporto(netto + 1300D), f.lblPatrimonioNetto.Text)
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
        Finally
            Banco.Esegui("DELETE FROM TabPrimaNotaContabile WHERE Operazione LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabPagamenti WHERE DescrizioneDoc = '" & MARCA & "'")
        End Try
    End Sub

    ''' <summary>
    ''' A customer's ledger: each instalment in debit, its collection in credit, the running
    ''' balance, only the open items when asked, and the print of the rows.
    ''' </summary>
    <Fact>
    Public Sub Partitario_DareAvereSaldoEStampa()
        Try
            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale, DescrizioneNominativo, TipoContatto) VALUES ('" & MARCA & " cliente', '" & MARCA & " cliente', 1)")
            Dim idCliente = CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE RagSociale = '" & MARCA & " cliente'"))
            ' A paid instalment of 244, collected in cash five days ago, which should give a debit
            ' row and a collection row.
            Banco.Esegui("INSERT INTO TabPagamenti (IDAnagrafica, DescrizioneDoc, ImportoRata, Entrata, Uscita, Saldato, DataFattura, DataScadenzaRata, DataPagamento, AccreditoIn, TipoDocumento) VALUES (" &
                         idCliente & ", 'Fattura 1', 244, 1, 0, 1, " & Sql(DataNow.Date.AddDays(-20)) & ", " & Sql(DataNow.Date.AddDays(-10)) & ", " & Sql(DataNow.Date.AddDays(-5)) & ", 'Cassa', 2)")
            ' An open instalment of 100 due in 28 days, which should give a single debit row.
            Banco.Esegui("INSERT INTO TabPagamenti (IDAnagrafica, DescrizioneDoc, ImportoRata, Entrata, Uscita, Saldato, DataFattura, DataScadenzaRata, TipoDocumento) VALUES (" &
                         idCliente & ", 'Fattura 2', 100, 1, 0, 0, " & Sql(DataNow.Date.AddDays(-2)) & ", " & Sql(DataNow.Date.AddDays(28)) & ", 2)")
            Using r As New RispostaAiMessaggi()
                ' Shown modeless and closed in Finally, so the test can call Filtra and read the
                ' grid directly.
                Dim f As New FrmGestPartite
                f.Show()
                Try
                    ModFinestreContabili.ScegliInCombo(f.cmbNominativo, idCliente)
                    f.Filtra()
                    ' Three rows: the 244 debit, its 244 credit and the 100 debit.
                    Assert.Equal(3, f.dgPartite.Rows.Count)
                    Assert.Equal(244D, CDec(Riga(f.dgPartite, "Descrizione", "Incasso Fattura 1 (Cassa)").Cells("Avere").Value))
                    ' Worked: the running balance on the last row is 244 - 244 + 100 = 100, and
                    ' the label shows it as 100 in debit.
                    Assert.Equal(100D, CDec(f.dgPartite.Rows(2).Cells("Saldo").Value))
                    Assert.Equal(TestoImporto(100D) & " dare", f.lblSaldo.Text)
                    ' With only open items, the paid instalment and its collection drop out,
                    ' leaving the second invoice.
                    f.chkSoloAperte.Checked = True
                    Assert.Equal(1, f.dgPartite.Rows.Count)
                    Assert.Equal("Fattura 2", CStr(f.dgPartite.Rows(0).Cells("Descrizione").Value))

                    ConFinestra(Of StampaGestPartite)(
                        Sub() f.btnStampa.PerformClick(),
                        Sub(s)
                            ' The report is rendered to PDF in memory, and its first four bytes
                            ' must be the PDF signature.
                            Dim pdf = s.rpt_GestPartite.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
                            Dim bs = CType(s.rpt_GestPartite.LocalReport.DataSources(0).Value, BindingSource)
                            ' The print carries the single row the grid showed with the filter on.
                            Assert.Equal(1, bs.Count)
                        End Sub)
                Finally
                    f.Close()
                End Try
                Assert.Empty(r.Messaggi)
            End Using
        Finally
            Banco.Esegui("DELETE FROM TabPagamenti WHERE DescrizioneDoc IN ('Fattura 1', 'Fattura 2') AND IDAnagrafica IN (SELECT IDAnagrafica FROM ANAGRAFICA WHERE RagSociale = '" & MARCA & " cliente')")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>Balance sheet and ledger book buttons only say the function is being developed.</summary>
    <Fact>
    Public Sub BilancioELibroContabile_FunzioneInSviluppo()
        Using r As New RispostaAiMessaggi()
            Using pp As New PannelloPrincipale
                ' The panel is never shown, and PerformClick does nothing on a button that cannot
                ' be selected. So the protected OnClick is invoked through reflection to raise
                ' Click.
                Dim clic = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' Only messages that arrive after this point are checked.
                Dim prima = r.Messaggi.Count
                clic.Invoke(pp.btnBilancio, {EventArgs.Empty})
                clic.Invoke(pp.btnLibroContabile, {EventArgs.Empty})
                Dim messaggi = r.Messaggi.Skip(prima).ToList()
                Assert.Equal(2, messaggi.Count)
                ' The first notice must name the button; the second is matched on the program's
                ' own wording.
                Assert.Contains(pp.btnBilancio.Text, messaggi(0))
                Assert.Contains("fase si sviluppo", messaggi(1))
            End Using
        End Using
    End Sub


    ''' <summary>A new memo with a past date shows as overdue until it is marked done.</summary>
    <Fact>
    Public Sub Memo_NuovoPromemoriaScadutoFinoAEseguito()
        Try
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of Memo)(
                    AddressOf visMemo,
                    Sub(f)
                        ConFinestra(Of NuovaNota)(
                            Sub() f.btnNuovo.PerformClick(),
                            Sub(n)
                                ' Dated yesterday, so the new memo is already overdue.
                                n.dteData.Value = DataNow.Date.AddDays(-1)
                                n.txtOggetto.Text = MARCA & " telefonare al fornitore"
                                n.txtTesto.Text = "ordine gomme"
                                n.btnSalva.PerformClick()
                            End Sub)
                        Dim rw = Riga(f.dgMemo, "Oggetto", MARCA & " telefonare al fornitore")
                        ' Overdue memos are drawn in dark red.
                        Assert.Equal(Drawing.Color.DarkRed, rw.DefaultCellStyle.ForeColor)
                        f.dgMemo.CurrentCell = rw.Cells("Oggetto")
                        ' Marking the memo done removes it from the list. The database check below
                        ' shows the row stays, with Eseguito = 1.
                        f.btnEseguito.PerformClick()
                        Assert.Null(Riga(f.dgMemo, "Oggetto", MARCA & " telefonare al fornitore"))
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            Assert.Equal(1, Banco.Conta("TabMemo", "Oggetto = '" & MARCA & " telefonare al fornitore' AND Testo = 'ordine gomme' AND Eseguito = 1"))
        Finally
            Banco.Esegui("DELETE FROM TabMemo WHERE Oggetto LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>An account reminder of a customer: purchased, paid and the rest to pay.</summary>
    <Fact>
    Public Sub PromemoriaConti_AcquistatoSaldatoEResiduo()
        Try
            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale, DescrizioneNominativo, TipoContatto) VALUES ('" & MARCA & " cliente', '" & MARCA & " cliente', 1)")
            Dim idCliente = CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE RagSociale = '" & MARCA & " cliente'"))
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of PromemoriaConti)(
                    Sub() visPromemoriaConti(Nothing, 0, 0),
                    Sub(f)
                        f.cmbNominativo.SelectedValue = idCliente
                        f.txtDescrizione.Text = "pneumatici a rate"
                        f.txtAcquistato.Text = "500"
                        f.txtSaldato.Text = "200"
                        f.chkAvviso.Checked = True
                        f.dtpAvviso.Value = DataNow.Date.AddDays(30)
                        ' Worked: 500 purchased and 200 paid leave 300 to pay, shown through the
                        ' program's FormattaImporto. The reminder date 30 days ahead is checked in
                        ' the table below.
                        f.btnSalva.PerformClick()
                        Assert.Equal(1, f.dgConti.Rows.Count)
                        Assert.EndsWith("Da saldare: " & FormattaImporto(300D), f.lblTotali.Text)
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            Assert.Equal(1, Banco.Conta("TabPromemoriaConti", "IDAnagrafica = " & idCliente & " AND Nominativo = '" & MARCA & " cliente' AND TotAcquistato = 500 AND TotSaldato = 200 AND DataAvvisoPromemoria = " & Sql(DataNow.Date.AddDays(30))))
        Finally
            Banco.Esegui("DELETE FROM TabPromemoriaConti WHERE Nominativo LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' An agent's commissions of the month, to settle and settled; settling one moves it from the
    ''' first list to the second; the list prints.
    ''' </summary>
    <Fact>
    Public Sub Provvigioni_ElencoLiquidazioneEStampa()
        Dim agente = MARCA & " agente"
        Try
            ' Open commission: 10% of a 500 taxable, that is 50, not yet settled.
            Banco.Esegui("INSERT INTO ElencoProvvigioni (Agente, Cliente, Documento, DataDoc, TotDocIvato, TotImpDoc, PercProvvigioneAgente, TotProvvigione, ProvvLiquidata) VALUES ('" &
                         agente & "', 'Rossi', 'Fattura 7', " & Sql(DataNow.Date) & ", 610, 500, 10, 50, 0)")
            ' Settled commission: 10% of 300, that is 30, settled today.
            Banco.Esegui("INSERT INTO ElencoProvvigioni (Agente, Cliente, Documento, DataDoc, TotDocIvato, TotImpDoc, PercProvvigioneAgente, TotProvvigione, ProvvLiquidata, DataLiquidazione) VALUES ('" &
                         agente & "', 'Bianchi', 'Fattura 8', " & Sql(DataNow.Date) & ", 366, 300, 10, 30, 1, " & Sql(DataNow.Date) & ")")
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of Form_ElencoProvvigioni)(
                    AddressOf VisElencoProvvigioni,
                    Sub(f)
                        f.cmbAgente.Text = agente
                        ' Showing all items gives both rows and a total of 50 + 30 = 80, in the
                        ' current culture's N format.
                        f.opzTutte.PerformClick()
                        Assert.Equal(2, f.dgElencoProvvigioni.Rows.Count)
                        Assert.Equal(String.Format("{0:N}", 80D), f.lblTotProvvigione.Text)
                        ' The to-settle filter leaves only the first invoice.
                        f.opzDaLiquidare.PerformClick()
                        Assert.Equal(1, f.dgElencoProvvigioni.Rows.Count)
                        Assert.Equal("Fattura 7", CStr(f.dgElencoProvvigioni.Rows(0).Cells("DocumentoDataGridViewTextBoxColumn").Value))
                        f.dgElencoProvvigioni.CurrentCell = f.dgElencoProvvigioni.Rows(0).Cells("DocumentoDataGridViewTextBoxColumn")
                        ' The settle window opens on the selected row and must show its document.
                        ConFinestra(Of frmLiquida)(
                            Sub() f.btnLiquida.PerformClick(),
                            Sub(l)
                                Assert.Equal("Fattura 7", l.lblDocumento.Text)
                                l.btnLiquida.PerformClick()
                            End Sub)
                        ' Once settled, the to-settle list is empty and the settled list holds
                        ' both rows.
                        Assert.Equal(0, f.dgElencoProvvigioni.Rows.Count)
                        f.opzLiquidate.PerformClick()
                        Assert.Equal(2, f.dgElencoProvvigioni.Rows.Count)

                        ConFinestra(Of StampaProvvigioni)(
                            Sub() f.btnStampaInv.PerformClick(),
                            Sub(s)
                                Dim pdf = s.rptProvvigioni.LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
                                Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
                                ' The print carries both settled rows.
                                Assert.Equal(2, CType(s.rptProvvigioni.LocalReport.DataSources(0).Value, BindingSource).Count)
                            End Sub)
                    End Sub)
                Assert.Empty(r.Messaggi)
            End Using
            ' The settled row gets today's date.
            Assert.Equal(1, Banco.Conta("ElencoProvvigioni", "Agente = '" & agente & "' AND Documento = 'Fattura 7' AND ProvvLiquidata = 1 AND DataLiquidazione = " & Sql(DataNow.Date)))
        Finally
            Banco.Esegui("DELETE FROM ElencoProvvigioni WHERE Agente LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>The online manual asks the user to check the connection when the service is out of reach.</summary>
    <Fact>
    Public Sub Guida_SenzaConnessioneLoDice()
        ' The service address setting is saved here and put back in Finally, before any assertion
        ' can fail.
        Dim indirizzo = ObveVik.My.MySettings.Default.ObveVik_it_evralix_www_Service1
        Using r As New RispostaAiMessaggi()
            Using f As New Form
                ' With the configured address, no message is expected.
                ManualeWeb(f, "GuidaFgAutofficina")
                Assert.Empty(r.Messaggi)
                Try
                    ' An address on this machine where no service is expected to answer.
                    ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = "http://127.0.0.1:9/WebActiManager/Service1.asmx"
                    ManualeWeb(f, "GuidaFgAutofficina")
                Finally
                    ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = indirizzo
                End Try
                ' Exactly one message, asking the user to check the connection.
                Assert.Equal({"Verificare la connessione e Internet"}, r.Messaggi)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Types the full path of a file in a file dialog that is about to open and confirms it, as a
    ''' user would (Mono's dialog, through its name box and Save/Open button).
    ''' </summary>
    Private Shared Function ScriviNelDialogoFile(dlg As FileDialog, percorso As String) As Timer
        ' The name box and the confirm button are private fields of Mono's FileDialog, read
        ' through reflection.
        Dim campi = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim nome = CType(GetType(FileDialog).GetField("fileNameComboBox", campi).GetValue(dlg), ComboBox)
        Dim conferma = CType(GetType(FileDialog).GetField("openSaveButton", campi).GetValue(dlg), Button)
        ' The timer ticks on this thread's message loop, which keeps running while the modal
        ' dialog is open.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Waits until the button's form is on screen; before the dialog shows, FindForm
                ' can be Nothing.
                If conferma.FindForm() Is Nothing OrElse Not conferma.FindForm().Visible Then Return
                ' Stopped before typing, so the path is entered and confirmed only once.
                timer.Stop()
                nome.Text = percorso
                conferma.PerformClick()
            End Sub
        timer.Start()
        ' Returned so the caller can dispose of it after the dialog has closed.
        Return timer
    End Function

    ''' <summary>The invoices of the period are written to a DATEV file, one booking each, and marked exported.</summary>
    <Fact>
    Public Sub Datev_FileConUnaRegistrazionePerFattura()
        Dim dal As New Date(2017, 3, 1)
        ' A unique temporary file name so that runs do not collide; the file is deleted in
        ' Finally.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "contut_datev_" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            ' Sales invoice of 122 gross, dated 5 March 2017 and numbered '17/2017'.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, NumeroDocumento, RagSociale_Nominativo, IDAnagrafica, DescrizioneDoc, TotaleImponibile, TotaleIVA, TotaleIvato, NettoAPagare, Numerazione) VALUES (2, " &
                         Sql(dal.AddDays(4)) & ", 2017, 17, 'Müller GmbH', 42, '" & MARCA & "', 100, 22, 122, 122, '17/2017')")
            ' Purchase invoice of 61 gross, dated 10 March 2017, with the supplier's own number.
            Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, DataDocumento, AnnoDocumento, NumFattFornitore, RagSociale_Nominativo, IDAnagrafica, DescrizioneDoc, TotaleImponibile, TotaleIVA, TotaleIvato, NettoAPagare) VALUES (3, " &
                         Sql(dal.AddDays(9)) & ", 2017, 'A-55', 'Ricambi Srl', 7, '" & MARCA & "', 50, 11, 61, 61)")
            Using r As New RispostaAiMessaggi()
                ' The call returns without waiting for the window, which is then found among the
                ' open forms.
                ApriFormExportDatev(Nothing, 0)
                Dim f = Application.OpenForms.OfType(Of FrmEsportaDocXDatev)().Single()
                Try
                    f.dteDal.Value = dal
                    f.dteAl.Value = New Date(2017, 3, 31)
                    ' Both invoices fall in March 2017.
                    Assert.Equal(2, f.dgDocumenti.Rows.Count)
                    f.txtBerater.Text = "1001"
                    f.txtMandant.Text = "204"
                    f.chkSegnaEsportati.Checked = True
                    ' The dialog helper is started before the export button opens the save dialog,
                    ' so the file name is typed as soon as the dialog appears.
                    Dim timer = ScriviNelDialogoFile(f.SaveFileDialog1, file)
                    f.btnEsporta.PerformClick()
                    timer.Dispose()
                Finally
                    f.Close()
                End Try
                ' Only the completion message naming the file.
                Assert.Equal({"File DATEV creato in " & file}, r.Messaggi)
            End Using
            ' Read in code page 1252 so that the accented customer name compares as written.
            Dim righe = IO.File.ReadAllLines(file, Text.Encoding.GetEncoding(1252))
            ' The header comes first and must carry the two numbers typed above.
            Assert.StartsWith("""EXTF"";700;21;""Buchungsstapel"";13;", righe(0))
            Assert.Contains(";1001;204;20170101;", righe(0))
            ' Four lines: two lines before the bookings, then one booking per invoice.
            Assert.Equal(4, righe.Length)
            ' The sale is 122,00 with S, and the purchase on the last line is 61,00 with H.
            Assert.StartsWith("122,00;""S"";""EUR"";;;;10042;", righe(2))
            Assert.EndsWith(";0503;""17/2017"";"""";;""Müller GmbH""", righe(2))
            Assert.StartsWith("61,00;""H"";""EUR"";;;;70007;", righe(3))
            ' The export option marked both documents as exported.
            Assert.Equal(2, Banco.Conta("TabDocumenti", "DescrizioneDoc = '" & MARCA & "' AND Esportato = 1"))
        Finally
            Banco.Esegui("DELETE FROM TabDocumenti WHERE DescrizioneDoc = '" & MARCA & "'")
            If IO.File.Exists(file) Then IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>The window's number is the one of the archive: the numbering for sales, the supplier's for purchases.</summary>
    <Fact>
    Public Sub Datev_NumeroComeNellArchivio()
        Try
            ' Each string fills TipoDocumento, NumeroDocumento, NumSec, Numerazione and
            ' NumFattFornitore: a sale with a suffix, a credit note, and a type 10 document with a
            ' supplier number.
            For Each v In {"2, 1, 'B', '1/2016B', NULL", "12, 1, '', '1/2016', NULL", "10, 3, '', '3/2016', 'F-9'"}
                Banco.Esegui("INSERT INTO TabDocumenti (TipoDocumento, NumeroDocumento, NumSec, Numerazione, NumFattFornitore, DataDocumento, AnnoDocumento, RagSociale_Nominativo, IDAnagrafica, DescrizioneDoc, TotaleIvato) VALUES (" &
                             v & ", '2016-12-05', 2016, 'Numeri Srl', 5, '" & MARCA & "', 122)")
            Next
            ApriFormExportDatev(Nothing, 0)
            Dim f = Application.OpenForms.OfType(Of FrmEsportaDocXDatev)().Single()
            Try
                f.dteDal.Value = New Date(2016, 12, 1)
                f.dteAl.Value = New Date(2016, 12, 31)
                ' In insertion order, the sale and the credit note show their Numerazione, and the
                ' type 10 document shows the supplier's number.
                Assert.Equal({"1/2016B", "1/2016", "F-9"}, f.dgDocumenti.Rows.Cast(Of DataGridViewRow)().Select(Function(x) CStr(x.Cells("Documento").Value)))
            Finally
                f.Close()
            End Try
        Finally
            Banco.Esegui("DELETE FROM TabDocumenti WHERE DescrizioneDoc = '" & MARCA & "'")
        End Try
    End Sub

    ''' <summary>
    ''' The articles of a category whose description holds a text move to another category; the
    ''' others stay.
    ''' </summary>
    <Fact>
    Public Sub AggiornaCategorie_SpostaGliArticoliFiltrati()
        Try
            Banco.Esegui("INSERT INTO CATEGORIE (categoria) VALUES ('" & MARCA & " da')")
            Banco.Esegui("INSERT INTO CATEGORIE (categoria) VALUES ('" & MARCA & " a')")
            Dim idDa = CInt(Banco.Scalare("SELECT IDcategorie FROM CATEGORIE WHERE categoria = '" & MARCA & " da'"))
            Dim idA = CInt(Banco.Scalare("SELECT IDcategorie FROM CATEGORIE WHERE categoria = '" & MARCA & " a'"))
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione, IDcategorie) VALUES ('CONTUT1', '" & MARCA & " olio rosso', " & idDa & ")")
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione, IDcategorie) VALUES ('CONTUT2', '" & MARCA & " olio verde', " & idDa & ")")
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of FormAggCategorie)(
                    Sub() Call New FormAggCategorie().ShowDialog(),
                    Sub(f)
                        ' Only articles of the source category whose description contains 'rosso'
                        ' should move.
                        f.cmbCategoriaDa.SelectedValue = idDa
                        f.cmbCategoriaA.SelectedValue = idA
                        f.txtDescrizione.Text = "rosso"
                        f.btnAggiorna.PerformClick()
                        Assert.Equal("Articoli spostati: 1", f.lblConteggio.Text)
                    End Sub)
                ' Exactly one message box, answered Yes.
                Assert.Equal(1, r.Messaggi.Count)
            End Using
            ' The 'rosso' article moved and the 'verde' one stayed.
            Assert.Equal(idA, CInt(Banco.Scalare("SELECT IDcategorie FROM ARTICOLI WHERE CodiceArticolo = 'CONTUT1'")))
            Assert.Equal(idDa, CInt(Banco.Scalare("SELECT IDcategorie FROM ARTICOLI WHERE CodiceArticolo = 'CONTUT2'")))
        Finally
            Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo IN ('CONTUT1', 'CONTUT2')")
            Banco.Esegui("DELETE FROM CATEGORIE WHERE categoria LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' A VAT code replaced by another in articles (rate and gross purchase price) and in price
    ''' lists, keeping the net prices.
    ''' </summary>
    <Fact>
    Public Sub AggiornaAliquote_CodiceSostituitoConPrezziRicalcolati()
        Try
            ' Two test codes, at 21% and 23%.
            Dim id21 = CodiceIvaDiProva(21)
            Dim id23 = CodiceIvaDiProva(23)
            ' An article with net purchase price 100 and gross 121 at 21%.
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione, IDCodiceIva, AliquotaIva, PrezzoFornitore, PrezzoFornitoreIvato) VALUES ('CONTUT3', '" & MARCA & "', " & id21 & ", 21, 100, 121)")
            ' A price list row with net 200 and gross 242 at 21%.
            Banco.Esegui("INSERT INTO TabListiniPrezzi (CodiceArticolo, IDCodiceIva, AliquotaIva, Prezzo, PrezzoIvato) VALUES ('CONTUT3', " & id21 & ", 21, 200, 242)")
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of FormAggAliquote)(
                    Sub() Call New FormAggAliquote().ShowDialog(),
                    Sub(f)
                        f.cmbIvaAttuale.SelectedValue = id21
                        f.cmbIvaNuova.SelectedValue = id23
                        ' Keeping the net prices means the gross prices are recomputed at the new
                        ' rate.
                        f.opzMantieniNetti.Checked = True
                        f.btnAggiorna.PerformClick()
                    End Sub)
                ' The question, then at most the self-closing notice, which is kept with no text.
                Assert.StartsWith("Sostituire", r.Messaggi(0))
                ' Any later boxes must have empty text.
                Assert.Empty(r.Messaggi.Skip(1).Where(Function(m) m <> ""))
            End Using
            ' Worked: a net 100 at 23% gives a gross 123.
            Assert.Equal(1, Banco.Conta("ARTICOLI", "CodiceArticolo = 'CONTUT3' AND IDCodiceIva = " & id23 & " AND AliquotaIva = 23 AND PrezzoFornitoreIvato = 123"))
            ' Worked: a net 200 at 23% gives a gross 246, with the net 200 unchanged.
            Assert.Equal(1, Banco.Conta("TabListiniPrezzi", "CodiceArticolo = 'CONTUT3' AND IDCodiceIva = " & id23 & " AND Prezzo = 200 AND PrezzoIvato = 246"))
        Finally
            Banco.Esegui("DELETE FROM TabListiniPrezzi WHERE CodiceArticolo = 'CONTUT3'")
            Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo = 'CONTUT3'")
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' The tax code of a typed person (name with four consonants, woman, foreign birthplace too)
    ''' is computed and the checker accepts it; a wrong check character is refused.
    ''' </summary>
    <Fact>
    Public Sub CodiceFiscale_CalcolatoEAccettatoDalVerificatore()
        Using r As New RispostaAiMessaggi()
            ConFinestra(Of frmCodFiscale)(
                Sub() GeneraCodFiscale(New Form, Nothing, Nothing, Nothing, Nothing),
                Sub(f)
                    f.txtCognome.Text = "Rossi"
                    f.txtNome.Text = "Mario"
                    f.txtDataDiNascita.Text = "01/01/1980"
                    f.txtCercaXComune.Text = "Roma"
                    f.btnCalcola.PerformClick()
                    Assert.Equal("RSSMRA80A01H501U", f.txtCodiceFiscale.Text)
                    Assert.Equal("RSSMRA80A01H501U", Risposta)

                    ' The computed code must pass the program's own checker.
                    f.txtCodFIscDaControllare.Text = f.txtCodiceFiscale.Text
                    f.btnVerificaCF.PerformClick()
                    Assert.StartsWith("Codice fiscale corretto.", f.lblEsitoVerifica.Text)

                    f.txtCognome.Text = "De Luca"
                    f.txtNome.Text = "Gianfranca"
                    f.opzFemmina.Checked = True
                    f.txtDataDiNascita.Text = "15/07/1985"
                    ' The place box gets focus before its text changes, as it would when the user
                    ' types in it.
                    f.txtCercaXComune.Focus()
                    f.txtCercaXComune.Text = "Germania"
                    f.btnCalcola.PerformClick()
                    ' Only the first 15 characters are compared; the last is the check character,
                    ' which is tested separately below.
                    Assert.Equal("DLCGFR85L55Z112", f.txtCodiceFiscale.Text.Substring(0, 15))
                    f.txtCodFIscDaControllare.Text = f.txtCodiceFiscale.Text
                    f.btnVerificaCF.PerformClick()
                    ' The checker's report must include the sex and the place code.
                    Assert.Contains("F - luogo Z112", f.lblEsitoVerifica.Text)

                    ' The code from above with its last character changed, so only the check
                    ' character is wrong; the message must name the expected one.
                    f.txtCodFIscDaControllare.Text = "RSSMRA80A01H501A"
                    f.btnVerificaCF.PerformClick()
                    Assert.Equal("Il carattere di controllo non corrisponde (atteso U).", f.lblEsitoVerifica.Text)
                End Sub)
            Assert.Empty(r.Messaggi)
        End Using
    End Sub

    ''' <summary>
    ''' An e-mail to a customer picked from the address book, with the name put in the text,
    ''' leaves through the chosen account and reaches the SMTP server.
    ''' </summary>
    <Fact>
    Public Sub InvioEmail_AlClienteDallaRubrica()
        ' The folder the test searches for the received message: under OBVEVIK_DATA when set,
        ' otherwise the default data folder.
        Dim cartella = IO.Path.Combine(If(Environment.GetEnvironmentVariable("OBVEVIK_DATA"), "/tmp/obvevik-data"), "mail")
        ' A unique subject lets the test find its own message among any others in the folder.
        Dim oggetto = MARCA & " " & Guid.NewGuid().ToString("N")
        Try
            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale, DescrizioneNominativo, TipoContatto, Email) VALUES ('" & MARCA & " Verdi', '" & MARCA & " Verdi', 1, 'verdi@cliente.it')")
            ' An account on the local SMTP server, with no SSL, no credentials and a fixed Bcc
            ' address.
            Banco.Esegui("INSERT INTO TabServerEmail (DescrizioneAccount, ServerSMTP, PortaSMTP, EnableSSL, Credenziali, EmailMIttente, NomeMittente, DestinatariPredefinitiCcn, Predefinito) VALUES ('" &
                         MARCA & "', '127.0.0.1', '2525', 0, 0, 'officina@azienda.it', 'Officina', 'archivio@azienda.it', 0)")
            Dim idAccount = CInt(Banco.Scalare("SELECT IDServerPosta FROM TabServerEmail WHERE DescrizioneAccount = '" & MARCA & "'"))
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of frmInviaEmail)(
                    Sub() visInviaEmail(Nothing),
                    Sub(f)
                        f.cmbAccount.SelectedValue = idAccount
                        f.txtCcn.Text = "archivio@azienda.it"
                        f.btnRubrica.PerformClick()
                        f.txtCercaRubrica.Text = MARCA & " Verdi"
                        ' The search narrows the address book to the single test customer.
                        Assert.Equal(1, f.clbRubrica.Items.Count)
                        f.clbRubrica.SetItemChecked(0, True)
                        f.btnAggiungiDestinatari.PerformClick()
                        Assert.Equal("verdi@cliente.it", f.txtDestinatario.Text)
                        f.txtOggetto.Text = oggetto
                        ' #DestinatarioNome# is a placeholder the program replaces with the
                        ' recipient's name.
                        f.txtTesto.Text = "Gentile #DestinatarioNome#, la sua auto è pronta."
                        f.btnInvia.PerformClick()
                    End Sub)
                ' Only the confirmation that the message was sent.
                Assert.Equal({"Messaggio inviato."}, r.Messaggi)
            End Using
            Dim arrivati = IO.Directory.GetFiles(cartella).Where(Function(x) IO.File.ReadAllText(x).Contains(oggetto)).ToList()
            Assert.Single(arrivati)
            Dim posta = IO.File.ReadAllText(arrivati(0)).Replace(vbCrLf, vbLf)
            ' Deleted before the checks, so a failed assertion does not leave the file for the
            ' next run.
            IO.File.Delete(arrivati(0))
            ' Both the customer and the Bcc address must be among the envelope recipients.
            Assert.Contains("X-Envelope-To: <verdi@cliente.it>, <archivio@azienda.it>", posta)
            Assert.Contains("From: ""Officina"" <officina@azienda.it>", posta)
            ' The body starts after the first blank line and is Base64 of UTF-8 text. CR LF was
            ' turned into LF above, so the blank line is found as two LFs.
            Dim corpo = Text.Encoding.UTF8.GetString(Convert.FromBase64String(posta.Substring(posta.IndexOf(vbLf & vbLf)).Trim))
            Assert.Equal("Gentile " & MARCA & " Verdi, la sua auto è pronta.", corpo)
        Finally
            Banco.Esegui("DELETE FROM TabServerEmail WHERE DescrizioneAccount = '" & MARCA & "'")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE '" & MARCA & "%'")
        End Try
    End Sub

    ''' <summary>
    ''' An appointment of a resource is written to the planner and listed for its day; one that
    ''' overlaps it is written only if the user confirms.
    ''' </summary>
    <Fact>
    Public Sub Planning_AppuntamentoESovrapposizione()
        Try
            Banco.Esegui("INSERT INTO TabRisorsePlanning (NominativoRisorsa, Tipologia) VALUES ('" & MARCA & " ponte 1', 'Risorsa')")
            Dim idRisorsa = CInt(Banco.Scalare("SELECT ID FROM TabRisorsePlanning WHERE NominativoRisorsa = '" & MARCA & " ponte 1'"))
            Dim giorno = DataNow.Date.AddDays(3)
            ' No answers the overlap question, so the second appointment must not be written.
            Using r As New RispostaAiMessaggi(DialogResult.No)
                ConFinestra(Of frmPlanning)(
                    Sub()
                        Dim myform As New frmPlanning
                        myform.ShowDialog()
                    End Sub,
                    Sub(f)
                        ' The day view is set to the appointment's day.
                        f.calGiorno.SetDate(giorno)
                        f.opzGiorno.Checked = True
                        f.dteData.Value = giorno
                        f.dtpOraInizio.Value = giorno.AddHours(9)
                        f.dtpOraFine.Value = giorno.AddHours(10)
                        ModFinestreContabili.ScegliInCombo(f.cmbRisorsa, idRisorsa)
                        f.cmbAttivita.Text = MARCA & " tagliando"
                        f.btnSalva.PerformClick()
                        Assert.Equal(1, f.dgPlanning.Rows.Count)
                        ' The first appointment, 9:00 to 10:00, is listed for its day.
                        Assert.Equal("09:00", CStr(f.dgPlanning.Rows(0).Cells("OraInizio").Value))

                        ' 9:30 to 11:00 overlaps 9:00 to 10:00 on the same resource.
                        f.dtpOraInizio.Value = giorno.AddHours(9.5)
                        f.dtpOraFine.Value = giorno.AddHours(11)
                        ModFinestreContabili.ScegliInCombo(f.cmbRisorsa, idRisorsa)
                        f.cmbAttivita.Text = MARCA & " convergenza"
                        f.btnSalva.PerformClick()
                        ' Still one row, because the overlapping appointment was refused.
                        Assert.Equal(1, f.dgPlanning.Rows.Count)
                    End Sub)
                Assert.Single(r.Messaggi)
                ' The single message is the overlap question.
                Assert.Contains("già un appuntamento", r.Messaggi(0))
            End Using
            ' Only the first appointment is in the table.
            Assert.Equal(1, Banco.Conta("TabPlanning", "IDRisorsa = " & idRisorsa & " AND Data = " & Sql(giorno) & " AND OraInizio = '09:00' AND OraFine = '10:00' AND NomeRisorsa = '" & MARCA & " ponte 1'"))
        Finally
            Banco.Esegui("DELETE FROM TabPlanning WHERE NomeAttivitàEvento LIKE '" & MARCA & "%'")
            Banco.Esegui("DELETE FROM TabRisorsePlanning WHERE NominativoRisorsa LIKE '" & MARCA & "%'")
        End Try
    End Sub


    ''' <summary>
    ''' The accounting update of an archive made before the chart of accounts: the balance-sheet
    ''' levels and the default accounts are created, the old accounts used by journal entries move to
    ''' the new chart with the entries pointing at them, and the takings entries (old account marked
    ''' CORR) go to the default takings account with their mark. A second run changes nothing.
    ''' Runs in a database of its own, as the program does for the archive it opens.
    ''' </summary>
    <Fact>
    Public Sub AggiornamentoContabilita_MigraContiEPrimaNota()
        Const ARCHIVIO As String = "ObveVikTestContabilita"
        ' The current database name is saved here and put back in Finally, before the test
        ' database is dropped.
        Dim archivioPrima = DB_connessione.strNomeDBCorrente
        ' A database left over from an interrupted run is dropped first, so that CREATE does not
        ' fail.
        Banco.Esegui("IF DB_ID('" & ARCHIVIO & "') IS NOT NULL DROP DATABASE [" & ARCHIVIO & "]")
        Banco.Esegui("CREATE DATABASE [" & ARCHIVIO & "]")
        Try
            ' Switched before the tables are created, so the tables, the update and the checks
            ' below all work in the new archive.
            DB_connessione.strNomeDBCorrente = ARCHIVIO
            ' Minimal tables of an archive from before the chart of accounts, each with only a few
            ' columns.
            For Each tabella In {"Tab_TipoConto (IDTipoConto int NOT NULL PRIMARY KEY, Descrizione nvarchar(200) NULL, Tipologia nvarchar(20) NULL, CodContropartita nvarchar(20) NULL)",
                                 "TabPrimaNotaContabile (IDPrimaNotaContabile int IDENTITY(1,1) NOT NULL PRIMARY KEY, Operazione nvarchar(200) NULL, IDTipoConto int NULL)",
                                 "TabDocumenti_Dettaglio (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, IDTipoConto int NULL)",
                                 "TabRegFatturaPagamenti_Dettaglio (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, IDTipoConto int NULL)",
                                 "TAB_PARAMETRI (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, IDContoAcq int NULL, IDContoVend int NULL)",
                                 "TabBanche (IDBanca int IDENTITY(1,1) NOT NULL PRIMARY KEY, NomeBanca nvarchar(100) NULL)",
                                 "TabCodificaFattPA (ID int IDENTITY(1,1) NOT NULL PRIMARY KEY, Codifica nvarchar(50) NULL, Descrizione nvarchar(300) NULL, TipoCodifica nvarchar(50) NULL)",
                                 "ARTICOLI (IDArticolo int IDENTITY(1,1) NOT NULL PRIMARY KEY, IDContoAcquisti int NULL, IDContoVendita int NULL)",
                                 "TabTaglie (IDTaglia int IDENTITY(1,1) NOT NULL PRIMARY KEY)"}
                Banco.Esegui("CREATE TABLE " & tabella)
            Next
            ' Old account 1 is the takings account, marked CORR; old account 2 is a cost.
            Banco.Esegui("INSERT INTO Tab_TipoConto VALUES (1, 'Incassi giornalieri', 'Ricavo', 'CORR')")
            Banco.Esegui("INSERT INTO Tab_TipoConto VALUES (2, 'Gasolio furgone', 'Costo', '')")
            Banco.Esegui("INSERT INTO TabPrimaNotaContabile (Operazione, IDTipoConto) VALUES ('incasso', 1)")
            Banco.Esegui("INSERT INTO TabPrimaNotaContabile (Operazione, IDTipoConto) VALUES ('rifornimento', 2)")
            ' The purchase account parameter starts at 0; the check below expects the update to
            ' set it to the id of 'Acquisto Merci'.
            Banco.Esegui("INSERT INTO TAB_PARAMETRI (IDContoAcq) VALUES (0)")

            ' Run twice: every check must hold after the first run and again after the second, so
            ' repeating the update must not add, move or duplicate anything.
            For volta = 1 To 2
                Dim aggiornamento As New ClScrittureContabili
                aggiornamento.Update_Contabilità()

                Assert.Equal(13, Banco.Conta("PianoConti_B"))
                Assert.Equal(200, Banco.Conta("PianoConti_D"))
                ' Both old accounts are kept in Tab_TipoContoOld.
                Assert.Equal(2, Banco.Conta("Tab_TipoContoOld"))
                ' No account keeps the CORR mark after the migration.
                Assert.Equal(0, Banco.Conta("Tab_TipoConto", "CodContropartita = 'CORR'"))
                ' The cost account has moved to the new chart, keeps its old id in IDTipoContoOld
                ' and sits in the income-statement section.
                Dim gasolio = CInt(Banco.Scalare("SELECT IDTipoConto FROM Tab_TipoConto WHERE IDTipoContoOld = 2 AND Descrizione = 'Gasolio furgone' AND Tipologia = 'Costo' AND SezioneBilancio = 'Economico'"))
                ' Its journal entry now points at the new id and has an empty mark.
                Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Operazione = 'rifornimento' AND IDTipoConto = " & gasolio & " AND CodContropartita = ''"))
                Dim corrispettivi = cl.idCorrispettiviVenditaPredef()
                Assert.NotEqual(0, corrispettivi)
                ' The takings entry points at the default takings account and keeps CORR on the
                ' entry itself.
                Assert.Equal(1, Banco.Conta("TabPrimaNotaContabile", "Operazione = 'incasso' AND IDTipoConto = " & corrispettivi & " AND CodContropartita = 'CORR'"))
                Assert.Equal(1, Banco.Conta("TabContiPredefiniti", "OperazioneAssociata = 'Corrispettivi di vendita'"))
                Assert.Equal(CInt(Banco.Scalare("SELECT IDTipoConto FROM Tab_TipoConto WHERE Descrizione = 'Acquisto Merci'")), CInt(Banco.Scalare("SELECT IDContoAcq FROM TAB_PARAMETRI")))
                ' In LIKE, '_' matches any one character.
                Assert.Equal(2, Banco.Conta("Tab_TipoConto", "Tipologia = 'Attività' AND (Descrizione = 'Debitori diversi' OR Descrizione LIKE 'Erario c_ritenute subite')"))
            Next
        Finally
            DB_connessione.strNomeDBCorrente = archivioPrima
            Banco.Esegui("DROP DATABASE [" & ARCHIVIO & "]")
        End Try
    End Sub

    ''' <summary>An agent's commission on a taxable total over a million is right to the cent.</summary>
    <Fact>
    Public Sub Provvigioni_CalcoloAlCentesimo()
        ' Worked: 10% of 1,234,567.89 is 123,456.789, which rounds to 123,456.79.
        Assert.Equal(123456.79D, ModSQL_ElencoProvvigioni.CalcTotProvvigione(1234567.89D, 10))
    End Sub

End Class
