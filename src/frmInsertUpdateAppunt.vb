''' <summary>
''' Inserimento e modifica di un appuntamento del planning (TabPlanning): giorno, fascia oraria,
''' risorsa e attività/luogo (TabRisorsePlanning), cliente, cosa fare e note. Chi apre la finestra
''' imposta _Tipologia ("Inserimento" o "Modifica"), TipoVisualizzazione, le date _strPrimaData e
''' _strUltimaData, gli orari _strOraInizioPG/_strOraFinePG e, in modifica, _intIDPlanning con
''' risorsa, attività e cliente. Un inserimento su più giorni (prima e ultima data diverse)
''' registra un appuntamento per ogni giorno. Salvato o eliminato, chiude con OK.
''' </summary>
Public Class frmInsertUpdateAppunt

    ''' <summary>Nome della finestra che ha aperto l'appuntamento.</summary>
    Public FormChiamante As String
    ''' <summary>"Inserimento" o "Modifica".</summary>
    Public _Tipologia As String
    ''' <summary>Vista del planning da cui arriva la richiesta: solo in "Giornaliero" il giorno si può cambiare.</summary>
    Public TipoVisualizzazione As String
    ''' <summary>
    ''' Start and end times passed in by the caller. ImpostaOra accepts forms like "8:30" or
    ''' "08:30:00" and falls back to 08:00 and 09:00 when no list entry matches.
    ''' </summary>
    Public _strOraInizioPG As String
    Public _strOraFinePG As String
    ''' <summary>
    ''' Values passed to LegaComboConVoceVuota to preselect the resource and the activity.
    ''' </summary>
    Public _intiDRisorsa As Integer
    Public _intIDAttivitàEvento As Integer
    ''' <summary>Celle scelte nel planning: più di una indica un inserimento su più giorni.</summary>
    Public _contaCelleSelezionate As Integer
    ''' <summary>
    ''' The form edits only when this ID is non-zero together with _Tipologia "Modifica"; in every
    ''' other case it inserts.
    ''' </summary>
    Public _intIDPlanning As Integer
    ''' <summary>
    ''' Dates as strings, converted by ToNullableDate. An unreadable first date becomes today, and
    ''' an unreadable last date becomes the first.
    ''' </summary>
    Public _strPrimaData As String
    Public _strUltimaData As String
    Public _intIDCLiente As Integer

    Private Sub frmInsertUpdateAppunt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' orari a quarti d'ora
        For minuti As Integer = 0 To 24 * 60 - 15 Step 15
            ' Each step gives "hh:mm". For example, minuti = 555 gives "09" & ":" & "15" =
            ' "09:15", and the last step, 1425, gives "23:45".
            Dim ora As String = (minuti \ 60).ToString("00") & ":" & (minuti Mod 60).ToString("00")
            cmbOraInizio.Items.Add(ora)
            cmbOraFine.Items.Add(ora)
        Next
        ' "24:00" exists only in the end list, so an appointment can run to midnight. Because
        ' every entry is zero-padded, btnSalva can compare times as plain strings.
        cmbOraFine.Items.Add("24:00")
        ImpostaOra(cmbOraInizio, _strOraInizioPG, "08:00")
        ImpostaOra(cmbOraFine, _strOraFinePG, "09:00")

        Dim dtRisorse As DataTable = cl._DataSet("SELECT ID, NominativoRisorsa, ColoreAssociatoRisorsa FROM TabRisorsePlanning ORDER BY NominativoRisorsa", "TabRisorsePlanning").Tables(0)
        LegaComboConVoceVuota(cmbRisorsa, dtRisorse, "NominativoRisorsa", "ID", _intiDRisorsa)
        ' Activities come from the same table as resources, limited to rows with a non-empty
        ' AttivitàLuogo.
        Dim dtAttivita As DataTable = cl._DataSet("SELECT ID, AttivitàLuogo FROM TabRisorsePlanning WHERE AttivitàLuogo IS NOT NULL AND AttivitàLuogo <> '' ORDER BY AttivitàLuogo", "TabRisorsePlanning").Tables(0)
        LegaComboConVoceVuota(cmbAttivita, dtAttivita, "AttivitàLuogo", "ID", _intIDAttivitàEvento)
        Dim dtClienti As DataTable = cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA ORDER BY DescrizioneNominativo", "ANAGRAFICA").Tables(0)
        LegaComboConVoceVuota(cmbCliente, dtClienti, "DescrizioneNominativo", "IDAnagrafica", _intIDCLiente)

        Dim primaData As Date = If(ToNullableDate(_strPrimaData), Date.Today)
        Dim ultimaData As Date = If(ToNullableDate(_strUltimaData), primaData)
        ' A range given in reverse order collapses to the single first day.
        If ultimaData < primaData Then ultimaData = primaData
        dtpData.Value = primaData.Date
        dtpAl.Value = ultimaData.Date

        Dim bitModifica As Boolean = (_Tipologia = "Modifica" AndAlso _intIDPlanning <> 0)
        ' Multi-day mode shows the "Al" picker. It comes from differing dates or from more than
        ' one selected cell, and never applies while editing.
        Dim bitPiuGiorni As Boolean = Not bitModifica AndAlso (ultimaData.Date <> primaData.Date OrElse _contaCelleSelezionate > 1)
        lblAl.Visible = bitPiuGiorni
        dtpAl.Visible = bitPiuGiorni
        ' For a new appointment from a non-daily view, the day comes from the planning cell and
        ' cannot be changed here.
        dtpData.Enabled = bitModifica OrElse TipoVisualizzazione = "Giornaliero"
        dtpAl.Enabled = dtpData.Enabled
        btnElimina.Visible = bitModifica
        If bitModifica Then
            Me.Text = My.Application.Info.Title & " - Modifica appuntamento"
            Dim ds As DataSet = cl._DataSet("SELECT Note, Cliente FROM TabPlanning WHERE IDPlanning = " & _intIDPlanning, "TabPlanning")
            If ds.Tables(0).Rows.Count > 0 Then
                txtNote.Text = SafeText(ds.Tables(0).Rows(0)("Note"))
                ' The stored client name is shown as typed text only when no client ID was passed
                ' in.
                If _intIDCLiente = 0 Then cmbCliente.Text = SafeText(ds.Tables(0).Rows(0)("Cliente"))
            End If
        Else
            Me.Text = My.Application.Info.Title & " - Nuovo appuntamento"
        End If
    End Sub

    ''' <summary>Posiziona la casella sull'orario hh:mm indicato, o su quello predefinito.</summary>
    Private Sub ImpostaOra(ByVal cmb As ComboBox, ByVal strOra As String, ByVal strPredefinita As String)
        Dim ora As String = Trim(If(strOra, ""))
        ' "8:30" becomes "08:30", and a longer value such as "08:30:00" is cut to "08:30", so the
        ' value can match a list entry.
        If ora.Length = 4 AndAlso ora.IndexOf(":"c) = 1 Then ora = "0" & ora
        If ora.Length > 5 Then ora = ora.Substring(0, 5)
        cmb.SelectedItem = If(cmb.Items.Contains(ora), ora, strPredefinita)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim strInizio As String = SafeText(cmbOraInizio.SelectedItem)
        Dim strFine As String = SafeText(cmbOraFine.SelectedItem)
        ' An ordinal comparison works because both strings are fixed-width "hh:mm". For example,
        ' "09:00" against "08:45" passes, while equal times are rejected.
        If String.CompareOrdinal(strFine, strInizio) <= 0 Then
            MessageBoxAutoClose.Show("L'ora di fine deve seguire l'ora di inizio!", "attenzione")
            Exit Sub
        End If
        If dtpAl.Visible AndAlso dtpAl.Value.Date < dtpData.Value.Date Then
            MessageBoxAutoClose.Show("La data finale precede quella iniziale!", "attenzione")
            Exit Sub
        End If
        Dim intIDRisorsa As Integer = DbInteger(cmbRisorsa.SelectedValue)
        Dim strColore As String = ""
        ' The colour is read from the DataRowView bound to the selected resource; with no resource
        ' the colour stays empty.
        If intIDRisorsa <> 0 Then strColore = SafeText(CType(cmbRisorsa.SelectedItem, DataRowView)("ColoreAssociatoRisorsa"))
        Dim intIDCliente As Integer = DbInteger(cmbCliente.SelectedValue)

        ' One parameter set serves both the UPDATE and the INSERT; in the insert loop only @Data
        ' changes from day to day.
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@OraInizio", strInizio},
            {"@OraFine", strFine},
            {"@IDRisorsa", intIDRisorsa},
            {"@IDAttivita", DbInteger(cmbAttivita.SelectedValue)},
            {"@IDCliente", intIDCliente},
            {"@Cliente", Trim(cmbCliente.Text)},
            {"@NomeRisorsa", If(intIDRisorsa <> 0, Trim(cmbRisorsa.Text), "")},
            {"@NomeAttivita", Trim(cmbAttivita.Text)},
            {"@DescrAttivita", Trim(txtDescrAttivitàEvento.Text)},
            {"@Note", Trim(txtNote.Text)},
            {"@Colore", strColore},
            {"@Data", dtpData.Value.Date}}

        If _Tipologia = "Modifica" AndAlso _intIDPlanning <> 0 Then
            parametri.Add("@IDPlanning", _intIDPlanning)
            cl._ExecuteNonQueryParam("UPDATE TabPlanning SET [Data] = @Data, [OraInizio] = @OraInizio, [OraFine] = @OraFine, [IDRisorsa] = @IDRisorsa, [IDAttivitàEvento] = @IDAttivita, " &
                                     "[IDCliente] = @IDCliente, [Cliente] = @Cliente, [NomeRisorsa] = @NomeRisorsa, [NomeAttivitàEvento] = @NomeAttivita, " &
                                     "[DescrAttivitàDaSvolgere] = @DescrAttivita, [Note] = @Note, [ColoreAssociato] = @Colore WHERE IDPlanning = @IDPlanning", parametri)
        Else
            ' With the end picker hidden, only the first day is written. A range from the 3rd to
            ' the 5th writes three rows with the same times, resource and notes.
            Dim ultimo As Date = If(dtpAl.Visible, dtpAl.Value.Date, dtpData.Value.Date)
            Dim giorno As Date = dtpData.Value.Date
            While giorno <= ultimo
                parametri("@Data") = giorno
                cl._ExecuteNonQueryParam("INSERT INTO TabPlanning ([Data], [OraInizio], [OraFine], [IDRisorsa], [IDAttivitàEvento], [IDCliente], [Cliente], [NomeRisorsa], [NomeAttivitàEvento], [DescrAttivitàDaSvolgere], [Note], [ColoreAssociato]) " &
                                         "VALUES (@Data, @OraInizio, @OraFine, @IDRisorsa, @IDAttivita, @IDCliente, @Cliente, @NomeRisorsa, @NomeAttivita, @DescrAttivita, @Note, @Colore)", parametri)
                giorno = giorno.AddDays(1)
            End While
        End If
        ' OK is returned only after a save or a delete; Annulla closes without setting a result.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' The button is visible only in edit mode, and a zero ID still ends here without deleting
        ' anything.
        If _intIDPlanning = 0 Then Exit Sub
        If MessageBox.Show("Eliminare l'appuntamento?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        cl._sql_comando("DELETE FROM TabPlanning WHERE IDPlanning = " & _intIDPlanning)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
