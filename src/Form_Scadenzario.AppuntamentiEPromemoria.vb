Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class Form_Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Form_DDTFornitori instance is created before the privilege check, but it is only
    ''' configured and shown when VerificaPrivilegiAperturaDocVendita returns True.
    ''' </summary>
    Public Sub _ApriDDTDaFornitore(ByVal frm As System.Windows.Forms.Form, ByVal intIDBollaFornitori As Integer, ByVal intIDTipoDoc As Integer)
        Dim FornFattAcquisto As New Form_DDTFornitori
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            FornFattAcquisto.Owner = frm
            FornFattAcquisto.Registra = False
            ' Keep this call order: the document type is set and the fields are cleared before
            ' SQLVIsualizzaDocumento loads the record.
            FornFattAcquisto.TipoDoc(intIDTipoDoc)
            FornFattAcquisto.Text = My.Application.Info.Title & " - Registraz. D.D.T. di acquisto da Fornitore - Anno:" & DataNow.Year
            FornFattAcquisto.PulisciCampi()
            FornFattAcquisto.SQLVIsualizzaDocumento(intIDBollaFornitori)
            FornFattAcquisto.TabControl1.SelectedIndex = 3
            FornFattAcquisto.btnNuovo.Visible = False
            FornFattAcquisto.Show()
        End If
    End Sub
    ''' <summary>
    ''' Same flow as _ApriDDTDaFornitore, except that PopolaComboBox is also called, and it runs
    ''' before the fields are cleared and the document is loaded.
    ''' </summary>
    Public Sub _ApriFatturaFornitore(ByVal frm As System.Windows.Forms.Form, ByVal intIDRegFatt As Integer, ByVal intIDTipoDoc As Integer)
        Dim FornFattAcquisto As New Form_RegFatture
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            FornFattAcquisto.Owner = frm
            FornFattAcquisto.TipoDoc(intIDTipoDoc)
            FornFattAcquisto.PopolaComboBox()
            FornFattAcquisto.PulisciCampi()
            FornFattAcquisto.SQLVIsualizzaDocumento(intIDRegFatt, False)
            FornFattAcquisto.TabControl1.SelectedIndex = 1
            FornFattAcquisto.btnNuovo.Visible = False
            FornFattAcquisto.Show()
        End If
    End Sub
    ''' <summary>
    ''' The credit-note form is created inside the privilege check, so nothing is instantiated when
    ''' the check fails.
    ''' </summary>
    Public Sub _ApriRegNotaAccFornitore(ByVal frm As System.Windows.Forms.Form, ByVal intIDRegNC As Integer, ByVal intIDTipoDoc As Integer)
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = True Then
            Dim NotaCredito As New Form_RegNCreditoForn
            NotaCredito.Owner = frm
            NotaCredito.TipoDoc(intIDTipoDoc)
            NotaCredito.PopolaComboBox()
            NotaCredito.PulisciCampi()
            NotaCredito.VIsualizzaDocumento(intIDRegNC, False)
            NotaCredito.TabSchede.SelectedIndex = 1
            NotaCredito.btnNuovo.Visible = False
            NotaCredito.Show()
        End If
    End Sub
    ''' <summary>
    ''' Walks dsPlan row by row, keeps only appointments whose Data falls between today and today
    ''' plus NumGiorniPreavvisoScadenze, numbers the kept ones and adds each to dgPlanning through
    ''' InseriscScadAppuntamentoInGrid.
    ''' </summary>
    Public Sub Scad_Appuntamenti()
        Dim strNomeAttivitàEvento As String
        Dim strNomeRisorsa As String
        Dim strNominativo As String
        Dim strDurata As String
        Dim strDescrAttivitàDaSvolgere As String
        Dim TotRecord As Integer
        Dim dteData_app As System.Nullable(Of DateTime)
        Dim intIDRisorsa As System.Nullable(Of Integer)
        Dim intID_Cliente As Integer
        Dim NumGGAllaScad As Integer
        Dim intIDPlanning As Integer
        Dim strDatiAppunt As String
        ' Clearing first means repeated calls rebuild the grid instead of appending to it; when
        ' dsPlan is Nothing or has no tables, the grid stays empty with no placeholder row.
        dgPlanning.Rows.Clear()
        TotRecord = 0
        If dsPlan IsNot Nothing AndAlso dsPlan.Tables.Count <> 0 Then
            For i As Integer = 0 To dsPlan.Tables(0).Rows.Count - 1
                With dsPlan.Tables(0).Rows(i)
                    ' Rows with a null Data are skipped entirely and do not use up an appointment
                    ' number.
                    dteData_app = ToNullableDate(.Item("Data"))
                    If dteData_app.HasValue Then
                        intIDPlanning = Convert.ToInt32(.Item("IDPlanning"))
                        ' Convert.ToInt32 throws on DBNull, so IDPlanning and IDRisorsa must be
                        ' non-null for every dated row.
                        intIDRisorsa = Convert.ToInt32(.Item("IDRisorsa"))
                        strNominativo = SafeText(.Item("Cliente")).Trim
                        strNomeAttivitàEvento = SafeText(.Item("NomeAttivitàEvento")).Trim
                        strNomeRisorsa = SafeText(.Item("NomeRisorsa")).Trim
                        ' Builds the time range shown in the description, for example "09:00 -
                        ' 10:00" when OraInizio is "09:00" and OraFine is "10:00".
                        strDurata = SafeText(.Item("OraInizio")).Trim & " - " & SafeText(.Item("OraFine")).Trim
                        If Len2(.Item("DescrAttivitàDaSvolgere")) <> 0 Then
                            strDescrAttivitàDaSvolgere = SafeText(.Item("DescrAttivitàDaSvolgere")).Trim
                        End If
                        strDatiAppunt = "Orario: " & strDurata & vbNewLine & "Cliente: " & strNominativo & vbNewLine & strNomeAttivitàEvento & vbNewLine & "Nome Risorsa: " & strNomeRisorsa
                        ' Whole days from today to the appointment, for example today the 10th and
                        ' Data the 13th gives 3, while Data the 9th gives -1.
                        NumGGAllaScad = DateDiff(DateInterval.Day, dteDataCorrente.Date, dteData_app.Value.Date)
                        ' The window is inclusive at both ends and there is no overdue option
                        ' here, so past appointments never appear; with a notice of 7, day counts
                        ' 0 through 7 are kept.
                        If NumGGAllaScad >= 0 AndAlso NumGGAllaScad <= NumGiorniPreavvisoScadenze Then
                            ' TotRecord only counts rows that pass the filter, so the labels stay
                            ' consecutive ("Appuntamento n° 1", "n° 2", and so on) even when
                            ' source rows are skipped.
                            TotRecord = TotRecord + 1
                            InseriscScadAppuntamentoInGrid("Appuntamento n° " & TotRecord, dteData_app, intIDPlanning, intID_Cliente, NumGGAllaScad, strDatiAppunt)
                        End If
                    End If
                End With
            Next
            ' When nothing qualified, a single placeholder row is shown; wrapping and auto-sizing
            ' are switched off so that the row keeps the height given below.
            If dgPlanning.RowCount = 0 Then
                dgPlanning.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                dgPlanning.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                ' RowTemplate applies only to rows added after it is set, so it must come before
                ' Rows.Add; this makes the placeholder row as tall as the whole grid.
                dgPlanning.RowTemplate.Height = dgPlanning.Height
                Dim iRow As Integer
                iRow = dgPlanning.RowCount
                dgPlanning.Rows.Add()
                dgPlanning.Item("Descrizione_PL", iRow).Value = "...nessun appuntamento"
                dgPlanning.Refresh()
                Exit Sub
            Else
                ' Restores auto-sizing and wrapping, because a previous empty load may have
                ' switched them off, and the multi-line descriptions need both to be fully
                ' visible.
                dgPlanning.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
                dgPlanning.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends one appointment row; whatever reads the row later relies on the TipoScadenza_PL and
    ''' IDAppuntamento_PL values written here.
    ''' </summary>
    Public Sub InseriscScadAppuntamentoInGrid(ByVal strTipoScadenza As String, ByVal dataScad As System.Nullable(Of DateTime), ByVal intIDAppuntamento As Integer, ByVal intID_Cliente As Integer, ByVal NumGGAllaScad As Integer, ByVal strDatiAppunt As String)
        Dim iRow As Integer
        Dim strDescrizione As String = strTipoScadenza & vbNewLine & strDatiAppunt
        ' Reading RowCount before Rows.Add gives the index of the new row only while the grid has
        ' no user new-row; otherwise the values would land on the wrong row.
        iRow = dgPlanning.RowCount
        dgPlanning.Rows.Add()
        ' IDDocumento_PL is always 0 for appointments; the string "ScadenzeAppuntamenti" is what
        ' marks the row's kind, and IDAppuntamento_PL receives the IDPlanning value.
        dgPlanning.Item("IDDocumento_PL", iRow).Value = 0
        dgPlanning.Item("Descrizione_PL", iRow).Value = strDescrizione
        dgPlanning.Item("DataScadenza_PL", iRow).Value = DbDateValue(dataScad)
        dgPlanning.Item("IDAnagrafica_PL", iRow).Value = intID_Cliente
        dgPlanning.Item("NGiorniScad_PL", iRow).Value = NumGGAllaScad
        dgPlanning.Item("TipoScadenza_PL", iRow).Value = "ScadenzeAppuntamenti"
        dgPlanning.Item("IDAppuntamento_PL", iRow).Value = intIDAppuntamento
        dgPlanning.Refresh()
    End Sub
    ''' <summary>
    ''' Builds dgPromemoria from dsProme; each reminder is either shown from its reminder date
    ''' onward (flagged) or only within the notice window before it, and its text includes the row
    ''' balance and the customer-wide balance.
    ''' </summary>
    Public Sub Promemoria()
        Dim NumGGAllaScad As Integer
        Dim strPromemoria As String
        Dim strNominativo As String
        Dim intIDConto As Integer
        Dim intIDAnagrafica As Integer
        Dim dataPromemoria As System.Nullable(Of DateTime)
        Dim dataScadenza As System.Nullable(Of DateTime)
        Dim TotSaldo As Decimal
        Dim TotAcquisto As Decimal
        Dim MostraDataPromemoriaDopoScadenza As Boolean
        Dim TotResiduo_str As String
        Dim Tot_Saldo_str As String
        Dim strDescrizione As String
        dgPromemoria.Rows.Clear()
        If dsProme IsNot Nothing AndAlso dsProme.Tables.Count <> 0 Then
            For i As Integer = 0 To dsProme.Tables(0).Rows.Count - 1
                With dsProme.Tables(0).Rows(i)
                    ' DataAvvisoPromemoria decides whether the row is shown at all, while Data
                    ' only feeds the "Promemoria del" text and may be null.
                    dataPromemoria = ToNullableDate(.Item("DataAvvisoPromemoria"))
                    dataScadenza = ToNullableDate(.Item("Data"))
                    If dataPromemoria.HasValue Then
                        ' IDConto, IDAnagrafica, TotSaldato and TotAcquistato are converted
                        ' without DBNull checks, so a null in any of them throws and stops the
                        ' loop.
                        intIDConto = Convert.ToInt32(.Item("IDConto"))
                        intIDAnagrafica = Convert.ToInt32(.Item("IDAnagrafica"))
                        strNominativo = SafeText(.Item("Nominativo")).Trim
                        strPromemoria = SafeText(.Item("Descrizione")).Trim
                        TotSaldo = Convert.ToDecimal(.Item("TotSaldato"))
                        TotAcquisto = Convert.ToDecimal(.Item("TotAcquistato"))
                        ' A null flag is treated as False, which puts the row under the
                        ' notice-window rule.
                        If .Item("MostraOltrelaScadenza") Is DBNull.Value Then
                            MostraDataPromemoriaDopoScadenza = False
                        Else
                            MostraDataPromemoriaDopoScadenza = Convert.ToBoolean(.Item("MostraOltrelaScadenza"))
                        End If
                        NumGGAllaScad = DateDiff(DateInterval.Day, dteDataCorrente.Date, dataPromemoria.Value.Date)
                        ' Flagged reminders show only when the count is zero or less: a reminder
                        ' date two days ahead gives 2 and is hidden, today gives 0, and thirty
                        ' days ago gives -30, both of which are shown.
                        If MostraDataPromemoriaDopoScadenza = True Then
                            If NumGGAllaScad <= 0 Then
                                ' This must run before TotAcquisto is overwritten below, because
                                ' it uses this row's own totals; for example TotSaldo 30 and
                                ' TotAcquisto 100 give (30 - 100) * -1 = 70 still owed.
                                Tot_Saldo_str = Format(((TotSaldo - TotAcquisto) * -1), RicavaFormattazioneNumeri(2, _TipoValuta()))
                                ' TotAcquisto is reused to hold the sum over every
                                ' TabPromemoriaConti row of this IDAnagrafica; ISNULL makes a
                                ' customer with no rows produce 0 rather than null.
                                TotAcquisto = cl._sqlScalar_dbl("SELECT ISNULL(SUM(TotAcquistato), 0) AS TotAcquistato FROM TabPromemoriaConti WHERE IDAnagrafica = " & intIDAnagrafica)
                                ' Customer-wide residual, with the same sign flip: a total of 50
                                ' paid against 200 purchased formats as 150.
                                TotResiduo_str = Format(((CDec(cl._sqlScalar_dbl("SELECT ISNULL(SUM(TotSaldato), 0) AS TotSaldato FROM TabPromemoriaConti WHERE IDAnagrafica = " & intIDAnagrafica)) - TotAcquisto) * -1), RicavaFormattazioneNumeri(2, _TipoValuta()))
                                strDescrizione = "Promemoria del: " & DataPerDescrizione(dataScadenza) & vbNewLine & strPromemoria & vbNewLine & "Da Saldare: " & Tot_Saldo_str & " - Residuo Totale: " & TotResiduo_str & vbNewLine & "Nominativo: " & strNominativo
                                InseriscPromemoria("Promemoria", dataPromemoria, intIDConto, intIDAnagrafica, NumGGAllaScad, strDescrizione, MostraDataPromemoriaDopoScadenza)
                            End If
                        Else
                            ' Unflagged reminders use the same inclusive 0 to
                            ' NumGiorniPreavvisoScadenze window as appointments; the body repeats
                            ' the flagged branch, so keep the two in step.
                            If NumGGAllaScad >= 0 AndAlso (NumGGAllaScad <= NumGiorniPreavvisoScadenze) Then
                                Tot_Saldo_str = Format(((TotSaldo - TotAcquisto) * -1), RicavaFormattazioneNumeri(2, _TipoValuta()))
                                TotAcquisto = cl._sqlScalar_dbl("SELECT ISNULL(SUM(TotAcquistato), 0) AS TotAcquistato FROM TabPromemoriaConti WHERE IDAnagrafica = " & intIDAnagrafica)
                                TotResiduo_str = Format(((CDec(cl._sqlScalar_dbl("SELECT ISNULL(SUM(TotSaldato), 0) AS TotSaldato FROM TabPromemoriaConti WHERE IDAnagrafica = " & intIDAnagrafica)) - TotAcquisto) * -1), RicavaFormattazioneNumeri(2, _TipoValuta()))
                                strDescrizione = "Promemoria del: " & DataPerDescrizione(dataScadenza) & vbNewLine & strPromemoria & vbNewLine & "Da Saldare: " & Tot_Saldo_str & " - Residuo Totale: " & TotResiduo_str & vbNewLine & "Nominativo: " & strNominativo
                                InseriscPromemoria("Promemoria", dataPromemoria, intIDConto, intIDAnagrafica, NumGGAllaScad, strDescrizione, MostraDataPromemoriaDopoScadenza)
                            End If
                        End If
                    End If
                End With
            Next
            ' Empty result: shows a full-height placeholder row and hides the checkbox column so
            ' that no unchecked box appears beside the placeholder text.
            If dgPromemoria.RowCount = 0 Then
                dgPromemoria.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                dgPromemoria.DefaultCellStyle.WrapMode = DataGridViewTriState.[False]
                dgPromemoria.RowTemplate.Height = dgPromemoria.Height
                Dim iRow As Integer
                iRow = dgPromemoria.RowCount
                dgPromemoria.Rows.Add()
                dgPromemoria.Item("Descrizione_PR", iRow).Value = "...nessun promemoria"
                dgPromemoria.Columns("colMostraDopoLaScadenza").Visible = False
                dgPromemoria.Refresh()
                Exit Sub
            Else
                dgPromemoria.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
                dgPromemoria.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends one reminder row; intIDConto is stored in the IDAppuntamento_PR column and the
    ''' IDAnagrafica goes in IDAnagrafica_PR.
    ''' </summary>
    Public Sub InseriscPromemoria(ByVal strTipoScadenza As String, ByVal dataPromemoria As System.Nullable(Of DateTime), ByVal intIDConto As Integer, ByVal intIDAnagrafica As Integer, ByVal NumGGAllaScad As Integer, ByVal strPromemoria As String, ByVal bitMostraOltreScadenza As Boolean)
        Dim iRow As Integer
        ' Re-shows the checkbox column, which a previous empty load may have hidden.
        dgPromemoria.Columns("colMostraDopoLaScadenza").Visible = True
        iRow = dgPromemoria.RowCount
        dgPromemoria.Rows.Add()
        dgPromemoria.Item("IDDocumento_PR", iRow).Value = 0
        dgPromemoria.Item("Descrizione_PR", iRow).Value = strPromemoria
        dgPromemoria.Item("DataScadenza_PR", iRow).Value = DbDateValue(dataPromemoria)
        dgPromemoria.Item("IDAnagrafica_PR", iRow).Value = intIDAnagrafica
        dgPromemoria.Item("NGiorniScad_PR", iRow).Value = NumGGAllaScad
        dgPromemoria.Item("TipoScadenza_PR", iRow).Value = "Promemoria"
        dgPromemoria.Item("IDAppuntamento_PR", iRow).Value = intIDConto
        dgPromemoria.Item("colMostraDopoLaScadenza", iRow).Value = bitMostraOltreScadenza
        dgPromemoria.Refresh()
    End Sub

    ''' <summary>
    ''' Binds dgAssegniEntrata to incoming cheques not yet cashed, summed per customer, payment type
    ''' and deposit date, and limited to cheques due up to NumGiorniPreavvisoScadenze days ahead.
    ''' </summary>
    Public Sub FiltraAssegniRaggruppatiEntrata()
        Dim sql_AssegniEntrata As String = ""
        Try
            Dim dateCondition As String = SqlDateLiteral(dteDataCorrente.Date)
            Dim mostraScaduti As String = ""

            ' With NumGiorniPreavvisoScadenze at 10, a cheque dated 4 days ago gives DATEDIFF -4,
            ' which passes the upper bound; this extra clause then removes it because -4 is below
            ' 0.
            If visAssegniScaduti.Checked = False Then
                mostraScaduti = " AND DATEDIFF(day, " & dateCondition & ", TabPagamenti.DataVersamentoAssegno) >= 0 "
            End If
            ' The INNER JOIN drops payments that have no matching TabDocumenti row, and a null
            ' DataVersamentoAssegno makes DATEDIFF null, so the HAVING test excludes that group.
            sql_AssegniEntrata = "SELECT TabPagamenti.IDAnagrafica, TabPagamenti.RagSociale_Nominativo, SUM(TabPagamenti.ImportoRata) AS ImportoRata, " &
                                 "TabPagamenti.TipoPagamento, TabPagamenti.AssegnoIncassato, TabPagamenti.DataVersamentoAssegno FROM TabPagamenti INNER JOIN " &
                                 "TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento WHERE TabPagamenti.AssegnoIncassato = 0 AND " &
                                 "TabPagamenti.Entrata = 1 AND TabPagamenti.TipoPagamento IN (N'Assegno', N'Assegno circolare') AND " &
                                 "LEN(TabPagamenti.TipoPagamento) <> 0 GROUP BY TabPagamenti.IDAnagrafica, TabPagamenti.RagSociale_Nominativo, TabPagamenti.TipoPagamento, " &
                                 "TabPagamenti.DataVersamentoAssegno, TabPagamenti.AssegnoIncassato HAVING DATEDIFF(day, " & dateCondition & ", TabPagamenti.DataVersamentoAssegno) " &
                                 "<= " & NumGiorniPreavvisoScadenze & mostraScaduti &
                                 " ORDER BY TabPagamenti.DataVersamentoAssegno"

            Dim Pagamenti_Ds As DataSet = cl._DataSet(sql_AssegniEntrata, "TabPagamenti")
            ' With column generation off, only the designer columns are shown, and their
            ' DataPropertyName values must match the aliases selected here, such as ImportoRata.
            Me.dgAssegniEntrata.AutoGenerateColumns = False
            Me.dgAssegniEntrata.DataSource = Pagamenti_Ds
            ' DataMember must equal the table name "TabPagamenti" given when the DataSet is built,
            ' or the grid binds to nothing.
            Me.dgAssegniEntrata.DataMember = "TabPagamenti"
        Catch ex As Exception
            ' On failure, the message shows the SQL that was built, and the grid keeps whatever
            ' binding it had before.
            MessageBox.Show("Errore in FiltraAssegniRaggruppatiEntrata:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql_AssegniEntrata)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of FiltraAssegniRaggruppatiEntrata filtered on Uscita = 1 instead of Entrata = 1;
    ''' changes to one query normally belong in both.
    ''' </summary>
    Public Sub FiltraAssegniRaggruppatiUscita()


        Dim sql_AssegniUscita As String = ""
        Try
            Dim dateCondition As String = SqlDateLiteral(dteDataCorrente.Date)
            Dim mostraScaduti As String = ""

            If visAssegniScaduti.Checked = False Then
                mostraScaduti = " AND DATEDIFF(day, " & dateCondition & ", TabPagamenti.DataVersamentoAssegno) >= 0 "
            End If
            sql_AssegniUscita = "SELECT TabPagamenti.IDAnagrafica, TabPagamenti.RagSociale_Nominativo, SUM(TabPagamenti.ImportoRata) AS ImportoRata, " &
                                 "TabPagamenti.TipoPagamento, TabPagamenti.AssegnoIncassato, TabPagamenti.DataVersamentoAssegno FROM TabPagamenti INNER JOIN " &
                                 "TabDocumenti ON TabPagamenti.IDDocumento = TabDocumenti.IDDocumento WHERE TabPagamenti.AssegnoIncassato = 0 AND " &
                                 "TabPagamenti.Uscita = 1 AND TabPagamenti.TipoPagamento IN (N'Assegno', N'Assegno circolare') AND " &
                                 "LEN(TabPagamenti.TipoPagamento) <> 0 GROUP BY TabPagamenti.IDAnagrafica, TabPagamenti.RagSociale_Nominativo, TabPagamenti.TipoPagamento, " &
                                 "TabPagamenti.DataVersamentoAssegno, TabPagamenti.AssegnoIncassato HAVING DATEDIFF(day, " & dateCondition & ", TabPagamenti.DataVersamentoAssegno) " &
                                 "<= " & NumGiorniPreavvisoScadenze & mostraScaduti &
                                 " ORDER BY TabPagamenti.DataVersamentoAssegno"

            Dim Pagamenti_Ds As DataSet = cl._DataSet(sql_AssegniUscita, "TabPagamenti")
            Me.dgAssegniUscita.AutoGenerateColumns = False
            Me.dgAssegniUscita.DataSource = Pagamenti_Ds
            Me.dgAssegniUscita.DataMember = "TabPagamenti"
        Catch ex As Exception
            MessageBox.Show("Errore in FiltraAssegniRaggruppatiUscita:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql_AssegniUscita)
        End Try
    End Sub
    ''' <summary>
    ''' Returns rather than binds a DataSet of uncashed outgoing amounts per DataVersamentoAssegno;
    ''' unlike the grid queries, it has no join to TabDocumenti and no TipoPagamento filter, and it
    ''' returns Nothing on error, so callers must test the result.
    ''' </summary>
    Public Function DS_Scad_AssegniRaggruppatoUscita(ByVal raggruppaNominativo As String) As DataSet
        Dim sql_AssegniUscita As String = ""
        Try
            Dim dateCondition As String = SqlDateLiteral(dteDataCorrente.Date)
            Dim stringa_padre_select As String = ""
            Dim stringa_padre_group As String = ""
            ' Only the exact string "per_nominativo" adds IDAnagrafica and RagSociale_Nominativo
            ' to the SELECT and GROUP BY; any other value sums all customers together for each
            ' date.
            If raggruppaNominativo = "per_nominativo" Then
                stringa_padre_select = ", IDAnagrafica, RagSociale_Nominativo "
                stringa_padre_group = ", IDAnagrafica, RagSociale_Nominativo "
            End If
            Dim mostraScaduti As String = ""

            If visAssegniScaduti.Checked = False Then
                mostraScaduti = " AND DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) >= 0 "
            End If

            ' DiffDate gives each group's days to deposit, for example a cheque date three days
            ' after dteDataCorrente yields 3; the same expression drives the HAVING bounds.
            sql_AssegniUscita = "SELECT DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) AS DiffDate, SUM(ImportoRata) AS ImportoRata, " &
                                "DataVersamentoAssegno, Uscita " & stringa_padre_select &
                                "FROM TabPagamenti WHERE IDPagamento > 0 AND Uscita = 1 AND AssegnoIncassato = 0 GROUP BY " &
                                "DataVersamentoAssegno, Uscita " & stringa_padre_group &
                                "HAVING DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) <= " & NumGiorniPreavvisoScadenze & mostraScaduti &
                                " ORDER BY DataVersamentoAssegno"

            Return cl._DataSet(sql_AssegniUscita, "TabPagamenti")
        Catch ex As Exception
            MessageBox.Show("Errore in DS_Scad_AssegniRaggruppatoUscita:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql_AssegniUscita)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Incoming counterpart of DS_Scad_AssegniRaggruppatoUscita, with the same grouping switch, the
    ''' same filters and the same Nothing on error.
    ''' </summary>
    Public Function DS_Scad_AssegniRaggruppatoEntrata(ByVal raggruppaNominativo As String) As DataSet
        Dim sql_AssegniEntrata As String = ""
        Try
            Dim dateCondition As String = SqlDateLiteral(dteDataCorrente.Date)
            Dim stringa_padre_select As String = ""
            Dim stringa_padre_group As String = ""
            If raggruppaNominativo = "per_nominativo" Then
                stringa_padre_select = ", IDAnagrafica, RagSociale_Nominativo "
                stringa_padre_group = ", IDAnagrafica, RagSociale_Nominativo "
            End If
            Dim mostraScaduti As String = ""

            If visAssegniScaduti.Checked = False Then
                mostraScaduti = " AND DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) >= 0 "
            End If

            sql_AssegniEntrata = "SELECT DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) AS DiffDate, SUM(ImportoRata) AS ImportoRata, " &
                                 "DataVersamentoAssegno, Entrata " & stringa_padre_select &
                                 "FROM TabPagamenti WHERE IDPagamento > 0 AND Entrata = 1 AND AssegnoIncassato = 0 GROUP BY " &
                                 "DataVersamentoAssegno, Entrata " & stringa_padre_group &
                                 "HAVING DATEDIFF(day, " & dateCondition & ", DataVersamentoAssegno) <= " & NumGiorniPreavvisoScadenze & mostraScaduti &
                                 " ORDER BY DataVersamentoAssegno"

            Return cl._DataSet(sql_AssegniEntrata, "TabPagamenti")
        Catch ex As Exception
            MessageBox.Show("Errore in DS_Scad_AssegniRaggruppatoEntrata:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql_AssegniEntrata)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same shape as the cheque datasets, but it works on unpaid outgoing instalments (Saldato = 0)
    ''' keyed on DataScadenzaRata, and it reads visScadenzeScadute instead of visAssegniScaduti.
    ''' </summary>
    Public Function SQL_DSTabPagamentiRaggruppatoUscita(ByVal raggruppaNominativo As String) As DataSet
        Dim sqlTabPagamenti As String = ""
        Try
            Dim dateCondition As String = SqlDateLiteral(dteDataCorrente.Date)
            Dim stringa_padre_select As String = ""
            Dim stringa_padre_group As String = ""
            If raggruppaNominativo = "per_nominativo" Then
                stringa_padre_select = ", IDAnagrafica, RagSociale_Nominativo "
                stringa_padre_group = ", IDAnagrafica, RagSociale_Nominativo "
            End If
            Dim visScadenzeScaduteFiltro As String = ""

            ' When unchecked, instalments already past DataScadenzaRata are cut off with the same
            ' lower bound of zero days.
            If Me.visScadenzeScadute.Checked = False Then
                visScadenzeScaduteFiltro = " AND DATEDIFF(day, " & dateCondition & ", DataScadenzaRata) >= 0 "
            End If

            sqlTabPagamenti = "SELECT DATEDIFF(day, " & dateCondition & ", DataScadenzaRata) AS DiffDate, SUM(ImportoRata) AS ImportoRata, " &
                                 "DataScadenzaRata, Uscita " & stringa_padre_select &
                                 "FROM TabPagamenti WHERE IDPagamento > 0 AND Uscita = 1 AND Saldato = 0 GROUP BY " &
                                 "DataScadenzaRata, Uscita " & stringa_padre_group &
                                 "HAVING DATEDIFF(day, " & dateCondition & ", DataScadenzaRata) <= " & NumGiorniPreavvisoScadenze & visScadenzeScaduteFiltro &
                                 " ORDER BY DataScadenzaRata"

            Return cl._DataSet(sqlTabPagamenti, "TabPagamenti")
        Catch ex As Exception
            MessageBox.Show("Errore in SQL_DSTabPagamentiRaggruppatoUscita:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sqlTabPagamenti)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Identifies the clicked item only by its node text, first as a reminder customer when the Tag
    ''' is "Promemoria", then as a document description.
    ''' </summary>
    Private Sub TreeView2_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewFatture.NodeMouseDoubleClick
        Dim tipoDoc As Object
        Dim IDDocumClick As Object
        Try
            If e.Node.Tag = "Promemoria" Then
                ' Takes the IDAnagrafica of a TabPromemoriaConti row whose Nominativo equals the
                ' node text; with no ORDER BY, which row wins when several customers share a name
                ' is not fixed.
                intIDCliente = cl._sqlScalar_int("SELECT IDAnagrafica FROM TabPromemoriaConti WHERE Nominativo = '" & Apici(e.Node.Text) & "'", Nothing)
                Dim promConto As New PromemoriaConti
                promConto.Owner = Me
                promConto.Text = My.Application.Info.Title & " - Promemoria Conti"
                promConto.intIDAnagrafica = intIDCliente
                ' The dialog is modal; once it closes, execution continues into the document
                ' lookup below with the same node text.
                promConto.ShowDialog()
            End If

            ' The ID and the type come from two separate queries on DescrizioneDoc, so the
            ' description must identify a single document for the two values to belong to the same
            ' row.
            IDDocumClick = cl._sqlScalar_int("SELECT IDDocumento FROM TabDocumenti WHERE DescrizioneDoc = '" & Apici(e.Node.Text) & "'", Nothing)
            tipoDoc = cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE DescrizioneDoc = '" & Apici(e.Node.Text) & "'", Nothing)
            ' Only a nonzero ID opens anything, and the cursor is switched to waiting only inside
            ' this branch.
            If IDDocumClick <> 0 Then
                Dim NomeTipoDoc As String = SQL_RicavaTipoFatt(IDDocumClick)
                Me.Cursor = Cursors.WaitCursor
                ' Dispatches on TipoDocumento: 3, 11 and 13 go to the supplier openers in this
                ' class, 8 and 10 to their own openers, 2 to a sales document with its type name,
                ' and 12, 14 and any other value to a sales document without a name.
                Select Case tipoDoc
                    Case 2
                        NomeTipoDoc = SQL_RicavaTipoFatt(IDDocumClick)
                        _ApriDocumentoDiVendita(Me, IDDocumClick, tipoDoc, NomeTipoDoc)
                    Case 3
                        _ApriFatturaFornitore(Me, IDDocumClick, tipoDoc)
                    Case 8
                        ApriVenditaBanco(Me, IDDocumClick)
                    Case 10
                        _ApriRegFattCarico(Me, IDDocumClick, tipoDoc)
                    Case 11
                        _ApriDDTDaFornitore(Me, IDDocumClick, tipoDoc)

                    Case 12
                        _ApriDocumentoDiVendita(Me, IDDocumClick, tipoDoc, Nothing)
                    Case 13
                        _ApriRegNotaAccFornitore(Me, IDDocumClick, tipoDoc)
                    Case 14
                        _ApriDocumentoDiVendita(Me, IDDocumClick, tipoDoc, Nothing)
                    Case Else
                        _ApriDocumentoDiVendita(Me, IDDocumClick, tipoDoc, Nothing)
                End Select
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            ' Any exception ends the handler with a message; the cursor is restored, which the
            ' success path does above.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Errore in TreeView2_NodeMouseDoubleClick:" & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
