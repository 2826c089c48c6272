Imports ClosedXML.Excel
Imports System.Collections.ObjectModel
''' <summary>
''' Only the handlers below fill and refresh the grid. Every filter change calls GetViewLog, which
''' rebuilds the query from the current control states. No filter value is kept in separate fields.
''' </summary>
Public Class FrmLogAttività

#Region "Var"
    Dim clLog As New GestLogAttività
    ''' <summary>
    ''' Holds a copy of the table from the last successful GetViewLog. The print preview reads it.
    ''' It stays Nothing until the first load, and a failed or aborted load leaves the previous copy
    ''' in place.
    ''' </summary>
    Dim DSLog As DataSet
    ''' <summary>
    ''' Collects the IDLog values of the selected rows for deletion. A VB Collection is 1-based,
    ''' which is why the single-row path reads item 1. It is cleared on entry and on every exit
    ''' path.
    ''' </summary>
    Dim CollectionDocSelect As New Collection
#End Region

#Region "Sub Form load"
    ''' <summary>
    ''' Order matters here. Users are bound to the combo before its text is cleared. The user filter
    ''' is reset to "0", meaning all users. The date panel is hidden because "Giorno corrente"
    ''' starts checked. Only then are today's entries loaded.
    ''' </summary>
    Private Sub FrmLogAttività_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = IconaProgramma()

        ' When the checkbox stays hidden it cannot be ticked, so synchronisation entries are
        ' always excluded from the list.
        chkFiltraLogSincronizzazione.Visible = bitModalitàWeb

        GetUtenti()
        ' Clearing the text after binding leaves no user shown as chosen. The real filter value is
        ' the one in txtIDUtente.
        cmbOperatore.Text = Nothing
        txtIDUtente.Text = "0"
        panDateRicerca.Visible = False

        GetViewLog()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when the data source is set in
    ''' code, so binding the combo does not trigger a reload.
    ''' </summary>
    Private Sub cmbOperatore_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbOperatore.SelectionChangeCommitted
        Try
            Dim intIDUtente As Integer = 0

            ' With no selected item the ID stays 0, which GetViewLog treats as no user filter.
            If cmbOperatore.SelectedIndex >= 0 AndAlso cmbOperatore.SelectedValue IsNot Nothing Then
                intIDUtente = Convert.ToInt32(cmbOperatore.SelectedValue)
            End If

            ' The hidden text box carries the chosen user ID to GetViewLog.
            txtIDUtente.Text = intIDUtente.ToString()

            GetViewLog()
        Catch ex As Exception
            MessageBox.Show("Errore selezione operatore:" & vbCrLf &
                            ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub opzGiornoCorr_Click(sender As Object, e As EventArgs) Handles opzGiornoCorr.Click
        ' The highlight colours mark which period option is active. Both handlers swap them, then
        ' reload.
        opzGiornoCorr.BackColor = Color.FromArgb(44, 149, 207)
        opzGiornoCorr.ForeColor = Color.White
        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black

        panDateRicerca.Visible = False

        GetViewLog()
    End Sub

    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black
        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White

        panDateRicerca.Visible = True

        GetViewLog()
    End Sub

    ''' <summary>
    ''' The pickers reload the grid even while the panel is hidden. In that case GetViewLog ignores
    ''' them, because "Giorno corrente" is checked.
    ''' </summary>
    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged
        GetViewLog()
    End Sub

    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        GetViewLog()
    End Sub

    Private Sub LinkAnnullaFiltro_Click(sender As Object, e As EventArgs) Handles LinkAnnullaFiltro.Click
        cmbOperatore.Text = Nothing
        txtIDUtente.Text = "0"

        GetViewLog()
    End Sub
#End Region

#Region "Sub e Funzioni"
    ''' <summary>
    ''' The combo shows NomeUtente and yields IDUtente as its value. The list is ordered by
    ''' Nominativo, not by the displayed name.
    ''' </summary>
    Private Sub GetUtenti()
        Dim ds As DataSet = cl._DataSet("SELECT * FROM UTENTI ORDER BY Nominativo", "UTENTI")

        cmbOperatore.DataSource = ds.Tables("UTENTI")
        cmbOperatore.DisplayMember = "NomeUtente"
        cmbOperatore.ValueMember = "IDUtente"
    End Sub

    Private Sub btnCLose_Click(sender As Object, e As EventArgs) Handles btnCLose.Click
        Me.Close()
    End Sub

    Private Sub chkFiltraLogSincronizzazione_Click(sender As Object, e As EventArgs) Handles chkFiltraLogSincronizzazione.Click
        GetViewLog()
    End Sub

    Private Sub GetViewLog()
        Dim strSQL As String = ""
        Try
            Dim sbFiltroSQL As New System.Text.StringBuilder()
            ' If neither option is checked, no date condition is added at all.
            If opzGiornoCorr.Checked = True Then
                sbFiltroSQL.Append(Mod_SqlDataHelper.FiltroDataGiorno("Tab_LogAttività.Data", Date.Today))
            ElseIf opzDate.Checked = True Then
                ' Dropping the time part lets equal start and end dates form a valid one-day
                ' range.
                Dim inizio As Date = dteDataInizio.Value.Date
                Dim fine As Date = dteDataFine.Value.Date

                ' A reversed range returns before querying, so the grid and DSLog keep their
                ' previous contents.
                If inizio > fine Then
                    MessageBox.Show("La data Inizio non può essere maggiore della data Fine ricerca!", "Errore criterio ricerca", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                sbFiltroSQL.Append(Mod_SqlDataHelper.FiltroDataDaA("Tab_LogAttività.Data", inizio, fine))
            End If

            Dim intUtente As Integer = 0
            ' The user condition is added only for a non-zero ID.
            If Len2(txtIDUtente.Text) Then
                If txtIDUtente.Text <> "0" Then
                    intUtente = Convert.ToInt32(txtIDUtente.Text)
                    sbFiltroSQL.Append(" AND Tab_LogAttività.IDUtente = " & intUtente)
                End If
            End If

            ' Unless the box is checked, this excludes rows whose OperazioneEseguita equals the
            ' name of the Sincronizzazione_Dati enum value.
            If chkFiltraLogSincronizzazione.Checked = False Then
                sbFiltroSQL.Append(" AND Tab_LogAttività.OperazioneEseguita <> '" & Apici(GestLogAttività.Operazione.Sincronizzazione_Dati.ToString()) & "'")
            End If

            ' The base condition "IDLog > 0" lets every optional fragment be appended after it.
            ' Results are sorted newest first, by Data and then by Ora.
            strSQL = "SELECT IDLog, Data, Ora, FormInteressata, OperazioneEseguita, UtenteOperatore, IDUtente, Cassa, IDDocumento, IDArticolo FROM Tab_LogAttività WHERE IDLog > 0 " & sbFiltroSQL.ToString() & " ORDER BY Data DESC, Ora DESC"
            Dim dt As DataTable = cl._DataTable(strSQL)
            dt.TableName = "Tab_LogAttività"

            ' Only the designer columns, matched by DataPropertyName, are shown. IDUtente,
            ' IDDocumento and IDArticolo are loaded but stay off screen.
            dgLog.AutoGenerateColumns = False
            dgLog.DataSource = dt

            Dim ds As New DataSet
            ' The print preview gets a copy inside its own DataSet, separate from the table bound
            ' to the grid.
            ds.Tables.Add(dt.Copy())

            DSLog = ds
        Catch ex As Exception
            ' The SQL text is included in the message so a failing filter can be inspected.
            MessageBox.Show("Errore in GetViewLog:" & vbNewLine & ex.Message & vbNewLine & vbNewLine & "SQL:" & vbNewLine & strSQL, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TestWriteInDg()
        Dim p As Integer = 0

        dgLog.Rows.Add()
        dgLog.Item("colOperazione", p).Value = GestLogAttività.Operazione.Creazione.ToString()
        p = p + 1

        dgLog.Rows.Add()
        dgLog.Item("colOperazione", p).Value = GestLogAttività.Operazione.Salvataggio.ToString()
        p = p + 1

        dgLog.Rows.Add()
        dgLog.Item("colOperazione", p).Value = GestLogAttività.Operazione.VisualizzaModifica.ToString()
        p = p + 1

        dgLog.Rows.Add()
        dgLog.Item("colOperazione", p).Value = GestLogAttività.Operazione.Stampa.ToString()
        p = p + 1

        dgLog.Rows.Add()
        dgLog.Item("colOperazione", p).Value = GestLogAttività.Operazione.Eliminazione.ToString()
    End Sub
#End Region

    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        ' Nothing is previewed for an empty grid or before any successful load.
        If dgLog.RowCount = 0 Then
            Return
        End If

        If DSLog Is Nothing Then
            Return
        End If

        Dim frmStampaLog As New StampaLogPreview With {.Owner = Me, .ds = DSLog}
        frmStampaLog.ShowDialog()
    End Sub

    Private Sub dgLog_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgLog.CellContentClick
        ' Non gestito al momento.
    End Sub

    Private Sub btnDelSelezionati_Click(sender As Object, e As EventArgs) Handles btnDelSelezionati.Click
        CollectionDocSelect.Clear()

        If dgLog.RowCount = 0 Then
            Return
        End If

        ' With full-row selection, every selected row is read. The ID comes from the hidden IDLog
        ' column.
        For Each r As DataGridViewRow In dgLog.SelectedRows ' solo le righe selezionate cliccando sul valore
            If r Is Nothing OrElse r.IsNewRow Then Continue For
            Dim id As Integer = Convert.ToInt32(r.Cells("IDLog").Value)
            CollectionDocSelect.Add(id)
        Next

        If CollectionDocSelect.Count = 0 Then
            Return
        End If

        ' A single selected row is deleted through EliminaLog with a refresh, so no reload follows
        ' here.
        If CollectionDocSelect.Count = 1 Then
            If MessageBox.Show("Eliminare il Log corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                CollectionDocSelect.Clear()
                Return
            End If

            Try
                Cursor = Cursors.WaitCursor
                Attendere.Show()
                EliminaLog(Convert.ToInt32(CollectionDocSelect(1)), True)

            Finally
                Cursor = Cursors.Default
                Attendere.Close()
            End Try


            CollectionDocSelect.Clear()

            Return
        End If

        ' More than 1000 rows are refused outright. More than 100 only triggers a notice, and
        ' confirmation is still asked.
        If CollectionDocSelect.Count > 1000 Then
            MessageBox.Show("Sono stati selezionati troppi record!" & vbCrLf &
                            "Il numero massimo di record selezionabili per questa operazione è 1000.",
                            "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            CollectionDocSelect.Clear()
            Return
        End If

        If CollectionDocSelect.Count > 100 Then
            MessageBox.Show("Sono stati selezionati più di 100 record." & vbCrLf &
                            "L'operazione potrebbe richiedere un po' di tempo.",
                            "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        If MessageBox.Show("Procedere con l'eliminazione delle " & CollectionDocSelect.Count & " voci selezionate?",
                           My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            CollectionDocSelect.Clear()
            Return
        End If

        Try

            Cursor = Cursors.WaitCursor
            Attendere.Show()

            ' Each delete skips the refresh, and one GetViewLog runs after the loop. For example,
            ' 250 selected rows give 250 DELETE commands and a single reload.
            For Each voce As Object In CollectionDocSelect
                EliminaLog(Convert.ToInt32(voce), False)
            Next

            GetViewLog()

        Finally
            ' The Finally block restores the cursor and closes the wait window even when a delete
            ' throws. The exception itself is not caught here.
            Cursor = Cursors.Default
            Attendere.Close()
        End Try

        CollectionDocSelect.Clear()
    End Sub

    ''' <summary>
    ''' Elimina un Log specifico
    ''' </summary>
    ''' <param name="intIDLog"></param>
    Private Sub EliminaLog(intIDLog As Integer, Optional aggiornaVista As Boolean = True)
        ' A single delete by ID. The grid reload is optional, so batch callers can refresh once at
        ' the end.
        cl._sql_comando("DELETE FROM Tab_LogAttività WHERE IDLog = " & intIDLog)

        If aggiornaVista = True Then
            GetViewLog()
        End If
    End Sub

    Private Sub btnDelAll_Click(sender As Object, e As EventArgs) Handles btnDelAll.Click
        ' Elimina tutti i log.

        If cl._sqlScalar_int("SELECT COUNT(*) AS CONTA FROM Tab_LogAttività", Nothing) = 0 Then
            MessageBox.Show("Non sono presenti attività registrate!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        If MessageBox.Show("Si desidera eliminare tutte le registrazioni delle attività?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Return
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            ' This removes every row with IDLog > 0, regardless of the user, date or sync filters
            ' currently shown.
            cl._sql_comando("DELETE FROM Tab_LogAttività WHERE IDLog > 0")

            MessageBox.Show("Tutte le registrazioni sono state eliminate con successo!", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Reloading afterwards empties the grid and replaces DSLog with the now empty result.
            GetViewLog()

        Finally

            Me.Cursor = Cursors.Default
            Attendere.Close()
        End Try
    End Sub
End Class
