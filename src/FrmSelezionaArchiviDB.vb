''' <summary>
''' Scelta dell'archivio (azienda) su cui lavorare, tra le aziende registrate nella tabella AZIENDA
''' del database principale. Aprire un archivio imposta DB_connessione.strNomeDBCorrente (quindi
''' strConnServer e l'helper cl puntano al suo database) e intIDAziendaCorrente. Il pulsante btn_OK
''' chiude la finestra; all'avvio il chiamante lo presenta come "Chiudi Applicazione" e mette
''' chiudiProgramma a 1, che btn_OK porta a 2 per chiedere l'uscita dal programma.
''' </summary>
Public Class FrmSelezionaArchiviDB

    ''' <summary>Suggerimento del pulsante btn_OK, scelto dal chiamante insieme al suo testo.</summary>
    Public Sub _tooltipBtntastoOK(ByVal testo As String)
        ToolTip1.SetToolTip(btn_OK, testo)
    End Sub

    Private Sub FrmSelezionaArchiviDB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim ds As DataSet = cl._DataSetAMDatabase("SELECT IDAzienda, Denominazione, NomeArchivio, PathDB FROM AZIENDA ORDER BY Denominazione", "AZIENDA")
        dgArchivi.DataSource = ds.Tables("AZIENDA")

        Dim corrente As String = NomeArchivioCorrente()
        lblArchivioCorrente.Text = "Archivio corrente: " & corrente
        For Each riga As DataGridViewRow In dgArchivi.Rows
            If String.Equals(NomeArchivioRiga(riga), corrente, StringComparison.OrdinalIgnoreCase) Then
                dgArchivi.CurrentCell = riga.Cells("Denominazione")
                Exit For
            End If
        Next
    End Sub

    Private Function NomeArchivioCorrente() As String
        If Len2(DB_connessione.strNomeDBCorrente) <> 0 Then Return DB_connessione.strNomeDBCorrente
        Return New SqlClient.SqlConnectionStringBuilder(DB_connessione.GetConnectionString()).InitialCatalog
    End Function

    ''' <summary>Nome del database dell'archivio; un'azienda senza NomeArchivio sta nel database principale.</summary>
    Private Function NomeArchivioRiga(ByVal riga As DataGridViewRow) As String
        Dim nome As String = Convert.ToString(riga.Cells("NomeArchivio").Value).Trim()
        If nome.Length = 0 Then nome = SqlServerDatabase.MAIN_DATABASE_NAME
        Return nome
    End Function

    Private Sub btnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click
        ApriArchivio()
    End Sub

    Private Sub dgArchivi_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArchivi.CellDoubleClick
        If e.RowIndex >= 0 Then ApriArchivio()
    End Sub

    ''' <summary>
    ''' Rende corrente l'archivio della riga selezionata, dopo aver verificato che il suo database
    ''' risponda. L'azienda corrente è quella della riga se l'archivio la contiene, altrimenti la
    ''' prima azienda dell'archivio.
    ''' </summary>
    Private Sub ApriArchivio()
        If dgArchivi.CurrentRow Is Nothing Then
            MessageBox.Show("Selezionare un archivio.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim riga As DataGridViewRow = dgArchivi.CurrentRow
        Dim nomeArchivio As String = NomeArchivioRiga(riga)
        Dim idAzienda As Integer = Convert.ToInt32(riga.Cells("IDAzienda").Value)

        Dim errore As String = Nothing
        Me.Cursor = Cursors.WaitCursor
        Dim raggiungibile As Boolean = My.Application.ProvaConnessioneSql(DB_connessione.ChangeDatabaseInConnectionString(DB_connessione.GetConnectionString(), nomeArchivio), errore)
        Me.Cursor = Cursors.Default
        If Not raggiungibile Then
            MessageBox.Show("Impossibile aprire l'archivio " & nomeArchivio & "." & vbCrLf & errore, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        DB_connessione.strNomeDBCorrente = nomeArchivio
        If cl._sqlScalar_int("SELECT COUNT(*) FROM AZIENDA WHERE IDAzienda = '" & idAzienda & "'", Nothing) > 0 Then
            intIDAziendaCorrente = idAzienda
        Else
            intIDAziendaCorrente = cl._sqlScalar_int("SELECT MIN(IDAzienda) FROM AZIENDA", Nothing)
        End If

        If Me.Owner IsNot Nothing Then Me.Owner.Text = TitoloFormPannello(Nothing)
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        If chiudiProgramma = 1 Then chiudiProgramma = 2
        Me.Close()
    End Sub

End Class
