' Shows and manages the attachments of one record, identified by intIDTabella and NomeTabella, in
' a grid reloaded from TabFileAllegati by PopolaDatagrid after each change. Adding a file goes
' through CartellaAllegati to choose the destination folder, copies the file there if that folder
' differs from the source, then inserts a row with Sql_RegistraFileAllegato. Each row stores
' folder and file name separately, and PercorsoAllegatoCorrente joins them to open the file.
' Deleting and toggling the e-invoice export flag write to the table at once, by IDallegato. The
' public fields must be set before the form loads, because Load already queries with them.
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' File allegati a un record (TabFileAllegati, chiave NomeTabella + IDTabella), per esempio la
''' scheda di un veicolo. Il chiamante imposta intIDTabella, NomeTabella e la cartella locale
''' _PathCartellaClienteLocale e apre la finestra. I file aggiunti o acquisiti da scanner sono
''' copiati secondo l'impostazione dei percorsi documenti (_tipologiaPathDocumenti: "Locale" nella
''' cartella locale, "Personalizzato" in quella impostata, "NoCopia" lasciati dove sono) e
''' registrati nella tabella.
''' </summary>
Public Class FrmFileAllegati

    ''' <summary>
    ''' Together with NomeTabella, this forms the key of the owning record; Load uses it right away.
    ''' </summary>
    Public intIDTabella As Integer
    Public NomeTabella As String
    ''' <summary>
    ''' Used as the destination when the setting is "Locale", and passed to the scanner form.
    ''' </summary>
    Public _PathCartellaClienteLocale As String

    Private Sub FrmFileAllegati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        PopolaDatagrid()
    End Sub

    ''' <summary>Ricarica la griglia con gli allegati del record.</summary>
    Public Sub PopolaDatagrid()
        ' Cleared first so that repeated reloads do not stack duplicate rows.
        dgFileAllegati.Rows.Clear()
        ' Sorting by IDallegato lists attachments in insertion order. The values added per row
        ' must follow the designer's column order: id, folder, name, table, record id, export
        ' flag.
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDTabella & "' AND NomeTabella = '" & Apici(NomeTabella) & "' ORDER BY IDallegato", "TabFileAllegati")
        For Each rw As DataRow In ds.Tables(0).Rows
            dgFileAllegati.Rows.Add(DbInteger(rw("IDallegato")), SafeText(rw("Percorso")), SafeText(rw("NomeFile")),
                                    SafeText(rw("NomeTabella")), DbInteger(rw("IDTabella")), DbBoolean(rw("EsportaInFattPA")))
        Next
    End Sub

    ''' <summary>Registra un allegato in TabFileAllegati (usata anche dall'acquisizione da scanner).</summary>
    Public Sub Sql_RegistraFileAllegato(ByVal strPercorso As String, ByVal strNomeFileOrigine As String,
                                        ByVal strNomeTabella As String, ByVal intID As Integer, ByVal bitRxpInFattPA As Boolean)
        ' Every allegato added through the button is registered with EsportaInFattPA False; the
        ' flag is changed later by clicking the grid cell.
        Dim strsql As String = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " &
                    "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "
        ' Using closes the connection even when ExecuteNonQuery throws. The exception still
        ' reaches the caller, which is btnInsAllegato_Click's Catch for files added by hand.
        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Dim command As New SqlCommand(strsql, connection)
            command.Parameters.AddWithValue("@Percorso", strPercorso)
            command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            command.Parameters.AddWithValue("@NomeTabella", strNomeTabella)
            command.Parameters.AddWithValue("@IDTabella", intID)
            command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)
            connection.Open()
            command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Cartella di destinazione degli allegati; Nothing per un'impostazione sconosciuta.</summary>
    Function CartellaAllegati(ByVal strCartellaOrigine As String) As String
        ' For "NoCopia" the source folder is returned unchanged, so the caller's folder comparison
        ' skips the copy. For any other value Nothing is returned, and the caller stops without
        ' copying or registering.
        Select Case _tipologiaPathDocumenti()
            Case "NoCopia"
                Return strCartellaOrigine
            Case "Locale"
                Return _PathCartellaClienteLocale
            Case "Personalizzato"
                Return _pathAllegatoDocumenti()
        End Select
        Return Nothing
    End Function

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim strNomeFile As String = Path.GetFileName(OpenFileDialog1.FileName)
        Dim strCartellaOrigine As String = Path.GetDirectoryName(OpenFileDialog1.FileName)
        Try
            Dim strCartella As String = CartellaAllegati(strCartellaOrigine)
            If strCartella Is Nothing Then Exit Sub
            ' The comparison is a plain string equality, so a file chosen from the destination
            ' folder itself is registered without being copied.
            If strCartella <> strCartellaOrigine Then
                If Not Directory.Exists(strCartella) Then Directory.CreateDirectory(strCartella)
                ' If a file with the same name already exists in the destination, it is kept as it
                ' is and the new row points to that file.
                If Not File.Exists(Path.Combine(strCartella, strNomeFile)) Then
                    File.Copy(OpenFileDialog1.FileName, Path.Combine(strCartella, strNomeFile), True)
                End If
            End If
            ' Only the folder is stored in Percorso; the name goes to NomeFile, and
            ' PercorsoAllegatoCorrente combines them again.
            Sql_RegistraFileAllegato(strCartella, strNomeFile, NomeTabella, intIDTabella, False)
            PopolaDatagrid()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>L'acquisizione salva l'immagine, la registra con Sql_RegistraFileAllegato e ricarica la griglia.</summary>
    Private Sub btnScansiona_Click(sender As Object, e As EventArgs) Handles btnScansiona.Click
        Dim f As New frmScansiona
        f.Owner = Me
        f._NomeFormPadre = Me.Name
        f._strCartellaCLiente = _PathCartellaClienteLocale
        f._strPathPersonalizzato = _pathAllegatoDocumenti()
        f._intIDTabella = intIDTabella
        f._NomeTabella = NomeTabella
        f.ShowDialog()
    End Sub

    Function PercorsoAllegatoCorrente() As String
        ' Nothing when no row is current; ApriAllegato then does nothing.
        If dgFileAllegati.CurrentRow Is Nothing Then Return Nothing
        Dim intRiga As Integer = dgFileAllegati.CurrentRow.Index
        Return Path.Combine(SafeText(dgFileAllegati.Item("col_Percorso", intRiga).Value), SafeText(dgFileAllegati.Item("col_NomeFile", intRiga).Value))
    End Function

    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        ApriAllegato()
    End Sub

    Private Sub dgFileAllegati_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellDoubleClick
        ' Clicks on the export column only toggle the flag (see CellClick), and header clicks (row
        ' -1) are ignored.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex <> col_ExpInFattPA.Index Then ApriAllegato()
    End Sub

    ''' <summary>Apre il file con il programma associato.</summary>
    Sub ApriAllegato()
        Dim strFile As String = PercorsoAllegatoCorrente()
        If strFile Is Nothing Then Exit Sub
        If Not File.Exists(strFile) Then
            MessageBoxAutoClose.Show("Il file nel percorso " & strFile & vbCrLf & "non esiste!", "attenzione")
            Exit Sub
        End If
        Try
            ' Process.Start with a document path lets the shell open it; any failure here is
            ' reported as a missing associated application.
            Process.Start(strFile)
        Catch ex As Exception
            MessageBoxAutoClose.Show("Nessuna applicazione associata al file specificato", "attenzione")
        End Try
    End Sub

    Private Sub btnVisPercorso_Click(sender As Object, e As EventArgs) Handles btnVisPercorso.Click
        If dgFileAllegati.CurrentRow Is Nothing Then Exit Sub
        Try
            ' Starting the folder path opens it in the shell's file browser.
            Process.Start(SafeText(dgFileAllegati.Item("col_Percorso", dgFileAllegati.CurrentRow.Index).Value))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>Toglie l'allegato dalla tabella (il file resta sul disco).</summary>
    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        If dgFileAllegati.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & DbInteger(dgFileAllegati.Item("col_IDallegato", dgFileAllegati.CurrentRow.Index).Value) & "'")
        PopolaDatagrid()
    End Sub

    ''' <summary>Un clic sulla casella "Esporta in fattura elettronica" la inverte e la salva.</summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> col_ExpInFattPA.Index Then Exit Sub
        ' The grid cell is updated first and then the database, and the grid is not reloaded
        ' afterwards.
        Dim bitExp As Boolean = Not DbBoolean(dgFileAllegati.Item(e.ColumnIndex, e.RowIndex).Value)
        dgFileAllegati.Item(e.ColumnIndex, e.RowIndex).Value = bitExp
        ' The Boolean is concatenated as 'True' or 'False', which SQL Server converts to the bit
        ' column.
        cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = '" & bitExp & "' WHERE IDallegato = '" & DbInteger(dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value) & "'")
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
