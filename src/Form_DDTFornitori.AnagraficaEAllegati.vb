Imports ClosedXML.Excel
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.IO.File
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports ObveVik.VariabiliGlobali
Imports ObveVik.ModuloFunzioniVarie2
Imports Microsoft.Reporting.WinForms
Imports ObveVik.FunzioniReport
Imports System.Data.SqlClient
Imports System.IO.Path
Imports System.Drawing.Imaging
Imports ObveVik.PrintInvioDocumentoMail
Imports ObveVik.Stampa_Ordine_Lavoro
Imports ObveVik.DB_connessione
Imports Saraff.Twain
Imports Zen.Barcode
Imports ObveVik.Mod_SqlDataHelper
Imports ObveVik.RicalcoliDdT
Imports ObveVik.ExportAutofx
Imports ObveVik.Esporta_Fattura_Cortesia
Imports System.Globalization.CultureInfo
Imports ObveVik.SistemaVisNascondiImporti
Imports Newtonsoft.Json
Imports System.IO.IsolatedStorage
Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    Private Sub lnkAggiornaDatiIntestatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggiornaDatiIntestatario.LinkClicked

        ' Only an empty box or the literal "0" is turned away here; any other non-numeric text
        ' reaches CInt below and raises a conversion error.
        If (Len2(txtIDFornitore.Text) = 0) Or (txtIDFornitore.Text = "0") Then
            MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Exit Sub
        End If

        Dim IDanagrafica As Integer

        IDanagrafica = CInt(txtIDFornitore.Text)

        ' IDanagrafica is read from the box before the supplier edit form opens and is not
        ' read again afterwards, so every step below works on the supplier that was chosen
        ' before that call.
        AperturaForm.ModificaFornitoreInDocumento(Me, IDanagrafica)

        Dim nomediprova As String
        nomediprova = Trim(txtNomInModifica.Text)


        ' When Registra is True, the screen only restores the typed name or reloads the
        ' supplier fields with FiltraDatiFornitore, and skips the comparison with the stored
        ' document.
        If Registra = True Then

            If (IDanagrafica = 0) Or (IDanagrafica = 0) Then
                If Len2(nomediprova) = 0 Then
                    Me.txtNomInModifica.Text = Nothing
                Else
                    Me.txtNomInModifica.Text = nomediprova
                End If

            Else
                txtIDFornitore.Text = IDanagrafica
                FiltraDatiFornitore(IDanagrafica)
            End If
            Exit Sub

        End If
        ' If the supplier record and the stored document copy differ, the update panel is
        ' shown and Timer1 makes its link blink; otherwise both are switched off, so a second
        ' check after an edit clears an earlier warning.
        If DatiAnagraficaModificati(IDanagrafica) = True Then
            pan_AggiornaDatiAnagrafici.Visible = True
            Timer1.Start()
        Else
            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()

        End If

    End Sub
    Private dm As Boolean
    ''' <summary>
    ''' Each tick sets the interval to 500 ms. The first tick therefore uses the interval set in
    ''' the designer, and every later colour change comes half a second apart, giving a full
    ''' red-blue cycle every second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Interval = 500
        Timer1.Enabled = True
        Timer1.Start()
        ' dm flips on every tick, so the link alternates between red and blue until
        ' lnk_AggiornaDatiAnagrafica_Click or the check above stops the timer.
        dm = Not dm
        If dm = True Then
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Red
        Else
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Blue
        End If


    End Sub
    ''' <summary>
    ''' Compares eight master-data fields of supplier intIDAnagrafica in ANAGRAFICA with the
    ''' copy saved on the document in TabDocumenti, and returns True at the first field that
    ''' differs.
    ''' </summary>
    Public Function DatiAnagraficaModificati(intIDAnagrafica As Integer) As Boolean


        Dim intIDFatt As Integer


        ' An unsaved document has no ID yet, so 0 is used and the document query below finds
        ' no row.
        If Len2(txtIDBolla.Text) = 0 Then
            intIDFatt = 0
        Else
            intIDFatt = DbInteger(txtIDBolla.Text)
        End If

        Dim strNome As String
        Dim strIndirizzo As String
        Dim strCitta As String
        Dim strProvincia As String
        Dim strCAP As String
        Dim strNazione As String
        Dim strPIVA As String
        Dim strCF As String

        Dim dsAnagrazifiche As New DataSet
        dsAnagrazifiche = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")

        ' Every row found overwrites the eight strings, so with several rows the last one
        ' wins. With no rows they stay Nothing, which VB string comparison treats as equal to
        ' an empty string.
        For b As Integer = 0 To dsAnagrazifiche.Tables(0).Rows.Count - 1

            strNome = dsAnagrazifiche.Tables(0).Rows(b)!DescrizioneNominativo.ToString
            strIndirizzo = dsAnagrazifiche.Tables(0).Rows(b)!Indirizzo.ToString
            strCitta = dsAnagrazifiche.Tables(0).Rows(b)!Città.ToString
            strProvincia = dsAnagrazifiche.Tables(0).Rows(b)!Provincia.ToString
            strCAP = dsAnagrazifiche.Tables(0).Rows(b)!Cap.ToString
            strNazione = dsAnagrazifiche.Tables(0).Rows(b)!Nazione.ToString
            strPIVA = dsAnagrazifiche.Tables(0).Rows(b)!Piva.ToString
            strCF = dsAnagrazifiche.Tables(0).Rows(b)!CodiceFiscale.ToString
            If (intTipoDocumento = 2 Or intTipoDocumento = 12) AndAlso (Not IsDBNull(dsAnagrazifiche.Tables(0).Rows(b)!IvaSospesa)) Then
                If dsAnagrazifiche.Tables(0).Rows(b)!IvaSospesa = False Then

                End If
            End If
        Next

        Dim dTabFatture As New DataSet

        Dim strNomeDoc As String
        Dim strIndirizzoDoc As String
        Dim strCittaDoc As String
        Dim strProvinciaDoc As String
        Dim strCAPDoc As String
        Dim strNazioneDoc As String
        Dim strPIVADoc As String
        Dim strCFDoc As String
        ' The document copy of the same eight fields is read here. Its name column is
        ' RagSociale_Nominativo, while the master record uses DescrizioneNominativo.
        dTabFatture = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDFatt & "'", "TabDocumenti")

        For b As Integer = 0 To dTabFatture.Tables(0).Rows.Count - 1

            strNomeDoc = dTabFatture.Tables(0).Rows(b)!RagSociale_Nominativo.ToString
            strIndirizzoDoc = dTabFatture.Tables(0).Rows(b)!Indirizzo.ToString
            strCittaDoc = dTabFatture.Tables(0).Rows(b)!Città.ToString
            strProvinciaDoc = dTabFatture.Tables(0).Rows(b)!Provincia.ToString
            strCAPDoc = dTabFatture.Tables(0).Rows(b)!Cap.ToString
            strNazioneDoc = dTabFatture.Tables(0).Rows(b)!Nazione.ToString
            strPIVADoc = dTabFatture.Tables(0).Rows(b)!Piva.ToString
            strCFDoc = dTabFatture.Tables(0).Rows(b)!CodiceFiscale.ToString

        Next
        ' The checks run in a fixed order and stop at the first mismatch. For example, a
        ' stored CAP of "20100" against "20121" on the document returns True at the CAP test,
        ' and the VAT number and fiscal code are never compared. Values are compared
        ' untrimmed, so a trailing space counts as a change.
        If strNome <> strNomeDoc Then Return True

        If strIndirizzo <> strIndirizzoDoc Then Return True

        If strCitta <> strCittaDoc Then Return True

        If strProvincia <> strProvinciaDoc Then Return True

        If strCAP <> strCAPDoc Then Return True

        If strNazione <> strNazioneDoc Then Return True

        If strPIVA <> strPIVADoc Then Return True

        If strCF <> strCFDoc Then Return True


        Return False

    End Function
    ''' <summary>
    ''' Copies the supplier's current master data onto the stored document row and onto the form
    ''' fields, then stops the blinking warning started by
    ''' lnkAggiornaDatiIntestatario_LinkClicked.
    ''' </summary>
    Private Sub lnk_AggiornaDatiAnagrafica_Click(sender As Object, e As EventArgs) Handles lnk_AggiornaDatiAnagrafica.Click
        Dim intIDDocumento As Integer


        If Len2(txtIDBolla.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = DbInteger(txtIDBolla.Text)
        End If
        ' intIDFornitore is assigned from the box here and is not declared in this method, so
        ' the value is left behind for any other code that reads that member.
        intIDFornitore = DbInteger(txtIDFornitore.Text)

        Dim strNome As String
        Dim strIndirizzo As String
        Dim strCitta As String
        Dim strProvincia As String
        Dim strCAP As String
        Dim strNazione As String
        Dim strPIVA As String
        Dim strCF As String


        Dim dsAnagrazifiche As New DataSet
        dsAnagrazifiche = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDFornitore & "'", "ANAGRAFICA")

        ' All the work is done inside this loop, once per supplier row found. If the supplier
        ' ID matches no row, the document is left unchanged and no message appears.
        For b As Integer = 0 To dsAnagrazifiche.Tables(0).Rows.Count - 1

            strNome = dsAnagrazifiche.Tables(0).Rows(b)!DescrizioneNominativo.ToString
            strIndirizzo = dsAnagrazifiche.Tables(0).Rows(b)!Indirizzo.ToString
            strCitta = dsAnagrazifiche.Tables(0).Rows(b)!Città.ToString
            strProvincia = dsAnagrazifiche.Tables(0).Rows(b)!Provincia.ToString
            strCAP = dsAnagrazifiche.Tables(0).Rows(b)!Cap.ToString
            strNazione = dsAnagrazifiche.Tables(0).Rows(b)!Nazione.ToString
            strPIVA = dsAnagrazifiche.Tables(0).Rows(b)!Piva.ToString
            strCF = dsAnagrazifiche.Tables(0).Rows(b)!CodiceFiscale.ToString
            If (intTipoDocumento = 2 Or intTipoDocumento = 12) AndAlso (Not IsDBNull(dsAnagrazifiche.Tables(0).Rows(b)!IvaSospesa)) Then


                Dim IvaSospesaFornitore As Boolean = dsAnagrazifiche.Tables(0).Rows(b)!IvaSospesa

            End If


            ' The eight new values are passed as parameters, while the document ID is joined
            ' into the WHERE text. With an ID of 0, which is what an unsaved document gives,
            ' no row matches and rowsAffected is 0.
            Dim SQLdoc = "UPDATE TabDocumenti SET [RagSociale_Nominativo] = @RagSociale_Nominativo ," &
                        "[Indirizzo] = @Indirizzo ," &
                        "[Città] = @Città ," &
                        "[Provincia] = @Provincia ," &
                        "[Cap] = @Cap ," &
                        "[Nazione] = @Nazione ," &
                        "[Piva] = @Piva ," &
                        "[CodiceFiscale] = @CodiceFiscale " &
                        " WHERE IDDocumento = '" & intIDDocumento & "'"


            ' The Using block closes the connection even when Open or ExecuteNonQuery throws.
            ' The Catch shows the error and leaves the method, so the form is not updated.
            Using conn As New SqlConnection(strConnServer())
                Dim cmd As New SqlCommand(SQLdoc, conn)
                cmd.Parameters.AddWithValue("@RagSociale_Nominativo", strNome)
                cmd.Parameters.AddWithValue("@Indirizzo", strIndirizzo)
                cmd.Parameters.AddWithValue("@Città", strCitta)
                cmd.Parameters.AddWithValue("@Provincia", strProvincia)
                cmd.Parameters.AddWithValue("@Cap", strCAP)
                cmd.Parameters.AddWithValue("@Nazione", strNazione)
                cmd.Parameters.AddWithValue("@Piva", strPIVA)
                cmd.Parameters.AddWithValue("@CodiceFiscale", strCF)
                Try

                    conn.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using
            ' The form fields get trimmed values, while the table keeps the values exactly as
            ' read from ANAGRAFICA. This keeps a later DatiAnagraficaModificati call, which
            ' compares the untrimmed strings, from reporting a difference again.
            txtRagSoc_D.Text = Trim(strNome)
            txtIndirizzo_D.Text = Trim(strIndirizzo)
            txtCittà_D.Text = Trim(strCitta)
            txtProvincia_D.Text = Trim(strProvincia)
            txtCap_D.Text = Trim(strCAP)
            cmbNazione_D.Text = Trim(strNazione)
            txtPIVA_D.Text = Trim(strPIVA)
            txtCF_D.Text = Trim(strCF)

            txtNomInModifica.Text = Trim(strNome)


            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()
            MessageBoxAutoClose.Show("Dati Anagrafici modificati nel documento", "info")
        Next
    End Sub
    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked

        cmbCentriDiCosto.Text = Nothing

    End Sub

    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click

        Try
            ' intElementoSel is reset before the dialog opens. A value other than 0 after
            ' ShowDialog is taken as the cost centre to select.
            intElementoSel = 0
            Dim dlgcentroC As New DlgCentriDiCosto
            dlgcentroC.Owner = Me
            dlgcentroC.ShowDialog()

            ' The current text is saved before PopolaCentroDiCosto, so it can be put back if
            ' the dialog returns no choice.
            Dim strCtroCosto As String
            strCtroCosto = cmbCentriDiCosto.Text

            PopolaCentroDiCosto()

            If intElementoSel = 0 Then
                If Len2(strCtroCosto) = 0 Then
                    cmbCentriDiCosto.Text = Nothing
                Else
                    cmbCentriDiCosto.Text = strCtroCosto
                End If
            Else
                ' SelectedValue works only if PopolaCentroDiCosto has just reloaded the list
                ' with an item whose value is intElementoSel. Any exception in this handler is
                ' swallowed, so the screen shows no message.
                cmbCentriDiCosto.SelectedValue = intElementoSel
                Exit Sub

            End If

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Writes a cost centre into row numRiga of dgDettagli. The visible column gets a label
    ''' ending in "  (Apri...)", and the hidden column gets the ID. ID 0 shows the generic
    ''' "Centri di Costo" label instead of a description.
    ''' </summary>
    Public Sub ModificaCentriCostoInDg(intID As Integer, Descriz As String, numRiga As Integer)

        If intID = 0 Then
            dgDettagli(ncol_CentroDiCosto, (numRiga)).Value = "Centri di Costo  (Apri...)"
        Else
            dgDettagli(ncol_CentroDiCosto, (numRiga)).Value = Descriz & "  (Apri...)"
        End If


        dgDettagli(ncol_IDCentroDiCosto, (numRiga)).Value = intID

    End Sub
#Region "Allegati"
    ''' <summary>
    ''' Reloads the attachment grid from TabFileAllegati for the current document, matched by
    ''' IDTabella and NomeTabella 'TabDocumenti'. Without a document ID the method returns
    ''' before clearing the grid, so rows added but not yet saved stay visible.
    ''' </summary>
    Public Sub Tab_FileAllegati()
        If Len2(txtIDBolla.Text) = 0 Then Exit Sub
        Dim IDdocumento As Integer = DbInteger(txtIDBolla.Text)
        dgFileAllegati.Rows.Clear()
        Dim ik As Integer = 0

        Dim cn1 As DataSet = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & IDdocumento & "' AND NomeTabella = 'TabDocumenti'", "TabFileAllegati")

        For aa As Integer = 0 To cn1.Tables(0).Rows.Count - 1

            Dim IDallegato As Integer = cn1.Tables(0).Rows(aa)!IDallegato
            Dim strPercorso As String = cn1.Tables(0).Rows(aa)!Percorso.ToString
            Dim strNomeFile As String = cn1.Tables(0).Rows(aa)!NomeFile.ToString
            Dim strNomeTabella As String = cn1.Tables(0).Rows(aa)!NomeTabella.ToString
            Dim intIDTabella As Integer = cn1.Tables(0).Rows(aa)!IDTabella

            Dim bExportaInFattPA As Boolean

            ' A NULL EsportaInFattPA is shown as an unticked box. This keeps the Boolean cast
            ' out of the way of DBNull.
            If cn1.Tables(0).Rows(aa)!EsportaInFattPA Is DBNull.Value = True Then
                bExportaInFattPA = False
            Else
                bExportaInFattPA = cn1.Tables(0).Rows(aa)!EsportaInFattPA
            End If


            ' ik is read before Rows.Add, so it holds the index of the new row. For example,
            ' with 2 rows already present, ik is 2 and the values go into the third row.
            ik = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati("col_IDallegato", ik).Value = IDallegato
            dgFileAllegati("col_Percorso", ik).Value = strPercorso
            dgFileAllegati("col_NomeFile", ik).Value = strNomeFile
            dgFileAllegati("col_NomeTabella", ik).Value = strNomeTabella
            dgFileAllegati("col_IDTabella", ik).Value = intIDTabella
            dgFileAllegati("col_ExpInFattPA", ik).Value = bExportaInFattPA
            ik = ik + 1
        Next

    End Sub
    ''' <summary>
    ''' The preview is reset before anything else, so a failed or unsupported file never leaves
    ''' the previous attachment on screen. A click on a header row gives RowIndex -1, and the
    ''' cell read that follows throws and is swallowed by the empty Catch.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        Try

            PictureBox1.Visible = False
            WebBrowser1.Visible = True
            WebBrowser1.Navigate("")

            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim indice As Integer = dgFileAllegati.CurrentCell.ColumnIndex

            Dim intnumcol_ExpInFattPA As Integer = FnumCol(dgFileAllegati, "col_ExpInFattPA")

            Dim bExportaInFattPA As Boolean = dgFileAllegati("col_ExpInFattPA", e.RowIndex).Value
            Dim intIDallegato As Integer = dgFileAllegati("col_IDallegato", e.RowIndex).Value

            ' A click in the export column toggles the flag by hand from the value read before
            ' the click. It is written to TabFileAllegati at once only when Registra is False;
            ' otherwise only the grid changes, and LeggiFileAllegatiInDgERegistra saves it
            ' later.
            If indice = intnumcol_ExpInFattPA Then
                Dim intRigaSel As Integer = dgFileAllegati.CurrentRow.Index

                If bExportaInFattPA = False Then
                    dgFileAllegati("col_ExpInFattPA", e.RowIndex).Value = True
                    If Registra = False Then
                        cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'True' WHERE IDallegato = '" & intIDallegato & "'")

                    End If


                Else
                    dgFileAllegati("col_ExpInFattPA", e.RowIndex).Value = False
                    If Registra = False Then
                        cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'False' WHERE IDallegato = '" & intIDallegato & "'")
                    End If


                    Exit Sub
                End If
            Else

                Dim strPercorso As String = dgFileAllegati("col_Percorso", e.RowIndex).Value
                Dim strNomeFile As String = dgFileAllegati("col_NomeFile", e.RowIndex).Value

                Dim strPathFleName As String
                strPathFleName = strPercorso & "\" & strNomeFile

                Dim Estensione As String

                Estensione = RicavaEstensioneFileDaPATH_NomeFile(strPercorso & "\" & strNomeFile)
                ' The dot is removed and the text lower-cased, so "report.PDF" gives "pdf" and
                ' matches the cases below.
                Estensione = Estensione.Replace(".", "")

                Estensione = Estensione.ToLower()

                ' PDF, text, JPEG, GIF and PNG files open in the WebBrowser control. Word
                ' files and every other type hide the browser and show PictureBox1 instead.
                Select Case Estensione
                    Case "pdf", "txt", "jpg", "gif"
                        AnteprimaFIle(strPathFleName)
                    Case "png"
                        AnteprimaFIle(strPathFleName)
                    Case "docx", "doc"
                        PictureBox1.Visible = True
                        WebBrowser1.Visible = False
                        WebBrowser1.Navigate("about:blank")
                    Case Else
                        PictureBox1.Visible = True
                        WebBrowser1.Visible = False
                        WebBrowser1.Navigate("about:blank")
                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the file into the WebBrowser only when a path is given and the grid has rows. If
    ''' navigation throws, it switches to PictureBox1 so the user still gets a visible panel.
    ''' </summary>
    Public Sub AnteprimaFIle(strPathFileName As String)
        Try
            If strPathFileName.Length <> 0 AndAlso dgFileAllegati.Rows.Count <> 0 Then
                WebBrowser1.Navigate(strPathFileName)
            End If
        Catch ex As Exception
            PictureBox1.Visible = True
            WebBrowser1.Visible = False
            WebBrowser1.Navigate("")
        End Try
    End Sub

    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click

        If dgFileAllegati.Rows.Count = 0 Then Exit Sub

        ' The file opened is the one in the current row, whatever cells are selected. The
        ' folder and the file name are joined with a backslash.
        Dim intRigaSel As Integer = dgFileAllegati.CurrentRow.Index
        Dim strPercorso As String = dgFileAllegati("col_Percorso", intRigaSel).Value
        Dim strNomeFile As String = dgFileAllegati("col_NomeFile", intRigaSel).Value

        Dim strPathFleName As String
        strPathFleName = strPercorso & "\" & strNomeFile


        ApriFileSelezionato(strPathFleName)
    End Sub
    ''' <summary>
    ''' Checks that the file exists before handing it to the shell, which opens it with the
    ''' program registered for its extension. Any failure from Process.Start is reported with
    ''' the same "no associated application" message.
    ''' </summary>
    Public Sub ApriFileSelezionato(strPathFile As String)
        Try
            If IO.File.Exists(strPathFile) = False Then
                MessageBoxAutoClose.Show("Il file nel percorso " & strPathFile & vbCrLf & "non esiste!", "attenzione")
                Exit Sub
            End If
            Process.Start(strPathFile)
        Catch ex As Exception
            MessageBoxAutoClose.Show("Nessuna applicazione associata al file specificato", "attenzione")
        End Try
    End Sub
    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub
    ''' <summary>
    ''' Lets the user pick any file and attach it to the current document. When Registra is
    ''' False the attachment is stored right away, following the mode returned by
    ''' _tipologiaPathDocumenti. Otherwise it is only added to the grid with IDallegato 0, to be
    ''' stored later by LeggiFileAllegatiInDgERegistra.
    ''' </summary>
    Public Sub SelezionaEInserisciAllegato()
        Dim IDdocumento As Integer = DbInteger(txtIDBolla.Text)

        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim strPercorso As String
            Dim strNomeFile As String
            Dim lunghezzaNome As Integer
            Dim posizione As Integer

            Try
                Dim strFileSelezionato As String = OpenFileDialog1.FileName
                strNomeFile = OpenFileDialog1.SafeFileName
                ' The folder is the full name with "\" and the file name cut off the end. For
                ' "C:\Docs\a.pdf" (13 characters) and "a.pdf" (5), posizione is 8 and
                ' Remove(7, 6) leaves "C:\Docs".
                Dim lunghezzaTotale As Integer = strFileSelezionato.Length
                lunghezzaNome = strNomeFile.Length
                posizione = lunghezzaTotale - lunghezzaNome
                strPercorso = OpenFileDialog1.FileName.Remove(posizione - 1, lunghezzaNome + 1)
                If strFileSelezionato = Nothing Then Exit Sub
            Catch ex As Exception
                Throw ex
            End Try

            If Registra = False Then

                ' "NoCopia" records the file where it already is. "Locale" copies it into
                ' AllegatiDoc under strCartellaArchivio in the program folder.
                ' "Personalizzato" copies it into the folder from _pathAllegatoDocumenti. Any
                ' other value registers nothing, but the grid is still reloaded.
                Select Case _tipologiaPathDocumenti()

                    Case "NoCopia"
                        Sql_RegistraFileAllegato(strPercorso, strNomeFile, "TabDocumenti", IDdocumento, False)

                    Case "Locale"

                        Dim strPathFleName As String
                        strPathFleName = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc"
                        If IO.Directory.Exists(strPathFleName) = False Then
                            IO.Directory.CreateDirectory(strPathFleName)
                        End If
                        If Len2(strPercorso) <> 0 Then
                            ' A file with the same name already in the archive folder is left
                            ' untouched. The chosen file is then copied under a free name and
                            ' the new record points to that copy.
                            If IO.File.Exists(strPathFleName & "\" & strNomeFile) = False Then
                                IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeFile, True)
                            ElseIf String.Compare(strPercorso, strPathFleName, True) <> 0 Then
                                Dim strNomeArchivio As String = NomeFileLibero(strPathFleName, strNomeFile)
                                IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeArchivio, False)
                                strNomeFile = strNomeArchivio
                            End If
                        End If
                        Sql_RegistraFileAllegato(strPathFleName, strNomeFile, "TabDocumenti", IDdocumento, False)

                    Case "Personalizzato"

                        Dim strPathFleName As String
                        strPathFleName = _pathAllegatoDocumenti()

                        If IO.Directory.Exists(strPathFleName) = False Then
                            IO.Directory.CreateDirectory(strPathFleName)
                        End If
                        If Len2(strPercorso) <> 0 Then
                            If IO.File.Exists(strPathFleName & "\" & strNomeFile) = False Then
                                IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeFile, True)
                            ElseIf String.Compare(strPercorso, strPathFleName, True) <> 0 Then
                                Dim strNomeArchivio As String = NomeFileLibero(strPathFleName, strNomeFile)
                                IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeArchivio, False)
                                strNomeFile = strNomeArchivio
                            End If
                        End If
                        Sql_RegistraFileAllegato(strPathFleName, strNomeFile, "TabDocumenti", IDdocumento, False)

                End Select

                ' The grid is reloaded from the table and the last row is made current, so the
                ' new attachment appears selected.
                Tab_FileAllegati()
                Dim intUltimaRiga As Integer = dgFileAllegati.RowCount - 1
                dgFileAllegati.CurrentCell = dgFileAllegati(1, intUltimaRiga)
                Exit Sub
            End If

            ' In Registra mode the row keeps the original folder and ID 0. No file is copied
            ' and no record is written until LeggiFileAllegatiInDgERegistra runs.
            Dim ik As Integer = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati("col_IDallegato", ik).Value = 0
            dgFileAllegati("col_Percorso", ik).Value = strPercorso
            dgFileAllegati("col_NomeFile", ik).Value = strNomeFile
            dgFileAllegati("col_NomeTabella", ik).Value = "TabDocumenti"
            dgFileAllegati("col_IDTabella", ik).Value = 0
            dgFileAllegati("col_ExpInFattPA", ik).Value = False
            ik = ik + 1
        End If
    End Sub
    Private Function NomeFileLibero(strCartella As String, strNomeFile As String) As String
        Dim strNome As String = strNomeFile
        Dim n As Integer = 1
        While IO.File.Exists(strCartella & "\" & strNome)
            strNome = IO.Path.GetFileNameWithoutExtension(strNomeFile) & "_" & n & IO.Path.GetExtension(strNomeFile)
            n = n + 1
        End While
        Return strNome
    End Function
    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click

        ELiminaAllegatoInTab()
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")

    End Sub
    ''' <summary>
    ''' Deletes the selected attachments after asking once. Stored records are removed from
    ''' TabFileAllegati when Registra is False; otherwise only the grid rows are removed. Only
    ''' the database record is deleted, and the file on disk is kept.
    ''' </summary>
    Public Sub ELiminaAllegatoInTab()
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub

            Dim IDdocumento As Integer = DbInteger(txtIDBolla.Text)

            Dim colRighe As New Collection
            colRighe.Clear()

            Dim intRigaSel As Integer
            For Each riga As DataGridViewRow In dgFileAllegati.SelectedRows
                intRigaSel = riga.Index
                colRighe.Add(intRigaSel)
            Next

            If colRighe.Count = 0 Then Exit Sub

            Dim IDallegato As Integer

            ' With a single selection, intRigaSel still holds that row's index from the loop
            ' above.
            If colRighe.Count = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    If Registra = False Then
                        IDallegato = CInt(dgFileAllegati("col_IDallegato", intRigaSel).Value)
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                        Tab_FileAllegati()
                    Else
                        dgFileAllegati.Rows.RemoveAt(intRigaSel)
                    End If
                Else
                    colRighe.Clear()
                    Exit Sub
                End If
            Else
                If MessageBox.Show("Procedere con l'eliminazione delle " & colRighe.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim indiciRighe As New List(Of Integer)
                    For Each riga As Object In colRighe
                        indiciRighe.Add(CInt(riga))
                    Next
                    ' The indices are handled from highest to lowest, so removing a row never
                    ' shifts the rows still waiting. For example, with rows 1 and 3 selected,
                    ' row 3 goes first and row 1 keeps its index.
                    indiciRighe.Sort()
                    indiciRighe.Reverse()
                    For Each indiceRiga As Integer In indiciRighe
                        If Registra = False Then
                            IDallegato = CInt(dgFileAllegati("col_IDallegato", indiceRiga).Value)
                            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & IDallegato & "'")
                            Tab_FileAllegati()
                        Else
                            dgFileAllegati.Rows.RemoveAt(indiceRiga)
                        End If
                    Next
                Else
                    colRighe.Clear()
                    Exit Sub
                End If
            End If

            colRighe.Clear()
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click

        Try

            If dgFileAllegati.RowCount = 0 Then Exit Sub

            Dim indice As Integer = dgFileAllegati.CurrentCell.ColumnIndex

            Dim intRigaSel As Integer = dgFileAllegati.CurrentRow.Index

            ' Passing a folder path to Process.Start opens it in the Windows shell. An empty
            ' or missing path raises an error, which is shown to the user.
            Process.Start(dgFileAllegati("col_Percorso", intRigaSel).Value.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes every grid row to TabFileAllegati under the current document ID. Each row keeps
    ''' its own table name and export flag, and the file is copied into the archive folder
    ''' exactly as SelezionaEInserisciAllegato does. The grid is then reloaded, so the rows show
    ''' the IDs assigned when they were stored.
    ''' </summary>
    Public Sub LeggiFileAllegatiInDgERegistra()

        If dgFileAllegati.Rows.Count = 0 Then Exit Sub
        Dim strPathDocumenti As String = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
        Dim strPercorso As String
        Dim strNomeFile As String
        Dim strNomeTabella As String
        Dim bExportaInFattPA As Boolean

        Dim IDTabella As Integer = DbInteger(txtIDBolla.Text)

        Dim i As Integer = 0
        ' Each row is stored by Sql_RegistraFileAllegato, following the mode returned by
        ' _tipologiaPathDocumenti, which is read again for every row.
        While i <> dgFileAllegati.RowCount
            strPercorso = dgFileAllegati("col_Percorso", i).Value.ToString
            strNomeFile = dgFileAllegati("col_NomeFile", i).Value.ToString
            strNomeTabella = dgFileAllegati("col_NomeTabella", i).Value.ToString
            ' The export flag is taken straight from the cell as a Boolean. Rows added on
            ' screen always set it to False, so it is never empty.
            bExportaInFattPA = dgFileAllegati("col_ExpInFattPA", i).Value


            Select Case _tipologiaPathDocumenti()

                Case "NoCopia"
                    Sql_RegistraFileAllegato(strPercorso, strNomeFile, strNomeTabella, IDTabella, bExportaInFattPA)

                Case "Locale"

                    Dim strPathFleName As String
                    strPathFleName = My.Application.Info.DirectoryPath

                    strPathFleName = strPathFleName & "\" & strCartellaArchivio & "\" & "AllegatiDoc"
                    If IO.Directory.Exists(strPathFleName) = False Then
                        IO.Directory.CreateDirectory(strPathFleName)
                    End If
                    If Len2(strPercorso) <> 0 Then
                        If IO.File.Exists(strPathFleName & "\" & strNomeFile) = False Then
                            IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeFile, True)
                        ElseIf String.Compare(strPercorso, strPathFleName, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(strPathFleName, strNomeFile)
                            IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeArchivio, False)
                            strNomeFile = strNomeArchivio
                        End If
                    End If
                    Sql_RegistraFileAllegato(strPathFleName, strNomeFile, strNomeTabella, IDTabella, bExportaInFattPA)
                Case "Personalizzato"

                    Dim strPathFleName As String
                    strPathFleName = _pathAllegatoDocumenti()

                    If IO.Directory.Exists(strPathFleName) = False Then
                        IO.Directory.CreateDirectory(strPathFleName)
                    End If
                    If Len2(strPercorso) <> 0 Then

                        If IO.File.Exists(strPathFleName & "\" & strNomeFile) = False Then
                            IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeFile, True)
                        ElseIf String.Compare(strPercorso, strPathFleName, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(strPathFleName, strNomeFile)
                            IO.File.Copy(strPercorso & "\" & strNomeFile, strPathFleName & "\" & strNomeArchivio, False)
                            strNomeFile = strNomeArchivio
                        End If

                    End If

                    Sql_RegistraFileAllegato(strPathFleName, strNomeFile, strNomeTabella, IDTabella, bExportaInFattPA)


            End Select
            i = i + 1
        End While


        ' Reloading replaces the rows that had ID 0 with the stored records and their real
        ' IDallegato values.
        Tab_FileAllegati()

    End Sub

#End Region


End Class
