Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports ObveVik.GestioneFatture


Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

#Region "Controlla se ci sono variazioni dei Dati Anagrafici"

    ''' <summary>
    ''' Compares the eight name and address fields of the ANAGRAFICA row for the given ID with the
    ''' copy stored on the current document in TabDocumenti. It returns True at the first field that
    ''' differs and False only when all eight match. The order of the checks does not change the
    ''' result. For example, Città "Roma" in the registry and "Milano" on the document returns True.
    ''' Values are compared exactly as stored, without trimming.
    ''' </summary>
    Public Function DatiAnagraficaModificati(intIDAnagrafica As Integer) As Boolean
        '------------------------------------------------------------------------
        'Controlla se ci sono variazioni dei Dati Anagrafici
        'SE CI SONO VARIAZIONI RITORNA VALORE TRUE O FALSE
        '------------------------------------------------------------------------
        Dim intIdDoc As Integer
        Dim blnIVaSospesa As Boolean

        ' An empty ID box means the document has not been saved yet, so ID 0 is used for the
        ' TabDocumenti lookup.
        If Len2(txtIDFattura.Text) = 0 Then
            intIdDoc = 0
        Else
            intIdDoc = DbInteger(txtIDFattura.Text)
        End If

        '-----------------------------------------------------------------------
        'Leggo i dati in ANAGRAFICA
        '-----------------------------------------------------------------------
        Dim DescrizioneNominativo As String
        Dim Indirizzo As String
        Dim Città As String
        Dim Provincia As String
        Dim Cap As String
        Dim Nazione As String
        Dim Piva As String
        Dim CodiceFiscale As String

        'Apro SqlDataSet'
        Dim DataSet_ As New DataSet

        ' The ID is an Integer, so only digits are appended to the query text.
        DataSet_ = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDAnagrafica, "ANAGRAFICA")

        'Leggo il DataSet_' e verifico se ci sono tutti i campi'
        Dim j As Integer
        ' Each pass overwrites the variables, so only the last row read counts. With no row they
        ' stay Nothing.
        For j = 0 To DataSet_.Tables(0).Rows.Count - 1
            DescrizioneNominativo = DataSet_.Tables(0).Rows(j).Item("DescrizioneNominativo").ToString
            Indirizzo = DataSet_.Tables(0).Rows(j).Item("Indirizzo").ToString
            Città = DataSet_.Tables(0).Rows(j).Item("Città").ToString
            Provincia = DataSet_.Tables(0).Rows(j).Item("Provincia").ToString
            Cap = DataSet_.Tables(0).Rows(j).Item("Cap").ToString
            Nazione = DataSet_.Tables(0).Rows(j).Item("Nazione").ToString
            Piva = DataSet_.Tables(0).Rows(j).Item("Piva").ToString
            CodiceFiscale = DataSet_.Tables(0).Rows(j).Item("CodiceFiscale").ToString
        Next

        '-----------------------------------------------------------------------
        'Leggo i dati in TabDocumenti
        '-----------------------------------------------------------------------
        Dim RagSociale_Nominativo_D As String
        Dim Indirizzo_D As String
        Dim Città_D As String
        Dim Provincia_D As String
        Dim Cap_D As String
        Dim Nazione_D As String
        Dim Piva_D As String
        Dim CodiceFiscale_D As String

        Dim DataSet_D As New DataSet
        ' Same lookup on the document side. It uses the document ID from txtIDFattura, not the
        ' registry ID passed in.
        DataSet_D = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = " & intIdDoc, "TabDocumenti")

        Dim d As Integer
        For d = 0 To DataSet_D.Tables(0).Rows.Count - 1

            RagSociale_Nominativo_D = DataSet_D.Tables(0).Rows(d).Item("RagSociale_Nominativo").ToString
            Indirizzo_D = DataSet_D.Tables(0).Rows(d).Item("Indirizzo").ToString
            Città_D = DataSet_D.Tables(0).Rows(d).Item("Città").ToString
            Provincia_D = DataSet_D.Tables(0).Rows(d).Item("Provincia").ToString
            Cap_D = DataSet_D.Tables(0).Rows(d).Item("Cap").ToString
            Nazione_D = DataSet_D.Tables(0).Rows(d).Item("Nazione").ToString
            Piva_D = DataSet_D.Tables(0).Rows(d).Item("Piva").ToString
            CodiceFiscale_D = DataSet_D.Tables(0).Rows(d).Item("CodiceFiscale").ToString

        Next

        'Controlli'
        If Not DescrizioneNominativo = RagSociale_Nominativo_D Then
            ' VB string equality treats Nothing as an empty string. A missing row on either side
            ' therefore compares like a row of empty fields. It returns True only if the other
            ' side has text.
            Return True

        ElseIf Not Indirizzo = Indirizzo_D Then
            Return True

        ElseIf Not Città = Città_D Then
            Return True

        ElseIf Not Provincia = Provincia_D Then
            Return True

        ElseIf Not Cap = Cap_D Then
            Return True

        ElseIf Not Nazione = Nazione_D Then
            Return True

        ElseIf Not Piva = Piva_D Then
            Return True

        ElseIf Not CodiceFiscale = CodiceFiscale_D Then
            Return True

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Copies the supplier's current registry data onto the open document, both in TabDocumenti and
    ''' in the on-screen fields. It then hides the update panel and stops Timer1. The database
    ''' receives the raw values and the text boxes receive trimmed ones. Because both sides are
    ''' stored the same way, DatiAnagraficaModificati finds no difference afterwards.
    ''' </summary>
    Private Sub lnk_AggiornaDatiAnagrafica_Click(sender As Object, e As EventArgs) Handles lnk_AggiornaDatiAnagrafica.Click
        '-----------------------------------------------------------------------
        'Cliccano tasto per aggiornare i dati'
        '-----------------------------------------------------------------------
        Dim intIdDoc As Integer
        Dim BlnIvaSospesa As Boolean
        If Len2(txtIDFattura.Text) = 0 Then
            intIdDoc = 0
        Else
            intIdDoc = DbInteger(txtIDFattura.Text)
        End If

        ' The form-level intIDFornitore is refreshed from the supplier box, so the lookup below
        ' always uses what is currently on screen.
        intIDFornitore = DbInteger(txtIDFornitore.Text)

        '-----------------------------------------------------------------------
        'Leggo i dati in ANAGRAFICA
        '-----------------------------------------------------------------------
        Dim DescrizioneNominativo As String
        Dim Indirizzo As String
        Dim Città As String
        Dim Provincia As String
        Dim Cap As String
        Dim Nazione As String
        Dim Piva As String
        Dim CodiceFiscale As String

        'Apro SqlDataSet'
        Dim DataSet_ As New DataSet

        DataSet_ = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = " & intIDFornitore, "ANAGRAFICA")

        Dim j As Integer
        For j = 0 To DataSet_.Tables(0).Rows.Count - 1
            DescrizioneNominativo = DataSet_.Tables(0).Rows(j).Item("DescrizioneNominativo").ToString
            Indirizzo = DataSet_.Tables(0).Rows(j).Item("Indirizzo").ToString
            Città = DataSet_.Tables(0).Rows(j).Item("Città").ToString
            Provincia = DataSet_.Tables(0).Rows(j).Item("Provincia").ToString
            Cap = DataSet_.Tables(0).Rows(j).Item("Cap").ToString
            Nazione = DataSet_.Tables(0).Rows(j).Item("Nazione").ToString
            Piva = DataSet_.Tables(0).Rows(j).Item("Piva").ToString
            CodiceFiscale = DataSet_.Tables(0).Rows(j).Item("CodiceFiscale").ToString
            ' The IvaSospesa flag is read only for document types 2 and 12, and only when the
            ' column is not null. A direct cast of DBNull to Boolean would throw.
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
                If DataSet_.Tables(0).Rows(j).Item("IvaSospesa") IsNot DBNull.Value Then
                    BlnIvaSospesa = DataSet_.Tables(0).Rows(j).Item("IvaSospesa")
                End If
            End If

            '------------------------------------------------------------------------
            'Aggiorno dati per il documento aperto'
            '------------------------------------------------------------------------
            Dim UpdateQuery As String = "UPDATE TabDocumenti SET " _
                                        & "[RagSociale_Nominativo] = @RagSociale_Nominativo " _
                                        & ",[Indirizzo] = @Indirizzo " _
                                        & ",[Città] = @Città " _
                                        & ",[Provincia] = @Provincia " _
                                        & ",[Cap] = @Cap " _
                                        & ",[Nazione] = @Nazione " _
                                        & ",[Piva] = @Piva " _
                                        & ",[CodiceFiscale] = @CodiceFiscale " _
                                        & " WHERE IDDocumento = " & intIdDoc

            ' The text fields go in as parameters, so quotes or apostrophes in names and addresses
            ' need no escaping. The document ID is appended as an Integer. With an unsaved
            ' document it is 0, so only a row with IDDocumento 0 could be touched.
            Using connection As New SqlConnection(DB_connessione.strConnServer)

                Dim command As New SqlCommand(UpdateQuery, connection)
                command.Parameters.AddWithValue("@RagSociale_Nominativo", DescrizioneNominativo)
                command.Parameters.AddWithValue("@Indirizzo", Indirizzo)
                command.Parameters.AddWithValue("@Città", Città)
                command.Parameters.AddWithValue("@Provincia", Provincia)
                command.Parameters.AddWithValue("@Cap", Cap)
                command.Parameters.AddWithValue("@Nazione", Nazione)
                command.Parameters.AddWithValue("@Piva", Piva)
                command.Parameters.AddWithValue("@CodiceFiscale", CodiceFiscale)

                Try

                    connection.Open()
                    ' A database error is shown in a message box. The sub then exits, so the
                    ' screen is not updated when the UPDATE failed.
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using

            '------------------------------------------------------------------------
            'Visualizzo dati Anagrafica'
            '------------------------------------------------------------------------
            txtRagSoc_D.Text = Trim(DescrizioneNominativo)
            ' The Trim calls only affect what is displayed. The stored values keep any surrounding
            ' spaces.
            txtIndirizzo_D.Text = Trim(Indirizzo)
            txtCittà_D.Text = Trim(Città)
            txtProvincia_D.Text = Trim(Provincia)
            txtCap_D.Text = Trim(Cap)
            cmbNazione_D.Text = Trim(Nazione)
            txtPIVA_D.Text = Trim(Piva)
            txtCF_D.Text = Trim(CodiceFiscale)
            ' txtNomInModifica also receives the registry name, so it matches the document name
            ' just written.
            txtNomInModifica.Text = Trim(DescrizioneNominativo)

            ' The update panel is hidden and Timer1 stopped only inside the loop. If ANAGRAFICA
            ' has no row for the supplier, nothing is written, the panel stays visible and the
            ' timer keeps running.
            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()

            ' The confirmation is shown once per registry row read.
            MessageBoxAutoClose.Show("Dati Anagrafici modificati nel documento", "attenzione")

        Next

    End Sub

#End Region

#Region "Centri di Costo"

    ''' <summary>
    ''' Clears only the displayed text. The items in the list stay loaded.
    ''' </summary>
    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        cmbCentriDiCosto.Text = vbNullString
    End Sub

    ''' <summary>
    ''' intElementoSel is the hand-off with DlgCentriDiCosto. It is set to 0 before the modal dialog
    ''' opens and read after it closes. A non-zero value is then taken as the ID of the chosen cost
    ''' centre. Any exception is swallowed, so a failure leaves the combo as it was.
    ''' </summary>
    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click
        Dim strCCcorrente As String
        Try
            intElementoSel = 0
            Dim Form As New DlgCentriDiCosto
            Form.Owner = Me
            Form.ShowDialog()

            '----------------------------------------------------
            ' CENTRO DI COSTO
            '----------------------------------------------------
            strCCcorrente = cmbCentriDiCosto.Text
            ' Reloading the list can change the combo's text. The previous text is therefore saved
            ' before the reload and put back when nothing was chosen.
            PopolaCentroDiCosto()

            ' Zero means the dialog returned no selection. The earlier text is restored, or the
            ' combo is left empty if there was none.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(strCCcorrente) = 0 Then
                    cmbCentriDiCosto.Text = vbNullString
                Else
                    cmbCentriDiCosto.Text = strCCcorrente
                End If
                Exit Sub
            Else
                ' Selecting by SelectedValue matches the returned ID against the combo's value
                ' member rather than its displayed text.
                cmbCentriDiCosto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Gestione TAB ALLEGATI"

    ''' <summary>
    ''' Rebuilds the attachment grid from the TabFileAllegati rows linked to this document
    ''' (NomeTabella 'TabDocumenti', IDTabella = document ID). When there is no document ID it exits
    ''' before clearing the grid. This keeps rows added in memory for an unsaved document.
    ''' </summary>
    Sub Tab_FileAllegati()
        If Len2(txtIDFattura.Text) = 0 Then
            Exit Sub
        End If
        Dim intIDDocumento As Integer = Convert.ToInt32(txtIDFattura.Text)
        dgFileAllegati.Rows.Clear()
        Dim intMiarow As Integer = 0

        Dim DataSet_Famiglia As New DataSet
        ' IDTabella is compared with the ID written as a quoted literal, so SQL Server converts
        ' the types when comparing.
        DataSet_Famiglia = cl._DataSet("SELECT * FROM TabFileAllegati" & " WHERE IDTabella = '" & intIDDocumento & "'" & " AND NomeTabella = 'TabDocumenti'", "TabFileAllegati")

        Dim j As Integer
        For j = 0 To DataSet_Famiglia.Tables(0).Rows.Count - 1
            Dim IDallegato As Integer = DataSet_Famiglia.Tables(0).Rows(j).Item("IDallegato")
            Dim Percorso As String = DataSet_Famiglia.Tables(0).Rows(j).Item("Percorso").ToString
            Dim NomeFile As String = DataSet_Famiglia.Tables(0).Rows(j).Item("NomeFile").ToString
            Dim NomeTabella As String = DataSet_Famiglia.Tables(0).Rows(j).Item("NomeTabella").ToString
            Dim IDTabella As Integer = DataSet_Famiglia.Tables(0).Rows(j).Item("IDTabella")

            Dim RxpInFattPA As Boolean
            ' A null export flag is shown as unticked. Assigning DBNull to a Boolean would throw.
            If DataSet_Famiglia.Tables(0).Rows(j).Item("EsportaInFattPA") Is DBNull.Value Then
                RxpInFattPA = False
            Else
                RxpInFattPA = DataSet_Famiglia.Tables(0).Rows(j).Item("EsportaInFattPA")
            End If


            ' The new row's index is the row count taken before Rows.Add. For example, with 3 rows
            ' already present the new row is index 3.
            intMiarow = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati.Item("col_IDallegato", intMiarow).Value = IDallegato
            dgFileAllegati.Item("col_Percorso", intMiarow).Value = Percorso
            dgFileAllegati.Item("col_NomeFile", intMiarow).Value = NomeFile
            dgFileAllegati.Item("col_NomeTabella", intMiarow).Value = NomeTabella
            dgFileAllegati.Item("col_IDTabella", intMiarow).Value = IDTabella
            dgFileAllegati.Item("col_ExpInFattPA", intMiarow).Value = RxpInFattPA

            intMiarow = intMiarow + 1
        Next

    End Sub

    ''' <summary>
    ''' A click on the export column toggles that attachment's e-invoice export flag. A click on any
    ''' other column previews the file. Errors, including the one raised when a header row is
    ''' clicked (RowIndex -1), are swallowed, so such clicks just do nothing.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        Try
            PictureBox1.Visible = False
            WebBrowser1.Visible = True
            ' The preview is reset to an empty browser before any branch runs. A click that shows
            ' nothing therefore never leaves the previous file visible.
            WebBrowser1.Navigate("")

            If dgFileAllegati.RowCount = 0 Then Exit Sub

            '----------------------------------------------------------------------
            'Carico File Selezionato in allegati'
            '----------------------------------------------------------------------
            Dim intColSel As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            ' The column index is looked up by name, so the toggle keeps working if the columns
            ' are reordered.
            Dim intColExpInFatt As Integer = FnumCol(dgFileAllegati, "col_ExpInFattPA")

            Dim strPercorsoFile As String
            Dim strNomeFile As String

            Dim ExpInFattPA As Boolean
            Dim IDallegato As Integer

            ExpInFattPA = dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value
            IDallegato = dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value

            If intColSel = intColExpInFatt Then
                Dim intIRiga As Integer = dgFileAllegati.CurrentRow.Index

                ' The grid cell is flipped first. When Registra is False, the attachment already
                ' exists in TabFileAllegati and the new value is written at once by IDallegato.
                ' Otherwise the value stays in the grid until LeggiFileAllegatiInDgERegistra saves
                ' every row.
                If ExpInFattPA = False Then
                    dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = True
                    '-------------------------------------------------
                    'Scrive in archivio'
                    '-------------------------------------------------
                    If Registra = False Then
                        ' SQL Server converts the string 'True' to bit 1 and 'False' to bit 0.
                        Dim sqlRxpInFAttPA As String = "UPDATE TabFileAllegati SET [EsportaInFattPA] = 'True' WHERE IDallegato = '" & IDallegato & "'"
                        cl.UpdateQuery(sqlRxpInFAttPA)
                    End If

                Else
                    dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = False
                    '-------------------------------------------------
                    'Scrive in archivio'
                    '-------------------------------------------------
                    If Registra = False Then
                        Dim sqlRxpInFAttPA As String = "UPDATE TabFileAllegati SET [EsportaInFattPA] = 'False' WHERE IDallegato = '" & IDallegato & "'"
                        cl.UpdateQuery(sqlRxpInFAttPA)
                    End If
                End If

            Else

                Dim strPercorso As String = dgFileAllegati.Item("col_Percorso", e.RowIndex).Value
                strNomeFile = dgFileAllegati.Item("col_NomeFile", e.RowIndex).Value

                ' The stored folder and file name are joined with a backslash, as in the other
                ' attachment methods. Percorso must therefore hold no trailing separator.
                strPercorsoFile = strPercorso & "\" & strNomeFile

                ' Any dot in the returned extension is removed and the text is lowercased. For
                ' example, ".PDF" becomes "pdf", so the comparisons below ignore case.
                Dim strEstensione As String = RicavaEstensioneFileDaPATH_NomeFile(strPercorso & "\" & strNomeFile)
                strEstensione = strEstensione.Replace(".", "").ToLower

                ' Only pdf, txt, jpg, gif and png are shown in the browser control. Word files and
                ' every other type show PictureBox1 instead.
                If strEstensione = "pdf" Or strEstensione = "txt" Or strEstensione = "jpg" Or strEstensione = "gif" Then
                    AnteprimaFIle(strPercorsoFile)

                ElseIf strEstensione = "png" Then
                    AnteprimaFIle(strPercorsoFile)

                ElseIf (strEstensione = "docx" Or strEstensione = "doc") Then
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")

                Else
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                    Exit Sub

                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Navigates the embedded browser to a local file path. It does nothing for an empty path or an
    ''' empty grid. If navigation throws, it falls back to showing PictureBox1.
    ''' </summary>
    Sub AnteprimaFIle(strPathFileName As String)
        Try
            If strPathFileName.Length = 0 Then Exit Sub
            If dgFileAllegati.Rows.Count = 0 Then Exit Sub

            WebBrowser1.Navigate(strPathFileName)

        Catch ex As Exception
            PictureBox1.Visible = True
            WebBrowser1.Visible = False
            WebBrowser1.Navigate("")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file of the grid's current row with its associated program. It uses the same
    ''' folder-plus-name join as the preview.
    ''' </summary>
    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        If dgFileAllegati.Rows.Count = 0 Then Exit Sub

        Dim intIRiga As Integer = dgFileAllegati.CurrentRow.Index
        Dim strPercorso As String = dgFileAllegati.Item("col_Percorso", intIRiga).Value
        Dim strNomeFIle As String = dgFileAllegati.Item("col_NomeFile", intIRiga).Value
        Dim strPercorsoFile As String
        strPercorsoFile = strPercorso & "\" & strNomeFIle

        ApriFileSelezionato(strPercorsoFile)
    End Sub

    ''' <summary>
    ''' Process.Start with a file path asks the Windows shell to open it with its associated
    ''' program. The existence check gives a clear message for moved or deleted files. Any other
    ''' failure shows the no-associated-program message.
    ''' </summary>
    Sub ApriFileSelezionato(strPathFile As String)

        Try
            If Not File.Exists(strPathFile) Then
                MessageBoxAutoClose.Show("Il file nel percorso " & strPathFile & vbCrLf & "non esiste!", "attenzione")
                Exit Sub
            End If
            System.Diagnostics.Process.Start(strPathFile)

        Catch ex As Exception

            MessageBoxAutoClose.Show("Nessuna applicazione associata al file specificato", "attenzione")
        End Try

    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub

    ''' <summary>
    ''' Lets the user pick a file and attaches it to the document. When Registra is False, the file
    ''' is stored at once according to the archive mode and the grid is reloaded from the database.
    ''' Otherwise only a grid row is added, to be stored later by LeggiFileAllegatiInDgERegistra.
    ''' An empty txtIDFattura is read as ID 0. Any other text must hold an integer, because
    ''' Convert.ToInt32 throws before the dialog even opens.
    ''' </summary>
    Sub SelezionaEInserisciAllegato()
        Dim strNomeVecchioFileDaCopiare As String
        Dim strNomeNuovoFileACopiare As String
        Dim strPercorso As String
        Dim intIDDocumento As Integer = If(Len2(txtIDFattura.Text) = 0, 0, Convert.ToInt32(txtIDFattura.Text))

        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"

            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                Dim strPathFileName As String = OpenFileDialog1.FileName
                strNomeNuovoFileACopiare = OpenFileDialog1.SafeFileName
                Dim intTotCarattPathFileName As Integer = strPathFileName.Length

                Dim intTotCarattNomeFile As Integer = strNomeNuovoFileACopiare.Length
                ' The folder is found by cutting the file name and its preceding backslash off the
                ' full path. For example, "C:\Doc\a.pdf" is 12 characters and "a.pdf" is 5, so
                ' Remove(6, 6) leaves "C:\Doc".
                Dim intPosizioneDa As Integer = intTotCarattPathFileName - intTotCarattNomeFile
                strPercorso = OpenFileDialog1.FileName.Remove(intPosizioneDa - 1, intTotCarattNomeFile + 1)

                If strPathFileName = vbNullString Then
                    Exit Sub
                End If

            Catch ex As Exception
                ' Errors while splitting the path are rethrown to the caller, and nothing is
                ' stored.
                Throw ex
            End Try


            If Registra = False Then

                ' The archive mode decides where the record points. "NoCopia" keeps the original
                ' folder. "Locale" copies into AllegatiDoc under the program folder and
                ' strCartellaArchivio. "Personalizzato" copies into the folder from
                ' _pathAllegatoDocumenti. Any other value stores nothing, but the grid is still
                ' reloaded.
                Dim cartellaAllegatoFatture As String = _tipologiaPathDocumenti()

                'Istanziare cartelle archivio documenti predefinito'
                Dim PathCartellaAllegatiDoc As String
                Dim PathCartellaAllegatiDoc2 As String
                Dim CartellaAllegatiDoc As String
                Dim PathAllegatiDocumenti As String


                If cartellaAllegatoFatture = "NoCopia" Then
                    Sql_RegistraFileAllegato(strPercorso, strNomeNuovoFileACopiare, "TabDocumenti", intIDDocumento, False)

                ElseIf cartellaAllegatoFatture = "Locale" Then
                    '--------------------------------------------------------------------------
                    'Copia il file selezionato nella cartella AllegatiDoc'
                    '--------------------------------------------------------------------------
                    CartellaAllegatiDoc = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                    If Not System.IO.Directory.Exists(CartellaAllegatiDoc) Then
                        System.IO.Directory.CreateDirectory(CartellaAllegatiDoc)
                    End If
                    If Not Len2(strPercorso) = 0 Then
                        ' A file with the same name already in the archive is kept, not replaced.
                        ' The new record still points to that name, so two attachments with the
                        ' same name share one archived file.
                        If Not File.Exists(CartellaAllegatiDoc & "\" & strNomeNuovoFileACopiare) Then
                            System.IO.File.Copy(strPercorso & "\" & strNomeNuovoFileACopiare, CartellaAllegatiDoc & "\" & strNomeNuovoFileACopiare, True)
                        End If
                    End If

                    Sql_RegistraFileAllegato(CartellaAllegatiDoc, strNomeNuovoFileACopiare, "TabDocumenti", intIDDocumento, False)

                ElseIf cartellaAllegatoFatture = "Personalizzato" Then
                    PathAllegatiDocumenti = _pathAllegatoDocumenti()
                    If Not System.IO.Directory.Exists(PathAllegatiDocumenti) Then
                        System.IO.Directory.CreateDirectory(PathAllegatiDocumenti)
                    End If
                    If Not Len2(strPercorso) = 0 Then
                        If Not File.Exists(PathAllegatiDocumenti & "\" & strNomeNuovoFileACopiare) Then
                            System.IO.File.Copy(strPercorso & "\" & strNomeNuovoFileACopiare, PathAllegatiDocumenti & "\" & strNomeNuovoFileACopiare, True)
                        End If
                    End If
                    Sql_RegistraFileAllegato(PathAllegatiDocumenti, strNomeNuovoFileACopiare, "TabDocumenti", intIDDocumento, False)

                End If


                ' After the reload, the last row is selected at column 1, so the attachment just
                ' added becomes the current one.
                Tab_FileAllegati()
                Dim dgrowCount As Integer = dgFileAllegati.RowCount - 1
                dgFileAllegati.CurrentCell = dgFileAllegati.Item(1, dgrowCount)

            Else
                '-------------------------------------------------------------------------------------
                'Se il documento non è registrato, le modifiche le fai direttamente sulla datagrid'
                '-------------------------------------------------------------------------------------
                Dim intMiarow As Integer = dgFileAllegati.RowCount

                ' The new grid row uses IDallegato 0 and IDTabella 0, because no record or
                ' document ID exists yet. It keeps the original folder, and copying to the archive
                ' happens at save time.
                dgFileAllegati.Rows.Add()
                dgFileAllegati.Item("col_IDallegato", intMiarow).Value = 0
                dgFileAllegati.Item("col_Percorso", intMiarow).Value = strPercorso
                dgFileAllegati.Item("col_NomeFile", intMiarow).Value = strNomeNuovoFileACopiare
                dgFileAllegati.Item("col_NomeTabella", intMiarow).Value = "TabDocumenti"
                dgFileAllegati.Item("col_IDTabella", intMiarow).Value = 0
                dgFileAllegati.Item("col_ExpInFattPA", intMiarow).Value = False

                intMiarow = intMiarow + 1

            End If

        End If
    End Sub

    ''' <summary>
    ''' After deleting, the preview is reset, so a removed file does not stay on screen.
    ''' </summary>
    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        ELiminaAllegatoInTab()

        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
    End Sub

    ''' <summary>
    ''' Deletes the selected attachments, asking for confirmation first. Saved documents lose the
    ''' TabFileAllegati records, and the files themselves stay on disk. Unsaved documents only lose
    ''' the grid rows. Errors are reported in a message box naming the delete routine.
    ''' </summary>
    Sub ELiminaAllegatoInTab()
        Try

            '-----------------------------------------------------------
            ' Cancella file selezionato in griglia, da Archivio e Lista
            '-----------------------------------------------------------
            If dgFileAllegati.RowCount = 0 Then
                Exit Sub
            End If

            ' An empty txtIDFattura is read as 0. Other text must hold an integer, otherwise
            ' Convert.ToInt32 throws and the catch below shows the error.
            Dim intIDDoc As Integer = If(Len2(txtIDFattura.Text) = 0, 0, Convert.ToInt32(txtIDFattura.Text))


            '-----------------------------------------
            'carica in collezione gli elementi selezionati'
            '-----------------------------------------
            Dim MyCollection As Collection = New Microsoft.VisualBasic.Collection()
            Dim intIDRiga As Integer
            Dim selRow As DataGridViewRow

            MyCollection.Clear()

            ' Row indices are captured before anything is deleted. Reloading the grid later does
            ' not change this list.
            For Each selRow In dgFileAllegati.SelectedRows
                intIDRiga = selRow.Index
                MyCollection.Add(intIDRiga)
            Next

            If MyCollection.Count = 0 Then
                Exit Sub
            End If

            '--------------------------------------'
            'Elimina elemento selezionato'
            '--------------------------------------'
            Dim i As Object
            Dim IDallegato As Integer

            ' With a single selection, intIDRiga still holds that one index from the loop above.
            If MyCollection.Count = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title,
                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    If Registra = False Then
                        IDallegato = dgFileAllegati.Item("col_IDallegato", intIDRiga).Value
                        ' The record is deleted by its ID. The grid is then rebuilt from the
                        ' database, so it shows exactly what remains.
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                        Tab_FileAllegati()
                    Else
                        dgFileAllegati.Rows.RemoveAt(intIDRiga)
                    End If

                Else
                    MyCollection.Clear()
                    Exit Sub
                End If
            Else
                ' With several rows selected, one confirmation covers the whole batch.
                If MessageBox.Show("Procedere con l'eliminazione delle " & MyCollection.Count & " voci selezionate?", My.Application.Info.Title,
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                    'Elimina dalla riga più in basso, così gli indici restanti non cambiano'
                    Dim righeOrdinate As New List(Of Integer)
                    For Each i In MyCollection
                        righeOrdinate.Add(CInt(i))
                    Next
                    righeOrdinate.Sort()
                    righeOrdinate.Reverse()

                    ' Indices run highest first. Removing a row, or reloading after a delete, then
                    ' never shifts the rows still to be processed, which all lie above it. For
                    ' example, a selection of rows 1 and 3 deletes row 3, then row 1.
                    For Each i In righeOrdinate
                        If Registra = False Then
                            IDallegato = dgFileAllegati.Item("col_IDallegato", i).Value
                            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                            Tab_FileAllegati()
                        Else
                            dgFileAllegati.Rows.RemoveAt(i)
                        End If
                    Next


                Else
                    MyCollection.Clear()
                    Exit Sub
                End If
            End If

            MyCollection.Clear()

        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Process.Start on a folder path opens it in Windows Explorer. An empty or missing path ends
    ''' in the message box.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub

            Dim intColSel As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            Dim intIRiga As Integer = dgFileAllegati.CurrentRow.Index

            System.Diagnostics.Process.Start(dgFileAllegati.Item("col_Percorso", intIRiga).Value.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores every grid row as a new TabFileAllegati record for the current document. It copies
    ''' files according to the archive mode, as SelezionaEInserisciAllegato does, then reloads the
    ''' grid. Each row is inserted whatever its col_IDallegato, so rows already loaded from the
    ''' database would be stored again.
    ''' </summary>
    Sub LeggiFileAllegatiInDgERegistra()

        If dgFileAllegati.Rows.Count = 0 Then Exit Sub

        '------------------------------------------------------------------------------------------------------------------------
        'Registra File Allegati all'Azione specificata'
        '------------------------------------------------------------------------------------------------------------------------
        Dim PathCartellaAllegatiDoc = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
        Dim i As Integer
        Dim strPercorso As String
        Dim strNomeFIle As String
        Dim strNomeTabella As String

        ' Every record is linked to the ID now in txtIDFattura, not to the grid's col_IDTabella,
        ' which is 0 for rows added before saving. The document must therefore already have its
        ' ID.
        Dim intIDTabella As Integer = Convert.ToInt32(txtIDFattura.Text)
        Dim bitRxpInFattPA As Boolean


        i = 0
        ' Walks the rows by index until it reaches the row count, so an empty grid never gets
        ' here.
        Do While i <> dgFileAllegati.RowCount
            strPercorso = dgFileAllegati.Item("col_Percorso", i).Value.ToString
            strNomeFIle = dgFileAllegati.Item("col_NomeFile", i).Value.ToString
            strNomeTabella = dgFileAllegati.Item("col_NomeTabella", i).Value.ToString
            ' The export flag chosen in the grid before saving is carried into the new record.
            bitRxpInFattPA = dgFileAllegati.Item("col_ExpInFattPA", i).Value

            ' The archive mode is read again for each row, so all rows use the setting in force at
            ' save time.
            Dim cartellaAllegatoFatture As String = _tipologiaPathDocumenti()

            'Istanziare cartelle archivio documenti predefinito'
            Dim PathCartellaAllegatiDoc2 As String
            Dim CartellaAllegatiDoc As String
            Dim PathAllegatiDocumenti As String

            If cartellaAllegatoFatture = "NoCopia" Then
                Sql_RegistraFileAllegato(strPercorso, strNomeFIle, strNomeTabella, intIDTabella, bitRxpInFattPA)

            ElseIf cartellaAllegatoFatture = "Locale" Then
                CartellaAllegatiDoc = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                If Not System.IO.Directory.Exists(CartellaAllegatiDoc) Then
                    System.IO.Directory.CreateDirectory(CartellaAllegatiDoc)
                End If
                If Not Len2(strPercorso) = 0 Then
                    ' As with a single insert, an archived file with the same name is not
                    ' overwritten. The record points to the existing file.
                    If Not File.Exists(CartellaAllegatiDoc & "\" & strNomeFIle) Then
                        System.IO.File.Copy(strPercorso & "\" & strNomeFIle, CartellaAllegatiDoc & "\" & strNomeFIle, True)
                    End If
                End If
                Sql_RegistraFileAllegato(CartellaAllegatiDoc, strNomeFIle, strNomeTabella, intIDTabella, bitRxpInFattPA)

            ElseIf cartellaAllegatoFatture = "Personalizzato" Then

                PathAllegatiDocumenti = _pathAllegatoDocumenti()
                If Not System.IO.Directory.Exists(PathAllegatiDocumenti) Then
                    System.IO.Directory.CreateDirectory(PathAllegatiDocumenti)
                End If
                If Not Len2(strPercorso) = 0 Then
                    If Not File.Exists(PathAllegatiDocumenti & "\" & strNomeFIle) Then
                        System.IO.File.Copy(strPercorso & "\" & strNomeFIle, PathAllegatiDocumenti & "\" & strNomeFIle, True)
                    End If
                End If

                Sql_RegistraFileAllegato(PathAllegatiDocumenti, strNomeFIle, strNomeTabella, intIDTabella, bitRxpInFattPA)

            End If

            i = i + 1
        Loop

        ' The reload replaces the placeholder rows with the stored records and their real IDs.
        Tab_FileAllegati()
    End Sub

    ''' <summary>
    ''' Inserts one attachment record using parameters, so paths and names containing quotes need no
    ''' escaping. There is no Try block here, so connection and insert errors reach the caller. The
    ''' Using block closes the connection even then.
    ''' </summary>
    Sub Sql_RegistraFileAllegato(strPercorso As String, strNomeFileOrigine As String, NomeTabella As String, intIDDoc As Integer, bitRxpInFattPA As Boolean)
        Dim QueryInsert As String = "INSERT INTO TabFileAllegati " _
                             & "([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " _
                             & "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        Using connection As New SqlConnection(DB_connessione.strConnServer)

            Dim command As New SqlCommand(QueryInsert, connection)
            command.Parameters.AddWithValue("@Percorso", strPercorso)
            command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            command.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            command.Parameters.AddWithValue("@IDTabella", intIDDoc)
            command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)

            connection.Open()
            Dim rowsAffected As Integer = command.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()

        End Using

    End Sub

    ''' <summary>
    ''' Opens FormAggPath modally with NomeCartella set to "AllegatiDoc".
    ''' </summary>
    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As EventArgs) Handles lnk_visPathPredefinito.Click
        Dim Form As New FormAggPath
        Form.Owner = Me
        Form.NomeCartella = "AllegatiDoc"
        Form.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the archive folder for the current mode, creating it first if it is missing.
    ''' "Personalizzato" reads PathCartellaAllegatiDoc straight from TAB_PARAMETRI. Under any other
    ''' mode the path stays Nothing. CreateDirectory then throws, and its message is shown.
    ''' </summary>
    Private Sub lnk_ApriCartellaPredef_Click(sender As Object, e As EventArgs) Handles lnk_ApriCartellaPredef.Click
        Dim PathAllegatiDocumenti As String
        Try
            Dim cartellaAllegatoFatture As String = _tipologiaPathDocumenti()
            If cartellaAllegatoFatture = "Locale" Then
                PathAllegatiDocumenti = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
            ElseIf cartellaAllegatoFatture = "Personalizzato" Then
                PathAllegatiDocumenti = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
            End If

            If Not System.IO.Directory.Exists(PathAllegatiDocumenti) Then
                System.IO.Directory.CreateDirectory(PathAllegatiDocumenti)
            End If
            System.Diagnostics.Process.Start(PathAllegatiDocumenti)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
