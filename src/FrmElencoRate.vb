''' <summary>
''' Base comune degli elenchi di rate (TabPagamenti): SituazionePagamenti, FrmSituazioneAssegni,
''' FrmEsportaRIBA. Porta i filtri comuni (entrate/uscite, periodo su CampoDataPeriodo,
''' nominativo), la griglia dgRate con le colonne di base, il totale e i pulsanti "Apri documento",
''' "Chiudi" e btnAzione, l'azione propria di ogni elenco (per impostazione frmImpostaPagato sulle
''' rate selezionate, anche con il doppio clic). Ogni elenco deriva Filtra, che i filtri richiamano
''' quando cambiano e che l'apertura richiama dopo il Load dell'elenco.
''' </summary>
Public Class FrmElencoRate

    ''' <summary>Colonna data di TabPagamenti a cui si applica il periodo.</summary>
    Protected Overridable ReadOnly Property CampoDataPeriodo As String
        Get
            Return "DataScadenzaRata"
        End Get
    End Property

    ''' <summary>True dopo la prima lettura: da lì ogni cambio di filtro rilegge l'elenco.</summary>
    Private bitAperta As Boolean

    ''' <summary>Rilegge l'elenco; ogni elenco la ridefinisce.</summary>
    Public Overridable Sub Filtra()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        Me.Icon = IconaProgramma()
        dtpDal.Value = New Date(Date.Today.Year, 1, 1)
        dtpAl.Value = New Date(Date.Today.Year, 12, 31)
        AbilitaPeriodo()
        FormattaColonne(dgRate, {"colImporto"}, {"colScadenza"})
        MyBase.OnLoad(e)
        Filtra()
        bitAperta = True
    End Sub

    ''' <summary>Condizioni " AND ..." di verso (entrate/uscite), periodo e nominativo a video.</summary>
    Protected Function CondizioniComuni() As String
        Dim strCondiz As String = ""
        If opzEntrate.Checked Then strCondiz &= " AND Entrata = 1"
        If opzUscite.Checked Then strCondiz &= " AND Uscita = 1"
        If chkPeriodo.Checked Then strCondiz &= FiltroDataDaA(CampoDataPeriodo, dtpDal.Value.Date, dtpAl.Value.Date)
        If Len2(txtCerca.Text) <> 0 Then strCondiz &= " AND RagSociale_Nominativo LIKE '%" & Apici(Trim(txtCerca.Text)) & "%'"
        Return strCondiz
    End Function

    ''' <summary>
    ''' Rate con le condizioni date (vedi ModSQL_TabPagamenti.SQL_DSTabPagamenti), con la colonna
    ''' "Movimento" che dice il verso; Nothing se la lettura non riesce.
    ''' </summary>
    Protected Function LeggiRate(ByVal strCondiz As String, ByVal strOrdine As String, ByVal strEntrata As String, ByVal strUscita As String) As DataTable
        Dim ds As DataSet = ModSQL_TabPagamenti.SQL_DSTabPagamenti(strCondiz, strOrdine)
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then
            dgRate.DataSource = Nothing
            lblTotali.Text = ""
            Return Nothing
        End If
        ds.Tables(0).Columns.Add("Movimento", GetType(String), "IIF(ISNULL(Entrata, false), '" & strEntrata & "', '" & strUscita & "')")
        Return ds.Tables(0)
    End Function

    ''' <summary>Somma di ImportoRata delle righe del verso indicato per cui la colonna strEscludi è falsa.</summary>
    Protected Function TotaleAperto(ByVal dt As DataTable, ByVal bitEntrata As Boolean, ByVal strEscludi As String) As Decimal
        Dim tot As Decimal = 0
        For Each r As DataRow In dt.Rows
            If Not DbBoolean(r(strEscludi)) AndAlso DbBoolean(r("Entrata")) = bitEntrata Then tot += DbDecimal(r("ImportoRata"))
        Next
        Return tot
    End Function

    ''' <summary>Azione di btnAzione sulle rate selezionate: lo stato di pagamento.</summary>
    Protected Overridable Sub AzioneSelezione()
        ApriImpostaPagato(Me, IDRigheSelezionate(dgRate, "colIDPagamento"))
        Filtra()
    End Sub

    ''' <summary>Azione del doppio clic su una riga: lo stato di pagamento della sua rata.</summary>
    Protected Overridable Sub AzioneRiga(ByVal e As DataGridViewCellEventArgs)
        ApriImpostaPagato(Me, New List(Of Integer) From {DbInteger(dgRate.Rows(e.RowIndex).Cells("colIDPagamento").Value)})
        Filtra()
    End Sub

    Private Sub AbilitaPeriodo()
        dtpDal.Enabled = chkPeriodo.Checked
        dtpAl.Enabled = chkPeriodo.Checked
    End Sub

    ''' <summary>Da collegare ai filtri propri di ogni elenco: rilegge se la finestra è già aperta.</summary>
    Protected Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzTutte.CheckedChanged, opzEntrate.CheckedChanged, opzUscite.CheckedChanged, dtpDal.ValueChanged, dtpAl.ValueChanged
        ' di due opzioni che si scambiano basta l'evento di quella scelta
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        If bitAperta Then Filtra()
    End Sub

    Private Sub chkPeriodo_CheckedChanged(sender As Object, e As EventArgs) Handles chkPeriodo.CheckedChanged
        AbilitaPeriodo()
        If bitAperta Then Filtra()
    End Sub

    Private Sub txtCerca_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCerca.KeyDown
        If e.KeyCode = Keys.Enter Then
            Filtra()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Filtra()
    End Sub

    Private Sub btnAzione_Click(sender As Object, e As EventArgs) Handles btnAzione.Click
        AzioneSelezione()
    End Sub

    Private Sub dgRate_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgRate.CellDoubleClick
        If e.RowIndex >= 0 Then AzioneRiga(e)
    End Sub

    Private Sub btnApriDocumento_Click(sender As Object, e As EventArgs) Handles btnApriDocumento.Click
        If dgRate.CurrentRow Is Nothing Then Exit Sub
        ApriDocumentoPerTipo(Me, DbInteger(dgRate.CurrentRow.Cells("colIDDocumento").Value), DbInteger(dgRate.CurrentRow.Cells("colTipoDocumento").Value))
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
