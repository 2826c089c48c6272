Imports System.Text

Public Class Form_ElencoProvvigioni
    ''' <summary>
    ''' Holds the DataSet from the latest FiltraProvvigioni run, so the print preview gets exactly
    ''' the rows and filters the grid is showing.
    ''' </summary>
    Dim DSElencoProvviggioni As DataSet
    ''' <summary>
    ''' The IDElencoProvv of the row last entered or chosen for deletion. It is read from grid
    ''' column 0, the hidden IDElencoProvv column, and passed to frmLiquida.
    ''' </summary>
    Dim intElencoProvv As Integer
    Dim FiltraProvv As IQueryable(Of StampaProvvigioni)

    Private Sub Form_ElencoProvvigioni_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Clearing the agent text after binding leaves the agent filter empty. The first load
    ''' therefore lists all agents for the current month, which is the period radio button checked
    ''' in the designer.
    ''' </summary>
    Private Sub Form_ElencoProvvigioni_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = VariabiliGlobali.IconaProgramma
        PopolaAgenti()
        cmbAgente.Text = Nothing

        opzAdOggi.BackColor = Color.Transparent : opzAdOggi.ForeColor = Color.Black
        opzDate.BackColor = Color.Transparent : opzDate.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207) : opzMeseCorrente.ForeColor = Color.White
        panDateRicerca.Enabled = False

        With dgElencoProvvigioni
            ' These format patterns replace the designer's N2. The decimal count comes from the
            ' TotDoc parameter and the currency from the config, so the grid and the document
            ' totals round the same way.
            .Columns("TotProvvigioneDataGridViewTextBoxColumn").DefaultCellStyle.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta)
            .Columns("TotDocIvatoDataGridViewTextBoxColumn").DefaultCellStyle.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta)
            .Columns("TotIvaDocDataGridViewTextBoxColumn").DefaultCellStyle.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta)
            .Columns("TotImpDocDataGridViewTextBoxColumn").DefaultCellStyle.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta)
            ' The % is quoted, so it is a literal and the value is not multiplied by 100: a stored
            ' 12.5 displays as 12.50%.
            .Columns("PercProvvigioneAgenteDataGridViewTextBoxColumn").DefaultCellStyle.Format = "#,0.00'%'"

            .DefaultCellStyle.NullValue = "0"

        End With

        FiltraProvvigioni()
    End Sub

    ''' <summary>
    ''' Fills the agent combo from ANAGRAFICA, sorted by name. The DisplayMember and ValueMember set
    ''' here override the designer's RagSociale and IDAgente.
    ''' </summary>
    Sub PopolaAgenti()
        Dim intTipoContatto As Integer = 3 '2 per Medici, 3 per Agenti

        Dim ds As DataSet
        ds = cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where TipoContatto = '" & intTipoContatto & "' Order by DescrizioneNominativo", "ANAGRAFICA")

        cmbAgente.DataSource = ds.Tables("ANAGRAFICA")
        cmbAgente.DisplayMember = "DescrizioneNominativo"
        cmbAgente.ValueMember = "IDAnagrafica"
    End Sub
    Private Sub cmbAgente_GotFocus(sender As Object, e As EventArgs) Handles cmbAgente.GotFocus
        YellowColor(cmbAgente)
    End Sub
    Private Sub cmbAgente_LostFocus(sender As Object, e As EventArgs) Handles cmbAgente.LostFocus
        WhiteColor(cmbAgente)
    End Sub
    ''' <summary>
    ''' Picking from the list and typing both refresh the grid. A selection can raise both events,
    ''' and each one reruns the query.
    ''' </summary>
    Private Sub cmbAgente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAgente.SelectedIndexChanged
        FiltraProvvigioni()
    End Sub
    Private Sub cmbAgente_TextChanged(sender As Object, e As EventArgs) Handles cmbAgente.TextChanged
        FiltraProvvigioni()
    End Sub
    ''' <summary>
    ''' Both pickers share this handler. The dates only enter the query when opzDate is checked;
    ''' otherwise the same period query simply runs again.
    ''' </summary>
    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged, dteDataFine.ValueChanged
        FiltraProvvigioni()
    End Sub
    ''' <summary>
    ''' RowEnter fires on click, on keyboard moves and when the grid is rebound. intElencoProvv
    ''' therefore follows the highlighted row, and LiquidaProvv relies on it.
    ''' </summary>
    Private Sub dgElencoProvvigioni_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoProvvigioni.RowEnter
        intElencoProvv = dgElencoProvvigioni.Item(0, e.RowIndex).Value
    End Sub
    Private Sub dgElencoProvvigioni_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoProvvigioni.CellClick
        If dgElencoProvvigioni.RowCount = 0 Then
        Else
            Dim intColo As Integer
            Dim intRiga As Integer

            Dim selectedCell As DataGridViewCell = dgElencoProvvigioni.CurrentCell
            intColo = selectedCell.ColumnIndex
            intRiga = selectedCell.RowIndex
        End If
    End Sub
    Private Sub dgElencoProvvigioni_DoubleClick(sender As Object, e As EventArgs) Handles dgElencoProvvigioni.DoubleClick
        LiquidaProvv()
    End Sub
    Private Sub opzTutte_Click(sender As Object, e As EventArgs) Handles opzTutte.Click
        ' Each state button paints itself with the highlight colour and clears the other two, then
        ' reloads. The Checked flags set by the click decide the SQL filter.
        opzTutte.BackColor = Color.FromArgb(44, 149, 207) : opzTutte.ForeColor = Color.White
        opzDaLiquidare.BackColor = Color.Transparent : opzDaLiquidare.ForeColor = Color.Black
        opzLiquidate.BackColor = Color.Transparent : opzLiquidate.ForeColor = Color.Black
        FiltraProvvigioni()
    End Sub
    Private Sub opzDaLiquidare_Click(sender As Object, e As EventArgs) Handles opzDaLiquidare.Click
        opzTutte.BackColor = Color.Transparent : opzTutte.ForeColor = Color.Black
        opzDaLiquidare.BackColor = Color.FromArgb(44, 149, 207) : opzDaLiquidare.ForeColor = Color.White
        opzLiquidate.BackColor = Color.Transparent : opzLiquidate.ForeColor = Color.Black
        FiltraProvvigioni()
    End Sub
    Private Sub opzLiquidate_Click(sender As Object, e As EventArgs) Handles opzLiquidate.Click
        opzTutte.BackColor = Color.Transparent : opzTutte.ForeColor = Color.Black
        opzDaLiquidare.BackColor = Color.Transparent : opzDaLiquidare.ForeColor = Color.Black
        opzLiquidate.BackColor = Color.FromArgb(44, 149, 207) : opzLiquidate.ForeColor = Color.White
        FiltraProvvigioni()
    End Sub
    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        opzAdOggi.BackColor = Color.Transparent : opzAdOggi.ForeColor = Color.Black
        opzDate.BackColor = Color.Transparent : opzDate.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207) : opzMeseCorrente.ForeColor = Color.White
        ' The date panel is disabled whenever a fixed period is chosen; only opzDate_Click enables
        ' it.
        panDateRicerca.Enabled = False

        FiltraProvvigioni()
    End Sub
    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207) : opzAdOggi.ForeColor = Color.White
        opzDate.BackColor = Color.Transparent : opzDate.ForeColor = Color.Black
        opzMeseCorrente.BackColor = Color.Transparent : opzMeseCorrente.ForeColor = Color.Black
        panDateRicerca.Enabled = False

        FiltraProvvigioni()
    End Sub
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        opzAdOggi.BackColor = Color.Transparent : opzAdOggi.ForeColor = Color.Black
        opzDate.BackColor = Color.FromArgb(44, 149, 207) : opzDate.ForeColor = Color.White
        opzMeseCorrente.BackColor = Color.Transparent : opzMeseCorrente.ForeColor = Color.Black
        panDateRicerca.Enabled = True

        FiltraProvvigioni()
    End Sub

    ''' <summary>
    ''' Runs from the button and from a double-click on the grid. It opens frmLiquida for the
    ''' current IDElencoProvv, then reloads the grid.
    ''' </summary>
    Sub LiquidaProvv()
        Dim intColo As Integer
        Dim intRiga As Integer

        If dgElencoProvvigioni.RowCount = 0 Then
        Else
            Dim selectedCell As DataGridViewCell = dgElencoProvvigioni.CurrentCell
            intColo = selectedCell.ColumnIndex
            ' Counts intRiga up to RowCount. Because this branch only runs when RowCount > 0,
            ' intRiga ends non-zero, so only a zero intElencoProvv stops the dialog below.
            While intRiga <> dgElencoProvvigioni.RowCount
                intRiga += 1
            End While
            If intRiga = 0 Or intElencoProvv = 0 Then
            Else
                Dim rw As Integer
                ' Saves the row position, not the record. After the reload the same index is
                ' reselected, which may now hold a different record; if the list shrank below rw,
                ' nothing is reselected.
                rw = dgElencoProvvigioni.CurrentRow.Index

                Dim frm As frmLiquida
                frm = New frmLiquida
                frm.LiquidaProvv(intElencoProvv)
                frm.ShowDialog()
                frm.Dispose()
                FiltraProvvigioni()
                If dgElencoProvvigioni.RowCount > 0 Then dgElencoProvvigioni.Rows(0).Selected = False
                If rw < dgElencoProvvigioni.RowCount Then dgElencoProvvigioni.Rows(rw).Selected = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a WHERE clause from the period, then the state, then the agent, and runs it against
    ''' ElencoProvvigioni. It then binds the result to the grid and refreshes the totals.
    ''' </summary>
    Sub FiltraProvvigioni()

        Dim strAgente As String
        Dim bolStatoProvvigione As Boolean
        Dim strPeriodo As String
        Dim dteDataInizioS As Date
        Dim dteDataFineS As Date

        'se è vuoto tutti gli agenti, tutte e tutte le date, mostro tutto
        If Len2(cmbAgente.Text) = 0 Then
            strAgente = ""

        Else
            'cerco l'agente selezionato
            strAgente = Trim(cmbAgente.Text)
        End If


        If opzLiquidate.Checked = True Then
            bolStatoProvvigione = True
        Else
            bolStatoProvvigione = False
        End If

        ' strAgente ends as Nothing when the combo is blank. The agent clause below tests for that
        ' and is then left out.
        If Len2(cmbAgente.Text) <> 0 Then
            strAgente = Trim(cmbAgente.Text)
        Else
            strAgente = Nothing
        End If

        Dim SqlStr As New StringBuilder

        '//carico la variabile dataNow per cercare da oggi
        Dim d As Integer = VariabiliGlobali.DataNow.Day
        Dim m As Integer = VariabiliGlobali.DataNow.Month
        Dim y As Integer = VariabiliGlobali.DataNow.Year
        '//converto la variabile string to date
        Dim NewDate As String
        ' Rebuilds DataNow from its day, month and year only, as y/m/d, so that the time of day is
        ' dropped before the value is parsed back to a date.
        NewDate = y & "/" & m & "/" & d

        NewDate = Convert.ToDateTime(NewDate)

        If opzMeseCorrente.Checked = True Then
            strPeriodo = "MeseCorr"
        End If
        If opzAdOggi.Checked = True Then
            strPeriodo = "AdOggi"
        End If
        If opzDate.Checked = True Then 'cerca per data
            strPeriodo = "PerDate"
            ' Parses the pickers' displayed text with the current culture.
            dteDataInizioS = dteDataInizio.Text
            dteDataFineS = dteDataFine.Text

            'controllo della data inizio sia min della data fine
            If dteDataInizioS > dteDataFineS Then
                MessageBox.Show("La data Inizio non può essere maggiore della data Fine ricerca!", "Errore criterio ricerca", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        ' The period clause is the one that opens WHERE. The state and agent clauses are appended
        ' with a leading AND, so they rely on one of these cases having run. Example: in month 3
        ' of year y, MeseCorr gives DATEPART(month, DataDoc) = '3' AND DATEPART(YEAR, DataDoc) =
        ' 'y'.
        Select Case strPeriodo
            Case "MeseCorr"
                SqlStr.Append(" WHERE DATEPART(month, DataDoc) = '" & m & "' AND DATEPART(YEAR, DataDoc) = '" & y & "'")

            Case "PerDate"
                SqlStr.Append("WHERE DataDoc >= '" & FormattaDataISO(dteDataInizioS) & "' AND DataDoc <= '" & FormattaDataISO(dteDataFineS) & "'")

            Case "AdOggi"
                SqlStr.Append("WHERE DataDoc <= '" & FormattaDataISO(CType(NewDate, Date)) & "'")
        End Select


        ' Tutte adds no state condition. The other two turn the Boolean into the text 'False' or
        ' 'True' in the comparison on ProvvLiquidata.
        If opzTutte.Checked = True Then
        Else
            If opzDaLiquidare.Checked = True Then
                bolStatoProvvigione = False
                SqlStr.Append(" AND ProvvLiquidata = '" & bolStatoProvvigione & "'")
            Else
                If opzLiquidate.Checked = True Then
                    bolStatoProvvigione = True
                    SqlStr.Append(" AND ProvvLiquidata = '" & bolStatoProvvigione & "'")
                End If
            End If
        End If

        If strAgente = Nothing Then

        Else
            ' Prefix match on the agent name: typing "Ros" keeps every row whose Agente starts
            ' with Ros.
            SqlStr.Append(" AND Agente LIKE '" & Trim(Apici(strAgente)) & "%'")

        End If

        Dim strfiltro As String = "SELECT * FROM ElencoProvvigioni " & SqlStr.ToString.Substring(0) & " ORDER BY DataLiquidazione"

        Dim dsElc As New DataSet
        dsElc = cl._DataSet(strfiltro, "ElencoProvvigioni")

        ' AutoGenerateColumns is off, so only the designer columns appear, each bound through its
        ' DataPropertyName to a result column.
        dgElencoProvvigioni.AutoGenerateColumns = False
        dgElencoProvvigioni.DataSource = dsElc
        dgElencoProvvigioni.DataMember = "ElencoProvvigioni"

        DSElencoProvviggioni = dsElc

        'Calcolo TOTALI
        CalcoloTotali(dsElc)
    End Sub
    ''' <summary>
    ''' The parameter shadows the form field of the same name, so the totals are computed from the
    ''' dataset passed in. TotDocIvato and TotProvvigione are both summed into a Decimal.
    ''' </summary>
    Sub CalcoloTotali(ByVal DSElencoProvviggioni As DataSet)
        Dim cTotImponibili As Decimal
        Dim fTotProvvigione As Decimal

        For lLoop = 0 To DSElencoProvviggioni.Tables(0).Rows.Count - 1
            cTotImponibili = cTotImponibili + (DSElencoProvviggioni.Tables(0).Rows(lLoop).Item("TotDocIvato"))
            fTotProvvigione = fTotProvvigione + (DSElencoProvviggioni.Tables(0).Rows(lLoop).Item("TotProvvigione"))
        Next

        ' The N format uses the current culture's default of two decimals. An empty result shows 0
        ' formatted that way in both labels.
        lblTotImponVenduto.Text = String.Format("{0:N}", cTotImponibili)
        lblTotProvvigione.Text = String.Format("{0:N}", fTotProvvigione)
    End Sub

    Private Sub btnLiquida_Click(sender As Object, e As EventArgs) Handles btnLiquida.Click
        LiquidaProvv()
    End Sub
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgElencoProvvigioni.RowCount = 0 Then
        Else
            Dim rw As Integer
            ' Deletion uses CurrentRow rather than the stored RowEnter value. It overwrites
            ' intElencoProvv with the ID in that row's column 0 before asking for confirmation.
            rw = dgElencoProvvigioni.CurrentRow.Index
            intElencoProvv = dgElencoProvvigioni.Item(0, rw).Value

            Select Case MessageBox.Show("Procedere con l'eliminazione della voce selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    ' Only a Yes answer deletes and reloads. Any other answer leaves the data and
                    ' the grid untouched.
                    SQL_EliminaIn_ElencoProvvigioni("WHERE IDElencoProvv = '" & intElencoProvv & "'")
                    FiltraProvvigioni()
            End Select
        End If
    End Sub
    Private Sub btnStampaInv_Click(sender As Object, e As EventArgs) Handles btnStampaInv.Click
        If dgElencoProvvigioni.RowCount = 0 Then
        Else
            Dim frmStampa As StampaProvvigioni
            frmStampa = New StampaProvvigioni

            ' Hands over the dataset from the last query, so the preview matches the filters
            ' currently applied. An empty grid opens nothing.
            frmStampa.FiltraStampaProvv(DSElencoProvviggioni)
            frmStampa.ShowDialog()
            frmStampa.Dispose()
        End If
    End Sub
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub lnkDelFiltroAgente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDelFiltroAgente.LinkClicked
        ' Clearing the text raises TextChanged, which reloads the list without the agent
        ' condition.
        cmbAgente.Text = Nothing
    End Sub

End Class
