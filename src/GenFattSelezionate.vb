' Builds FatturaPA XML files for the documents whose IDs arrive in CollectionDocSelect. On load,
' each ID is read from TabDocumenti into dtDocumenti, which the grid shows. Only document types 2
' and 12 are left with an empty Esito. On Genera, each eligible row goes through GeneraFile, which
' takes or reuses a row of TabElencoFatturePA, gives it a progressive number, writes the file and
' records it. If sending was asked for and its data checks pass, InviaFile then uploads the file
' and stores the returned token. The Esito column carries each row's outcome and also decides
' which rows a later click processes again.
Imports System.IO
Imports System.Text
Imports System.Xml.Linq

''' <summary>
''' Genera i file XML della fattura elettronica (FatturaPA) dei documenti ricevuti in
''' CollectionDocSelect (ID di TabDocumenti), da una sola fattura (Form_Documenti) o da una
''' selezione dell'archivio. Ogni file prende il progressivo d'invio successivo, è salvato nella
''' cartella scelta come IT&lt;partita IVA&gt;_&lt;progressivo&gt;.xml e segna la fattura come
''' generata in TabElencoFatturePA; se richiesto è poi inviato al servizio FatturaPro.
''' </summary>
Public Class GenFattSelezionate

    ''' <summary>ID dei documenti da generare.</summary>
    Public CollectionDocSelect As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Backing table of the grid, filled once in Load. btnGenera reads and rewrites its Esito
    ''' column row by row.
    ''' </summary>
    Dim dtDocumenti As DataTable

    Private Sub GenFattSelezionate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' The folder used last time is kept in the configuration under PathFatturePA. When nothing
        ' is stored, a FatturePA folder under the user's Documents is proposed.
        Dim strCartella As String = Mod_CreaFileConfig._VisStatoCampoTesto("PathFatturePA", "")
        If Len2(strCartella) = 0 Then strCartella = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "FatturePA")
        txtCartella.Text = strCartella
        chkInviaSdI.Checked = False

        dtDocumenti = New DataTable
        dtDocumenti.Columns.Add("IDDocumento", GetType(Integer))
        dtDocumenti.Columns.Add("Documento", GetType(String))
        dtDocumenti.Columns.Add("Numero", GetType(String))
        dtDocumenti.Columns.Add("Data", GetType(Date))
        dtDocumenti.Columns.Add("Cliente", GetType(String))
        dtDocumenti.Columns.Add("Totale", GetType(Decimal))
        dtDocumenti.Columns.Add("Esito", GetType(String))
        ' The caller must set CollectionDocSelect before the form loads. When it is Nothing the
        ' grid stays empty.
        If CollectionDocSelect IsNot Nothing Then
            For Each elemento In CollectionDocSelect
                ' One query per ID. An ID with no TabDocumenti row adds nothing to the grid.
                Dim ds As DataSet = cl._DataSet("SELECT IDDocumento, TipoDocumento, DescrizioneDoc, Numerazione, DataDocumento, RagSociale_Nominativo, TotaleIvato FROM TabDocumenti WHERE IDDocumento = '" & CInt(elemento) & "'", "TabDocumenti")
                For Each r As DataRow In ds.Tables(0).Rows
                    Dim tipo As Integer = CInt(Mod_SqlDataHelper.DbDecimal(r("TipoDocumento")))
                    ' Any non-empty Esito that starts with neither "Generato" nor "Errore" makes
                    ' btnGenera skip the row. For example, a document of type 5 is listed but
                    ' never generated.
                    Dim esito As String = If(tipo = 2 OrElse tipo = 12, "", "Tipo di documento non valido per la fattura elettronica")
                    dtDocumenti.Rows.Add(r("IDDocumento"), Mod_SqlDataHelper.SafeText(r("DescrizioneDoc")), Mod_SqlDataHelper.SafeText(r("Numerazione")),
                                         r("DataDocumento"), Mod_SqlDataHelper.SafeText(r("RagSociale_Nominativo")), Mod_SqlDataHelper.DbDecimal(r("TotaleIvato")), esito)
                Next
            Next
        End If
        dgDocumenti.DataSource = dtDocumenti
        ' The ID stays in the table for GeneraFile but is not shown.
        dgDocumenti.Columns("IDDocumento").Visible = False
        dgDocumenti.Columns("Totale").DefaultCellStyle.Format = "N2"
        dgDocumenti.Columns("Totale").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        Using dlg As New FolderBrowserDialog
            dlg.SelectedPath = txtCartella.Text
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtCartella.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub btnApriCartella_Click(sender As Object, e As EventArgs) Handles btnApriCartella.Click
        Try
            If Directory.Exists(txtCartella.Text) Then Process.Start(txtCartella.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnGenera_Click(sender As Object, e As EventArgs) Handles btnGenera.Click
        If ModuloFatturaElettronica = 0 Then
            MessageBoxAutoClose.Show("Modulo Fattura Elettronica non abilitato!", "attenzione")
            Exit Sub
        End If
        If Len2(txtCartella.Text) = 0 Then
            MessageBoxAutoClose.Show("Indicare la cartella dei file XML.", "Attenzione")
            Exit Sub
        End If
        ' ControllaDatiPerInvio runs only when the box is ticked. Its answer applies to every row
        ' of this click.
        Dim bitInvia As Boolean = chkInviaSdI.Checked AndAlso ModFatturaPro.ControllaDatiPerInvio()
        ' The folder is saved before generating, so it is remembered even if every row fails.
        Mod_CreaFileConfig._Agg_StatoCampoTesto("PathFatturePA", "", txtCartella.Text.Trim)
        Cursor = Cursors.WaitCursor
        Dim nGenerati As Integer = 0
        For Each r As DataRow In dtDocumenti.Rows
            ' Rows already marked "Generato" or "Errore" are processed again on a second click,
            ' and GeneraFile then keeps their progressive number.
            If Len2(r("Esito").ToString) <> 0 AndAlso Not r("Esito").ToString.StartsWith("Generato") AndAlso Not r("Esito").ToString.StartsWith("Errore") Then Continue For
            ' Each row has its own Try, so an exception (for example an ID missing from
            ' TabDocumenti) sets that row's Esito and the loop goes on.
            Try
                Dim strFile As String = GeneraFile(CInt(r("IDDocumento")), txtCartella.Text.Trim)
                r("Esito") = "Generato: " & Path.GetFileName(strFile)
                ' The counter counts files written, whether or not the send that follows succeeds.
                nGenerati += 1
                If bitInvia Then r("Esito") = r("Esito").ToString & " - " & InviaFile(CInt(r("IDDocumento")), strFile)
            Catch ex As Exception
                r("Esito") = "Errore: " & ex.Message
            End Try
        Next
        Cursor = Cursors.Default
        ' The total includes skipped rows. For example, three rows with one of the wrong type
        ' gives "2 di 3".
        MessageBoxAutoClose.Show("File XML generati: " & nGenerati & " di " & dtDocumenti.Rows.Count, "Fattura Elettronica")
    End Sub

    ''' <summary>
    ''' Scrive il file del documento e aggiorna TabElencoFatturePA (creando la riga con i valori
    ''' predefiniti se la fattura non ne ha una). Restituisce il percorso del file.
    ''' </summary>
    Public Shared Function GeneraFile(ByVal intIDDoc As Integer, ByVal strCartella As String) As String
        Dim intIDPA As Integer = cl._sqlScalar_int("SELECT MAX(ID) FROM TabElencoFatturePA WHERE IDDocumento = '" & intIDDoc & "'", Nothing)
        ' A result of 0 is taken as "no registry row yet". A row is then registered with default
        ' values: format FPR12, currency EUR, VAT payable immediately, and the codification marked
        ' predefinito.
        If intIDPA = 0 Then
            Dim t As DataRow = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'", "TabDocumenti").Tables(0).Rows(0)
            Dim oggi As Date = DataNow.Date
            Dim dataDoc As Date = CDate(t("DataDocumento"))
            Dim cl2 As New NM_FattPA.ClDatiDocumento
            intIDPA = cl2.RegistrafatturaPA(intIDDoc, Mod_SqlDataHelper.SafeText(t("DescrizioneDoc")), dataDoc, Mod_SqlDataHelper.SafeText(t("Numerazione")), False, False, oggi, oggi, 0, "",
                                            Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE predefinito = 'True'")), "", "", "", "",
                                            "IVA ad esigibilità immediata (I)", "", "", "", "", "", "FPR12", "EUR", "", 0D, "", 0D, 0D, 0D, 0D, "", "", "", "", "")
        End If
        ' The progressive number is kept for a document already sent once, otherwise the next free one.
        Dim intProgressivo As Integer = cl._sqlScalar_int("SELECT ISNULL(NumProgressivo, 0) FROM TabElencoFatturePA WHERE ID = '" & intIDPA & "'", Nothing)
        ' For example, with the highest NumProgressivo in the whole table at 41, a new row gets
        ' 42.
        If intProgressivo = 0 Then intProgressivo = cl._sqlScalar_int("SELECT ISNULL(MAX(NumProgressivo), 0) FROM TabElencoFatturePA", Nothing) + 1
        ' The file name is built from whatever these two hold after CreaXMLFatturaPA.
        Dim strIdPaese As String = "", strIdCodice As String = ""
        ' The same progressive string goes into the XML and into the file name.
        Dim strProgressivo As String = ProgressivoInvio(intProgressivo)
        Dim xml As XDocument = CreaXMLFatturaPA(intIDDoc, strProgressivo, strIdPaese, strIdCodice)

        Directory.CreateDirectory(strCartella)
        Dim strFile As String = Path.Combine(strCartella, strIdPaese & strIdCodice & "_" & strProgressivo & ".xml")
        ' UTF-8 is written without a byte-order mark. False overwrites an existing file, so
        ' regenerating a document with a kept progressive replaces its earlier file.
        Using w As New StreamWriter(strFile, False, New UTF8Encoding(False))
            xml.Save(w)
        End Using

        Dim par As New Dictionary(Of String, Object) From {
            {"@ID", intIDPA}, {"@NumProgressivo", intProgressivo}, {"@DataCreazioneXML", DataNow}, {"@Note", strFile}}
        ' Storing NumProgressivo here is what lets the next generation of this document reuse it.
        ' Note keeps the full path of the file.
        cl._ExecuteNonQueryParam("UPDATE TabElencoFatturePA SET XMLGenerato = 'True', NumProgressivo = @NumProgressivo, DataCreazioneXML = @DataCreazioneXML, [Note] = @Note WHERE ID = @ID", par)
        Return strFile
    End Function

    ''' <summary>Invia il file al servizio FatturaPro e ne salva il token; restituisce l'esito.</summary>
    Private Function InviaFile(ByVal intIDDoc As Integer, ByVal strFile As String) As String
        Try
            ' The file is read back from disk, Base64-encoded and then URL-escaped before posting.
            Dim strBase64 As String = Convert.ToBase64String(File.ReadAllBytes(strFile))
            Dim strRisposta As String = ModFatturaPro._postXMLFattPro(ModFatturaPro._ApiKeyFattPro(), Uri.EscapeDataString(strBase64), "loadDocument", Nothing)
            Dim strToken As String = Trim(ModFatturaPro._ricavaTag(strRisposta, "token"))
            ' An empty token counts as a failed send, and the database is not touched.
            If Len2(strToken) = 0 Then Return "invio non riuscito"
            Dim par As New Dictionary(Of String, Object) From {{"@IDDocumento", intIDDoc}, {"@token", strToken}, {"@DataInvioXML", DataNow}}
            ' This update matches on IDDocumento, so it marks every TabElencoFatturePA row of the
            ' document, whereas GeneraFile updates a single row by ID.
            cl._ExecuteNonQueryParam("UPDATE TabElencoFatturePA SET XMLInviato = 'True', DataInvioXML = @DataInvioXML, token = @token WHERE IDDocumento = @IDDocumento", par)
            Return "inviato"
        Catch ex As Exception
            ' Errors come back as text rather than being thrown, so btnGenera keeps "Generato" and
            ' appends the failure.
            Return "invio non riuscito: " & ex.Message
        End Try
    End Function

End Class
