''' <summary>
''' Vendite al banco sospese: le vendite (TabDocumenti, tipo 8) registrate senza scontrino emesso
''' (ScontrinoEmesso falso o nullo), cioè salvate con "Registra" o rimaste senza scontrino per un
''' errore del registratore. La vendita al banco conta con DS_FiltraScontriniSospesi quelle del
''' giorno e apre la finestra solo se ce ne sono; "Richiama" carica la vendita scelta nella vendita
''' al banco (Owner), dove si chiude con il pagamento e lo scontrino.
''' </summary>
Public Class scontrinisospesi

    ''' <summary>Tipo documento della vendita al banco.</summary>
    Private Const TipoVenditaBanco As Integer = 8

    ''' <summary>
    ''' Vendite sospese del giorno strData (testo di una data); con strData vuoto, di tutti i
    ''' giorni. Tabella "TabDocumenti", dalla più recente.
    ''' </summary>
    Public Function DS_FiltraScontriniSospesi(ByVal strData As String) As DataSet
        Dim strSQL As String = "SELECT IDDocumento, NumeroDocumento, Numerazione, DataDocumento, Ora, RagSociale_Nominativo, TotaleIvato, IDCassa " &
                               "FROM TabDocumenti WHERE TipoDocumento = " & TipoVenditaBanco & " AND (ScontrinoEmesso = 0 OR ScontrinoEmesso IS NULL)"
        Dim giorno As Date? = ToNullableDate(strData)
        If giorno.HasValue Then strSQL &= FiltroDataGiorno("DataDocumento", giorno.Value)
        strSQL &= " ORDER BY DataDocumento DESC, IDDocumento DESC"
        Return cl._DataSet(strSQL, "TabDocumenti")
    End Function

    Private Sub scontrinisospesi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        dtpData.Value = Date.Today
        FormattaColonne(dgSospesi, {"colTotale"}, {"colData"})
        Filtra()
    End Sub

    Private Sub Filtra()
        dgSospesi.DataSource = DS_FiltraScontriniSospesi(If(chkTutteLeDate.Checked, Nothing, dtpData.Value.Date.ToString("dd/MM/yyyy"))).Tables("TabDocumenti")
        dtpData.Enabled = Not chkTutteLeDate.Checked
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles dtpData.ValueChanged, chkTutteLeDate.CheckedChanged
        If Visible Then Filtra()
    End Sub

    ''' <summary>
    ''' Carica nella vendita al banco la vendita della riga corrente e chiude. Una vendita in corso
    ''' non ancora registrata si perde: va confermato.
    ''' </summary>
    Private Sub Richiama()
        If dgSospesi.CurrentRow Is Nothing Then Exit Sub
        Dim intIDDoc As Integer = DbInteger(dgSospesi.CurrentRow.Cells("colIDDocumento").Value)
        Dim vb As VBTouch_Screen = TryCast(Owner, VBTouch_Screen)
        If intIDDoc = 0 OrElse vb Is Nothing Then Exit Sub
        If vb.Registra AndAlso vb.dgDettagli.RowCount <> 0 Then
            If MessageBox.Show("La vendita in corso non è registrata e andrà persa." & vbCrLf & "Richiamare comunque la vendita sospesa?", "Vendita Sospesa",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        End If
        vb.PulisciCampi()
        vb.SQLVIsualizzaDocumento(intIDDoc)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnRichiama_Click(sender As Object, e As EventArgs) Handles btnRichiama.Click
        Richiama()
    End Sub

    Private Sub dgSospesi_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgSospesi.CellDoubleClick
        If e.RowIndex >= 0 Then Richiama()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
