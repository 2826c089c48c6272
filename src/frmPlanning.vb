''' <summary>
''' Planning degli appuntamenti (TabPlanning): gli appuntamenti del giorno, della settimana o del mese
''' scelti nel calendario, di tutte le risorse o di una, colorati con il colore della risorsa. Sotto
''' l'elenco si scrive l'appuntamento: data, ora di inizio e fine, risorsa (TabRisorsePlanning,
''' gestite in frmTabRisorsaPlanning), cliente, attività, cosa svolgere e note. Un appuntamento che
''' si sovrappone a un altro della stessa risorsa si registra solo dopo conferma.
''' </summary>
Public Class frmPlanning

    ''' <summary>Appuntamento mostrato nei campi; 0 per uno nuovo.</summary>
    Private intIDPlanning As Integer
    ''' <summary>
    ''' True while Load fills the lists, so events raised in that phase do not reach Filtra; Load
    ''' clears it and then runs Filtra once itself.
    ''' </summary>
    Private bitCaricamento As Boolean = True

    Private Sub frmPlanning_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' SetDate raises DateChanged, but Filtra still exits here because the loading flag is set.
        calGiorno.SetDate(DataNow.Date)
        PopolaRisorse()
        PopolaClienti()
        PopolaAttivita()
        bitCaricamento = False
        Filtra()
        Nuovo()
    End Sub

#Region "ELENCHI"

    Private Sub PopolaRisorse()
        ' The current choices are read before the lists are rebuilt and restored afterwards, which
        ' matters when btnRisorse refreshes them; on the first load both are 0.
        Dim intFiltro As Integer = DbInteger(cmbFiltroRisorsa.SelectedValue)
        Dim intRisorsa As Integer = DbInteger(cmbRisorsa.SelectedValue)
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT ID, NominativoRisorsa, Tipologia, ColoreAssociatoRisorsa FROM TabRisorsePlanning ORDER BY NominativoRisorsa", "TabRisorsePlanning"))
        ' Each combo gets its own copy, so the "(tutte)" row appears only in the filter list and
        ' the two combos do not share one data source.
        PopolaCombo(cmbRisorsa, dt.Copy(), "NominativoRisorsa", "ID")
        Dim dtFiltro As DataTable = dt.Copy()
        Dim rw As DataRow = dtFiltro.NewRow()
        rw("ID") = 0
        rw("NominativoRisorsa") = "(tutte)"
        dtFiltro.Rows.InsertAt(rw, 0)
        PopolaCombo(cmbFiltroRisorsa, dtFiltro, "NominativoRisorsa", "ID")
        ScegliInCombo(cmbFiltroRisorsa, intFiltro)
        ' If the resource that was filtered on no longer exists, the filter falls back to
        ' "(tutte)".
        If cmbFiltroRisorsa.SelectedIndex < 0 Then cmbFiltroRisorsa.SelectedIndex = 0
        ScegliInCombo(cmbRisorsa, intRisorsa)
    End Sub

    Private Sub PopolaClienti()
        ' Only contacts that are clients and not disabled are listed; the blank row with ID 0
        ' stands for "no client" and is what Nuovo selects.
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA WHERE (TipoContatto = 1 OR ISNULL(bitCliente, 0) = 1)" &
                                                                           " AND ISNULL(bitDisabilita, 0) = 0 ORDER BY DescrizioneNominativo", "ANAGRAFICA")).Copy()
        Dim rw As DataRow = dt.NewRow()
        rw("IDAnagrafica") = 0
        rw("DescrizioneNominativo") = ""
        dt.Rows.InsertAt(rw, 0)
        PopolaCombo(cmbCliente, dt, "DescrizioneNominativo", "IDAnagrafica")
        ' Autocomplete lets the user type a name; btnSalva stores the combo text in Cliente even
        ' when no listed client is selected.
        cmbCliente.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbCliente.AutoCompleteSource = AutoCompleteSource.ListItems
    End Sub

    ''' <summary>Le attività già usate negli appuntamenti, da riprendere.</summary>
    Private Sub PopolaAttivita()
        cmbAttivita.Items.Clear()
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT DISTINCT NomeAttivitàEvento FROM TabPlanning WHERE ISNULL(NomeAttivitàEvento, '') <> '' ORDER BY NomeAttivitàEvento", "TabPlanning")).Rows
            cmbAttivita.Items.Add(SafeText(rw("NomeAttivitàEvento")).Trim)
        Next
    End Sub

    ''' <summary>Primo e ultimo giorno del periodo mostrato.</summary>
    Private Sub Periodo(ByRef dal As Date, ByRef al As Date)
        ' The period depends on the option chosen and always contains the day picked in the
        ' calendar.
        Dim giorno As Date = calGiorno.SelectionStart.Date
        If opzGiorno.Checked Then
            dal = giorno : al = giorno
        ElseIf opzMese.Checked Then
            ' For example, any day of a 30-day month gives day 1 through day 30.
            dal = New Date(giorno.Year, giorno.Month, 1) : al = dal.AddMonths(1).AddDays(-1)
        Else
            ' The week runs Monday to Sunday: (DayOfWeek + 6) Mod 7 is the distance from Monday,
            ' so Sunday (0) steps back 6 days and Wednesday (3) steps back 2.
            dal = giorno.AddDays(-((CInt(giorno.DayOfWeek) + 6) Mod 7)) : al = dal.AddDays(6)
        End If
    End Sub

    Public Sub Filtra()
        If bitCaricamento Then Exit Sub
        Dim dal, al As Date
        Periodo(dal, al)
        ' A single day shows its weekday name, while a longer period shows both ends on two lines.
        lblPeriodo.Text = If(dal = al, dal.ToString("dddd dd/MM/yyyy"), "Dal " & dal.ToString("dd/MM/yyyy") & vbCrLf & "al " & al.ToString("dd/MM/yyyy"))
        ' The fixed first condition lets each later filter be appended with AND.
        Dim strSQL As String = "SELECT * FROM TabPlanning WHERE IDPlanning > 0" & FiltroDataDaA("Data", dal, al)
        Dim intRisorsa As Integer = DbInteger(cmbFiltroRisorsa.SelectedValue)
        ' Resource 0 is the "(tutte)" row, so no resource condition is added.
        If intRisorsa <> 0 Then strSQL &= " AND IDRisorsa = '" & intRisorsa & "'"
        strSQL &= " ORDER BY Data, OraInizio"
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet(strSQL, "TabPlanning"))
        dgPlanning.DataSource = dt
        ColonneGriglia(dgPlanning, "Data", "Data", "OraInizio", "Dalle", "OraFine", "Alle", "NomeRisorsa", "Risorsa", "Cliente", "Cliente",
                       "NomeAttivitàEvento", "Attività", "DescrAttivitàDaSvolgere", "Da svolgere", "Note", "Note")
        If dgPlanning.Columns.Contains("Data") Then dgPlanning.Columns("Data").DefaultCellStyle.Format = "ddd dd/MM/yyyy"
        For Each r As DataGridViewRow In dgPlanning.Rows
            Dim intArgb As Integer
            ' ColoreAssociato holds an ARGB integer as text; an empty, non-numeric or zero value
            ' leaves the row's default colour.
            If Integer.TryParse(SafeText(r.Cells("ColoreAssociato").Value).Trim, intArgb) AndAlso intArgb <> 0 Then
                Dim c As Color = Color.FromArgb(intArgb)
                ' Each channel is moved two thirds of the way toward white at full opacity, (c +
                ' 2*255) \ 3, so pure red 255,0,0 becomes 255,170,170 and the text stays readable.
                r.DefaultCellStyle.BackColor = Color.FromArgb(255, (c.R + 510) \ 3, (c.G + 510) \ 3, (c.B + 510) \ 3)
            End If
        Next
    End Sub

    Private Sub calGiorno_DateChanged(sender As Object, e As DateRangeEventArgs) Handles calGiorno.DateChanged
        Filtra()
        ' A new appointment follows the calendar day, while one being edited keeps its own date.
        If intIDPlanning = 0 Then dteData.Value = calGiorno.SelectionStart.Date
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzGiorno.CheckedChanged, opzSettimana.CheckedChanged, opzMese.CheckedChanged, cmbFiltroRisorsa.SelectionChangeCommitted
        ' Switching options raises CheckedChanged on both the old and the new button; only the
        ' newly checked one filters, so each switch runs one query.
        If TypeOf sender Is RadioButton AndAlso Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Filtra()
    End Sub

