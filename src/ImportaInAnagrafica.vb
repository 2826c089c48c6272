' Imports clients or suppliers into ANAGRAFICA from one sheet of an .xlsx file. Choosing a file
' lists its sheets. Choosing a sheet reads it into dtFoglio as text, shows it in the grid, and
' fills each field's combo with the sheet columns, preselecting a column whose name matches the
' field or its label. Import builds one ANAGRAFICA row per sheet row from the chosen columns. It
' skips rows without a name and, optionally, already known VAT numbers or fiscal codes, and it
' stops at the demo limit. bitCaricamento keeps the sheet handler quiet while the sheet list is
' rebuilt.
Imports ClosedXML.Excel

''' <summary>
''' Importazione di clienti o fornitori da un foglio di un file Excel (.xlsx, letto con ClosedXML):
''' la prima riga del foglio dà i nomi delle colonne, che si associano ai campi dell'anagrafica
''' (quelle con lo stesso nome sono associate da sole). Ogni riga con una ragione sociale o un
''' cognome diventa un nominativo di ANAGRAFICA; si possono saltare quelli già presenti con la stessa
''' partita IVA o lo stesso codice fiscale. Vale il limite di inserimento della versione demo.
''' </summary>
Public Class ImportaInAnagrafica

    ''' <summary>
    ''' Nothing until a sheet has been read. btnImporta refuses to run without it.
    ''' </summary>
    Dim dtFoglio As DataTable
    ''' <summary>
    ''' While true, cmbFoglio_SelectedIndexChanged returns at once, so clearing and refilling the
    ''' list reads no sheet.
    ''' </summary>
    Dim bitCaricamento As Boolean

    ''' <summary>Tendina di ogni campo con la colonna di ANAGRAFICA che riempie.</summary>
    Function Associazioni() As Dictionary(Of ComboBox, String)
        ' Keys are the combos and values the ANAGRAFICA columns. PopolaColonne also finds each
        ' combo's label as "lbl" plus the combo name without "cmb".
        Return New Dictionary(Of ComboBox, String) From {
            {cmbCodice, "Codice"}, {cmbRagSociale, "RagSociale"}, {cmbCognome, "Cognome"}, {cmbNome, "Nome"}, {cmbPiva, "Piva"},
            {cmbCodiceFiscale, "CodiceFiscale"}, {cmbIndirizzo, "Indirizzo"}, {cmbCap, "Cap"}, {cmbCitta, "Città"}, {cmbProvincia, "Provincia"},
            {cmbNazione, "Nazione"}, {cmbTelefono, "Telefono"}, {cmbCellulare, "Cellulare"}, {cmbFax, "Fax"}, {cmbEmail, "Email"}, {cmbPEC, "PEC"},
            {cmbSitoWeb, "SitoWeb"}, {cmbCodUfficioPA, "CodUfficioPA"}, {cmbIBAN, "IBAN"}, {cmbNote, "Note"}}
    End Function

    Private Sub ImportaInAnagrafica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        dgExcel.AutoGenerateColumns = True
    End Sub

    Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
        Using dlg As New OpenFileDialog With {.Filter = "File Excel (*.xlsx)|*.xlsx", .Title = "Scegli il file da importare"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            txtPercorsoFile.Text = dlg.FileName
        End Using
        Try
            bitCaricamento = True
            cmbFoglio.Items.Clear()
            ' The whole file is loaded into memory and the workbook is opened from that copy.
            Using wb As New XLWorkbook(New IO.MemoryStream(IO.File.ReadAllBytes(txtPercorsoFile.Text)))
                For Each ws As IXLWorksheet In wb.Worksheets
                    cmbFoglio.Items.Add(ws.Name)
                Next
            End Using
            bitCaricamento = False
            ' Selecting the first sheet fires cmbFoglio_SelectedIndexChanged, which reads it.
            If cmbFoglio.Items.Count > 0 Then cmbFoglio.SelectedIndex = 0
        Catch ex As Exception
            bitCaricamento = False
            MessageBox.Show("Impossibile leggere il file: " & ex.Message, "Importa da Excel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub cmbFoglio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFoglio.SelectedIndexChanged
        If bitCaricamento OrElse cmbFoglio.SelectedIndex < 0 Then Exit Sub
        Try
            dtFoglio = LeggiFoglio(txtPercorsoFile.Text, cmbFoglio.Text)
        Catch ex As Exception
            MessageBox.Show("Impossibile leggere il foglio: " & ex.Message, "Importa da Excel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On failure dtFoglio and the grid keep the previously read sheet.
            Exit Sub
        End Try
        dgExcel.DataSource = dtFoglio
        lblEsito.Text = "Righe nel foglio: " & dtFoglio.Rows.Count
        PopolaColonne()
    End Sub

    ''' <summary>
    ''' Il foglio come tabella di testi: la prima riga usata dà i nomi delle colonne (C1, C2... se
    ''' vuota), le righe sotto i valori come appaiono in Excel.
    ''' </summary>
    Function LeggiFoglio(ByVal strFile As String, ByVal strFoglio As String) As DataTable
        Dim dt As New DataTable(strFoglio)
        Using wb As New XLWorkbook(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
            ' RangeUsed starts at the first used cell, so the header is the first used row, not
            ' necessarily row 1. An empty sheet gives a table with no columns.
            Dim area As IXLRange = wb.Worksheet(strFoglio).RangeUsed()
            If area Is Nothing Then Return dt
            For c As Integer = 1 To area.ColumnCount()
                Dim strNome As String = Trim(area.Cell(1, c).GetFormattedString())
                If strNome = "" Then strNome = "C" & c
                ' A duplicate name gets "_" and the column number appended until it is unique. For
                ' example, two "Nome" headers in columns 2 and 5 become "Nome" and "Nome_5".
                While dt.Columns.Contains(strNome)
                    strNome &= "_" & c
                End While
                dt.Columns.Add(strNome, GetType(String))
            Next
            ' A sheet holding only the header row yields no data rows.
            For r As Integer = 2 To area.RowCount()
                Dim valori(area.ColumnCount() - 1) As Object
                For c As Integer = 1 To area.ColumnCount()
                    ' GetFormattedString returns the text as Excel displays it, so dates and
                    ' numbers keep their cell formatting.
                    valori(c - 1) = Trim(area.Cell(r, c).GetFormattedString())
                Next
                dt.Rows.Add(valori)
            Next
        End Using
        Return dt
    End Function

    ''' <summary>Propone in ogni tendina le colonne del foglio e sceglie quella con lo stesso nome del campo.</summary>
    Sub PopolaColonne()
        For Each coppia In Associazioni()
            Dim cmb As ComboBox = coppia.Key
            cmb.Items.Clear()
            ' The empty first item means "not associated". btnImporta copies only combos with an
            ' index above 0.
            cmb.Items.Add("")
            For Each col As DataColumn In dtFoglio.Columns
                cmb.Items.Add(col.ColumnName)
            Next
            cmb.SelectedIndex = 0
            Dim strCampo As String = NomeConfronto(coppia.Value)
            Dim strEtichetta As String = NomeConfronto(CType(panColonne.Controls("lbl" & cmb.Name.Substring(3)), Label).Text)
            For Each col As DataColumn In dtFoglio.Columns
                Dim strCol As String = NomeConfronto(col.ColumnName)
                ' The first column matching either the field name or the label text wins.
                If strCol = strCampo OrElse strCol = strEtichetta Then
                    cmb.SelectedItem = col.ColumnName
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Function NomeConfronto(ByVal strNome As String) As String
        ' For example, "Ragione Sociale" becomes "ragionesociale" and "Città" becomes "citta".
        Return strNome.ToLowerInvariant().Replace(" ", "").Replace(".", "").Replace("à", "a")
    End Function

    Private Sub btnImporta_Click(sender As Object, e As EventArgs) Handles btnImporta.Click
        If dtFoglio Is Nothing OrElse dtFoglio.Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Scegliere il file e il foglio da importare", "Attenzione")
            Exit Sub
        End If
        If cmbRagSociale.SelectedIndex <= 0 AndAlso cmbCognome.SelectedIndex <= 0 Then
            MessageBoxAutoClose.Show("Associare almeno la colonna della ragione sociale o del cognome", "Attenzione")
            Exit Sub
        End If
        ' TipoContatto 2 marks suppliers and 1 clients.
        Dim intTipoContatto As Integer = If(opzFornitori.Checked, 2, 1)
        If MessageBox.Show("Importare " & dtFoglio.Rows.Count & " righe come " & If(intTipoContatto = 2, "fornitori", "clienti") & "?", "Importa da Excel",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim associazioni As Dictionary(Of ComboBox, String) = Me.Associazioni()
        Dim intImportati, intSaltati As Integer
        pbImportazione.Maximum = dtFoglio.Rows.Count
        pbImportazione.Value = 0
        Cursor = Cursors.WaitCursor
        Try
            For Each riga As DataRow In dtFoglio.Rows
                pbImportazione.Value += 1
                Dim r As DataRow = NuovaRigaAnagrafica(intTipoContatto)
                For Each coppia In associazioni
                    ' Fields without an associated column keep the values NuovaRigaAnagrafica gave
                    ' the new row.
                    If coppia.Key.SelectedIndex > 0 Then r(coppia.Value) = SafeText(riga(CStr(coppia.Key.SelectedItem)))
                Next
                Dim strDescrizione As String = DescrizioneDaCampi(SafeText(r("RagSociale")), SafeText(r("Cognome")), SafeText(r("Nome")))
                If Len2(strDescrizione) = 0 OrElse (chkSaltaEsistenti.Checked AndAlso NominativoPresente(r, intTipoContatto)) Then
                    intSaltati += 1
                    Continue For
                End If
                ' The limit is checked before each write. Rows left after Exit For count neither
                ' as imported nor as skipped, so the two totals can add up to less than the row
                ' count.
                If LimiteMaxInserimentoSuperatoAnagrafica() Then
                    MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit For
                End If
                r("DescrizioneNominativo") = strDescrizione
                ' An empty nation gets the description of ISO code IT.
                If Len2(SafeText(r("Nazione"))) = 0 Then r("Nazione") = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                ScriviRigaAnagrafica(r)
                intImportati += 1
                ' Every 20 imports, pending events are processed so the progress bar repaints.
                If intImportati Mod 20 = 0 Then Application.DoEvents()
            Next
        Finally
            Cursor = Cursors.Default
        End Try
        lblEsito.Text = "Importati: " & intImportati & "   non importati: " & intSaltati
        MessageBox.Show("Nominativi importati: " & intImportati & vbCrLf & "Righe non importate: " & intSaltati, "Importa da Excel", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>True se esiste già un nominativo dello stesso tipo con la stessa partita IVA o lo stesso codice fiscale.</summary>
    Function NominativoPresente(ByVal r As DataRow, ByVal intTipoContatto As Integer) As Boolean
        Dim strPiva As String = Trim(SafeText(r("Piva")))
        Dim strCF As String = Trim(SafeText(r("CodiceFiscale")))
        ' A row with neither a VAT number nor a fiscal code is never treated as already present.
        If strPiva = "" AndAlso strCF = "" Then Return False
        Dim strWhere As String = ""
        If strPiva <> "" Then strWhere = "Piva = '" & Apici(strPiva) & "'"
        ' For example, VAT number 123 and fiscal code ABC give "Piva = '123' OR CodiceFiscale =
        ' 'ABC'".
        If strCF <> "" Then strWhere &= If(strWhere = "", "", " OR ") & "CodiceFiscale = '" & Apici(strCF) & "'"
        Return cl._sqlScalar_int("SELECT COUNT(*) FROM ANAGRAFICA WHERE TipoContatto = '" & intTipoContatto & "' AND (" & strWhere & ")", Nothing) > 0
    End Function

    ''' <summary>
    ''' The empty handler stops the grid from showing its default data-error dialog.
    ''' </summary>
    Private Sub dgExcel_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgExcel.DataError
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
