''' <summary>
''' Componenti a lotti o seriali (tipologia 2 e 3) scaricati dalle produzioni dell'articolo
''' assemblato idassemblato (MovimentazioneArticoli.IDArtAssemblato), per indicare quale lotto o
''' seriale è stato usato: il doppio clic apre Form_CaricaSerialiLotti sul movimento
''' (visCaricaSerialiLottoPerArticoli), che scrive il lotto e poi chiede FiltraRecordDaForm.
''' Con un codice di produzione in txtCodProduzione mostra solo quella produzione.
''' </summary>
Public Class FormInsLottiSerialiArtAssembl

    Public idassemblato As Integer

    Dim bitVisTuttiIMovimenti As Boolean
    Dim bitSoloSenzaSeriale As Boolean

    Private Sub FormInsLottiSerialiArtAssembl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        lblArticolo.Text = Trim(SQL_RicavaDescrizArt(idassemblato))
    End Sub

    ''' <summary>
    ''' bitVisTutti True: tutte le produzioni dell'articolo, con il filtro per periodo (da inizio
    ''' anno a oggi, non attivo); il valore passa a Form_CaricaSerialiLotti.
    ''' </summary>
    Public Sub inizializza(ByVal bitVisTutti As Boolean)
        bitVisTuttiIMovimenti = bitVisTutti
        gr_FiltraPeriodo.Visible = bitVisTutti
        dteDal.Value = New Date(Date.Today.Year, 1, 1)
        dteAl.Value = Date.Today
        chkFiltraPeriodo.Checked = False
    End Sub

    ''' <summary>
    ''' Carica i movimenti dei componenti; con verificaseriale solo quelli ancora senza lotto o
    ''' seriale. Il DataSet ha la tabella "MovimentazioneArticoli".
    ''' </summary>
    Public Sub FiltraRecord(ByVal verificaseriale As Boolean)
        bitSoloSenzaSeriale = verificaseriale
        chkSoloDaCompletare.Checked = verificaseriale

        Dim sb As New System.Text.StringBuilder
        sb.Append("SELECT * FROM MovimentazioneArticoli WHERE IDArtAssemblato = '" & idassemblato & "' AND IDTipologiaArticolo IN (2, 3) AND ISNULL(Scaricato, 0) <> 0")
        If Len2(txtCodProduzione.Text) <> 0 AndAlso IsNumeric(txtCodProduzione.Text) Then sb.Append(" AND CodProduzione = '" & CInt(txtCodProduzione.Text) & "'")
        If verificaseriale Then sb.Append(" AND (SerialeLotto IS NULL OR SerialeLotto = '')")
        If gr_FiltraPeriodo.Visible AndAlso chkFiltraPeriodo.Checked Then
            sb.Append(" AND DataOperazione >= '" & FormattaDataISO(dteDal.Value.Date) & "' AND DataOperazione < '" & FormattaDataISO(dteAl.Value.Date.AddDays(1)) & "'")
        End If
        sb.Append(" ORDER BY CodProduzione DESC, Descrizione")

        Dim ds As DataSet = cl._DataSet(sb.ToString, "MovimentazioneArticoli")
        Dim dt As DataTable = ds.Tables("MovimentazioneArticoli")
        ' Testo mostrato per lotto e seriale mancanti: Form_CaricaSerialiLotti lo riconosce e parte con la casella vuota.
        dt.Columns.Add("SerialeLottoVis", GetType(String))
        For Each r As DataRow In dt.Rows
            If Len2(SafeText(r("SerialeLotto"))) <> 0 Then
                r("SerialeLottoVis") = SafeText(r("SerialeLotto"))
            ElseIf DbInteger(r("IDTipologiaArticolo")) = 3 Then
                r("SerialeLottoVis") = "(Inserire il Seriale)"
            Else
                r("SerialeLottoVis") = "(Inserire il Lotto\Data Scadenza)"
            End If
        Next
        dt.AcceptChanges()

        dgMovimenti.AutoGenerateColumns = False
        dgMovimenti.DataSource = ds
        dgMovimenti.DataMember = "MovimentazioneArticoli"
        lblNumRec.Text = "N. " & dt.Rows.Count
    End Sub

    ''' <summary>Ripete il filtro corrente (dopo l'inserimento di un lotto o seriale).</summary>
    Public Sub FiltraRecordDaForm()
        FiltraRecord(bitSoloSenzaSeriale)
    End Sub

    Private Sub btnFiltra_Click(sender As Object, e As EventArgs) Handles btnFiltra.Click
        FiltraRecord(chkSoloDaCompletare.Checked)
    End Sub

    Private Sub dgMovimenti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMovimenti.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim riga As DataGridViewRow = dgMovimenti.Rows(e.RowIndex)
        visCaricaSerialiLottoPerArticoli(Me, DbInteger(riga.Cells("colIDArticolo").Value), DbInteger(riga.Cells("colIDTipologia").Value), 0,
                                         DbInteger(riga.Cells("colIDMagazzino").Value), CSng(DbDecimal(riga.Cells("colQta").Value)),
                                         DbInteger(riga.Cells("colIDMovArticoli").Value), idassemblato, bitVisTuttiIMovimenti,
                                         SafeText(riga.Cells("colSerialeLotto").Value), TestoData(riga.Cells("colScadenza").Value), TestoData(riga.Cells("colDataProd").Value))
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
