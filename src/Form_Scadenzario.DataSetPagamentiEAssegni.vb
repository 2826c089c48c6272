Imports System.Data.SqlClient

Partial Public Class Form_Scadenzario
    Inherits System.Windows.Forms.Form

#Region "********************************** DataSet & load form ***********************************"
    ''' <summary>
    ''' Returns unpaid incoming instalments (Entrata = 1, Saldato = 0) whose due date falls inside
    ''' the notice window, with ImportoRata summed per due date. DiffDate is the number of days from
    ''' the dashboard date to DataScadenzaRata. For example, with the dashboard on the 10th and
    ''' NumGiorniPreavvisoScadenze = 7, an instalment due on the 15th gives DiffDate 5 and is kept,
    ''' while one due on the 20th gives 10 and is dropped. On any exception the SQL text is shown
    ''' and Nothing is returned, so callers must test for Nothing before reading tables.
    ''' </summary>
    Function SQL_DSTabPagamentiRaggruppatoEntrata(ByVal raggruppaNominativo As String) As DataSet
        Dim lst_sql As String = ""
        Try

            ' dteDataCorrente, not the system clock, is the reference for every day count here.
            ' strDataCorrente_ValueChanged sets it, so moving the date picker shifts all windows.
            Dim dataCorrente = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)

            Dim nominativo As String = ""
            Dim nominativoGroupBy As String = ""
            ' Only the exact text "per_nominativo" adds the contact columns. Any other value,
            ' empty included, yields one summed row per due date across all contacts. The same
            ' columns go into both SELECT and GROUP BY because SQL Server requires every
            ' non-aggregated selected column to be grouped.
            If raggruppaNominativo = "per_nominativo" Then
                nominativo = ", IDAnagrafica, RagSociale_Nominativo "
                nominativoGroupBy = ", IDAnagrafica, RagSociale_Nominativo "
            End If

            Dim FlgSca As String = ""
            ' When the box is unchecked, the extra HAVING clause sets a lower bound of zero days,
            ' so overdue instalments (negative DiffDate) are dropped. When it is checked, FlgSca
            ' stays empty and overdue rows of any age pass, limited only by the upper bound.
            If visScadenzeScadute.Checked = False Then
                'Sola data o futuro 
                FlgSca = " AND DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) >= 0 "
            End If

            ' The HAVING clause filters on DataScadenzaRata, which is a grouping column, so the
            ' window is applied after the sums are formed. A due date with DiffDate exactly equal
            ' to NumGiorniPreavvisoScadenze is still included because the test is <=.
            lst_sql = "SELECT DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) AS DiffDate, " &
                                "SUM(ImportoRata) AS ImportoRata, DataScadenzaRata, Entrata " & nominativo &
                                "FROM TabPagamenti " &
                                "WHERE IDPagamento > 0 AND Entrata = 1 AND Saldato = 0 " &
                                "GROUP BY DataScadenzaRata, Entrata " & nominativoGroupBy &
                                "HAVING DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) <= " & NumGiorniPreavvisoScadenze & FlgSca & " " &
                                "ORDER BY DataScadenzaRata"


            ' Assigning to the function name sets the return value. The result table is named
            ' "TabPagamenti" whatever the grouping.
            SQL_DSTabPagamentiRaggruppatoEntrata = cl._DataSet(lst_sql, "TabPagamenti")

        Catch Exe As Exception
            MessageBox.Show("Errore in SQL_DSTabPagamentiRaggruppatoEntrata" & ":" & vbCrLf & Exe.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & lst_sql)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns uncashed outgoing cheques (Uscita = 1, AssegnoIncassato = 0) for the single calendar
    ''' day given in dataScadenza, optionally for one contact. It has two distinct "no data"
    ''' outcomes: an empty DataSet with no tables when the date text does not parse, and Nothing
    ''' when the query fails.
    ''' </summary>
    Public Function DS_Scad_AssegniNonRaggruppatoUscita(ByVal dataScadenza As String, ByVal intIDAnagrafica As Integer) As DataSet
        Dim lst_sql As String = ""
        Try
            Dim dataDaElaborare As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenza)
            If dataDaElaborare Is Nothing Then
                ' This DataSet contains no tables, so a caller that reads Tables(0) without
                ' checking Tables.Count would fail on an unparsable date.
                Return New DataSet()
            End If

            Dim dataCorrente = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)

            Dim strIDCliente As String = ""
            ' An ID of 0 means no contact filter, so all contacts are returned.
            If intIDAnagrafica <> 0 Then
                strIDCliente = " AND IDAnagrafica = " & intIDAnagrafica & " "
            End If

            Dim FlgSca As String = ""
            ' This uses the cheque checkbox visAssegniScaduti, not the instalment checkbox, so
            ' overdue cheques and overdue instalments are shown or hidden independently.
            If visAssegniScaduti.Checked = False Then
                'Sola data o futuro 
                FlgSca = " AND DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) >= 0 "
            End If

            ' FiltroDataGiorno limits rows to one day, and the HAVING clause then applies the
            ' notice window as well. A day 30 days ahead with a 7-day notice therefore returns no
            ' rows at all. GROUP BY lists every selected column and has no aggregate, so it only
            ' collapses rows that are identical in all of them, ImportoRata included.
            lst_sql = "SELECT DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) AS DiffDate, " &
                      "IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, DataVersamentoAssegno, Uscita " &
                      "FROM TabPagamenti " &
                      "WHERE IDPagamento > 0 AND Uscita = 1 AND AssegnoIncassato = 0 " & Mod_SqlDataHelper.FiltroDataGiorno("DataVersamentoAssegno", dataDaElaborare.Value) & strIDCliente &
                      "GROUP BY DataVersamentoAssegno, IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, Uscita " &
                      "HAVING DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) <= " & NumGiorniPreavvisoScadenze & FlgSca & " " &
                      "ORDER BY RagSociale_Nominativo"

            Return cl._DataSet(lst_sql, "TabPagamenti")

        Catch Exe As Exception
            MessageBox.Show("Errore in DS_Scad_AssegniNonRaggruppatoUscita" & ":" & vbCrLf & Exe.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & lst_sql)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' This mirrors the outgoing-cheque query with Entrata = 1. It has the same day filter, contact
    ''' filter, notice window and the same two empty results: an empty DataSet on a bad date and
    ''' Nothing on error.
    ''' </summary>
    Public Function DS_Scad_AssegniNonRaggruppatoEntrata(ByVal dataScadenza As String, ByVal intIDAnagrafica As Integer) As DataSet
        Dim lst_sql As String = ""
        Try
            Dim dataDaElaborare As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenza)
            If dataDaElaborare Is Nothing Then
                Return New DataSet()
            End If

            Dim dataCorrente = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)

            Dim strIDCliente As String = ""
            If intIDAnagrafica <> 0 Then
                strIDCliente = " AND IDAnagrafica = " & intIDAnagrafica & " "
            End If

            Dim FlgSca As String = ""
            If visAssegniScaduti.Checked = False Then
                'Sola data o futuro 
                FlgSca = " AND DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) >= 0 "
            End If

            ' The grouping works as duplicate removal here too. Two cheques from the same contact,
            ' document and day with the same amount appear as a single row.
            lst_sql = "SELECT DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) AS DiffDate, " &
                      "IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, DataVersamentoAssegno, Entrata " &
                      "FROM TabPagamenti " &
                      "WHERE IDPagamento > 0 AND Entrata = 1 AND AssegnoIncassato = 0 " & Mod_SqlDataHelper.FiltroDataGiorno("DataVersamentoAssegno", dataDaElaborare.Value) & strIDCliente &
                      "GROUP BY DataVersamentoAssegno, IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, Entrata " &
                      "HAVING DATEDIFF(day, " & dataCorrente & ", DataVersamentoAssegno) <= " & NumGiorniPreavvisoScadenze & FlgSca & " " &
                      "ORDER BY RagSociale_Nominativo"

            Return cl._DataSet(lst_sql, "TabPagamenti")

        Catch Exe As Exception
            MessageBox.Show("Errore in DS_Scad_AssegniNonRaggruppatoEntrata" & ":" & vbCrLf & Exe.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & lst_sql)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns unpaid outgoing instalments (Uscita = 1, Saldato = 0) due on one day, optionally for
    ''' one contact, with DiffDate measured from the dashboard date. Overdue handling follows
    ''' visScadenzeScadute, like the grouped incoming query.
    ''' </summary>
    Function SQL_DSTabPagamentiFattureU(ByVal dataScadenza As String, ByVal intIDAnagrafica As Integer) As DataSet
        Dim lst_sql As String = ""
        Try

            Dim dataDaElaborare As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenza)
            If dataDaElaborare Is Nothing Then
                Return New DataSet()
            End If

            Dim dataCorrente = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)

            Dim strIDCliente As String = ""
            If intIDAnagrafica <> 0 Then
                strIDCliente = " AND IDAnagrafica = " & intIDAnagrafica & " "
            End If

            Dim FlgSca As String = ""
            If visScadenzeScadute.Checked = False Then
                'Sola data o futuro 
                FlgSca = " AND DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) >= 0 "
            End If

            ' Rows are ungrouped per document, ordered by contact name. The window test is the
            ' same: DiffDate <= notice days, and also >= 0 unless overdue items are enabled.
            lst_sql = "SELECT DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) AS DiffDate, " &
                      "IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, DataScadenzaRata, Uscita " &
                      "FROM TabPagamenti " &
                      "WHERE IDPagamento > 0 AND Uscita = 1 AND Saldato = 0 " & Mod_SqlDataHelper.FiltroDataGiorno("DataScadenzaRata", dataDaElaborare.Value) & strIDCliente &
                      "GROUP BY DataScadenzaRata, IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, Uscita " &
                      "HAVING DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) <= " & NumGiorniPreavvisoScadenze & FlgSca & " " &
                      "ORDER BY RagSociale_Nominativo"


            SQL_DSTabPagamentiFattureU = cl._DataSet(lst_sql, "TabPagamenti")

        Catch Exe As Exception
            MessageBox.Show("Errore in SQL_DSTabPagamentiFattureU" & ":" & vbCrLf & Exe.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & lst_sql)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' This is the incoming counterpart of SQL_DSTabPagamentiFattureU (Entrata = 1, Saldato = 0),
    ''' with the same date parsing, the same contact filter and the same Nothing-on-error contract.
    ''' </summary>
    Function SQL_DSTabPagamentiFattureE(ByVal dataScadenza As String, ByVal intIDAnagrafica As Integer) As DataSet
        Dim lst_sql As String = ""
        Try

            Dim dataDaElaborare As Date? = Mod_SqlDataHelper.ToNullableDate(dataScadenza)
            If dataDaElaborare Is Nothing Then
                Return New DataSet()
            End If

            Dim dataCorrente = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)

            Dim strIDCliente As String = ""
            If intIDAnagrafica <> 0 Then
                strIDCliente = " AND IDAnagrafica = " & intIDAnagrafica & " "
            End If

            Dim FlgSca As String = ""
            If visScadenzeScadute.Checked = False Then
                'Sola data o futuro 
                FlgSca = " AND DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) >= 0 "
            End If

            lst_sql = "SELECT DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) AS DiffDate, " &
                      "IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, DataScadenzaRata, Entrata " &
                      "FROM TabPagamenti " &
                      "WHERE IDPagamento > 0 AND Entrata = 1 AND Saldato = 0 " & Mod_SqlDataHelper.FiltroDataGiorno("DataScadenzaRata", dataDaElaborare.Value) & strIDCliente &
                      "GROUP BY DataScadenzaRata, IDAnagrafica, TipoContatto, TipoDocumento, RagSociale_Nominativo, DescrizioneDoc, IDDocumento, ImportoRata, Entrata " &
                      "HAVING DATEDIFF(day, " & dataCorrente & ", DataScadenzaRata) <= " & NumGiorniPreavvisoScadenze & FlgSca & " " &
                      "ORDER BY RagSociale_Nominativo"

            SQL_DSTabPagamentiFattureE = cl._DataSet(lst_sql, "TabPagamenti")

        Catch Exe As Exception
            MessageBox.Show("Errore in SQL_DSTabPagamentiFattureE" & ":" & vbCrLf & Exe.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & lst_sql)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Appends one row to the incoming or outgoing grid according to strTipoScadenza. "Entrata" and
    ''' "AssegniE" go to dgScadenzeEntrata, "Uscita" and "AssegniU" go to dgScadenzeUscite, and any
    ''' other value adds nothing. The type text written into the row is what the double-click
    ''' handlers later compare to decide which form to open.
    ''' </summary>
    Sub InseriscInGridRaggruppato(ByVal strMsg As String, ByVal strTipoScadenza As String, ByVal NumGGAllaScad As Integer)
        Dim intRiga As Integer = 0
        'Entrata
        If strTipoScadenza = "Entrata" Then
            ' RowTemplate.Height only affects rows created afterwards, so it is set before
            ' Rows.Add.
            dgScadenzeEntrata.RowTemplate.Height = 60
            intRiga = 0
            ' The index is read before Rows.Add so that it points at the row about to be appended.
            intRiga = dgScadenzeEntrata.RowCount
            dgScadenzeEntrata.Rows.Add()

            dgScadenzeEntrata.Item(ncol_Descrizione, intRiga).Value = strMsg
            dgScadenzeEntrata.Item(ncol_NGiorniScad, intRiga).Value = NumGGAllaScad
            dgScadenzeEntrata.Item(ncol_TipoScadenza, intRiga).Value = strTipoScadenza
            dgScadenzeEntrata.Refresh()

        ElseIf strTipoScadenza = "AssegniE" Then
            dgScadenzeEntrata.RowTemplate.Height = 60
            intRiga = 0
            intRiga = dgScadenzeEntrata.RowCount
            dgScadenzeEntrata.Rows.Add()

            dgScadenzeEntrata.Item(ncol_Descrizione, intRiga).Value = strMsg
            dgScadenzeEntrata.Item(ncol_NGiorniScad, intRiga).Value = NumGGAllaScad
            dgScadenzeEntrata.Item(ncol_TipoScadenza, intRiga).Value = strTipoScadenza
            dgScadenzeEntrata.Refresh()

        ElseIf strTipoScadenza = "Uscita" Then
            dgScadenzeUscite.RowTemplate.Height = 60
            intRiga = 0
            intRiga = dgScadenzeUscite.RowCount
            dgScadenzeUscite.Rows.Add()

            ' The outgoing grid's description and day-count columns are addressed by name with a U
            ' suffix, while the incoming grid uses the ncol_ variables.
            dgScadenzeUscite.Item("DescrizioneU", intRiga).Value = strMsg
            dgScadenzeUscite.Item("NGiorniScadU", intRiga).Value = NumGGAllaScad
            dgScadenzeUscite.Item("TipoScadenzaU", intRiga).Value = strTipoScadenza
            dgScadenzeUscite.Refresh()

        ElseIf strTipoScadenza = "AssegniU" Then
            dgScadenzeUscite.RowTemplate.Height = 60
            intRiga = 0
            intRiga = dgScadenzeUscite.RowCount
            dgScadenzeUscite.Rows.Add()

            dgScadenzeUscite.Item("DescrizioneU", intRiga).Value = strMsg
            dgScadenzeUscite.Item("NGiorniScadU", intRiga).Value = NumGGAllaScad
            dgScadenzeUscite.Item("TipoScadenzaU", intRiga).Value = strTipoScadenza
            dgScadenzeUscite.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Reacts only to rows typed "ScadenzeAppuntamenti", and only when DisabilitaPerSmart returns
    ''' False. It opens the appointment and then reloads planning data so that edits show.
    ''' </summary>
    Private Sub dgPlanning_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPlanning.CellDoubleClick
        If dgPlanning.RowCount = 0 Then Exit Sub
        Dim RowIndex As Integer
        Dim ColIndex As Integer
        Dim currentSelectedRow As Integer
        Dim currentCell As DataGridViewCell = dgPlanning.CurrentCell
        Dim strTipoScadenza As String
        ColIndex = currentCell.ColumnIndex
        RowIndex = currentCell.RowIndex
        currentSelectedRow = dgPlanning.CurrentRow.Index
        ' Trim makes the comparison insensitive to padding. VB's Trim also turns an empty cell
        ' into "" instead of failing.
        strTipoScadenza = Trim(dgPlanning.Item("TipoScadenza_PL", RowIndex).Value)
        If strTipoScadenza = "ScadenzeAppuntamenti" Then
            Dim ID_Appuntamento As Integer = dgPlanning.Item("IDAppuntamento_PL", RowIndex).Value
            If DisabilitaPerSmart() = False Then
                ApriSkAppuntamento(Me, ID_Appuntamento)
                ' aggiorna la grid
                dsPlan = cl._DataSet("SELECT * FROM TabPlanning ", "TabPlanning")
                Scad_Appuntamenti()
            End If
        End If
    End Sub

    Private Sub dgPromemoria_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPromemoria.CellDoubleClick
        If dgPromemoria.RowCount = 0 Then Exit Sub
        Dim RowIndex As Integer
        Dim ColIndex As Integer
        Dim currentSelectedRow As Integer
        Dim currentCell As DataGridViewCell = dgPromemoria.CurrentCell
        Dim strTipoScadenza As String
        ColIndex = currentCell.ColumnIndex
        RowIndex = currentCell.RowIndex
        currentSelectedRow = dgPromemoria.CurrentRow.Index
        strTipoScadenza = Trim(dgPromemoria.Item("TipoScadenza_PR", RowIndex).Value)
        If strTipoScadenza = "Promemoria" Then
            ' intIDCliente is a form-level field, not a local variable. The value set here stays
            ' on the form after the dialog closes.
            intIDCliente = dgPromemoria.Item("IDAnagrafica_PR", RowIndex).Value
            Dim fPromemoria As New PromemoriaConti With {
                    .Owner = Me,
                    .Text = My.Application.Info.Title & " - Promemoria Conti",
                    .intIDAnagrafica = intIDCliente
                }
            ' ShowDialog blocks until the reminder window closes, so the reload below sees
            ' whatever was saved there.
            fPromemoria.ShowDialog()

            dsProme = cl._DataSet("SELECT * FROM TabPromemoriaConti ", "TabPromemoriaConti")
            Promemoria()
        End If

    End Sub

    Private Sub btnPromemoria_Click(sender As Object, e As EventArgs) Handles btnPromemoria.Click
        ' The reminder form is opened through AperturaForm, and reminders are then reloaded and
        ' redrawn in the same order as after a double-click.
        AperturaForm.visPromemoriaConti(Me, 0, 0)
        dsProme = cl._DataSet("SELECT * FROM TabPromemoriaConti ", "TabPromemoriaConti")
        Promemoria()
    End Sub

    Private Sub btnAppuntamento_Click(sender As Object, e As EventArgs) Handles btnAppuntamento.Click
        ' Opens the appointment editor in insert mode with a daily view and a preset time slot.
        ' Both first and last date are the dashboard date, so a new appointment defaults to the
        ' day being viewed.
        Dim fAppuntamenti As New frmInsertUpdateAppunt With {
                .Owner = Me,
                .FormChiamante = Me.Name,
                ._Tipologia = "Inserimento",
                .TipoVisualizzazione = "Giornaliero",
                ._strOraInizioPG = "07:00",
                ._strOraFinePG = "08:00",
                ._contaCelleSelezionate = 0,
                ._strPrimaData = dteDataCorrente,
                ._strUltimaData = dteDataCorrente
            }
        fAppuntamenti.ShowDialog()
        ' aggiorna la grid
        dsPlan = cl._DataSet("SELECT * FROM TabPlanning ", "TabPlanning")
        ' Rebuilt after the modal dialog closes so that a newly inserted appointment appears at
        ' once.
        Scad_Appuntamenti()
    End Sub
