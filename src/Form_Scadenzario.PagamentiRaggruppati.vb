Imports System.Threading
Partial Public Class Form_Scadenzario
    Inherits Form

    ''' <summary>
    ''' Opens the vehicle sheet for a customer, optionally on one vehicle. Only one sheet may be
    ''' open, so an open one makes it return after a message. The combos are filled before any
    ''' filter runs. The vehicle-specific loads and the tab switch happen only when intIDVeicolo is
    ''' not 0. Any exception is reported in a message box.
    ''' </summary>
    Public Sub _ApriSkVeicoliCliente(ByVal frm As Form, ByVal intIDCliente As Integer, ByVal intIDVeicolo As Integer)
        Try
            ' The check goes by form name, so any open instance of Form_SchedaVeicoloCliente
            ' blocks a second one, whichever customer it shows.
            If VerificaFormAperto(Form_SchedaVeicoloCliente.Name) = True Then
                MessageBox.Show("Scheda Veicolo già aperta!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim _NuovaSkVeicoliCliente As New Form_SchedaVeicoloCliente
            ' Owning form is the caller-supplied frm, not this form.
            _NuovaSkVeicoliCliente.Owner = frm
            _NuovaSkVeicoliCliente.PopolaCmbMarcaAuto()
            _NuovaSkVeicoliCliente.PopolaCmbTipoVeicolo()
            _NuovaSkVeicoliCliente.FiltraSchedaCliente(intIDCliente)
            ' An intIDVeicolo of 0 means "no vehicle": the sheet is shown filtered on the customer
            ' only, on its default tab.
            If intIDVeicolo <> 0 Then
                _NuovaSkVeicoliCliente.FiltraVeicoloCliente(intIDVeicolo)
                ' The three trailing filters of FiltraIntervento are passed as Nothing; only
                ' customer and vehicle restrict the interventions.
                _NuovaSkVeicoliCliente.FiltraIntervento(intIDCliente, intIDVeicolo, Nothing, Nothing, Nothing)
                _NuovaSkVeicoliCliente.FiltraElencoDocPerAuto(intIDCliente, intIDVeicolo)
                _NuovaSkVeicoliCliente.selezionatiSuRigaVeicolo(intIDVeicolo)
                _NuovaSkVeicoliCliente.FiltraDgScadenzeAuto(intIDVeicolo)
                ' Zero-based index, so the third tab is selected.
                _NuovaSkVeicoliCliente.TabControl1.SelectedIndex = 2
            Else
            End If
            _NuovaSkVeicoliCliente.Show()
            ' Called after Show, so the colouring is applied to the sheet once it is displayed.
            _NuovaSkVeicoliCliente.ColoraDateScadenzeAuto()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Persists the checkbox state under the control's name, then asks for a full rebuild of every
    ''' list, since this flag is read inside _Scad_PagRaggruppati.
    ''' </summary>
    Private Sub visScadenzeScadute_Click(sender As Object, e As EventArgs) _
      Handles visScadenzeScadute.Click
        ' Just a copy of Checked; the If/Else yields the same Boolean.
        Dim intVerCheckBox As Boolean
        If visScadenzeScadute.Checked = True Then
            intVerCheckBox = True
        Else
            intVerCheckBox = False
        End If

        ' The key is the control name itself, with an empty second argument, matching the other
        ' two handlers.
        _Agg_StatoCheckBox("visScadenzeScadute", "", intVerCheckBox)
        ' Returns at once; the lists are rebuilt about 1.5 seconds later on the UI thread by Work.
        FiltraScadenze()
    End Sub
    ''' <summary>
    ''' Cheque rows are produced in _Scad_PagRaggruppati too, so this also goes through the full,
    ''' delayed FiltraScadenze rebuild.
    ''' </summary>
    Private Sub visAssegniScaduti_Click(sender As Object, e As EventArgs) _
        Handles visAssegniScaduti.Click
        Dim intVerCheckBox As Boolean
        If visAssegniScaduti.Checked = True Then
            intVerCheckBox = True
        Else
            intVerCheckBox = False

        End If
        _Agg_StatoCheckBox("visAssegniScaduti", "", intVerCheckBox)

        FiltraScadenze()
    End Sub
    ''' <summary>
    ''' Unlike the other two handlers, this reruns only Scad_DataAuto, directly on the UI thread and
    ''' without delay.
    ''' </summary>
    Private Sub visScadenzeAutoScadute_Click(sender As Object, e As EventArgs) _
        Handles visScadenzeAutoScadute.Click
        Dim intVerCheckBox As Boolean
        If visScadenzeAutoScadute.Checked = True Then
            intVerCheckBox = True
        Else
            intVerCheckBox = False

        End If
        _Agg_StatoCheckBox("visScadenzeAutoScadute", "", intVerCheckBox)

        Scad_DataAuto()
    End Sub
    ''' <summary>
    ''' Toggles the "show after due date" flag of a reminder, writes it to TabPromemoriaConti, then
    ''' reloads the table and redraws the reminders.
    ''' </summary>
    Private Sub dgPromemoria_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPromemoria.CellClick

        ' Empty grid: nothing to toggle.
        If dgPromemoria.Rows.Count = 0 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        Dim cell = dgPromemoria.CurrentCell
        Dim intRiga = e.RowIndex
        Dim intIDConto As Integer
        Dim intColonna = e.ColumnIndex
        ' The id is read before the column test, so it is converted on every click in any column
        ' of the row.
        intIDConto = dgPromemoria.Rows(intRiga).Cells("IDAppuntamento_PR").Value
        ' Clicks outside colMostraDopoLaScadenza end here; only that column toggles.
        If dgPromemoria.Rows(intRiga).Cells("colMostraDopoLaScadenza").ColumnIndex <> intColonna Then Exit Sub

        ' The cell is flipped before the UPDATE, so the grid shows the new state even before the
        ' reload below.
        If dgPromemoria.Rows(intRiga).Cells("colMostraDopoLaScadenza").Value = False Then
            dgPromemoria.Rows(intRiga).Cells("colMostraDopoLaScadenza").Value = True
            ' The flag is stored as the string literals 'True' or 'False', and the id is quoted in
            ' the WHERE clause.
            cl._sql_comando("UPDATE TabPromemoriaConti SET MostraOltrelaScadenza = 'True' WHERE IDConto ='" & intIDConto & "'")

        Else
            dgPromemoria.Rows(intRiga).Cells("colMostraDopoLaScadenza").Value = False
            cl._sql_comando("UPDATE TabPromemoriaConti SET MostraOltrelaScadenza = 'False' WHERE IDConto ='" & intIDConto & "'")

        End If
        ' The whole table is reloaded rather than the single row, so dsProme reflects any other
        ' changes as well before Promemoria() runs.
        dsProme = cl._DataSet("SELECT * FROM TabPromemoriaConti ", "TabPromemoriaConti")
        Promemoria()
    End Sub
    ''' <summary>
    ''' Full refresh; must run on the UI thread because it clears grids directly. It empties every
    ''' list, fixes the reference day, then refills. Scad_PagRaggruppati only starts a thread, so
    ''' payments and cheques appear after the reminders and vehicle deadlines have been drawn.
    ''' </summary>
    Public Sub _FiltraScadenze()
        dgScadenzeEntrata.Rows.Clear()
        dgScadenzeUscite.Rows.Clear()
        dgPlanning.Rows.Clear()
        dgPromemoria.Rows.Clear()
        dgScadenzeAuto.Rows.Clear()
        ' The cheque grids are data-bound, so they are emptied by dropping their DataSource rather
        ' than by Rows.Clear.
        dgAssegniEntrata.DataSource = Nothing
        dgAssegniUscita.DataSource = Nothing
        ' Taking .Date drops the time of day, so DateDiff later counts whole calendar days from
        ' this date.
        dteDataCorrente = strDataCorrente.Value.Date

        Scad_PagRaggruppati()
        ' Appointments are skipped entirely when DisabilitaPerSmart is True; their grid stays
        ' empty after the clear above.
        If ModuloAttivaLicenza.DisabilitaPerSmart = False Then
            Scad_Appuntamenti()
        End If
        Promemoria()
        Scad_DataAuto()

    End Sub
    Delegate Sub _DelFiltraScadenze()
    ''' <summary>
    ''' Schedules _FiltraScadenze on a new thread that waits 1.5 seconds and then marshals the call
    ''' onto the UI thread.
    ''' </summary>
    Public Sub FiltraScadenze()
        thFiltraScadenze = New Thread(AddressOf Work)
        thFiltraScadenze.Start()
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. When InvokeRequired is False, for example when the form has no
    ''' window handle yet, no refresh happens at all.
    ''' </summary>
    Public Sub Work()
        Dim _delBtn As New _DelFiltraScadenze(AddressOf _FiltraScadenze)
        Threading.Thread.Sleep(1500)
        If Me.InvokeRequired Then
            Try
                ' Invoke blocks this worker until _FiltraScadenze ends; an exception from the
                ' refresh is shown in a message box here, one from a form already closed is not.
                Me.Invoke(_delBtn)
            Catch ex As Exception
                If IsHandleCreated Then MessageBox.Show(ex.GetBaseException().Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the tree and the grouped grid entries in four blocks: receipts, payments, incoming
    ''' cheques and outgoing cheques. Each block makes two passes. The first reads totals per date
    ''' and adds grid entries filtered by the overdue checkbox and NumGiorniPreavvisoScadenze. The
    ''' second reads totals per name and date and adds a tree node for every row, with no date
    ''' filter, plus one child per document.
    ''' </summary>
    Public Sub _Scad_PagRaggruppati()
        Dim strScadenza As String
        Dim dteScadPag As Date

        ' Only the tree is cleared here; the grids were cleared by _FiltraScadenze before this
        ' ran.
        TreeViewFatture.Nodes.Clear()

        ' A Nothing argument yields totals per due date for the grid pass; "per_nominativo" below
        ' yields totals per customer and date.
        dsPagRagrE = SQL_DSTabPagamentiRaggruppatoEntrata(Nothing)
        For i As Integer = 0 To dsPagRagrE.Tables(0).Rows.Count - 1
            Dim strImportoApplicato_PR As Decimal = dsPagRagrE.Tables(0).Rows(i).Item("ImportoRata")
            dteScadPag = dsPagRagrE.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim bEntrata As Boolean = dsPagRagrE.Tables(0).Rows(i).Item("Entrata")
            Dim strImportoApplicatoFormattato_PR As String = Format(strImportoApplicato_PR, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))

            ' Whole days from the reference day to the due date: reference day 10, due on day 13
            ' of the same month gives 3, and due on day 8 gives -2 (overdue).
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)

            ' Checked: any count up to NumGiorniPreavvisoScadenze, negatives included. Unchecked:
            ' only 0 to NumGiorniPreavvisoScadenze. With a limit of 5, -2 is listed only when
            ' checked, and 6 never is.
            If visScadenzeScadute.Checked = True Then
                If (DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Incasso scadenze" & vbCrLf & "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    ' The category string passed to InseriscInGridRaggruppato tells the four kinds
                    ' apart: "Entrata", "Uscita", "AssegniE" and "AssegniU".
                    InseriscInGridRaggruppato(strScadenza, "Entrata", DataPagamento)

                End If
            Else
                If (DataPagamento >= 0 And DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Incasso scadenze" & vbCrLf & "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "Entrata", DataPagamento)
                End If
            End If
        Next
        ' Tree pass: every returned row becomes a top node, whatever its day count or the checkbox
        ' state.
        dsPagRagrE = SQL_DSTabPagamentiRaggruppatoEntrata("per_nominativo")
        Dim strNodeFatture As String
        Dim IDAnagrafica As Integer
        For i As Integer = 0 To dsPagRagrE.Tables(0).Rows.Count - 1
            strNodeFatture = dsPagRagrE.Tables(0).Rows(i).Item("RagSociale_Nominativo")
            Dim strImportoApplicato_PR_Ragr_nom As Decimal = dsPagRagrE.Tables(0).Rows(i).Item("ImportoRata")
            IDAnagrafica = dsPagRagrE.Tables(0).Rows(i).Item("IDAnagrafica")
            Dim strImportoApplicatoFormattato_PR_Ragr_nom As String = Format(strImportoApplicato_PR_Ragr_nom, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            dteScadPag = dsPagRagrE.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)
            Dim NodInsD As TreeNode
            NodInsD = TreeViewFatture.Nodes.Add(strNodeFatture & " - Totale: " & strImportoApplicatoFormattato_PR_Ragr_nom & " - con data: " & dteScadPag & " - giorni alla scadenza: " & DataPagamento)
            NodInsD.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))
            ' Top-node colours mark the kind: green for receipts, red for payments, Highlight for
            ' incoming cheques and orange for outgoing cheques.
            NodInsD.ForeColor = Color.Green

            Dim giornoPagamento As Integer = dteScadPag.Day
            Dim MesePagamento As Integer = dteScadPag.Month
            Dim AnnoPagamento As Integer = dteScadPag.Year
            Dim DataCompletaPagamento As String
            ' Year-month-day with no zero padding, so month 3 and day 5 produce "...-3-5"; this
            ' string and IDAnagrafica select the child documents.
            DataCompletaPagamento = Convert.ToString(AnnoPagamento & "-" & MesePagamento & "-" & giornoPagamento)
            dsPagFattureE = SQL_DSTabPagamentiFattureE(DataCompletaPagamento, IDAnagrafica)
            Dim strNodeFatture_ As String
            For ii As Integer = 0 To dsPagFattureE.Tables(0).Rows.Count - 1
                strNodeFatture_ = dsPagFattureE.Tables(0).Rows(ii).Item("DescrizioneDoc")
                Dim NodIns As TreeNode
                ' One blue, underlined child per document making up this customer's total for that
                ' date.
                NodIns = NodInsD.Nodes.Add(strNodeFatture_)
                NodIns.ForeColor = Color.Blue
                NodIns.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Underline, GraphicsUnit.Point, (CType(0, Byte)))
            Next
        Next

        ' Same two passes as receipts, for outgoing instalments, with "Uscita" rows and red nodes.
        dsPagRagrU = SQL_DSTabPagamentiRaggruppatoUscita(Nothing)
        For i As Integer = 0 To dsPagRagrU.Tables(0).Rows.Count - 1
            Dim strImportoApplicato_PR As Decimal = dsPagRagrU.Tables(0).Rows(i).Item("ImportoRata")
            dteScadPag = dsPagRagrU.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim bUscita As Boolean = dsPagRagrU.Tables(0).Rows(i).Item("Uscita")
            Dim strImportoApplicatoFormattato_PR As String = Format(strImportoApplicato_PR, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)

            If visScadenzeScadute.Checked = True Then
                If (DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Pagamento scadenze" & vbCrLf & "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "Uscita", DataPagamento)
                End If
            Else
                If (DataPagamento >= 0 And DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Pagamento scadenze" & vbCrLf & "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "Uscita", DataPagamento)
                End If
            End If
        Next
        dsPagRagrU = SQL_DSTabPagamentiRaggruppatoUscita("per_nominativo")

        For i As Integer = 0 To dsPagRagrU.Tables(0).Rows.Count - 1
            ' strNodeFatture and IDAnagrafica are reused from the receipts pass and overwritten
            ' for every row.
            strNodeFatture = dsPagRagrU.Tables(0).Rows(i).Item("RagSociale_Nominativo")
            Dim strImportoApplicato_PR_Ragr_nom As Decimal = dsPagRagrU.Tables(0).Rows(i).Item("ImportoRata")
            IDAnagrafica = dsPagRagrU.Tables(0).Rows(i).Item("IDAnagrafica")
            Dim strImportoApplicatoFormattato_PR_Ragr_nom As String = Format(strImportoApplicato_PR_Ragr_nom, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            dteScadPag = dsPagRagrU.Tables(0).Rows(i).Item("DataScadenzaRata")
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)
            Dim NodInsD As TreeNode
            NodInsD = TreeViewFatture.Nodes.Add(strNodeFatture & " - Totale: " & strImportoApplicatoFormattato_PR_Ragr_nom & " - con data: " & dteScadPag & " - giorni alla scadenza: " & DataPagamento)
            NodInsD.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))
            NodInsD.ForeColor = Color.Red

            Dim giornoPagamento As Integer = dteScadPag.Day
            Dim MesePagamento As Integer = dteScadPag.Month
            Dim AnnoPagamento As Integer = dteScadPag.Year
            Dim DataCompletaPagamento As String
            DataCompletaPagamento = Convert.ToString(AnnoPagamento & "-" & MesePagamento & "-" & giornoPagamento)
            dsPagFattureU = SQL_DSTabPagamentiFattureU(DataCompletaPagamento, IDAnagrafica)
            Dim strNodeFatture_ As String
            For ii As Integer = 0 To dsPagFattureU.Tables(0).Rows.Count - 1
                strNodeFatture_ = dsPagFattureU.Tables(0).Rows(ii).Item("DescrizioneDoc")
                Dim NodIns As TreeNode
                NodIns = NodInsD.Nodes.Add(strNodeFatture_)
                NodIns.ForeColor = Color.Blue
                NodIns.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Underline, GraphicsUnit.Point, (CType(0, Byte)))
            Next
        Next


        '---------------------------------ASSEGNI---------------------------------

        dsPagAssegniRagrEntrata = DS_Scad_AssegniRaggruppatoEntrata(Nothing)
        ' Cheques use DataVersamentoAssegno as their date and follow visAssegniScaduti instead of
        ' visScadenzeScadute.
        For i As Integer = 0 To dsPagAssegniRagrEntrata.Tables(0).Rows.Count - 1
            Dim strImportoApplicato_PR As Decimal = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("ImportoRata")
            dteScadPag = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("DataVersamentoAssegno")
            Dim bEntrata As Boolean = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("Entrata")
            Dim strImportoApplicatoFormattato_PR As String = Format(strImportoApplicato_PR, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))

            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)

            If visAssegniScaduti.Checked = True Then
                If (DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Versamenti assegni in entrata" & vbCrLf &
                        "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "AssegniE", DataPagamento)

                End If
            Else
                If (DataPagamento >= 0 And DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Versamenti assegni in entrata" & vbCrLf &
                        "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "AssegniE", DataPagamento)

                End If
            End If
        Next
        ' After this reassignment dsPagAssegniRagrEntrata holds the per-name rows, which is the
        ' set the row-count test near the end checks.
        dsPagAssegniRagrEntrata = DS_Scad_AssegniRaggruppatoEntrata("per_nominativo")
        For i As Integer = 0 To dsPagAssegniRagrEntrata.Tables(0).Rows.Count - 1
            strNodeFatture = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("RagSociale_Nominativo")
            Dim strImportoApplicato_PR_Ragr_nom As Decimal = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("ImportoRata")
            IDAnagrafica = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("IDAnagrafica")
            Dim strImportoApplicatoFormattato_PR_Ragr_nom As String = Format(strImportoApplicato_PR_Ragr_nom, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            dteScadPag = dsPagAssegniRagrEntrata.Tables(0).Rows(i).Item("DataVersamentoAssegno")
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)
            Dim NodInsD As TreeNode
            NodInsD = TreeViewFatture.Nodes.Add(strNodeFatture & " - Totale: " & strImportoApplicatoFormattato_PR_Ragr_nom & " - con data: " & dteScadPag & " - giorni alla scadenza: " & DataPagamento)
            NodInsD.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))
            NodInsD.ForeColor = SystemColors.Highlight

            Dim giornoPagamento As Integer = dteScadPag.Day
            Dim MesePagamento As Integer = dteScadPag.Month
            Dim AnnoPagamento As Integer = dteScadPag.Year
            Dim DataCompletaPagamento As String
            DataCompletaPagamento = Convert.ToString(AnnoPagamento & "-" & MesePagamento & "-" & giornoPagamento)
            ' Child nodes are the single cheque documents for this customer and deposit date.
            dsPagAssegni_Non_RagrEntrata = DS_Scad_AssegniNonRaggruppatoEntrata(DataCompletaPagamento, IDAnagrafica)
            Dim strNodeFatture_ As String
            For ii As Integer = 0 To dsPagAssegni_Non_RagrEntrata.Tables(0).Rows.Count - 1
                strNodeFatture_ = dsPagAssegni_Non_RagrEntrata.Tables(0).Rows(ii).Item("DescrizioneDoc")
                Dim NodIns As TreeNode
                NodIns = NodInsD.Nodes.Add(strNodeFatture_)
                NodIns.ForeColor = Color.Blue
                NodIns.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Underline, GraphicsUnit.Point, (CType(0, Byte)))
            Next
        Next
        ' Outgoing cheques: same filter as incoming ones, category "AssegniU", orange tree nodes.
        dsPagAssegniRagrUscita = DS_Scad_AssegniRaggruppatoUscita(Nothing)
        For i As Integer = 0 To dsPagAssegniRagrUscita.Tables(0).Rows.Count - 1
            Dim strImportoApplicato_PR As Decimal = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("ImportoRata")
            dteScadPag = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("DataVersamentoAssegno")
            Dim bUscita As Boolean = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("Uscita")
            Dim strImportoApplicatoFormattato_PR As String = Format(strImportoApplicato_PR, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))

            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)

            If visAssegniScaduti.Checked = True Then
                If (DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Versamenti assegni in uscita" & vbCrLf &
                        "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "AssegniU", DataPagamento)
                End If
            Else
                If (DataPagamento >= 0 And DataPagamento <= NumGiorniPreavvisoScadenze) Then
                    strScadenza = "Versamenti assegni in uscita" & vbCrLf &
                        "con data: " & dteScadPag & vbCrLf & "totale: " & strImportoApplicatoFormattato_PR & vbCrLf & "giorni alla scadenza: " & DataPagamento
                    InseriscInGridRaggruppato(strScadenza, "AssegniU", DataPagamento)
                End If
            End If
        Next
        dsPagAssegniRagrUscita = DS_Scad_AssegniRaggruppatoUscita("per_nominativo")

        For i As Integer = 0 To dsPagAssegniRagrUscita.Tables(0).Rows.Count - 1
            strNodeFatture = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("RagSociale_Nominativo")
            Dim strImportoApplicato_PR_Ragr_nom As Decimal = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("ImportoRata")
            IDAnagrafica = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("IDAnagrafica")
            Dim strImportoApplicatoFormattato_PR_Ragr_nom As String = Format(strImportoApplicato_PR_Ragr_nom, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))
            dteScadPag = dsPagAssegniRagrUscita.Tables(0).Rows(i).Item("DataVersamentoAssegno")
            Dim DataPagamento As Long = DateDiff(DateInterval.Day, dteDataCorrente, dteScadPag)
            Dim NodInsD As TreeNode
            NodInsD = TreeViewFatture.Nodes.Add(strNodeFatture & " - Totale: " & strImportoApplicatoFormattato_PR_Ragr_nom & " - con data: " & dteScadPag & " - giorni alla scadenza: " & DataPagamento)
            NodInsD.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))
            NodInsD.ForeColor = Color.Orange

            Dim giornoPagamento As Integer = dteScadPag.Day
            Dim MesePagamento As Integer = dteScadPag.Month
            Dim AnnoPagamento As Integer = dteScadPag.Year
            Dim DataCompletaPagamento As String
            DataCompletaPagamento = Convert.ToString(AnnoPagamento & "-" & MesePagamento & "-" & giornoPagamento)
            dsPagAssegni_Non_RagrUscita = DS_Scad_AssegniNonRaggruppatoUscita(DataCompletaPagamento, IDAnagrafica)
            Dim strNodeFatture_ As String
            For ii As Integer = 0 To dsPagAssegni_Non_RagrUscita.Tables(0).Rows.Count - 1
                strNodeFatture_ = dsPagAssegni_Non_RagrUscita.Tables(0).Rows(ii).Item("DescrizioneDoc")
                Dim NodIns As TreeNode
                NodIns = NodInsD.Nodes.Add(strNodeFatture_)
                NodIns.ForeColor = Color.Blue
                NodIns.NodeFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Underline, GraphicsUnit.Point, (CType(0, Byte)))
            Next
        Next

        ' The cheque grids are filled only when the per-name query returned rows; otherwise they
        ' stay unbound after _FiltraScadenze dropped their DataSource.
        If dsPagAssegniRagrEntrata.Tables(0).Rows.Count > 0 Then
            FiltraAssegniRaggruppatiEntrata()

        End If
        If dsPagAssegniRagrUscita.Tables(0).Rows.Count > 0 Then
            FiltraAssegniRaggruppatiUscita()

        End If


        ' No entries: the image column is hidden and the row template is set to the grid's height,
        ' so the one message row added next fills the grid. The template affects only rows added
        ' afterwards.
        If dgScadenzeEntrata.RowCount = 0 Then
            dgScadenzeEntrata.Columns("col_immagineE").Visible = False
            dgScadenzeEntrata.RowTemplate.Height = dgScadenzeEntrata.Height
            Dim nRow As Integer
            nRow = 0
            nRow = dgScadenzeEntrata.RowCount
            dgScadenzeEntrata.Rows.Add()
            ' Placeholder text goes into the column at index ncol_Descrizione.
            dgScadenzeEntrata.Item(ncol_Descrizione, nRow).Value = "...nessun pagamento in entrata"
            dgScadenzeEntrata.Refresh()
        End If
        If dgScadenzeUscite.RowCount = 0 Then
            dgScadenzeUscite.Columns("col_immagineU").Visible = False
            dgScadenzeUscite.RowTemplate.Height = dgScadenzeUscite.Height
            Dim nRow As Integer
            nRow = 0
            nRow = dgScadenzeUscite.RowCount
            dgScadenzeUscite.Rows.Add()
            ' For outgoing payments the placeholder goes into the column named DescrizioneU.
            dgScadenzeUscite.Item("DescrizioneU", nRow).Value = "...nessun pagamento in uscita"
            dgScadenzeUscite.Refresh()
        End If

    End Sub

    Private _nRichiestePagRaggruppati As Integer
    Delegate Sub _DelFiltraScadenzeRaggruppate()
    ''' <summary>
    ''' Returns at once. The worker waits 500 ms, then Invoke queues _Scad_PagRaggruppati on the UI
    ''' thread, where it runs only after the UI thread finishes its current work, such as the rest
    ''' of _FiltraScadenze.
    ''' </summary>
    Public Sub Scad_PagRaggruppati()
        Interlocked.Increment(_nRichiestePagRaggruppati)
        thFiltraScadenzeRaggruppate = New Thread(AddressOf WorkPagRaggruppati)
        thFiltraScadenzeRaggruppate.Start()
    End Sub
    ''' <summary>
    ''' Same pattern as Work: nothing runs when InvokeRequired is False, and exceptions raised
    ''' through Invoke are shown in a message box while the form is open.
    ''' </summary>
    Public Sub WorkPagRaggruppati()
        Dim _delBtn As New _DelFiltraScadenzeRaggruppate(AddressOf EseguiUltimaPagRaggruppati)
        Threading.Thread.Sleep(500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(_delBtn)
            Catch ex As Exception
                If IsHandleCreated Then MessageBox.Show(ex.GetBaseException().Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Interlocked.Decrement(_nRichiestePagRaggruppati)
        End If
    End Sub
    ' Only the last pending request rebuilds, so earlier ones do not add their entries again.
    Private Sub EseguiUltimaPagRaggruppati()
        If Interlocked.Decrement(_nRichiestePagRaggruppati) > 0 Then Exit Sub
        _Scad_PagRaggruppati()
    End Sub
End Class
