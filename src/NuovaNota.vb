''' <summary>
''' Un promemoria (TabMemo dell'azienda corrente): data, oggetto, testo e stato eseguito. visNuovaNota
''' la apre vuota per un nuovo promemoria; Memo la apre con CaricaNota per correggerne uno.
''' </summary>
Public Class NuovaNota

    ''' <summary>Promemoria in modifica; 0 per uno nuovo.</summary>
    Private intIDMemo As Integer

    ''' <summary>
    ''' TabMemo nasce con la sola data: oggetto, testo e stato eseguito si aggiungono qui se mancano
    ''' (Memo lo chiama prima di leggere).
    ''' </summary>
    Public Shared Sub PreparaTabella()
        CreaColonnaInDB("TabMemo", "Oggetto", "nvarchar(300) NULL")
        CreaColonnaInDB("TabMemo", "Testo", "nvarchar(max) NULL")
        CreaColonnaInDB("TabMemo", "Eseguito", "bit NULL")
    End Sub

    Private Sub NuovaNota_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PreparaTabella()
        If intIDMemo = 0 Then dteData.Value = DataNow.Date
    End Sub

    ''' <summary>Mostra il promemoria intID per modificarlo.</summary>
    Public Sub CaricaNota(ByVal intID As Integer)
        PreparaTabella()
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(SQL_DSTabMemo(" AND IDMemo = '" & intID & "'"))
        If dt.Rows.Count = 0 Then Exit Sub
        intIDMemo = intID
        Dim rw As DataRow = dt.Rows(0)
        ImpostaDateTimePickerSicura(dteData, rw("Data"))
        txtOggetto.Text = SafeText(rw("Oggetto")).Trim
        txtTesto.Text = SafeText(rw("Testo"))
        chkEseguito.Checked = DbBoolean(rw("Eseguito"))
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If Len2(txtOggetto.Text) = 0 AndAlso Len2(txtTesto.Text) = 0 Then
            MessageBox.Show("Scrivere l'oggetto o il testo del promemoria.", "Promemoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtOggetto.Focus()
            Exit Sub
        End If
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@Data", dteData.Value.Date}, {"@Oggetto", Trim(txtOggetto.Text)}, {"@Testo", txtTesto.Text},
            {"@Eseguito", chkEseguito.Checked}, {"@IDAzienda", intIDAziendaCorrente}, {"@IDMemo", intIDMemo}}
        If intIDMemo = 0 Then
            cl._ExecuteNonQueryParam("INSERT INTO TabMemo ([IDAzienda], [Data], [Oggetto], [Testo], [Eseguito]) VALUES (@IDAzienda, @Data, @Oggetto, @Testo, @Eseguito)", parametri)
        Else
            cl._ExecuteNonQueryParam("UPDATE TabMemo SET [Data] = @Data, [Oggetto] = @Oggetto, [Testo] = @Testo, [Eseguito] = @Eseguito WHERE IDMemo = @IDMemo", parametri)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtOggetto.GotFocus, txtTesto.GotFocus
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtOggetto.LostFocus, txtTesto.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class