#End Region

#Region "****************************** CheckCell Gestione incassi con assegni **************************************"
    ''' <summary>
    ''' Toggles the cashed flag of an incoming cheque when the click lands in the
    ''' ColAssegnoIncassato column; clicks in other columns do nothing. The grid cell is flipped
    ''' first, then the database is updated to match.
    ''' </summary>
    Private Sub dgAssegniDaVersare_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAssegniEntrata.CellClick
        'Gestione assegni entrata
        Dim row, col As Integer
        Dim IDCliente As Integer
        Dim dataVersamentoAssegno As Date?
        ' A header click gives RowIndex -1, which is excluded here before any cell is read.
        If e.RowIndex >= 0 AndAlso dgAssegniEntrata.CurrentRow IsNot Nothing Then
            row = dgAssegniEntrata.CurrentRow.Index
            If dgAssegniEntrata.Rows.Count <> 0 Then
                IDCliente = Convert.ToInt32(dgAssegniEntrata("ncol_IDCliente", row).Value)
                dataVersamentoAssegno = Mod_SqlDataHelper.ToNullableDate(dgAssegniEntrata("ColDataVersamentoAssegno", row).Value)
                col = dgAssegniEntrata.CurrentCell.ColumnIndex

                If dgAssegniEntrata.Rows(row).Cells("ColAssegnoIncassato").ColumnIndex = col Then  ' <== Check Assegno incassato
                    ' Convert.ToBoolean returns False for Nothing, so an empty checkbox cell
                    ' becomes True on the first click.
                    Dim IncassoAssegno As Boolean = Not Convert.ToBoolean(dgAssegniEntrata("ColAssegnoIncassato", row).Value)
                    dgAssegniEntrata("ColAssegnoIncassato", row).Value = IncassoAssegno
                    ' The UPDATE matches by contact and by cheque day, not by payment ID. Every
                    ' TabPagamenti row of that contact with the same DataVersamentoAssegno day
                    ' changes together, and there is no Entrata or Uscita condition.
                    Dim sqlUpdate As String = "UPDATE TabPagamenti SET AssegnoIncassato = " & If(IncassoAssegno, "1", "0") & " WHERE IDAnagrafica = " & IDCliente & " "
                    If dataVersamentoAssegno.HasValue Then
                        sqlUpdate &= Mod_SqlDataHelper.FiltroDataGiorno("DataVersamentoAssegno", dataVersamentoAssegno.Value)
                    Else
                        ' In SQL, "= NULL" matches nothing, so a row with no cheque date is
                        ' matched with IS NULL instead.
                        sqlUpdate &= " AND DataVersamentoAssegno IS NULL "
                    End If
                    cl.UpdateQuery(sqlUpdate)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking an outgoing row opens the payment schedule for "Entrata" or "Uscita" rows,
    ''' or the cheque management window for "AssegniU" rows. Any exception is swallowed without a
    ''' message.
    ''' </summary>
    Private Sub dgScadenzeUscite_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgScadenzeUscite.CellDoubleClick
        Try
            If dgScadenzeUscite.RowCount = 0 Then Exit Sub
            Dim RowIndex As Integer
            Dim ColIndex As Integer
            Dim currentSelectedRow As Integer
            Dim currentCell As DataGridViewCell = dgScadenzeUscite.CurrentCell
            Dim strTipoScadenza As String
            ColIndex = currentCell.ColumnIndex
            RowIndex = currentCell.RowIndex
            currentSelectedRow = dgScadenzeUscite.CurrentRow.Index
            ' The type comes from the TipoScadenzaU column, so only rows whose type was written
            ' there are routed.
            strTipoScadenza = dgScadenzeUscite.Item("TipoScadenzaU", RowIndex).Value
            If strTipoScadenza = "Entrata" Or strTipoScadenza = "Uscita" Then
                AperturaForm.visScadPagamenti()
            ElseIf strTipoScadenza = "AssegniU" Then
                ' If verificaPrivilegi returns False, the handler exits without any message.
                If Not verificaPrivilegi(30, intIDUtenteConnesso) Then Exit Sub
                Dim ScadenzaAssegno As New FrmSituazioneAssegni With {
                    .Owner = Me,
                    .Text = My.Application.Info.Title & " - Gestione pagamenti con assegni"
                }
                ScadenzaAssegno.ShowDialog()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' This is the incoming counterpart: "Entrata" or "Uscita" rows open the payment schedule,
    ''' "AssegniE" rows open cheque management behind the same privilege check, and exceptions are
    ''' swallowed.
    ''' </summary>
    Private Sub dgScadenze_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgScadenzeEntrata.CellDoubleClick
        Try
            If dgScadenzeEntrata.RowCount = 0 Then Exit Sub
            Dim RowIndex As Integer
            Dim ColIndex As Integer
            Dim currentSelectedRow As Integer
            Dim currentCell As DataGridViewCell = dgScadenzeEntrata.CurrentCell
            Dim strTipoScadenza As String
            ColIndex = currentCell.ColumnIndex
            RowIndex = currentCell.RowIndex
            currentSelectedRow = dgScadenzeEntrata.CurrentRow.Index
            strTipoScadenza = dgScadenzeEntrata.Item("TipoScadenzaE", RowIndex).Value
            If strTipoScadenza = "Entrata" Or strTipoScadenza = "Uscita" Then
                AperturaForm.visScadPagamenti()
            ElseIf strTipoScadenza = "AssegniE" Then
                If Not verificaPrivilegi(30, intIDUtenteConnesso) Then Exit Sub
                Dim ScadenzaAssegno As New FrmSituazioneAssegni With {
                    .Owner = Me,
                    .Text = My.Application.Info.Title & " - Gestione pagamenti con assegni"
                }
                ScadenzaAssegno.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ' Imposta il colore di sfondo delle righe alternate del dgAssegni
    Private Sub dgAssegniDaVersare_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgAssegniEntrata.CellFormatting
        With dgAssegniEntrata
            ' Even row indices are grey and odd ones white, so row 0 is grey, row 1 white, row 2
            ' grey.
            If e.RowIndex Mod 2 = 0 Then
                e.CellStyle.BackColor = System.Drawing.Color.Gainsboro
            Else
                e.CellStyle.BackColor = System.Drawing.Color.White
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the date part is kept, so the time of day never changes a day count. FiltraScadenze
    ''' then reruns with the new reference: moving from the 10th to the 12th turns an item due on
    ''' the 15th from 5 days to 3.
    ''' </summary>
    Private Sub strDataCorrente_ValueChanged(sender As Object, e As EventArgs) Handles strDataCorrente.ValueChanged
        Dim dataSelezionata As Date = strDataCorrente.Value.Date
        dteDataCorrente = dataSelezionata
        FiltraScadenze()
    End Sub

    ' Imposta il colore di sfondo delle righe alternate del dgAssegni
    Private Sub dgAssegniUscita_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgAssegniUscita.CellFormatting
        With dgAssegniEntrata
            If e.RowIndex Mod 2 = 0 Then
                e.CellStyle.BackColor = System.Drawing.Color.Gainsboro
            Else
                e.CellStyle.BackColor = System.Drawing.Color.White
            End If
        End With
    End Sub

    ''' <summary>
    ''' This mirrors the incoming-cheque toggle for the outgoing grid, using U-suffixed columns. It
    ''' writes the same AssegnoIncassato field with the same contact-plus-day match, so all of that
    ''' contact's cheques on that day flip together.
    ''' </summary>
    Private Sub dgAssegniUscita_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAssegniUscita.CellClick
        'Gestione assegni uscita
        Dim row, col As Integer
        Dim IDCliente As Integer
        Dim dataVersamentoAssegno As Date?
        If e.RowIndex >= 0 AndAlso dgAssegniUscita.CurrentRow IsNot Nothing Then
            row = dgAssegniUscita.CurrentRow.Index
            If dgAssegniUscita.Rows.Count <> 0 Then
                IDCliente = Convert.ToInt32(dgAssegniUscita("ncol_IDClienteU", row).Value)
                dataVersamentoAssegno = Mod_SqlDataHelper.ToNullableDate(dgAssegniUscita("ColDataVersamentoAssegnoU", row).Value)
                col = dgAssegniUscita.CurrentCell.ColumnIndex

                If dgAssegniUscita.Rows(row).Cells("ColAssegnoIncassatoU").ColumnIndex = col Then  ' <== Check Assegno incassato
                    Dim IncassoAssegno As Boolean = Not Convert.ToBoolean(dgAssegniUscita("ColAssegnoIncassatoU", row).Value)
                    dgAssegniUscita("ColAssegnoIncassatoU", row).Value = IncassoAssegno
                    ' As on the incoming side, the WHERE clause has no Uscita condition; only
                    ' IDAnagrafica and the cheque day select the rows.
                    Dim sqlUpdate As String = "UPDATE TabPagamenti SET AssegnoIncassato = " & If(IncassoAssegno, "1", "0") & " WHERE IDAnagrafica = " & IDCliente & " "
                    If dataVersamentoAssegno.HasValue Then
                        sqlUpdate &= Mod_SqlDataHelper.FiltroDataGiorno("DataVersamentoAssegno", dataVersamentoAssegno.Value)
                    Else
                        sqlUpdate &= " AND DataVersamentoAssegno IS NULL "
                    End If
                    cl.UpdateQuery(sqlUpdate)
                End If
            End If
        End If
    End Sub
#End Region

#Region "********************************** Scadenze auto ***********************************"
    ''' <summary>
    ''' Rebuilds the vehicle-deadline grid from scratch. All deadlines are loaded and the notice
    ''' window is applied in code rather than in SQL. The grid is cleared first, so a failed query
    ''' or one with no tables leaves it empty rather than stale.
    ''' </summary>
    Sub Scad_DataAuto()
        dgScadenzeAuto.Rows.Clear()
        Dim intIDveicoloCliente As Integer
        Dim intID_Cliente As Integer
        Dim strCognome As String
        Dim strMarcaVeicolo As String
        Dim strModelloVeicolo As String
        Dim strTarga As String
        Dim strTipoScadenza As String
        Dim strDatiVeicolo As String
        Dim sql As String
        ' The INNER JOIN drops vehicles with no deadlines. A vehicle with several deadlines yields
        ' one row per deadline.
        sql = "SELECT TabVeicoli_ScadenzeAuto.TipoScadenza, TabVeicoli_ScadenzeAuto.DataScadenza, TabVeicoli_SchedaCliente.* " &
                            "FROM TabVeicoli_SchedaCliente INNER JOIN TabVeicoli_ScadenzeAuto ON TabVeicoli_SchedaCliente.IDVeicoloCliente = TabVeicoli_ScadenzeAuto.IDVeicolo"
        Dim dsg As DataSet
        dsg = cl._DataSet(sql, "TabVeicoli_SchedaCliente")
        If dsg Is Nothing Then Exit Sub
        If dsg.Tables.Count = 0 Then Exit Sub

        For i As Integer = 0 To dsg.Tables(0).Rows.Count - 1
            Dim row As DataRow = dsg.Tables(0).Rows(i)
            Dim dataScad = ToNullableDate(row("DataScadenza"))
            ' Rows whose DataScadenza is null or does not parse are skipped rather than shown
            ' without a date.
            If dataScad Is Nothing Then Continue For
            intIDveicoloCliente = Convert.ToInt32(row("IDVeicoloCliente"))
            intID_Cliente = Convert.ToInt32(row("IDCliente"))
            strCognome = SafeText(row("Cognome")).Trim()
            strMarcaVeicolo = SafeText(row("Marca")).Trim()
            strModelloVeicolo = SafeText(row("ModelloAutomezzo")).Trim()
            strTarga = SafeText(row("Targa")).Trim()
            strTipoScadenza = SafeText(row("TipoScadenza")).Trim()
            strDatiVeicolo = "Cliente: " & strCognome & vbCrLf & "Veicolo: " & strMarcaVeicolo & "-" & strModelloVeicolo & "-" & strTarga

            ' Both sides are truncated to dates, so DateDiff counts whole calendar days. With the
            ' dashboard on the 10th, a deadline on the 8th gives -2 and one on the 15th gives 5.
            Dim contScadenza As Long = DateDiff(DateInterval.Day, dteDataCorrente.Date, dataScad.Value.Date)
            ' With overdue vehicle deadlines enabled, any negative count passes, however old.
            ' Otherwise the count must be between 0 and the notice days inclusive. With a 30-day
            ' notice, -2 shows only when the box is checked, 30 always shows, and 31 never does.
            If visScadenzeAutoScadute.Checked Then
                If contScadenza <= NumGiorniPreavvisoScadenze Then
                    ' The date is passed as dd/MM/yyyy text, so the grid cell holds a string, not
                    ' a Date.
                    InseriscInGridAuto(strTipoScadenza, dataScad.Value.ToString("dd/MM/yyyy"), intIDveicoloCliente, intID_Cliente, contScadenza, strDatiVeicolo)
                End If
            Else
                If contScadenza >= 0 AndAlso contScadenza <= NumGiorniPreavvisoScadenze Then
                    InseriscInGridAuto(strTipoScadenza, dataScad.Value.ToString("dd/MM/yyyy"), intIDveicoloCliente, intID_Cliente, contScadenza, strDatiVeicolo)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Adds one vehicle-deadline row. IDDocumentoAuto holds the vehicle ID, and the constant
    ''' "ScadenzeVeicoli" in TipoScadenzaAuto is the value the double-click handler requires before
    ''' opening the vehicle sheet.
    ''' </summary>
    Sub InseriscInGridAuto(ByVal strTipoScadenza As String, ByVal strDataScad As String, ByVal intIDveicoloCliente As Integer, ByVal intID_Cliente As Integer, ByVal NumGGAllaScad As Integer, ByVal strDatiVeicolo As String)
        ' The description has two lines: the deadline type, then the client and vehicle text built
        ' by Scad_DataAuto.
        Dim strMsg = strTipoScadenza & vbCrLf & strDatiVeicolo
        dgScadenzeAuto.RowTemplate.Height = 45
        Dim intRiga As Integer = 0
        intRiga = dgScadenzeAuto.RowCount
        dgScadenzeAuto.Rows.Add()
        dgScadenzeAuto.Item("IDDocumentoAuto", intRiga).Value = intIDveicoloCliente
        dgScadenzeAuto.Item("DescrizioneAuto", intRiga).Value = strMsg
        dgScadenzeAuto.Item("DataScadenzaAuto", intRiga).Value = strDataScad
        dgScadenzeAuto.Item("IDAnagraficaAuto", intRiga).Value = intID_Cliente
        dgScadenzeAuto.Item("NGiorniScadAuto", intRiga).Value = NumGGAllaScad
        dgScadenzeAuto.Item("TipoScadenzaAuto", intRiga).Value = "ScadenzeVeicoli"
        dgScadenzeAuto.Item("TipoContattoAuto", intRiga).Value = 0
        dgScadenzeAuto.Refresh()

    End Sub

    ''' <summary>
    ''' CellContentDoubleClick fires only when the cell's content is double-clicked, not its empty
    ''' area. For vehicle rows it opens the client's vehicle sheet using the IDs stored by
    ''' InseriscInGridAuto.
    ''' </summary>
    Private Sub dgScadenzeAuto_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgScadenzeAuto.CellContentDoubleClick
        If dgScadenzeAuto.RowCount = 0 Then Exit Sub
        Dim RowIndex As Integer
        Dim ColIndex As Integer
        Dim intID_Cliente As Integer
        Dim currentSelectedRow As Integer
        Dim intIDveicoloCliente As Integer
        Dim currentCell As DataGridViewCell = dgScadenzeAuto.CurrentCell
        Dim strTipoScadenza As String
        ColIndex = currentCell.ColumnIndex
        RowIndex = currentCell.RowIndex
        currentSelectedRow = dgScadenzeAuto.CurrentRow.Index
        strTipoScadenza = Trim(dgScadenzeAuto.Item("TipoScadenzaAuto", RowIndex).Value)
        If strTipoScadenza = "ScadenzeVeicoli" Then
            intIDveicoloCliente = dgScadenzeAuto.Item("IDDocumentoAuto", RowIndex).Value
            intID_Cliente = dgScadenzeAuto.Item("IDAnagraficaAuto", RowIndex).Value
            _ApriSkVeicoliCliente(Me, intID_Cliente, intIDveicoloCliente)
        End If
        ' After the sheet closes, row 0 is deselected and the row that was clicked is selected
        ' again, so the highlight returns to where the user was.
        If dgScadenzeAuto.RowCount <> 0 Then
            dgScadenzeAuto.Rows(0).Selected = False
            dgScadenzeAuto.Rows(currentSelectedRow).Selected = True
        End If
    End Sub
#End Region

End Class