#End Region

#Region "APPUNTAMENTO"

    ''' <summary>
    ''' Turns "HH:mm" or "H:mm" into today's date at that time, for the time pickers: "8:30" gives
    ''' 08:30, and anything unparseable gives 09:00.
    ''' </summary>
    Private Shared Function Ora(ByVal strOra As String) As Date
        Dim t As Date
        If Date.TryParseExact(Trim(SafeText(strOra)), {"HH:mm", "H:mm"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, t) Then
            Return DataNow.Date.Add(t.TimeOfDay)
        End If
        Return DataNow.Date.AddHours(9)
    End Function

    Private Sub Nuovo()
        ' Resetting the ID to 0 makes the next save an INSERT.
        intIDPlanning = 0
        dteData.Value = calGiorno.SelectionStart.Date
        dtpOraInizio.Value = DataNow.Date.AddHours(9)
        dtpOraFine.Value = DataNow.Date.AddHours(10)
        ' A new appointment starts on the resource being filtered on, or on no resource when the
        ' filter is "(tutte)".
        If DbInteger(cmbFiltroRisorsa.SelectedValue) <> 0 Then ScegliInCombo(cmbRisorsa, cmbFiltroRisorsa.SelectedValue) Else cmbRisorsa.SelectedIndex = -1
        cmbCliente.SelectedIndex = 0
        cmbAttivita.Text = ""
        txtDescrizione.Text = ""
        txtNote.Text = ""
        btnElimina.Enabled = False
    End Sub

    Private Sub dgPlanning_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgPlanning.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim drv As DataRowView = TryCast(dgPlanning.Rows(e.RowIndex).DataBoundItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        Dim rw As DataRow = drv.Row
        ' A clicked row becomes the edited appointment: its non-zero ID makes btnSalva update it
        ' and enables Elimina.
        intIDPlanning = DbInteger(rw("IDPlanning"))
        ImpostaDateTimePickerSicura(dteData, rw("Data"))
        dtpOraInizio.Value = Ora(SafeText(rw("OraInizio")))
        dtpOraFine.Value = Ora(SafeText(rw("OraFine")))
        ScegliInCombo(cmbRisorsa, DbInteger(rw("IDRisorsa")))
        ScegliInCombo(cmbCliente, DbInteger(rw("IDCliente")))
        ' A client that is not in the list, such as a disabled contact or a name typed by hand, is
        ' shown from the stored text.
        If cmbCliente.SelectedIndex <= 0 Then cmbCliente.Text = SafeText(rw("Cliente")).Trim
        cmbAttivita.Text = SafeText(rw("NomeAttivitàEvento")).Trim
        txtDescrizione.Text = SafeText(rw("DescrAttivitàDaSvolgere")).Trim
        txtNote.Text = SafeText(rw("Note"))
        btnElimina.Enabled = True
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    ''' <summary>Altri appuntamenti della stessa risorsa nello stesso giorno che si sovrappongono.</summary>
    Private Function Sovrapposti(ByVal intRisorsa As Integer, ByVal giorno As Date, ByVal strInizio As String, ByVal strFine As String) As Integer
        ' Without a resource there is nothing to overlap with, so no check is made.
        If intRisorsa = 0 Then Return 0
        ' Two intervals overlap when the existing one starts before the new end and ends after the
        ' new start; zero-padded "HH:mm" text compares in time order, so 10:00-11:00 does not
        ' overlap 09:00-10:00, and the edited appointment is excluded from the count.
        Return cl._sqlScalar_int("SELECT COUNT(*) FROM TabPlanning WHERE IDRisorsa = '" & intRisorsa & "' AND IDPlanning <> '" & intIDPlanning & "'" &
                                 FiltroDataGiorno("Data", giorno) & " AND OraInizio < '" & strFine & "' AND OraFine > '" & strInizio & "'", Nothing)
    End Function

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim strInizio As String = dtpOraInizio.Value.ToString("HH:mm")
        Dim strFine As String = dtpOraFine.Value.ToString("HH:mm")
        ' Ordinal comparison of zero-padded "HH:mm" follows clock order; an end that equals or
        ' precedes the start is refused, so an appointment cannot cross midnight.
        If String.CompareOrdinal(strFine, strInizio) <= 0 Then
            MessageBox.Show("L'ora di fine deve seguire l'ora di inizio.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim risorsa As DataRowView = RigaCombo(cmbRisorsa)
        ' At least one of resource, activity or description must be given.
        If risorsa Is Nothing AndAlso Len2(cmbAttivita.Text) = 0 AndAlso Len2(txtDescrizione.Text) = 0 Then
            MessageBox.Show("Scegliere la risorsa o scrivere l'attività.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim intRisorsa As Integer = If(risorsa Is Nothing, 0, DbInteger(risorsa("ID")))
        Dim giorno As Date = dteData.Value.Date
        If Sovrapposti(intRisorsa, giorno, strInizio, strFine) > 0 AndAlso
           MessageBox.Show("La risorsa ha già un appuntamento in quell'orario. Registrare comunque?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Dim intCliente As Integer = DbInteger(cmbCliente.SelectedValue)
        ' INSERT and UPDATE share this dictionary; @IDAttivita is used only by the INSERT, always
        ' as 0, and @ID only by the UPDATE.
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@Data", giorno}, {"@OraInizio", strInizio}, {"@OraFine", strFine}, {"@IDRisorsa", intRisorsa},
            {"@IDAttivita", 0}, {"@IDCliente", intCliente}, {"@Cliente", Trim(cmbCliente.Text)},
            {"@NomeRisorsa", If(risorsa Is Nothing, "", SafeText(risorsa("NominativoRisorsa")).Trim)},
            {"@NomeAttivita", Trim(cmbAttivita.Text)}, {"@Descr", Trim(txtDescrizione.Text)}, {"@Note", txtNote.Text},
            {"@Colore", If(risorsa Is Nothing, "", SafeText(risorsa("ColoreAssociatoRisorsa")).Trim)}, {"@ID", intIDPlanning}}
        If intIDPlanning = 0 Then
            cl._ExecuteNonQueryParam("INSERT INTO TabPlanning ([Data], [OraInizio], [OraFine], [IDRisorsa], [IDAttivitàEvento], [IDCliente], [Cliente], [NomeRisorsa], " &
                                     "[NomeAttivitàEvento], [DescrAttivitàDaSvolgere], [Note], [ColoreAssociato]) VALUES (@Data, @OraInizio, @OraFine, @IDRisorsa, " &
                                     "@IDAttivita, @IDCliente, @Cliente, @NomeRisorsa, @NomeAttivita, @Descr, @Note, @Colore)", parametri)
        Else
            cl._ExecuteNonQueryParam("UPDATE TabPlanning SET [Data] = @Data, [OraInizio] = @OraInizio, [OraFine] = @OraFine, [IDRisorsa] = @IDRisorsa, " &
                                     "[IDCliente] = @IDCliente, [Cliente] = @Cliente, [NomeRisorsa] = @NomeRisorsa, [NomeAttivitàEvento] = @NomeAttivita, " &
                                     "[DescrAttivitàDaSvolgere] = @Descr, [Note] = @Note, [ColoreAssociato] = @Colore WHERE IDPlanning = @ID", parametri)
        End If
        ' A newly typed activity is added to the drop-down so it can be picked again without
        ' reloading.
        If Len2(cmbAttivita.Text) <> 0 AndAlso Not cmbAttivita.Items.Contains(Trim(cmbAttivita.Text)) Then cmbAttivita.Items.Add(Trim(cmbAttivita.Text))
        ' The list is reread and the fields are cleared for the next appointment; the same order
        ' follows a delete.
        Filtra()
        Nuovo()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If intIDPlanning = 0 Then Exit Sub
        If MessageBox.Show("Eliminare l'appuntamento?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        cl._sql_comando("DELETE FROM TabPlanning WHERE IDPlanning = '" & intIDPlanning & "'")
        Filtra()
        Nuovo()
    End Sub

#End Region

    Private Sub btnRisorse_Click(sender As Object, e As EventArgs) Handles btnRisorse.Click
        ' The value of intElementoSel after the resource dialog is used as the resource chosen
        ' there, and its earlier value is put back afterwards.
        Dim intSel As Integer = intElementoSel
        Dim frm As New frmTabRisorsaPlanning
        frm.Owner = Me
        frm.Text = My.Application.Info.Title & " - Risorse del planning"
        frm.panAggiungi.Visible = True
        frm.ShowDialog()
        Dim intScelta As Integer = intElementoSel
        intElementoSel = intSel
        ' The combos are rebuilt so that resources added or renamed in the dialog appear, and the
        ' chosen one is selected for the appointment.
        PopolaRisorse()
        If intScelta <> 0 Then ScegliInCombo(cmbRisorsa, intScelta)
        Filtra()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
