''' <summary>
''' Giorno e mese in cui scade il versamento IVA del trimestre lblID (descritto in lblTrimestre),
''' una riga per trimestre in TabImpostaScadenzaIVA (Trimestre, GiornoScadenza, MeseScadenza).
''' </summary>
Public Class DlgImpostaScadenzeIVA

    ''' <summary>
    ''' The quarter number is read from lblID's text, which the caller sets before showing the form,
    ''' and every query here is keyed on it.
    ''' </summary>
    Private Function Trimestre() As Integer
        Return DbInteger(lblID.Text)
    End Function

    ''' <summary>Mostra la scadenza già registrata per il trimestre, se c'è.</summary>
    Private Sub DlgImpostaScadenzeIVA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim ds As DataSet = cl._DataSet("SELECT GiornoScadenza, MeseScadenza FROM TabImpostaScadenzaIVA WHERE Trimestre = '" & Trimestre() & "'", "TabImpostaScadenzaIVA")
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(ds)
        ' With no saved row, the day and month boxes keep their designer values.
        If dt.Rows.Count = 0 Then Exit Sub
        ' Clamping into Minimum..Maximum stops an out-of-range stored value from throwing when
        ' assigned to Value; if Maximum were 31, a stored 35 would show as 31.
        nudGiorno.Value = Math.Max(nudGiorno.Minimum, Math.Min(nudGiorno.Maximum, DbInteger(dt.Rows(0)("GiornoScadenza"))))
        nudMese.Value = Math.Max(nudMese.Minimum, Math.Min(nudMese.Maximum, DbInteger(dt.Rows(0)("MeseScadenza"))))
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@Trimestre", Trimestre()}, {"@Giorno", CInt(nudGiorno.Value)}, {"@Mese", CInt(nudMese.Value)}}
        ' A count of zero picks INSERT, otherwise UPDATE, so the table keeps one row per quarter;
        ' both statements share the same parameters.
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabImpostaScadenzaIVA WHERE Trimestre = '" & Trimestre() & "'", Nothing) = 0 Then
            cl._ExecuteNonQueryParam("INSERT INTO TabImpostaScadenzaIVA ([Trimestre], [GiornoScadenza], [MeseScadenza]) VALUES (@Trimestre, @Giorno, @Mese)", parametri)
        Else
            cl._ExecuteNonQueryParam("UPDATE TabImpostaScadenzaIVA SET [GiornoScadenza] = @Giorno, [MeseScadenza] = @Mese WHERE Trimestre = @Trimestre", parametri)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel closes without writing anything.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
