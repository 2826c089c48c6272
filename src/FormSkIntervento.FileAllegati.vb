Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    Private Sub txtCF_D_TextChanged(sender As Object, e As EventArgs) Handles txtCF_D.TextChanged

    End Sub

    ''' <summary>
    ''' Shows lblSplitPayment only while the box is checked, then calls CalcoloTotali so the totals
    ''' follow the new state of the option.
    ''' </summary>
    Private Sub opzIvaSospesa_Click(sender As Object, e As EventArgs) Handles opzIvaSospesa.Click
        If opzIvaSospesa.Checked = True Then
            lblSplitPayment.Visible = True
        Else
            lblSplitPayment.Visible = False
        End If
        CalcoloTotali()
    End Sub

    ''' <summary>
    ''' This GotFocus/LostFocus pair, like the ones that follow, passes the control to YellowColor
    ''' on entry and to WhiteColor on exit, so every field gets the same look while it has focus.
    ''' </summary>
    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub txtTarga_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus
        YellowColor(txtTarga)
    End Sub

    Private Sub txtTarga_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus
        WhiteColor(txtTarga)
    End Sub

    Private Sub txtTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtTelaio.GotFocus
        YellowColor(txtTelaio)
    End Sub

    Private Sub txtTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtTelaio.LostFocus
        WhiteColor(txtTelaio)
    End Sub

    Private Sub txtKMPercorsi_GotFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.GotFocus
        YellowColor(txtKMPercorsi)
    End Sub

    Private Sub txtKMPercorsi_LostFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.LostFocus
        WhiteColor(txtKMPercorsi)
    End Sub

    Private Sub btnVeicolo_Click(sender As Object, e As EventArgs) Handles btnVeicolo.Click

        ' Reset before the picker opens, so that a value of zero afterwards means no vehicle was
        ' chosen.
        intElementoSel = 0
        ' A customer name is needed, because the picker is filtered by the customer ID in
        ' txtIDAnagrafica and shows that name as its caption.
        If VerificaLunghezzaNulla.Len2(txtNomInModifica.Text) = 0 Then Exit Sub

        Form_ElencoAutoCLiente.FiltraElencoAutoXCliente(txtIDAnagrafica.Text)
        Form_ElencoAutoCLiente.lblFornitore.Text = txtNomInModifica.Text

        Form_ElencoAutoCLiente.ShowDialog()
        ' intElementoSel is read after the modal picker closes, and a nonzero value is taken as
        ' the chosen IDVeicoloCliente.
        If intElementoSel <> 0 Then

            Dim strSQL As String = "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente= '" & intElementoSel & "'"
            Dim ds As DataSet = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")
            ' The loop fills the fields from each returned row, so if several rows came back the
            ' last one would win. With no rows the vehicle fields keep their earlier values.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                txtIDVeicoloCliente.Text = ds.Tables(0).Rows(i)("IDVeicoloCliente").ToString
                cmbMarca.Text = ds.Tables(0).Rows(i)("Marca").ToString
                txtModelloAuto.Text = ds.Tables(0).Rows(i)("ModelloAutomezzo").ToString
                txtTarga.Text = ds.Tables(0).Rows(i)("Targa").ToString
                txtTelaio.Text = ds.Tables(0).Rows(i)("Telaio").ToString
                txtKMPercorsi.Text = ds.Tables(0).Rows(i)("KmPercorsi").ToString
            Next i

            ' Called only after a vehicle has actually been loaded into the fields, so
            ' VerificaSkApertaPertarga runs against the new plate.
            VerificaSkApertaPertarga()
        End If

    End Sub

    ''' <summary>
    ''' Fills the vehicle fields for a known vehicle ID with the same column mapping as
    ''' btnVeicolo_Click. It opens no picker and skips VerificaSkApertaPertarga. An ID that matches
    ''' no row leaves the fields untouched.
    ''' </summary>
    Public Sub PopolaVeicoloAssociato(intIDVeicolo As Integer)
        Dim strSQL As String = "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente= '" & intIDVeicolo & "'"
        Dim ds As DataSet = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step 1
            txtIDVeicoloCliente.Text = ds.Tables(0).Rows(i)("IDVeicoloCliente").ToString
            cmbMarca.Text = ds.Tables(0).Rows(i)("Marca").ToString

            txtModelloAuto.Text = ds.Tables(0).Rows(i)("ModelloAutomezzo").ToString
            txtTarga.Text = ds.Tables(0).Rows(i)("Targa").ToString
            txtTelaio.Text = ds.Tables(0).Rows(i)("Telaio").ToString
            txtKMPercorsi.Text = ds.Tables(0).Rows(i)("KmPercorsi").ToString
        Next i
    End Sub

    ''' <summary>
    ''' Clears txtIDVeicoloCliente along with the visible fields, so the card is left with no
    ''' vehicle ID as well as no displayed details.
    ''' </summary>
    Private Sub btnCancVeicoliAss_Click(sender As Object, e As EventArgs) Handles btnCancVeicoliAss.Click
        txtIDVeicoloCliente.Text = Nothing
        cmbMarca.Text = Nothing
        txtModelloAuto.Text = Nothing
        txtTarga.Text = Nothing
        txtTelaio.Text = Nothing
        txtKMPercorsi.Text = Nothing
    End Sub

    ''' <summary>
    ''' Binds the brand list sorted by name: the user sees Marca and SelectedValue returns IDMarca.
    ''' Setting cmbMarca.Text elsewhere picks a brand by its name.
    ''' </summary>
    Public Sub PopolaMarche()
        Dim strSQL As String = "SELECT * FROM TabVeicoli_Marche Order by Marca "
        Dim ds As DataSet = cl._DataSet(strSQL, "TabVeicoli_Marche")

        cmbMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    ''' <summary>
    ''' Binds work states sorted by Descrizione, with IDStatoLavoro as the value.
    ''' btnStatoLavori_Click calls it again to pick up entries added in the dialog.
    ''' </summary>
    Public Sub PopolaStatoLavorazione()
        Dim strSQL As String = "SELECT * FROM TabVeicoli_StatoLavoro Order by Descrizione "
        Dim ds As DataSet = cl._DataSet(strSQL, "TabVeicoli_StatoLavoro")

        cmbStatoLavoro.DataSource = ds.Tables("TabVeicoli_StatoLavoro")
        cmbStatoLavoro.DisplayMember = "Descrizione"
        cmbStatoLavoro.ValueMember = "IDStatoLavoro"
    End Sub

    ''' <summary>
    ''' Lists only resources whose Tipologia is 'Tecnico Officina Meccanica', sorted by name, with
    ''' ID as the value. The same Tipologia string is passed to the dialog in btnRespTecnico_Click,
    ''' so any technician added there appears in this list.
    ''' </summary>
    Public Sub PopolaResponsabiliTecnici()
        Dim strSQL As String = "SELECT * FROM TabRisorsePlanning WHERE Tipologia = 'Tecnico Officina Meccanica' Order by NominativoRisorsa "
        Dim ds As DataSet = cl._DataSet(strSQL, "TabRisorsePlanning")

        cmbResponsabile.DataSource = ds.Tables("TabRisorsePlanning")
        cmbResponsabile.DisplayMember = "NominativoRisorsa"
        cmbResponsabile.ValueMember = "ID"
    End Sub

    Private Sub txtDifettoRiscontrato_GotFocus(sender As Object, e As EventArgs) Handles txtDifettoRiscontrato.GotFocus
        YellowColor(txtDifettoRiscontrato)
    End Sub
    Private Sub txtDifettoRiscontrato_LostFocus(sender As Object, e As EventArgs) Handles txtDifettoRiscontrato.LostFocus
        WhiteColor(txtDifettoRiscontrato)
    End Sub

    Private Sub txtDataConsegna_GotFocus(sender As Object, e As EventArgs) Handles txtDataConsegna.GotFocus
        YellowColor(txtDataConsegna)
    End Sub
    Private Sub txtDataConsegna_LostFocus(sender As Object, e As EventArgs) Handles txtDataConsegna.LostFocus
        WhiteColor(txtDataConsegna)
    End Sub

    ''' <summary>
    ''' Opens the resource dialog for adding technicians, then rebinds the list and restores or
    ''' changes the choice. Any exception is caught and the form carries on.
    ''' </summary>
    Private Sub btnRespTecnico_Click(sender As Object, e As EventArgs) Handles btnRespTecnico.Click
        Try
            intElementoSel = 0
            Dim dg As New frmTabRisorsaPlanning
            ' The dialog's add panel is shown and its type selector locked to the technician
            ' category, so only technicians can be added from here.
            dg.Owner = Me
            dg.strTipologia = "Tecnico Officina Meccanica"
            dg.panAggiungi.Visible = True
            dg.cmbTipologia.Enabled = False
            dg.ShowDialog()
            ' The current text is saved before rebinding, because giving cmbResponsabile a new
            ' DataSource resets its selection.
            Dim strSceltoX As String = cmbResponsabile.Text
            PopolaResponsabiliTecnici()
            ' A zero intElementoSel means nothing new was chosen. The earlier text is then put
            ' back, or the box is cleared if it was empty. Otherwise the returned ID is selected
            ' through ValueMember, for example 7 selects the technician whose ID is 7.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strSceltoX) = 0 Then cmbResponsabile.Text = Nothing Else cmbResponsabile.Text = strSceltoX
            Else
                cmbResponsabile.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as btnRespTecnico_Click for work states: the text is saved, DlgStatoLavori is
    ''' shown, the list is rebound, then either a returned ID is selected or the earlier trimmed
    ''' text is put back.
    ''' </summary>
    Private Sub btnStatoLavori_Click(sender As Object, e As EventArgs) Handles btnStatoLavori.Click
        Try
            intElementoSel = 0
            DlgStatoLavori.ShowDialog()
            Dim strSceltoX As String = Trim(cmbStatoLavoro.Text)
            PopolaStatoLavorazione()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If VerificaLunghezzaNulla.Len2(strSceltoX) = 0 Then cmbStatoLavoro.Text = Nothing Else cmbStatoLavoro.Text = strSceltoX
            Else
                cmbStatoLavoro.SelectedValue = intElementoSel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Copies the picker's formatted text into the masked box, so choosing a date in the calendar
    ''' fills the typed delivery date.
    ''' </summary>
    Private Sub dteDataConsegna_ValueChanged(sender As Object, e As EventArgs) Handles dteDataConsegna.ValueChanged
        txtDataConsegna.Text = dteDataConsegna.Text
    End Sub

    ''' <summary>
    ''' Rebuilds the attachment grid from TabFileAllegati rows linked to this document, meaning rows
    ''' with NomeTabella 'TabDocumenti' and IDTabella equal to the ID in txtIDDoc. It does nothing
    ''' while txtIDDoc is empty. The grid is cleared first, so any rows held only in the grid are
    ''' dropped.
    ''' </summary>
    Sub Tab_FileAllegati()
        If VerificaLunghezzaNulla.Len2(txtIDDoc.Text) = 0 Then Exit Sub
        intIDDocumento = Convert.ToInt32(txtIDDoc.Text)
        dgFileAllegati.Rows.Clear()

        Dim rw As Integer = 0
        Dim strSQL As String = "SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDDocumento & "' AND NomeTabella = 'TabDocumenti'"
        Dim ds As DataSet = cl._DataSet(strSQL, "TabFileAllegati")

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1 Step 1
            Dim intIDAll As Integer
            Dim strPerc, strNF, strTab As String
            Dim blnEspFatt As Boolean
            Dim intIDTab As Integer

            intIDAll = ds.Tables(0).Rows(i)("IDallegato")
            strPerc = ds.Tables(0).Rows(i)("Percorso").ToString
            strNF = ds.Tables(0).Rows(i)("NomeFile").ToString
            strTab = ds.Tables(0).Rows(i)("NomeTabella").ToString
            intIDTab = ds.Tables(0).Rows(i)("IDTabella")
            ' A NULL EsportaInFattPA is shown as an unchecked box instead of failing the CBool
            ' conversion.
            If ds.Tables(0).Rows(i)("EsportaInFattPA") Is DBNull.Value Then blnEspFatt = False Else blnEspFatt = CBool(ds.Tables(0).Rows(i)("EsportaInFattPA"))

            ' RowCount taken before Rows.Add is the index of the row about to be added. With 2
            ' rows already present, the new row is index 2.
            rw = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati.Item("col_IDallegato", rw).Value = intIDAll
            dgFileAllegati.Item("col_Percorso", rw).Value = strPerc
            dgFileAllegati.Item("col_NomeFile", rw).Value = strNF
            dgFileAllegati.Item("col_NomeTabella", rw).Value = strTab
            dgFileAllegati.Item("col_IDTabella", rw).Value = intIDTab
            dgFileAllegati.Item("col_ExpInFattPA", rw).Value = blnEspFatt
            rw = rw + 1
        Next i


    End Sub

    ''' <summary>
    ''' Any click first clears the preview. A click in the export column toggles that attachment's
    ''' flag, and a click elsewhere previews the file in WebBrowser1 when its type is supported.
    ''' Errors, including the lookup with RowIndex -1 that a header click causes, are absorbed by
    ''' the empty Catch.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        Try
            PictureBox1.Visible = False
            WebBrowser1.Visible = True
            WebBrowser1.Navigate("")

            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim intCol As Integer
            intCol = dgFileAllegati.CurrentCell.ColumnIndex

            Dim strNomeFile, strPathNameFile As String
            Dim IDCol, intIdall As Integer
            Dim blnExpPa As Boolean
            ' FnumCol gives the index of the export column, which is compared with the clicked
            ' cell's column to tell a flag toggle from a preview request.
            IDCol = ModuloFunzioniVarie2.FnumCol(dgFileAllegati, "col_ExpInFattPA")
            blnExpPa = dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value
            intIdall = dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value

            If intCol = IDCol Then
                Dim intRighe = dgFileAllegati.CurrentRow.Index

                ' The flag is flipped in the grid once the write, if any, succeeds. It is written
                ' to TabFileAllegati only when Registra is False; otherwise it stays in the grid until
                ' LeggiFileAllegatiInDgERegistra saves it.
                Try
                    If blnExpPa = False Then
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = '" & "True" & "' WHERE IDallegato = '" & intIdall & "'")
                        dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = True
                    Else
                        If Registra = False Then cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = '" & "False" & "' WHERE IDallegato = '" & intIdall & "'")
                        dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = False
                    End If
                Catch exUpd As Exception
                    MessageBox.Show(exUpd.Message)
                End Try
            Else

                Dim strPercorso As String
                strPercorso = dgFileAllegati.Item("col_Percorso", e.RowIndex).Value
                strNomeFile = dgFileAllegati.Item("col_NomeFile", e.RowIndex).Value
                strPathNameFile = strPercorso & "\" & strNomeFile

                Dim strEstensione As String = ModuloFunzioniVarie2.RicavaEstensioneFileDaPATH_NomeFile(strPercorso & "\" & strNomeFile)
                ' The leading dot is removed and the text lowercased, so the extension of
                ' "C:\Doc\scan.PDF" becomes "pdf" whether or not the helper returns the dot.
                strEstensione = strEstensione.Replace(".", "").ToLower
                ' Only pdf, txt, jpg, gif and png are sent to the browser control. Word files and
                ' every other type switch to PictureBox1 and blank the browser.
                If strEstensione = "pdf" Or strEstensione = "txt" Or strEstensione = "jpg" Or strEstensione = "gif" Then
                    AnteprimaFIle(strPathNameFile)
                ElseIf strEstensione = "png" Then
                    AnteprimaFIle(strPathNameFile)
                ElseIf strEstensione = "docx" Or strEstensione = "doc" Then
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                Else
                    PictureBox1.Visible = True
                    WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Points WebBrowser1 at the file's full path. It does nothing for an empty path or an empty
    ''' grid. If navigation throws, it falls back to PictureBox1 with the browser hidden and
    ''' cleared.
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
        End Try
    End Sub

    ''' <summary>
    ''' Builds the full path from the current row's folder and file name, joined with a backslash,
    ''' and hands it to ApriFileSelezionato.
    ''' </summary>
    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        If dgFileAllegati.Rows.Count = 0 Then Exit Sub
        Dim intRigaSel = dgFileAllegati.CurrentRow.Index

        Dim strPercorso As String
        strPercorso = dgFileAllegati.Item("col_Percorso", intRigaSel).Value
        Dim strNomeFile, strPathNameFile As String
        strNomeFile = dgFileAllegati.Item("col_NomeFile", intRigaSel).Value
        strPathNameFile = strPercorso & "\" & strNomeFile
        ApriFileSelezionato(strPathNameFile)
    End Sub

    ''' <summary>
    ''' Opens the file with whatever program the shell associates with it. A missing file gets an
    ''' auto-closing notice. Any exception from Process.Start is reported as no associated
    ''' application, whatever its real cause.
    ''' </summary>
    Public Sub ApriFileSelezionato(strPathFile As String)
        Try

            If Not System.IO.File.Exists(strPathFile) Then
                MessageBoxAutoClose.Show("Il file nel percorso " & strPathFile & vbCrLf & "non esiste!", "attenzione")
                Exit Sub
            End If

            Call System.Diagnostics.Process.Start(strPathFile)

        Catch ex As Exception
            MessageBoxAutoClose.Show("Nessuna applicazione associata al file specificato", "attenzione")
        End Try
    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub

    ''' <summary>
    ''' Lets the user pick one file and attaches it to the document, either by keeping it in the
    ''' grid only (Registra True) or by storing or copying it according to the configured copy mode
    ''' and reloading the grid. txtIDDoc must already hold a number, because it is converted before
    ''' the dialog opens.
    ''' </summary>
    Public Sub SelezionaEInserisciAllegato()

        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim stringapercorso As String
            Dim stringanomefileCompleto As String
            Dim inta As Integer
            Dim intc As Integer
            Dim intf As Integer
            Try
                'stringa con il percorso completo del file
                Dim stringapercorsoFile As String = OpenFileDialog1.FileName
                'stringanomefile
                stringanomefileCompleto = OpenFileDialog1.SafeFileName
                'prendo la posizione di inizio del nome
                inta = stringapercorsoFile.Length
                ' The folder is found by cutting the bare name off the full path. For
                ' "C:\Doc\a.pdf" (12 characters) and "a.pdf" (5), intf is 7, and Remove(6, 6)
                ' drops the backslash and the name, leaving "C:\Doc".
                intc = stringanomefileCompleto.Length
                intf = inta - intc
                'rimuovo il nome dal percorso
                stringapercorso = OpenFileDialog1.FileName.Remove((intf - 1), intc + 1)
                'qui do la possibilita di uscire senza fare niente
                If stringapercorsoFile = Nothing Then Exit Sub
            Catch ex As Exception
                Throw ex
            End Try
            Dim strTipCopiaFile As String

            ' In deferred mode the file is only listed: ID 0, the original folder, no copy and no
            ' database row. Copying and inserting happen later in LeggiFileAllegatiInDgERegistra.
            If Registra = True Then
                Dim rw As Integer = dgFileAllegati.RowCount
                dgFileAllegati.Rows.Add()
                dgFileAllegati.Item("col_IDallegato", rw).Value = 0
                dgFileAllegati.Item("col_Percorso", rw).Value = stringapercorso
                dgFileAllegati.Item("col_NomeFile", rw).Value = stringanomefileCompleto
                dgFileAllegati.Item("col_NomeTabella", rw).Value = "TabDocumenti"
                dgFileAllegati.Item("col_IDTabella", rw).Value = 0
                dgFileAllegati.Item("col_ExpInFattPA", rw).Value = False
                rw = rw + 1
                Exit Sub
            End If

            ' The copy mode decides where the stored path points. NoCopia keeps the original
            ' folder, Locale copies into the AllegatiDoc folder under the application directory,
            ' and Personalizzato copies into the folder returned by _pathAllegatoDocumenti. Any
            ' other value inserts nothing, but the grid is still reloaded.
            strTipCopiaFile = _tipologiaPathDocumenti()
            Select Case strTipCopiaFile
                Case "NoCopia"
                    'copio il path originale effettuando una ln sql senza copia dl file
                    Sql_RegistraFileAllegato(stringapercorso, stringanomefileCompleto, "TabDocumenti", intIDDoc, False)
                Case "Locale"
                    Dim fPath As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc"
                    ' The target folder is created when missing. A file of the same name that
                    ' already exists there is not overwritten: the chosen file is copied under a
                    ' free name, and the new record points at that copy.
                    If Not System.IO.Directory.Exists(fPath) Then System.IO.Directory.CreateDirectory(fPath)
                    If VerificaLunghezzaNulla.Len2(stringapercorso) <> 0 Then
                        If Not System.IO.File.Exists(fPath & "\" & stringanomefileCompleto) Then
                            System.IO.File.Copy(stringapercorso & "\" & stringanomefileCompleto, fPath & "\" & stringanomefileCompleto, True) 'copio il file fisico
                        ElseIf String.Compare(stringapercorso, fPath, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(fPath, stringanomefileCompleto)
                            System.IO.File.Copy(stringapercorso & "\" & stringanomefileCompleto, fPath & "\" & strNomeArchivio, False)
                            stringanomefileCompleto = strNomeArchivio
                        End If
                    End If

                    Sql_RegistraFileAllegato(fPath, stringanomefileCompleto, "TabDocumenti", intIDDoc, False)
                Case "Personalizzato"
                    Dim strPathDest As String = _pathAllegatoDocumenti()
                    If Not System.IO.Directory.Exists(strPathDest) Then System.IO.Directory.CreateDirectory(strPathDest)
                    If VerificaLunghezzaNulla.Len2(stringapercorso) <> 0 Then
                        If Not System.IO.File.Exists(strPathDest & "\" & stringanomefileCompleto) Then
                            System.IO.File.Copy(stringapercorso & "\" & stringanomefileCompleto, strPathDest & "\" & stringanomefileCompleto, True) 'copio il file fisico
                        ElseIf String.Compare(stringapercorso, strPathDest, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(strPathDest, stringanomefileCompleto)
                            System.IO.File.Copy(stringapercorso & "\" & stringanomefileCompleto, strPathDest & "\" & strNomeArchivio, False)
                            stringanomefileCompleto = strNomeArchivio
                        End If
                    End If
                    Sql_RegistraFileAllegato(strPathDest, stringanomefileCompleto, "TabDocumenti", intIDDoc, False)
            End Select
            ' The grid is reloaded so the new row shows its real IDallegato, and then the last row
            ' is made current.
            Tab_FileAllegati()

            'seleziono l'ultima riga
            Dim intSelRiga As Integer = dgFileAllegati.RowCount - 1
            dgFileAllegati.CurrentCell = dgFileAllegati.Item(1, intSelRiga)

        End If
    End Sub

    ''' <summary>
    ''' After deleting, the preview is reset to an empty browser, so a removed file is no longer
    ''' shown.
    ''' </summary>
    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        ELiminaAllegatoInTab()
        PictureBox1.Visible = False
        WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
    End Sub

    ''' <summary>
    ''' Deletes the selected attachments after a Yes/No confirmation. Worded for one row or for a
    ''' count of rows. It deletes from TabFileAllegati and reloads the grid when Registra is False,
    ''' or only removes the grid rows when Registra is True. Errors are shown in a message box.
    ''' </summary>
    Public Sub ELiminaAllegatoInTab()
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
            Dim intRiga, idAllegato As Integer
            Dim selectedRows As DataGridViewSelectedRowCollection = dgFileAllegati.SelectedRows
            Dim ElencoID As New Collection
            Dim r As DataGridViewRow
            ElencoID.Clear()
            ' Only the row indices are collected. The database IDs are read from the grid later,
            ' at delete time.
            For Each r In selectedRows
                intRiga = r.Index
                ElencoID.Add(intRiga)
            Next

            If ElencoID.Count = 0 Then Exit Sub

            ' With a single selection, intRiga still holds the only index collected by the loop
            ' above.
            If ElencoID.Count = 1 Then
                If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    ElencoID.Clear()
                    Exit Sub
                Else
                    If Registra = False Then
                        idAllegato = dgFileAllegati.Item("col_IDallegato", intRiga).Value
                        cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & idAllegato & "'")
                        Tab_FileAllegati()
                    Else
                        dgFileAllegati.Rows.RemoveAt(intRiga)
                    End If

                End If
            Else
                If MessageBox.Show("Procedere con l'eliminazione delle " & ElencoID.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    ElencoID.Clear()
                    Exit Sub
                Else
                    'elimino dall'ultima riga alla prima per non spostare gli indici
                    Dim indiciRighe As New List(Of Integer)
                    For Each idx In ElencoID
                        indiciRighe.Add(CInt(idx))
                    Next
                    ' Sorting and then reversing gives indices from highest to lowest. For example
                    ' [1, 4, 2] becomes [4, 2, 1].
                    indiciRighe.Sort()
                    indiciRighe.Reverse()
                    For Each iElemento In indiciRighe
                        If Registra = False Then
                            idAllegato = dgFileAllegati.Item("col_IDallegato", iElemento).Value
                            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & idAllegato & "'")
                            Tab_FileAllegati()
                        Else
                            dgFileAllegati.Rows.RemoveAt(iElemento)
                        End If
                    Next
                End If
            End If
            ElencoID.Clear()
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the current row's folder through the shell, which normally shows it in Explorer. Any
    ''' error is shown as its message.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            If dgFileAllegati.RowCount = 0 Then Exit Sub
            Dim intCol As Integer
            intCol = dgFileAllegati.CurrentCell.ColumnIndex
            Dim intRighe = dgFileAllegati.CurrentRow.Index
            System.Diagnostics.Process.Start(dgFileAllegati.Item("col_Percorso", intRighe).Value.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves every attachment row in the grid to TabFileAllegati under the document ID in txtIDDoc,
    ''' applying the same copy mode as SelezionaEInserisciAllegato. Each row, whatever its
    ''' col_IDallegato, is inserted as a new record. The grid is then reloaded from the database, so
    ''' it shows the stored rows with their real IDs.
    ''' </summary>
    Public Sub LeggiFileAllegatiInDgERegistra()
        If dgFileAllegati.Rows.Count = 0 Then Exit Sub
        Dim strPathCartella As String = cl.sqlScalar_str("SELECT PathCartellaAllegatiDoc FROM TAB_PARAMETRI").ToString
        Dim strPercorso, strNomeFile, strNomeTabella As String
        Dim strTipCopiaFile As String
        Dim IDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)

        Dim i As Integer = 0
        Dim bitExpInFatt As Boolean
        While i <> dgFileAllegati.RowCount
            strPercorso = dgFileAllegati.Item("col_Percorso", i).Value.ToString
            strNomeFile = dgFileAllegati.Item("col_NomeFile", i).Value.ToString
            strNomeTabella = dgFileAllegati.Item("col_NomeTabella", i).Value.ToString
            bitExpInFatt = dgFileAllegati.Item("col_ExpInFattPA", i).Value
            ' The copy mode is read again for each row. The destination logic matches
            ' SelezionaEInserisciAllegato, except that the table name and export flag come from
            ' the grid row.
            strTipCopiaFile = _tipologiaPathDocumenti()
            Select Case strTipCopiaFile
                Case "NoCopia"
                    'copio il path originale effettuando una ln sql senza copia dl file
                    Sql_RegistraFileAllegato(strPercorso, strNomeFile, strNomeTabella, IDDoc, bitExpInFatt)
                Case "Locale"
                    Dim fPath As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc"
                    If Not System.IO.Directory.Exists(fPath) Then System.IO.Directory.CreateDirectory(fPath)
                    If VerificaLunghezzaNulla.Len2(strPercorso) <> 0 Then
                        If Not System.IO.File.Exists(fPath & "\" & strNomeFile) Then
                            System.IO.File.Copy(strPercorso & "\" & strNomeFile, fPath & "\" & strNomeFile, True) 'copio il file fisico
                        ElseIf String.Compare(strPercorso, fPath, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(fPath, strNomeFile)
                            System.IO.File.Copy(strPercorso & "\" & strNomeFile, fPath & "\" & strNomeArchivio, False)
                            strNomeFile = strNomeArchivio
                        End If
                    End If

                    Sql_RegistraFileAllegato(fPath, strNomeFile, strNomeTabella, IDDoc, bitExpInFatt)
                Case "Personalizzato"
                    Dim strPathDest As String = _pathAllegatoDocumenti()
                    If Not System.IO.Directory.Exists(strPathDest) Then System.IO.Directory.CreateDirectory(strPathDest)
                    If VerificaLunghezzaNulla.Len2(strPercorso) <> 0 Then
                        If Not System.IO.File.Exists(strPathDest & "\" & strNomeFile) Then
                            System.IO.File.Copy(strPercorso & "\" & strNomeFile, strPathDest & "\" & strNomeFile, True) 'copio il file fisico
                        ElseIf String.Compare(strPercorso, strPathDest, True) <> 0 Then
                            Dim strNomeArchivio As String = NomeFileLibero(strPathDest, strNomeFile)
                            System.IO.File.Copy(strPercorso & "\" & strNomeFile, strPathDest & "\" & strNomeArchivio, False)
                            strNomeFile = strNomeArchivio
                        End If
                    End If
                    Sql_RegistraFileAllegato(strPathDest, strNomeFile, strNomeTabella, IDDoc, bitExpInFatt)

            End Select
            i = i + 1
        End While
        Tab_FileAllegati()
    End Sub
    Private Function NomeFileLibero(strCartella As String, strNomeFile As String) As String
        Dim strNome As String = strNomeFile
        Dim n As Integer = 1
        While System.IO.File.Exists(strCartella & "\" & strNome)
            strNome = System.IO.Path.GetFileNameWithoutExtension(strNomeFile) & "_" & n & System.IO.Path.GetExtension(strNomeFile)
            n = n + 1
        End While
        Return strNome
    End Function
    ''' <summary>
    ''' Inserts one attachment record through a parameterised command on its own connection to
    ''' strConnServer. The Using block disposes the connection even if ExecuteNonQuery throws, and
    ''' the exception then reaches the caller.
    ''' </summary>
    Public Sub Sql_RegistraFileAllegato(strPercorso As String, strNomeFileOrigine As String, NomeTabella As String, intIDDoc As Integer, bitRxpInFattPA As Boolean)

        Dim insertQuery As String = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        Using connection As New SqlConnection(strConnServer)
            Dim command As New SqlCommand(insertQuery, connection)
            command.Parameters.AddWithValue("@Percorso", strPercorso)
            command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            command.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            command.Parameters.AddWithValue("@IDTabella", intIDDoc)
            command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)
            connection.Open()
            Dim rowsAffected = command.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            connection.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Opens FormAggPath as a modal dialog owned by this form, with NomeCartella set to "Allegati".
    ''' </summary>
    Private Sub lnk_visPathPredefinito_Click(sender As Object, e As EventArgs) Handles lnk_visPathPredefinito.Click
        Dim dg As New FormAggPath
        dg.Owner = Me
        dg.NomeCartella = "Allegati"
        dg.ShowDialog()
    End Sub

End Class
