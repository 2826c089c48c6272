' Imports product articles from an Excel worksheet into the ARTICOLI table through a Windows form.
' The user picks a file, and btnCerca_Click lists its sheets. FileExcelInDatagrid then loads the
' chosen sheet into DataGridView1 with ClosedXML, and poopolaNOmiDiCoonna offers the grid's column
' names in one combo box per article field, where a blank choice means the field is not imported.
' btnImportaDati_Click walks the grid rows, resolves category, location, VAT code and accounts
' against the database, inserts new articles or updates existing ones by code, and posts a stock
' adjustment when a stock column is mapped. The grid and the combo texts are the state every step
' reads, so the sheet must be loaded and the columns mapped before importing.
Imports Microsoft.Office.Interop
Imports DataTable = System.Data.DataTable

Public Class ImportaArticoli

    ''' <summary>
    ''' Sets the form icon and pre-fills the sheet box with "Foglio1". FileExcelInDatagrid reads
    ''' that sheet name until CaricaNomiFigliDiLavoro replaces it with a name taken from the chosen
    ''' file.
    ''' </summary>
    Private Sub ImportaArticoli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma
        Me.cmbElencoFogli.Text = "Foglio1"
    End Sub

    ''' <summary>
    ''' Drives Excel itself through Office Interop. It opens the chosen file, writes fixed text into
    ''' A5:A7, saves, and appends A1:A10 to txtCodExc. It then quits Excel and kills the EXCEL
    ''' process it started, which it finds by comparing the process list with one taken at the
    ''' start.
    ''' </summary>
    Public Sub ScriviLeggiFileExcelEChiudiProcesso()

        '--------------- GESTIONE DEL PROCESSO ( EXCEL.EXE) ---------------------------
        Dim proc As Process
        ' The Excel process list is captured before this method creates its own instance, so that
        ' afterwards the newly started process can be told apart from instances the user already
        ' had open.
        Dim processes() As Process = Process.GetProcessesByName("EXCEL")
        '--------------- FINE GESTIONE PROCESSI NEL TASK MANAGER


        Dim strPercFile As String = Trim(txtPercorsoFile.Text)


        ' Creating Excel.Application starts a new Excel process through COM; that process is the
        ' one looked for and killed at the end.
        Dim m_xlApp As New Excel.Application
        Dim m_xlWb As Excel.Workbook
        Dim m_xlSheet As Excel.Worksheet

        Try
        ' A blank workbook is added first and the file is then opened. From then on m_xlWb refers
        ' to the opened file, which is the workbook written and saved below.
        m_xlWb = m_xlApp.Workbooks.Add()
        m_xlSheet = m_xlApp.ActiveSheet

        m_xlWb = m_xlApp.Workbooks.Open(strPercFile)

        Dim m_xlSheetPrimo As Excel.Worksheet = m_xlWb.Worksheets(1)
        m_xlSheetPrimo.Activate()

        ' The three cells are written and the file is saved before the read below, so the values
        ' read back from A5:A7 are this fixed text, not what the file held before.
        m_xlSheetPrimo.Range("A5").Value = "Hello Word"
        m_xlSheetPrimo.Range("A6").Value = "Hello Word"
        m_xlSheetPrimo.Range("A7").Value = "Hello Word"

        m_xlWb.Save()


        ' The range A1:A10 is read one cell at a time into the text box, which keeps its earlier
        ' text. An empty cell adds only a line break.
        Dim intriga As Excel.Range = m_xlSheetPrimo.Range("A1", "A10")

        ' Cells(i, 1) counts from the range's top-left cell, so i from 1 to 10 visits A1 down to
        ' A10.
        For i = 1 To 10
            txtCodExc.Text = txtCodExc.Text & intriga.Cells(i, 1).value & vbCrLf
        Next

        ' When the display option is ticked, the grid is reloaded through ClosedXML from the file
        ' just saved, so it already shows the written text.
        If opzVisualizzaFileExcel.Checked = True Then
            FileExcelInDatagrid()
        End If

        ' The local references are dropped before Quit, although the Excel process may stay alive;
        ' that is why the process is killed afterwards.
        intriga = Nothing
        m_xlWb = Nothing
        Finally
            ' DisplayAlerts is turned off before Quit so that Excel does not wait on a save prompt
            ' for the unsaved blank workbook. Being in Finally, this also runs when opening or
            ' saving the file fails.
            m_xlApp.DisplayAlerts = False
            m_xlApp.Quit()
        End Try

        '--------------- ATTENDO E LEGGO L'ID DEL PROCESSO ( EXCEL.EXE) CHE DEVO CHIUDERE ---------------------------
        Threading.Thread.Sleep(3000)
        ' After a three-second pause for Excel to wind down, the current EXCEL processes are
        ' compared with the snapshot. ok tells whether the process under test matched no id in the
        ' snapshot.
        Dim ok As Boolean = False          'GESTIONE PROCESSO NEL TASK MANAGER
        Dim processes2() As Process = Process.GetProcessesByName("EXCEL")
        ' nPid stays 0 when no new process is found, and the kill step is then skipped.
        Dim nPid As Integer
        ' With no Excel running at the start, the last process in the new list is taken. Otherwise
        ' each current process is checked against every snapshot id, and nPid keeps the last one
        ' that matched none. Example: a snapshot {100} and a current list {100, 240} give nPid =
        ' 240.
        If processes.Length = 0 Then
            For Each proc In processes2
                nPid = proc.Id
            Next
        Else
            For Each proc In processes2
                Dim nPid2 As Integer = proc.Id
                For Each process As Process In processes
                    If nPid2 = process.Id Then
                        ok = False
                        Exit For
                    Else
                        ok = True
                    End If
                Next
                If ok = True Then
                    nPid = proc.Id
                End If
            Next
        End If
        '----------------------- FINE LETTURA ULTIMO ID PROCESSO (INDICATO NEL TASK MANAGER) ------------------------


        '----------- LO CHIUDO --------------------------------
        If nPid <> 0 Then Process.GetProcessById(nPid).Kill()
        '----------- FINE ---------------------------

    End Sub

    ''' <summary>
    ''' Requires a file path first. The button is disabled while the method runs, because the Excel
    ''' run and its three-second pause block the UI thread.
    ''' </summary>
    Private Sub btnLeggiExcelEChiudiProcesso_Click(sender As Object, e As EventArgs) Handles btnLeggiExcelEChiudiProcesso.Click
        If VerificaLunghezzaNulla.Len2(txtPercorsoFile.Text) = 0 Then
            MessageBox.Show("Selezionare il file excel da leggere!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        btnLeggiExcelEChiudiProcesso.Enabled = False
        ScriviLeggiFileExcelEChiudiProcesso()
        btnLeggiExcelEChiudiProcesso.Enabled = True
    End Sub


    ''' <summary>
    ''' Opens a fixed workbook path with a new Excel instance and appends column-A values, counted
    ''' from A1, of the first sheet to txtCodExc, then quits Excel.
    ''' </summary>
    Public Sub LeggiFileExcel()

        Dim m_xlApp As New Excel.Application
        Dim m_xlWb As Excel.Workbook
        Dim m_xlWs As Excel.Worksheet

        m_xlWb = m_xlApp.Workbooks.Open("C:\Esempio.xlsx")
        m_xlWb.Activate()
        m_xlWs = m_xlWb.Worksheets(1)


        Dim intriga As Excel.Range = m_xlWs.Range("A1", "A2")

        ' Cells(i, 1) counts from A1, the range's first cell, so the loop reads A1, A2 and A3 in
        ' turn.
        For i = 1 To 3
            txtCodExc.Text = txtCodExc.Text & intriga.Cells(i, 1).value & vbCrLf
        Next

        intriga = Nothing
        m_xlApp.Quit()
        m_xlApp = Nothing

    End Sub

    Public Sub ScriviInTabellaArticoli()

    End Sub

    ''' <summary>
    ''' Linear scan of the collection using the late-bound = operator, so stored numbers compare by
    ''' value with the Decimal given. It returns True at the first match, and False when no element
    ''' matches or the collection is empty, because the function result then keeps its default.
    ''' Example: {22, 10} searched for 10 gives True on the second element.
    ''' </summary>
    Public Function verificaEsistenzaInCollection(_coll As Collection, valAlqIva As Decimal) As Boolean
        '----------------------------------------------------------------------------------------------------
        '   Esistenza in Collection di uno specifico #valore#
        '----------------------------------------------------------------------------------------------------
        For Each val As Object In _coll
            If val = valAlqIva Then
                verificaEsistenzaInCollection = True
                Exit For
            Else
                verificaEsistenzaInCollection = False
            End If
        Next
    End Function

    ''' <summary>
    ''' Collects the distinct VAT rates found in the mapped rate column that have no VAT code in the
    ''' database (SQL_RicavaIDCodIvaDaAliqIva returns 0). It lists them with two decimals and offers
    ''' to open the VAT code table. Example: rows 22, 4, 4 and 7, with 4 and 7 unknown, produce a
    ''' collection of two rates, 4 and 7, and a message naming both.
    ''' </summary>
    Public Function AliquoteIvaNonPresenti() As Boolean
        Dim colecAliquoteIva As New Collection

        Dim r As Integer = 0
        ' Callers reach this only when cmbAliqIva names a grid column. FnumCol turns that name
        ' into the column index used for each row.
        While r <> DataGridView1.RowCount
            Dim Col As Integer = FnumCol(DataGridView1, cmbAliqIva.Text)
            ' Empty cells are skipped. Assigning to Decimal converts the cell, so a text cell that
            ' is not a number raises an error here.
            If Not IsDBNull(DataGridView1.Item(Col, r).Value) Then
                Dim valoreAli As Decimal = DataGridView1.Item(Col, r).Value
                If SQL_RicavaIDCodIvaDaAliqIva(valoreAli) = 0 Then
                    ' The membership check keeps each missing rate once, however many rows repeat
                    ' it.
                    If verificaEsistenzaInCollection(colecAliquoteIva, valoreAli) = False Then
                        colecAliquoteIva.Add(valoreAli)
                    End If
                End If
            End If
            r += 1
        End While

        ' The result is True whenever some rate was missing, whether or not the user then
        ' registers it in DlgCodiciIva. The caller therefore imports nothing on this click, and
        ' the import must be started again once the codes exist. The result is False only when
        ' every rate found has a code.
        If colecAliquoteIva.Count > 0 Then
            AliquoteIvaNonPresenti = True
            Dim miStr As String
            For Each valELe As Object In colecAliquoteIva
                miStr = miStr & "Aliquota iva Mancante: " & String.Format("{0:N2}", valELe) & vbCrLf
            Next

            If MessageBox.Show("Nel file da importare ci sono N° " & Convert.ToString(colecAliquoteIva.Count) & " Aliquote iva non presenti in tabella " & vbCrLf & miStr & vbCrLf & "Vuoi registrarle adesso?" _
                               , My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The VAT code dialog opens modally with its OK button hidden, so the user edits
                ' the code table and closes it without confirming a choice back to this form.
                Dim maschera As New DlgCodiciIva
                maschera.Text = My.Application.Info.Title & " - Codici IVA"
                maschera.btnOK.Visible = False
                maschera.ShowDialog()

            Else
                AliquoteIvaNonPresenti = True
            End If
        Else
            AliquoteIvaNonPresenti = False
        End If
    End Function

    ''' <summary>
    ''' Imports every grid row into ARTICOLI. For each row it reads the mapped cells, resolves the
    ''' related lookups, and then either inserts a new article (SQL_Registra_ARTICOLO plus price
    ''' lists and location) or updates the one with the same code. When code and stock columns are
    ''' mapped, it also posts a stock movement bringing the stored availability to the file's value.
    ''' </summary>
    Private Sub btnImportaDati_Click(sender As Object, e As EventArgs) Handles btnImportaDati.Click
        Dim strRagioneSociale As String
        Dim strCodArticolo As String
        Dim strBarcode As String
        Dim strDescrizione As String
        Dim strUM As String
        Dim valEcoContributo As Decimal
        Dim strMisure As String
        Dim strUltimoFornitore As String
        Dim strNote As String
        Dim valScontoForn1 As Single
        Dim valScontoForn2 As Single
        Dim valScontoForn3 As Single
        Dim strSottoscorta As Boolean
        Dim valGiacenza As Decimal
        Dim valGiacenzaIniziale As Single
        Dim strTipoArticolo As String
        Dim IDCategoria As Integer
        Dim IDUbicazione As Integer
        Dim strUbicazione As String
        Dim IdTipoConto As Integer
        Dim idtipoContoAcq As Integer
        Dim strCodContropartitaVen As String
        Dim strCodContropartitaAcq As String
        Dim strCodContropartitaVendita As String
        Dim strCodContropartitaAcquisto As String
        Dim strMagazzinoPred As String
        Dim ValImportoAggiuntivo As Single
        Dim ValPercentualeImportoAggiuntivo As Single
        Dim strTipologiaAggiuntivo As String
        Dim valIDCodiceIVA As Integer
        Dim valAliquotaIva As Decimal
        Dim strCodiceIva As String
        Dim valCodiceIva As String
        ' Chooses between update (True, the code already exists in ARTICOLI) and insert (False)
        ' for the current row.
        Dim isArticoloGiàPresente As Boolean = False
        Dim IDProdotto As Integer
        Dim dimensione_X_Articolo As Single
        Dim dimensione_Y_Articolo As Single
        Dim dimensione_Z_Articolo As Single
        Dim strNoteCESPITO As String
        Dim strPosizCespito As String
        Dim strMatricolaCespito As String
        Dim strFornitoreCespito As String
        Dim strDataPrimanota As String

        '-----------------------------------------------------
        ' GESTISCE LE RIGHE OBBLIGATORIE
        Dim boolImportaRiga As Boolean

        Dim strCodFornitore As String
        Dim strDescrizioneFornitore As String
        Dim valPrezzoFornitore As Decimal
        Dim valPrezzoFornitoreIvato As Decimal
        Dim valPrezzoFornitoreScontato As Decimal
        Dim valPrezzoFornitoreScontatoIvato As Decimal

        Dim IDPrecedenteVal As Integer
        Dim PrecedenteVal As String
        Dim PrecUsato As String
        Dim Disponibile As Decimal
        Dim Contatore As Integer
        Dim misura As String
        Dim totPagine As Integer
        Dim strTipologia As String
        Dim intIDTipoArt As Integer
        Dim strCategoria As String
        '------------------------

        If VerificaLunghezzaNulla.Len2(txtPercorsoFile.Text) = 0 Then
            ' A missing path stops the import before any database access.
            MessageBox.Show("Selezionare il file excel da leggere!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' verifico che il file esiste
        If System.IO.File.Exists(Trim(txtPercorsoFile.Text) & strRagioneSociale) <> True Then
            ' The file must exist at the trimmed path shown in the box.
            MessageBox.Show("File non caricato!")
            Exit Sub
        End If

        ' The import runs when no VAT rate column is mapped, or when every rate in that column has
        ' a VAT code. OrElse keeps AliquoteIvaNonPresenti from running with no column to read.
        ' Inside the gate, the grid is reloaded from the file first when the display option is
        ' ticked.
        If VerificaLunghezzaNulla.Len2(cmbAliqIva.Text) = 0 OrElse Not AliquoteIvaNonPresenti() Then

            '-----------------------------------
            If opzVisualizzaFileExcel.Checked Then
                'leggo i dati dal file excel e li carico nella griglia
                FileExcelInDatagrid()
            End If

            'VISUALIZZO LA PROGRESS BAR
            Dim i As Integer = 0
            lblStatoTrasferimento.Visible = True
            ProgressBar1.Visible = True
            ' The bar runs from 0 to the grid's row count and advances once per row, whether the
            ' row is imported or skipped.
            ProgressBar1.Minimum = i
            ProgressBar1.Value = ProgressBar1.Minimum
            ProgressBar1.Maximum = DataGridView1.RowCount

            ' One Try surrounds the whole loop, so the first row that raises an error ends the
            ' import. Nothing here undoes the rows already processed before it.
            Try


                '''LEGGO LE RIGHE DELGRID
                While (i <> DataGridView1.RowCount)

                    '---------------------------------------------------------------
                    ' Valuto se la riga#i# del file excel contiene un #codice articolo valido#
                    '---------------------------------------------------------------

                    If VerificaLunghezzaNulla.Len2(cmbCodArticolo.Text) = 0 Then
                        ' With no code column mapped, every row is treated as a new article, and
                        ' only the description decides whether it is written.
                        isArticoloGiàPresente = False
                        'Verifico che Ci sia nella colonna selezionata
                        If VerificaLunghezzaNulla.Len2(cmbDescrizione.Text) = 0 Then
                            boolImportaRiga = False
                        Else
                            Dim Col5 As Integer = FnumCol(DataGridView1, cmbDescrizione.Text)

                            If Not IsDBNull(DataGridView1.Item(Col5, i).Value) Then
                                strDescrizione = DataGridView1.Item(Col5, i).Value.ToString
                            Else
                                strDescrizione = ""
                            End If

                            '----
                            If VerificaLunghezzaNulla.Len2(strDescrizione) = 0 Then
                                boolImportaRiga = False
                            Else
                                boolImportaRiga = True
                            End If
                            '----
                        End If
                    Else
                        Dim Col3 As Integer
                        Dim Col5 As Integer

                        ' With a code column mapped there are four cases. An empty code gives a
                        ' new article. A blank cell gives a new article with an empty code. A code
                        ' already in ARTICOLI leads to an update. Any other code gives a new
                        ' article.
                        Col3 = FnumCol(DataGridView1, cmbCodArticolo.Text)
                        Col5 = FnumCol(DataGridView1, cmbDescrizione.Text)

                        If Not IsDBNull(DataGridView1.Item(Col3, i).Value) Then
                            strCodArticolo = DataGridView1.Item(Col3, i).Value.ToString
                            If VerificaLunghezzaNulla.Len2(strCodArticolo) = 0 Then
                                isArticoloGiàPresente = False
                                '------
                                If VerificaLunghezzaNulla.Len2(cmbDescrizione.Text) = 0 Then
                                    boolImportaRiga = False
                                Else
                                    Dim Col5b As Integer = FnumCol(DataGridView1, cmbDescrizione.Text)

                                    If Not IsDBNull(DataGridView1.Item(Col5b, i).Value) Then
                                        strDescrizione = DataGridView1.Item(Col5b, i).Value.ToString
                                    Else
                                        strDescrizione = ""
                                    End If

                                    '----
                                    If VerificaLunghezzaNulla.Len2(strDescrizione) = 0 Then
                                        boolImportaRiga = False
                                    Else
                                        boolImportaRiga = True
                                    End If
                                    '----
                                End If

                            Else

                                '' la riga in corso contiene un codice articolo
                                ''verifica se nella tabella Articoli è già presente un codice articolo uguale
                                ''SE SI ===> UPDATE 
                                ''SE NO ===> INSERT

                                If SQL_VerEsistenzaCodArt(strCodArticolo, Nothing, Nothing) = True Then
                                    '==> ESISTENTE IN ARTICOLI
                                    isArticoloGiàPresente = True
                                    ' SQL_VerEsistenzaCodArt finds the code in ARTICOLI, so this
                                    ' row will update that article instead of adding one.
                                    boolImportaRiga = True
                                Else
                                    '==> NON ESISTE IN ARTICOLI
                                    isArticoloGiàPresente = False
                                    boolImportaRiga = True

                                    '------
                                    If VerificaLunghezzaNulla.Len2(cmbDescrizione.Text) = 0 Then
                                        boolImportaRiga = False
                                    Else
                                        Dim Col5c As Integer = FnumCol(DataGridView1, cmbDescrizione.Text)

                                        If Not IsDBNull(DataGridView1.Item(Col5c, i).Value) Then
                                            strDescrizione = DataGridView1.Item(Col5c, i).Value.ToString
                                        Else
                                            strDescrizione = ""
                                        End If

                                        '----
                                        If VerificaLunghezzaNulla.Len2(strDescrizione) = 0 Then
                                            boolImportaRiga = False
                                        Else
                                            boolImportaRiga = True
                                        End If
                                        '----
                                    End If
                                End If
                            End If
                        Else
                            ' A blank code cell still yields a new article, inserted with an empty
                            ' code.
                            strCodArticolo = ""
                            isArticoloGiàPresente = False
                            boolImportaRiga = True
                        End If

                    End If
                    '-----------------------------------
                    '-----------------------------------

                    If VerificaLunghezzaNulla.Len2(cmbDescrizione.Text) = 0 Then
                        ' This check runs after every branch above and overrides their import
                        ' flag. A row is written exactly when the description column is mapped and
                        ' the row's description cell is not empty. The branches above only settle
                        ' strCodArticolo and isArticoloGiàPresente.
                        boolImportaRiga = False
                    Else
                        Dim Col5 As Integer = FnumCol(DataGridView1, cmbDescrizione.Text)

                        If Not IsDBNull(DataGridView1.Item(Col5, i).Value) Then
                            strDescrizione = DataGridView1.Item(Col5, i).Value.ToString
                        Else
                            strDescrizione = ""
                        End If

                        '----
                        If VerificaLunghezzaNulla.Len2(strDescrizione) = 0 Then
                            boolImportaRiga = False
                        Else
                            boolImportaRiga = True
                        End If
                        '----
                    End If

                    ' Each optional field below follows the same rule: an unmapped column or a
                    ' blank cell gives "" for text or 0 for numbers.
                    If boolImportaRiga Then

                        ' cbCodFornitore
                        If VerificaLunghezzaNulla.Len2(cmbCodFornitore.Text) = 0 Then
                            strCodFornitore = ""
                        Else
                            Dim Col2 As Integer = FnumCol(DataGridView1, cmbCodFornitore.Text)
                            If Not IsDBNull(DataGridView1.Item(Col2, i).Value) Then
                                strCodFornitore = DataGridView1.Item(Col2, i).Value.ToString
                            Else
                                strCodFornitore = ""
                            End If
                        End If

                        ' cbBarcode
                        If VerificaLunghezzaNulla.Len2(cmbBarcode.Text) = 0 Then
                            strBarcode = ""
                        Else
                            Dim Col7 As Integer = FnumCol(DataGridView1, cmbBarcode.Text)
                            If Not IsDBNull(DataGridView1.Item(Col7, i).Value) Then
                                strBarcode = DataGridView1.Item(Col7, i).Value.ToString
                                ' A barcode already present in the database is dropped, so the row
                                ' is written without it rather than with a duplicate. On update an
                                ' empty barcode leaves the stored one unchanged, because
                                ' SQL_UpdateARTICOLI skips empty fields.
                                If SQL_verEsistenzaBarcode(strBarcode, Nothing) Then
                                    strBarcode = ""
                                End If
                            Else
                                strBarcode = ""
                            End If
                        End If

                        ' cbUM
                        If VerificaLunghezzaNulla.Len2(cmbUM.Text) = 0 Then
                            strUM = ""
                        Else
                            Dim Col8 As Integer = FnumCol(DataGridView1, cmbUM.Text)

                            If Not IsDBNull(DataGridView1.Item(Col8, i).Value) Then
                                strUM = DataGridView1.Item(Col8, i).Value.ToString
                            Else
                                strUM = ""
                            End If
                        End If

                        ' cbEcoContributo
                        If VerificaLunghezzaNulla.Len2(cmbEcoContributo.Text) = 0 Then
                            valEcoContributo = 0
                        Else
                            Dim Col9 As Integer = FnumCol(DataGridView1, cmbEcoContributo.Text)

                            If Not IsDBNull(DataGridView1.Item(Col9, i).Value) Then
                                ' Numeric cells are assigned by implicit conversion; numeric
                                ' columns come from FoglioExcelInTabella as Double. A text value
                                ' that does not convert raises an error and ends the import at
                                ' this row.
                                valEcoContributo = DataGridView1.Item(Col9, i).Value
                            Else
                                valEcoContributo = 0
                            End If
                        End If

                        ' cbMisure
                        If VerificaLunghezzaNulla.Len2(cmbMisure.Text) = 0 Then
                            strMisure = ""
                        Else
                            Dim Col11 As Integer = FnumCol(DataGridView1, cmbMisure.Text)

                            If Not IsDBNull(DataGridView1.Item(Col11, i).Value) Then
                                strMisure = DataGridView1.Item(Col11, i).Value.ToString
                            Else
                                strMisure = ""
                            End If
                        End If

                        ''  valPrezzoFornitore
                        If VerificaLunghezzaNulla.Len2(cmbPrzFornitoreImp.Text) = 0 Then
                            ' The gross prices reset here are recomputed after the VAT code is
                            ' resolved, so only the net price columns come from the file.
                            valPrezzoFornitore = 0
                            valPrezzoFornitoreIvato = 0
                        Else
                            Dim Col16 As Integer = FnumCol(DataGridView1, cmbPrzFornitoreImp.Text)

                            If Not IsDBNull(DataGridView1.Item(Col16, i).Value) Then
                                valPrezzoFornitore = DataGridView1.Item(Col16, i).Value
                            Else
                                valPrezzoFornitore = 0
                            End If
                        End If

                        ' valPrezzoFornitoreScontato
                        If VerificaLunghezzaNulla.Len2(cmbPrzAcqScontato.Text) = 0 Then
                            valPrezzoFornitoreScontato = 0
                            valPrezzoFornitoreScontatoIvato = 0
                        Else
                            Dim Col22 As Integer = FnumCol(DataGridView1, cmbPrzAcqScontato.Text)

                            If Not IsDBNull(DataGridView1.Item(Col22, i).Value) Then
                                valPrezzoFornitoreScontato = DataGridView1.Item(Col22, i).Value
                            Else
                                valPrezzoFornitoreScontato = 0
                            End If
                        End If


                        '  valScontoForn1
                        If VerificaLunghezzaNulla.Len2(cmbSconto1.Text) = 0 Then
                            valScontoForn1 = 0
                        Else
                            Dim Col17 As Integer = FnumCol(DataGridView1, cmbSconto1.Text)

                            If Not IsDBNull(DataGridView1.Item(Col17, i).Value) Then
                                valScontoForn1 = DataGridView1.Item(Col17, i).Value
                            Else
                                valScontoForn1 = 0
                            End If
                        End If

                        '   valScontoForn2
                        If VerificaLunghezzaNulla.Len2(cmbSconto2.Text) = 0 Then
                            valScontoForn2 = 0
                        Else
                            Dim Col18 As Integer = FnumCol(DataGridView1, cmbSconto2.Text)

                            If Not IsDBNull(DataGridView1.Item(Col18, i).Value) Then
                                valScontoForn2 = DataGridView1.Item(Col18, i).Value
                            Else
                                valScontoForn2 = 0
                            End If
                        End If

                        ' valScontoForn3
                        If VerificaLunghezzaNulla.Len2(cmbSconto3.Text) = 0 Then
                            valScontoForn3 = 0
                        Else
                            Dim Col19 As Integer = FnumCol(DataGridView1, cmbSconto3.Text)

                            If Not IsDBNull(DataGridView1.Item(Col19, i).Value) Then
                                valScontoForn3 = DataGridView1.Item(Col19, i).Value
                            Else
                                valScontoForn3 = 0
                            End If
                        End If

                        ''strNote
                        If VerificaLunghezzaNulla.Len2(cmbNote.Text) = 0 Then
                            strNote = ""
                        Else
                            Dim Col21 As Integer = FnumCol(DataGridView1, cmbNote.Text)

                            If Not IsDBNull(DataGridView1.Item(Col21, i).Value) Then
                                strNote = DataGridView1.Item(Col21, i).Value.ToString
                            Else
                                strNote = ""
                            End If
                        End If

                        ''strUltimoFornitore
                        If VerificaLunghezzaNulla.Len2(cmbUltimoFornitore.Text) = 0 Then
                            strUltimoFornitore = ""
                        Else
                            Dim Col23 As Integer = FnumCol(DataGridView1, cmbUltimoFornitore.Text)

                            If Not IsDBNull(DataGridView1.Item(Col23, i).Value) Then
                                strUltimoFornitore = DataGridView1.Item(Col23, i).Value.ToString
                            Else
                                strUltimoFornitore = ""
                            End If
                        End If

                        ' These values are fixed for every imported article: not below safety
                        ' stock, zero initial stock, empty account codes passed to the insert, and
                        ' no additional amount.
                        strSottoscorta = False
                        valGiacenzaIniziale = 0
                        strCodContropartitaVendita = ""
                        strCodContropartitaAcquisto = ""

                        ' Account IDs start from the defaults in TAB_PARAMETRI. They are
                        ' overwritten further down by the Tab_TipoConto lookup, which falls back
                        ' to the same defaults.
                        IdTipoConto = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
                        idtipoContoAcq = VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)

                        ValImportoAggiuntivo = 0
                        strTipologiaAggiuntivo = ""

                        ' The category name is turned into an ID, and the category is created
                        ' first when no row has that name. SQL_RegistraInTabCATEGORIE ignores
                        ' empty names, so a blank cell only leads to a lookup by an empty name.
                        If VerificaLunghezzaNulla.Len2(cmbCategoria.Text) = 0 Then
                            strCategoria = ""
                            IDCategoria = 0

                        Else
                            Dim Col24 As Integer = FnumCol(DataGridView1, cmbCategoria.Text)

                            If Not IsDBNull(DataGridView1.Item(Col24, i).Value) Then
                                strCategoria = DataGridView1.Item(Col24, i).Value.ToString
                            Else
                                strCategoria = ""
                                IDCategoria = 0
                            End If
                            If Not SQL_VerifEsistenzaNomeCategoria(strCategoria) Then
                                SQL_RegistraInTabCATEGORIE(strCategoria)
                            End If
                            IDCategoria = SQL_RicavaIDCategoriaXNome(strCategoria)
                        End If


                        ' The location description is matched after trimming and added to
                        ' TabUbicazioneVoci, with 1 as the second argument, when it is missing;
                        ' its ID is then read back by the same description. The article-location
                        ' link is written later only for new articles.
                        If VerificaLunghezzaNulla.Len2(cmbUbicazione.Text) = 0 Then
                            strUbicazione = ""
                            IDUbicazione = 0
                        Else
                            Dim Col28 As Integer = FnumCol(DataGridView1, cmbUbicazione.Text)

                            If Not IsDBNull(DataGridView1.Item(Col28, i).Value) Then
                                strUbicazione = DataGridView1.Item(Col28, i).Value.ToString
                            Else
                                strUbicazione = ""
                                IDUbicazione = 0
                            End If
                            'popolazione dei dati ubicazione
                            If ScalarIntConParametro("SELECT COUNT(*) FROM TabUbicazioneVoci " &
                                              "WHERE Descrizione = @Descrizione", "@Descrizione", Trim(strUbicazione)) = 0 Then
                                SQL_InsertInTabUbicazioneVoci(strUbicazione, 1)
                            End If
                            IDUbicazione = ScalarIntConParametro("SELECT IDUbicazione FROM TabUbicazioneVoci " &
                                              "WHERE Descrizione = @Descrizione", "@Descrizione", Trim(strUbicazione))
                        End If

                        '----
                        'Cod. contropartita vendite
                        If VerificaLunghezzaNulla.Len2(cmbCodContropartitaVen.Text) = 0 Then
                            strCodContropartitaVen = ""
                        Else
                            Dim Col25 As Integer = FnumCol(DataGridView1, cmbCodContropartitaVen.Text)

                            If Not IsDBNull(DataGridView1.Item(Col25, i).Value) Then
                                strCodContropartitaVen = DataGridView1.Item(Col25, i).Value.ToString
                            Else
                                strCodContropartitaVen = ""
                            End If
                        End If
                        'Cod. contropartita acquisti
                        If VerificaLunghezzaNulla.Len2(cmbCodContropartitaAcq.Text) = 0 Then
                            strCodContropartitaAcq = ""
                        Else
                            Dim Col26 As Integer = FnumCol(DataGridView1, cmbCodContropartitaAcq.Text)

                            If Not IsDBNull(DataGridView1.Item(Col26, i).Value) Then
                                strCodContropartitaAcq = DataGridView1.Item(Col26, i).Value.ToString
                            Else
                                strCodContropartitaAcq = ""
                            End If
                        End If


                        ' The sales account code from the file is matched to a Tab_TipoConto row
                        ' of Tipologia 'Ricavo'. An empty or unknown code falls back to the
                        ' default sales account. The count query runs first so that the ID query
                        ' runs only when such a row exists.
                        Dim strWhere = " WHERE CodContropartita = @CodContropartita AND Tipologia = 'Ricavo'"

                        If ScalarIntConParametro("SELECT COUNT(*) FROM Tab_TipoConto" & strWhere, "@CodContropartita", strCodContropartitaVen) = 0 Then
                            IdTipoConto = _IDTipoContoVenditaPredef()
                        Else
                            IdTipoConto = ScalarIntConParametro("SELECT IDTipoConto FROM Tab_TipoConto" & strWhere, "@CodContropartita", strCodContropartitaVen)
                        End If

                        ' The purchase account follows the same rule against rows of Tipologia
                        ' 'Costo', falling back to the default purchase account.
                        Dim strWhereAcq = " WHERE CodContropartita = @CodContropartita AND Tipologia = 'Costo'"

                        If ScalarIntConParametro("SELECT COUNT(*) FROM Tab_TipoConto" & strWhereAcq, "@CodContropartita", strCodContropartitaAcq) = 0 Then
                            idtipoContoAcq = _IDTipoContoAcquistiPredef()
                        Else
                            idtipoContoAcq = ScalarIntConParametro("SELECT IDTipoConto FROM Tab_TipoConto" & strWhereAcq, "@CodContropartita", strCodContropartitaAcq)
                        End If

                        '---------------------------------------------------------------------------------------------------
                        ' GESTISE LE DIVERSE CONDIZIONI RELATIVE ALLE COLONNE
                        '--------------------------------------------------------------------------------------------------

                        'Gestione cmbAliquota Iva
                        '-------------------------
                        If VerificaLunghezzaNulla.Len2(cmbAliqIva.Text) = 0 And VerificaLunghezzaNulla.Len2(cmbCodiciIva.Text) = 0 Then
                            '---nessuna colonna compilata
                            valIDCodiceIVA = SQL_RecuperaIDCodIvaIvaPredef()
                            ' With neither VAT column mapped, the default VAT code supplies the
                            ' ID, the rate and the code text.
                            valAliquotaIva = SQL_RicavaAliqIva(valIDCodiceIVA)
                            strCodiceIva = SQL_RicavaCodiceIva(valIDCodiceIVA)

                        ElseIf VerificaLunghezzaNulla.Len2(cmbAliqIva.Text) <> 0 And VerificaLunghezzaNulla.Len2(cmbCodiciIva.Text) = 0 Then
                            '---solo colonna aliquota iva compilata
                            Dim Col5 As Integer = FnumCol(DataGridView1, cmbAliqIva.Text)

                            ' With only the rate column mapped, the rate comes from the cell (a
                            ' blank cell gives 0), and the code ID is found from that rate.
                            If Not IsDBNull(DataGridView1.Item(Col5, i).Value) Then
                                valAliquotaIva = DataGridView1.Item(Col5, i).Value
                            Else
                                valAliquotaIva = 0
                            End If

                            valIDCodiceIVA = SQL_RicavaIDDaAliqIva_InImportArticoli(valAliquotaIva)
                            strCodiceIva = SQL_RicavaCodiceIva(valIDCodiceIVA)


                        ElseIf VerificaLunghezzaNulla.Len2(cmbCodiciIva.Text) <> 0 Then
                            '---solo colonna codici iva compilata
                            Dim Col5 As Integer = FnumCol(DataGridView1, cmbCodiciIva.Text)

                            ' Whenever the code column is mapped, it decides and the rate column
                            ' is ignored. The cell value is looked up in the CodIvaImport column
                            ' of TabellaCodiciIva; a value with no match, or a blank cell, uses
                            ' the default VAT code, and the rate is then read from the chosen
                            ' code.
                            If Not IsDBNull(DataGridView1.Item(Col5, i).Value) Then
                                valCodiceIva = DataGridView1.Item(Col5, i).Value
                            Else
                                valCodiceIva = ""
                            End If


                            If ScalarIntConParametro("SELECT COUNT(*) FROM TabellaCodiciIva WHERE CodIvaImport = @CodIvaImport", "@CodIvaImport", valCodiceIva) <> 0 Then
                                valIDCodiceIVA = ScalarIntConParametro("SELECT IDCodiceIva FROM TabellaCodiciIva WHERE CodIvaImport = @CodIvaImport", "@CodIvaImport", valCodiceIva)
                                valAliquotaIva = SQL_RicavaAliqIva(valIDCodiceIVA)
                            Else
                                valIDCodiceIVA = SQL_RecuperaIDCodIvaIvaPredef()
                                valAliquotaIva = SQL_RicavaAliqIva(valIDCodiceIVA)
                            End If
                            strCodiceIva = SQL_RicavaCodiceIva(valIDCodiceIVA)

                        End If


                        ' Gross prices are computed after the VAT branch, so they use the VAT code
                        ' resolved for this row.
                        valPrezzoFornitoreIvato = CalcoloIVA(valPrezzoFornitore, valIDCodiceIVA)
                        valPrezzoFornitoreScontatoIvato = CalcoloIVA(valPrezzoFornitoreScontato, valIDCodiceIVA)

                        ' The type cell is compared with the five association values. A match
                        ' gives 0 to 4 in the order below. A blank cell, an unknown text or an
                        ' unmapped column gives 0, the same as a generic warehouse article.
                        If VerificaLunghezzaNulla.Len2(cmbTipologiaArt.Text) = 0 Then
                            intIDTipoArt = 0
                        Else
                            Dim Col27 As Integer = FnumCol(DataGridView1, cmbTipologiaArt.Text)
                            If Not IsDBNull(DataGridView1.Item(Col27, i).Value) Then
                                strTipologia = DataGridView1.Item(Col27, i).Value
                                If strTipologia = _Associazione_Artmagazzino() Then                                 'ARTICOLO GENERICO
                                    intIDTipoArt = 0
                                ElseIf strTipologia = _Associazione_ArtAssemblato() Then                                 'ARTICOLO COMPOSTO ASSEMBLATO
                                    intIDTipoArt = 1
                                ElseIf strTipologia = _Associazione_LottiEScadenza Then                                 'ARTICOLO A LOTTI E SCADENZA
                                    intIDTipoArt = 2
                                ElseIf strTipologia = _Associazione_ArtConSeriale() Then                                 'ARTICOLO SERIALE
                                    intIDTipoArt = 3
                                ElseIf strTipologia = _Associazione_ArtTaglieEColori() Then                                 'ARTICOLO CON TAGLIE E/O COLORI
                                    intIDTipoArt = 4
                                Else
                                    intIDTipoArt = 0
                                End If
                            Else
                                intIDTipoArt = 0
                            End If
                        End If

                        '---------------------------------------------------------------------------------------------------
                        ' GESTISE LE ESEGUE LA REGISTRAZIONE DELL'ARTICOLO IN TABELLA ARTICOLI
                        '--------------------------------------------------------------------------------------------------

                        '-----------------------------------------------
                        dimensione_X_Articolo = 0
                        ' Dimensions and asset fields are always zero or empty for imported
                        ' articles.
                        dimensione_Y_Articolo = 0
                        dimensione_Z_Articolo = 0
                        strNoteCESPITO = ""
                        strPosizCespito = ""
                        strMatricolaCespito = ""
                        strFornitoreCespito = ""

                        ' Codes longer than 50 characters are cut to their first 50 before the
                        ' insert or update; a 60-character code keeps characters 1 to 50. The
                        ' Nothing check covers a code that was never assigned.
                        If strCodArticolo IsNot Nothing AndAlso strCodArticolo.Length > 50 Then strCodArticolo = strCodArticolo.Substring(0, 50)

                        If Not isArticoloGiàPresente Then
                            ' The insert returns the new article ID. The price list entries and
                            ' the location link need that ID, so they must follow it.
                            IDProdotto = SQL_Registra_ARTICOLO(intIDTipoArt, Trim(strCodArticolo), "", Trim(strCodFornitore), IDCategoria,
                                                   Trim(strDescrizione), strUM, valIDCodiceIVA, 0, valPrezzoFornitore, valPrezzoFornitoreIvato,
                                                   strBarcode, strNote, 0, strSottoscorta, "", "", Trim(strMisure), valGiacenzaIniziale, idtipoContoAcq, IdTipoConto,
                                                   strCodContropartitaVendita, strCodContropartitaAcquisto, valEcoContributo, 0,
                                                   dimensione_X_Articolo, dimensione_Y_Articolo, dimensione_Z_Articolo,
                                                   strCodiceIva, valAliquotaIva, ValImportoAggiuntivo, "", strTipologiaAggiuntivo, 0,
                                                   valScontoForn1, valScontoForn2, valScontoForn3, valPrezzoFornitoreScontato, valPrezzoFornitoreScontatoIvato,
                                                   strUltimoFornitore,
                                                   "", False, strNoteCESPITO, strPosizCespito, strMatricolaCespito, strFornitoreCespito, "", 0, 0, "", "", Nothing)
                            RegistraArtInTabListiniPrezzi(IDProdotto)

                            'SCRITTURA IN TabUbicazioneArticoli
                            If VerificaLunghezzaNulla.Len2(strUbicazione) <> 0 Then
                                SQL_InsertInTabUbicazioneArticolo(1, IDProdotto, IDUbicazione, 0)
                            End If

                        Else
                            ' An existing article is updated by its code. Only the fields passed
                            ' here can change, and SQL_UpdateARTICOLI further skips the empty or
                            ' zero ones.
                            SQL_UpdateARTICOLI(Trim(strCodArticolo), Trim(strCodFornitore), strBarcode, Trim(strDescrizione), Trim(strUM),
                                               valEcoContributo, Trim(strMisure), IDCategoria, valScontoForn1, valScontoForn2, valScontoForn3,
                                               valPrezzoFornitore, valPrezzoFornitoreIvato, strUltimoFornitore)
                        End If


                        ' Stock is posted only when a code column is mapped, because the article
                        ' is found again by its code.
                        If VerificaLunghezzaNulla.Len2(cmbCodArticolo.Text) <> 0 Then


                            'popolazione dei dati giacenza
                            '-----------------------------
                            If VerificaLunghezzaNulla.Len2(cmbGiacenza.Text) = 0 Then
                                valGiacenza = 0
                            Else
                                Dim ColGiac As Integer = FnumCol(DataGridView1, cmbGiacenza.Text)
                                If Not IsDBNull(DataGridView1.Item(ColGiac, i).Value) Then
                                    ' The stock cell is converted through its text to Decimal. A
                                    ' zero or blank value posts no movement, so a 0 in the file
                                    ' never resets stored stock.
                                    valGiacenza = DataGridView1.Item(ColGiac, i).Value.ToString
                                Else
                                    valGiacenza = 0
                                End If

                                If valGiacenza <> 0 Then
                                    ' The movement is dated today, with no time part.
                                    Dim DataDoc As Date = Date.Today.ToShortDateString


                                    If VerificaLunghezzaNulla.Len2(cmbCodArticolo.Text) <> 0 Then
                                        Dim Col3 As Integer = FnumCol(DataGridView1, cmbCodArticolo.Text)
                                        If Not IsDBNull(DataGridView1.Item(Col3, i).Value) Then
                                            ' The code is read again from the grid cell, and the
                                            ' article ID is looked up by CodiceArticolo.
                                            strCodArticolo = DataGridView1.Item(Col3, i).Value.ToString
                                        End If
                                    End If

                                    Dim idArt As Integer = ScalarIntConParametro("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = @CodiceArticolo", "@CodiceArticolo", strCodArticolo)
                                    Dim TotValore As Decimal = 0
                                    Dim DescriMovim As String = "Rettifica quantità"
                                    Dim AnnoDoc As Integer = DataDoc.Year
                                    Dim IVADoc As Single = 0
                                    Dim IDFornitore As Integer = 0
                                    Dim IDScaglione As Integer = 0
                                    Dim IDCausaleMovimento As Integer = 0
                                    Dim IDDocOrigine As Integer = 0
                                    Dim idMagazzinoOrigine As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
                                    Dim NomeMagPred As String = VariabiliGlobali.cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = '" & idMagazzinoOrigine & "'")
                                    Dim idUtenteConnesso As Integer = VariabiliGlobali.intIDUtenteConnesso
                                    Dim SottoscortaCheck As Integer = 0
                                    Dim strCarUscit As String = ""
                                    ' The direction comes from comparing the stored availability
                                    ' with the file value. Stored 10 and file 4 give SCARICO with
                                    ' 6 unloaded. Stored 4 and file 10 give CARICO with 6 loaded.
                                    ' Equal values give CARICO with 0.
                                    Dim dblQtaDispAttDatabase As Decimal = VariabiliGlobali.cl._sqlScalar_dec("SELECT QtàDisponibile FROM ARTICOLI WHERE IDArticolo = '" & idArt & "'")
                                    Dim dblQtaDispAttFile As Decimal = valGiacenza
                                    Dim CaricoScarico As String
                                    Dim Caricoqta As Single
                                    Dim SCarqta As Single

                                    If dblQtaDispAttDatabase > dblQtaDispAttFile Then
                                        CaricoScarico = "SCARICO"
                                        Caricoqta = 0
                                        SCarqta = CSng(dblQtaDispAttDatabase - dblQtaDispAttFile)
                                    Else
                                        CaricoScarico = "CARICO"
                                        Caricoqta = CSng(dblQtaDispAttFile - dblQtaDispAttDatabase)
                                        SCarqta = 0
                                    End If

                                    '---carico sul database il campo mancante
                                    Dim dtArti As DataSet = SQL_DSArticoli("AND IDArticolo = '" & idArt & "' ")
                                    Dim IDCategoriaArt As Integer
                                    Dim idIvaArt As Integer
                                    Dim AliquotaIva As Decimal
                                    For m As Integer = 0 To dtArti.Tables(0).Rows.Count - 1
                                        intIDTipoArt = dtArti.Tables(0).Rows(m).Item("IDTipologiaArticolo")
                                        IDCategoriaArt = dtArti.Tables(0).Rows(m).Item("IDcategorie")
                                        strCategoria = SQL_RicavacategoriaXID(IDCategoriaArt)
                                        strDescrizione = dtArti.Tables(0).Rows(m).Item("Descrizione")
                                        idIvaArt = dtArti.Tables(0).Rows(m).Item("IDCodiceIva")
                                        AliquotaIva = SQL_RicavaAliqIva(idIvaArt)
                                    Next

                                    Dim IDmagF As Integer = 0
                                    Dim idCauDocuF As Integer = 0
                                    Dim idTipDocF As Integer = 0
                                    Dim numDocf As Integer = 0
                                    Dim NomedocF As String = ""
                                    Dim SerieDocF As String = ""
                                    Dim CapprimanotaF As String = ""
                                    Dim infoPiuRighe As Boolean = False
                                    ' The movement goes to the default warehouse from
                                    ' TAB_PARAMETRI, under the connected user, with zero value and
                                    ' no document or supplier.
                                    Call SQL_InserisciMovimentiInMagazzino(DataDoc, IDCategoriaArt, strCategoria, idArt, strCodArticolo, strDescrizione, 0, "", Caricoqta, SCarqta,
                                                                        TotValore, DescriMovim, AnnoDoc, IVADoc, IDFornitore, IDScaglione, IDCausaleMovimento, IDDocOrigine,
                                                                        idMagazzinoOrigine, idUtenteConnesso, idIvaArt, AliquotaIva, SottoscortaCheck, CaricoScarico, CapprimanotaF, Nothing, intIDTipoArt, 0, 0, 0, 0, Nothing, Nothing, 0,
                                                                        NomeMagPred, IDmagF, strCarUscit, idCauDocuF, idTipDocF, numDocf, NomedocF, SerieDocF, 0, "", Nothing, False, "", 0, 0, infoPiuRighe, 0)

                                    ' After the movement, the article's stored stock is
                                    ' recalculated from its movements.
                                    SQL_AggiornaGiacenzaInTabArticoli(idArt)
                                End If
                            End If
                        End If

                    End If

                    ' The counter advances before the bar update, so the bar reaches its Maximum
                    ' after the last row.
                    i += 1

                    Try
                        ' Any error while setting the bar value is ignored, so the display cannot
                        ' stop the import.
                        ProgressBar1.Value = i
                    Catch ex As Exception
                    End Try
                End While

                ' The completion messages appear only when the loop ends without an exception.
                lblStatoTrasferimento.Text = "Importazione Dati terminata"

                MessageBox.Show("Dati importati correttamente!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                lblStatoTrasferimento.Visible = True
                ProgressBar1.Visible = False

            Catch ex As Exception
                ' The reported row is 1-based (i + 1). Description and code are the values last
                ' assigned, which can come from an earlier row if the error happened before they
                ' were read.
                MessageBox.Show(ex.Message & vbCrLf &
                                "Riga: " & i + 1 & vbCrLf &
                                "Descrizione: " & strDescrizione & vbCrLf &
                                "Cod: " & strCodArticolo & vbCrLf & "")
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Updates one article found by its code, setting only the fields that carry a value. An empty
    ''' string or a zero number leaves the stored column unchanged, and [CodiceArticolo] is always
    ''' set to itself so that the SET list is never empty.
    ''' </summary>
    Public Sub SQL_UpdateARTICOLI(ByVal strCodArticolo As String, ByVal strCodFornitore As String, ByVal strBarcode As String, ByVal strDescrizione As String, ByVal strUM As String,
                        ByVal valEcoContributo As Decimal, ByVal strMisure As String, ByVal intIDCategoria As Integer, ByVal valScontoForn1 As Single, ByVal valScontoForn2 As Single,
                        ByVal valScontoForn3 As Single, ByVal valPrezzoFornitore As Decimal, ByVal valPrezzoFornitoreIvato As Decimal, ByVal strUltimoFornitore As String)
        '----------------------------------------------------------------------------------------------------
        '   UPDATE di un #Articolo# presente in tabella
        '----------------------------------------------------------------------------------------------------

        Dim IDArticolo As Integer = SQL_RicavaIDDaCodArt(strCodArticolo)

        Dim MediaPrzAcq As String = Nothing
        Call SQL_RicavaPrzMedioAcquisto(IDArticolo, MediaPrzAcq)

        Dim sql As String
        '-----------------------------------------------------------
        Dim sqlAggFields As New System.Text.StringBuilder
        ' Len2 returns a length, and a non-zero length counts as True here. Example: with only
        ' description and unit filled in, the statement becomes SET [CodiceArticolo] =
        ' @CodiceArticolo ,[Descrizione] = @Descrizione ,[UM] = @UM followed by the WHERE on the
        ' article ID.
        If VerificaLunghezzaNulla.Len2(strCodFornitore) Then sqlAggFields.Append(",[CodiceFornitore] = @CodiceFornitore ")
        If VerificaLunghezzaNulla.Len2(strBarcode) Then sqlAggFields.Append(",[Barcode] = @Barcode ")
        If VerificaLunghezzaNulla.Len2(strDescrizione) Then sqlAggFields.Append(",[Descrizione] = @Descrizione ")
        If VerificaLunghezzaNulla.Len2(strUM) Then sqlAggFields.Append(",[UM] = @UM ")
        If valEcoContributo <> 0 Then sqlAggFields.Append(",[EcoContributo] = @EcoContributo ")
        If VerificaLunghezzaNulla.Len2(strMisure) Then sqlAggFields.Append(",[Misure] = @Misure ")
        If intIDCategoria <> 0 Then sqlAggFields.Append(",[IDcategorie] = @IDcategorie ")
        If valScontoForn1 <> 0 Then sqlAggFields.Append(",[Sc1Forn] = @Sc1Forn ")
        If valScontoForn2 <> 0 Then sqlAggFields.Append(",[Sc2Forn] = @Sc2Forn ")
        If valScontoForn3 <> 0 Then sqlAggFields.Append(",[Sc3Forn] = @Sc3Forn ")
        ' Net and gross supplier prices are written together, both only when the net price is
        ' non-zero.
        If valPrezzoFornitore <> 0 Then sqlAggFields.Append(",[PrezzoFornitore] = @PrezzoFornitore ,[PrezzoFornitoreIvato] = @PrezzoFornitoreIvato ")
        If VerificaLunghezzaNulla.Len2(strUltimoFornitore) Then sqlAggFields.Append(",[UltimoFornitore] = @UltimoFornitore ")
        '-----------------------------------------------------------

        sql = "UPDATE ARTICOLI " &
              " SET [CodiceArticolo] = @CodiceArticolo " & sqlAggFields.ToString.Substring(0) & " WHERE IDArticolo = '" & IDArticolo & "'"
        '-----------------------------------------------------------

        Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            ' Each parameter below is added under the same condition that put its placeholder in
            ' the SET list above. Any new field must be added to both blocks in step.
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            '@CodArticolo Variant,
            cmd.Parameters.AddWithValue("@CodiceArticolo", strCodArticolo.ToString)

            '-------------------------------
            '-- controllo i prametri che sono stati definiti e che devono essere aggiornati
            If VerificaLunghezzaNulla.Len2(strCodFornitore) Then
                cmd.Parameters.AddWithValue("@CodiceFornitore", strCodFornitore)                                  '@CodiceFornitore Variant,
            End If
            If VerificaLunghezzaNulla.Len2(strBarcode) Then
                cmd.Parameters.AddWithValue("@Barcode", strBarcode)                                              '@Barcode Variant,
            End If
            If VerificaLunghezzaNulla.Len2(strDescrizione) Then
                cmd.Parameters.AddWithValue("@Descrizione", strDescrizione)                                      '@Descrizione Variant,
            End If
            If VerificaLunghezzaNulla.Len2(strUM) Then
                cmd.Parameters.AddWithValue("@UM", strUM)                                                       '@UM Variant,
            End If
            If valEcoContributo <> 0 Then
                cmd.Parameters.AddWithValue("@EcoContributo", valEcoContributo)                                          ''@EcoContributo Variant,
            End If
            If VerificaLunghezzaNulla.Len2(strMisure) Then
                cmd.Parameters.AddWithValue("@Misure", strMisure)                                               ''@Misure Variant,
            End If
            If intIDCategoria <> 0 Then
                cmd.Parameters.AddWithValue("@IDcategorie", intIDCategoria)
            End If
            If valScontoForn1 <> 0 Then
                cmd.Parameters.AddWithValue("@Sc1Forn", valScontoForn1)
            End If
            If valScontoForn2 <> 0 Then
                cmd.Parameters.AddWithValue("@Sc2Forn", valScontoForn2)
            End If
            If valScontoForn3 <> 0 Then
                cmd.Parameters.AddWithValue("@Sc3Forn", valScontoForn3)
            End If
            If VerificaLunghezzaNulla.Len2(strUltimoFornitore) Then
                cmd.Parameters.AddWithValue("@UltimoFornitore", strUltimoFornitore)
            End If
            If valPrezzoFornitore <> 0 Then
                cmd.Parameters.AddWithValue("@PrezzoFornitore", valPrezzoFornitore)
                cmd.Parameters.AddWithValue("@PrezzoFornitoreIvato", valPrezzoFornitoreIvato)
            End If
            '-------------------------------
            cn.Open()
            ' The number of affected rows is only written to the console. It is 0 when no article
            ' has the ID found from the code.
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Counts Tab_TipoConto rows matching the given clause, which is appended as it is and must be
    ''' empty or start with WHERE. The count is compared with Nothing, which equals a numeric 0, so
    ''' the result is 0 when nothing matches and 1 otherwise.
    ''' </summary>
    Public Function _CodContropartitaEsistenti(ByVal strCondizWhere As String) As Integer
        Dim sql As String = " SELECT COUNT(*) FROM Tab_TipoConto " & strCondizWhere
        Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            cn.Open()
            If cmd.ExecuteScalar = Nothing Then
                Return 0
            Else
                Return 1
            End If
        End Using
    End Function

    ''' <summary>
    ''' Default sales account ID from TAB_PARAMETRI, used when a row's sales account code matches
    ''' nothing.
    ''' </summary>
    Public Function _IDTipoContoVenditaPredef() As Integer
        Return VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoVend FROM TAB_PARAMETRI", Nothing)
    End Function
    ''' <summary>
    ''' Default purchase account ID from TAB_PARAMETRI, used when a row's purchase account code
    ''' matches nothing.
    ''' </summary>
    Public Function _IDTipoContoAcquistiPredef() As Integer
        Return VariabiliGlobali.cl._sqlScalar_int("SELECT IDContoAcq FROM TAB_PARAMETRI", Nothing)
    End Function

    ''' <summary>
    ''' Returns 0 when the query finds no row. Otherwise the query runs a second time to read and
    ''' convert the ID.
    ''' </summary>
    Public Function _RicavaIDTipoCOnto(ByVal strCondizWhere As String) As Integer
        Dim sql As String = " SELECT IDTipoConto FROM Tab_TipoConto " & strCondizWhere
        Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            cn.Open()
            If cmd.ExecuteScalar = Nothing Then
                Return 0
            Else
                Return Convert.ToInt32(cmd.ExecuteScalar)
            End If
        End Using
    End Function

    ''' <summary>
    ''' Runs a single-parameter scalar query on its own connection. A Nothing value is sent as an
    ''' empty string, and both no row and a NULL result give 0, so callers can treat 0 as "not
    ''' found".
    ''' </summary>
    Private Function ScalarIntConParametro(ByVal sql As String, ByVal nomeParametro As String, ByVal valore As String) As Integer
        Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
            Using cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue(nomeParametro, If(valore, ""))
                cn.Open()
                Dim risultato As Object = cmd.ExecuteScalar()
                If risultato Is Nothing OrElse IsDBNull(risultato) Then Return 0
                Return Convert.ToInt32(risultato)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Adds a category under the current company. An empty name is ignored. Errors are shown in a
    ''' message box, not passed on, so the import loop carries on and then looks up the ID by name.
    ''' </summary>
    Public Sub SQL_RegistraInTabCATEGORIE(ByVal strDescrizione As String)
        '----------------------------------------------------------------------------------------------------
        '   Registrazione di una #Categoria# in tabella #CATEGORIE#
        '----------------------------------------------------------------------------------------------------
        Try
            If VerificaLunghezzaNulla.Len2(strDescrizione) = 0 Then Exit Sub
            '-----------------------------------------
            Dim sql As String = "INSERT INTO CATEGORIE ([categoria], [IDAzienda]) VALUES (@categoria, @IDAzienda) "
            '------------------------------------------------
            Using cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@categoria", strDescrizione)
                cmd.Parameters.AddWithValue("@IDAzienda", VariabiliGlobali.intIDAziendaCorrente)
                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    cn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose an .xlsx or .xls file, puts its path in the box and reloads the sheet
    ''' list.
    ''' </summary>
    Private Sub btnCerca_Click(sender As Object, e As EventArgs) Handles btnCerca.Click
        Dim strPercorsoFile As String
        Dim strTesto As String
        Dim fileRegole As New OpenFileDialog
        With fileRegole
            .Filter = "Excel Files (*.xlsx)|*.xlsx|Excel 97-2003 (.xls)|*.xls"
            .FilterIndex = 1
            .Title = "Apri file excel"
        End With

        If fileRegole.ShowDialog = DialogResult.OK Then
            Try
                ' The whole file is read only as a check that it can be read. If reading fails,
                ' the error is shown, the path stays empty, and the method exits without changing
                ' the form.
                strTesto = My.Computer.FileSystem.ReadAllText(fileRegole.FileName)
                strPercorsoFile = fileRegole.FileName
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

        If String.IsNullOrEmpty(strPercorsoFile) Then
            fileRegole.Dispose()
            Exit Sub
        End If

        ' The path box is highlighted, and the sheet list is cleared and refilled for the new
        ' file.
        txtPercorsoFile.BackColor = Color.LightYellow
        txtPercorsoFile.Text = strPercorsoFile

        fileRegole.Dispose()
        fileRegole = Nothing
        cmbElencoFogli.Items.Clear()

        CaricaNomiFigliDiLavoro()

    End Sub

    ''' <summary>
    ''' Loads the chosen sheet into the grid and then offers its column names in every mapping box.
    ''' The order matters, because the names are read from DataGridView1's columns.
    ''' </summary>
    Private Sub btnVisualizzaDati_Click(sender As Object, e As EventArgs) Handles btnVisualizzaDati.Click
        ''''''''''''''
        'Verifica che sia impostato il percorso del file
        If VerificaLunghezzaNulla.Len2(txtPercorsoFile.Text) = 0 Then
            MessageBox.Show("Selezionare il file excel da leggere!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        FileExcelInDatagrid()

        '-- popolo gli Nomi delle colonne
        Call poopolaNOmiDiCoonna()
    End Sub


    ''' <summary>
    ''' Fills the sheet list with the worksheet names of the chosen file. The file is read fully
    ''' into memory, so the workbook does not stay open on disk.
    ''' </summary>
    Public Sub CaricaNomiFigliDiLavoro()
        Dim NomiTabelle As String
        Try

            Dim PathFile As String = Trim(txtPercorsoFile.Text)

            ' The sheet names are read with ClosedXML (the ACE OLE DB driver exists only on Windows),
            ' in the same TABLE_NAME form the driver gave, e.g. "Foglio1$".
            Using cn As New ClosedXML.Excel.XLWorkbook(New IO.MemoryStream(IO.File.ReadAllBytes(PathFile)))

                Dim sheets As New DataTable
                sheets.Columns.Add("TABLE_NAME")
                For Each foglio As ClosedXML.Excel.IXLWorksheet In cn.Worksheets
                    sheets.Rows.Add(foglio.Name & "$")
                Next

                '''' Carico nomi dei fogli di lavoro
                cmbElencoFogli.Items.Clear()
                cmbElencoFogli.Text = Nothing
                For icntr As Integer = 0 To sheets.Rows.Count - 1
                    NomiTabelle = sheets.Rows(icntr)("TABLE_NAME").ToString()
                    ' Every "$" and every single quote is removed from the name, then the result
                    ' is trimmed, giving the bare sheet name shown in the list.
                    NomiTabelle = Trim(NomiTabelle.ToString.Replace("$", ""))
                    NomiTabelle = Trim(NomiTabelle.ToString.Replace("'", ""))
                    cmbElencoFogli.Items.Add(NomiTabelle)
                Next

                ' The box ends up showing the last sheet in the file, which FileExcelInDatagrid
                ' will read unless the user picks another.
                cmbElencoFogli.Text = NomiTabelle

            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the item lists of all 22 mapping boxes. A new mapping box has to be added here and
    ''' in poopolaNOmiDiCoonna.
    ''' </summary>
    Public Sub AzzeraNomiColonna()
        cmbCodArticolo.Items.Clear()
        cmbCodFornitore.Items.Clear()
        cmbBarcode.Items.Clear()
        cmbDescrizione.Items.Clear()
        cmbUM.Items.Clear()
        cmbEcoContributo.Items.Clear()
        cmbMisure.Items.Clear()
        cmbPrzFornitoreImp.Items.Clear()
        cmbSconto1.Items.Clear()
        cmbSconto2.Items.Clear()
        cmbSconto3.Items.Clear()
        cmbNote.Items.Clear()
        cmbAliqIva.Items.Clear()
        cmbCodiciIva.Items.Clear()
        cmbCategoria.Items.Clear()
        cmbCodContropartitaAcq.Items.Clear()
        cmbCodContropartitaVen.Items.Clear()
        cmbTipologiaArt.Items.Clear()
        cmbPrzAcqScontato.Items.Clear()
        cmbUltimoFornitore.Items.Clear()
        cmbUbicazione.Items.Clear()
        cmbGiacenza.Items.Clear()
    End Sub
    ''' <summary>
    ''' Refills all 22 mapping boxes from the grid's column names, in column order. A grid with no
    ''' columns leaves them empty.
    ''' </summary>
    Public Sub poopolaNOmiDiCoonna()
        AzzeraNomiColonna()

        ''' cerco l'ultimo numero di colonna della tabella  
        Dim Colonne As Integer = DataGridView1.ColumnCount
        If Colonne = 0 Then Exit Sub ''cella estrema destra senza Dati
        '''''''

        'Aggiungo un campo vuoto
        cmbCodArticolo.Items.Add("")
        cmbCodFornitore.Items.Add("")
        cmbBarcode.Items.Add("")
        cmbDescrizione.Items.Add("")
        cmbUM.Items.Add("")
        cmbEcoContributo.Items.Add("")
        cmbMisure.Items.Add("")
        cmbPrzFornitoreImp.Items.Add("")
        cmbSconto1.Items.Add("")
        cmbSconto2.Items.Add("")
        cmbSconto3.Items.Add("")
        cmbNote.Items.Add("")
        cmbAliqIva.Items.Add("")
        cmbCodiciIva.Items.Add("")
        cmbCategoria.Items.Add("")
        cmbCodContropartitaAcq.Items.Add("")
        cmbCodContropartitaVen.Items.Add("")
        cmbTipologiaArt.Items.Add("")
        cmbPrzAcqScontato.Items.Add("")
        cmbUltimoFornitore.Items.Add("")
        cmbUbicazione.Items.Add("")
        cmbGiacenza.Items.Add("")

        '''''''''''''''''''''''''''''
        ''carico dei nomi delle colonne
        For Col_All = 0 To (Colonne - 1)
            Dim NomeColonna As String

            NomeColonna = DataGridView1.Columns(Col_All).Name
            cmbCodArticolo.Items.Add(NomeColonna)
            cmbCodFornitore.Items.Add(NomeColonna)
            cmbBarcode.Items.Add(NomeColonna)
            cmbDescrizione.Items.Add(NomeColonna)
            cmbUM.Items.Add(NomeColonna)
            cmbEcoContributo.Items.Add(NomeColonna)
            cmbMisure.Items.Add(NomeColonna)
            cmbPrzFornitoreImp.Items.Add(NomeColonna)
            cmbSconto1.Items.Add(NomeColonna)
            cmbSconto2.Items.Add(NomeColonna)
            cmbSconto3.Items.Add(NomeColonna)
            cmbNote.Items.Add(NomeColonna)
            cmbAliqIva.Items.Add(NomeColonna)
            cmbCodiciIva.Items.Add(NomeColonna)
            cmbCategoria.Items.Add(NomeColonna)
            cmbCodContropartitaVen.Items.Add(NomeColonna)
            cmbCodContropartitaAcq.Items.Add(NomeColonna)
            cmbTipologiaArt.Items.Add(NomeColonna)
            cmbPrzAcqScontato.Items.Add(NomeColonna)
            cmbUltimoFornitore.Items.Add(NomeColonna)
            cmbUbicazione.Items.Add(NomeColonna)
            cmbGiacenza.Items.Add(NomeColonna)
        Next
        '''''''''''''''''''''''''''''
    End Sub

    ''' <summary>
    ''' Clears the file path and sheet name only. The grid and the column mappings keep their
    ''' contents.
    ''' </summary>
    Private Sub lblCancella_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCancella.LinkClicked
        txtPercorsoFile.Text = Nothing
        cmbElencoFogli.Text = Nothing
    End Sub

    Private Sub btnCloseArt_Click(sender As Object, e As EventArgs) Handles btnCloseArt.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sheet name last read by FileExcelInDatagrid.
    ''' </summary>
    Private strNomeFoglioExcel As String

    ''' <summary>
    ''' Reads a sheet with ClosedXML as the ACE driver read it with "select * from [Foglio$]": the
    ''' first used row names the columns (F1, F2... when blank) and the rows under it are the data,
    ''' in a table named "Excel Data". A column whose filled cells are all numbers, all dates or all
    ''' true/false gets that type (numbers as Double), any other holds text; an empty cell is DBNull.
    ''' </summary>
    Private Function FoglioExcelInTabella(percorso As String, nomeFoglio As String) As DataTable
        ' Builds the table column by column. Every value of a column is read first, so its type
        ' can be chosen before the column is added.
        Dim tabella As New DataTable("Excel Data")
        Using wb As New ClosedXML.Excel.XLWorkbook(New IO.MemoryStream(IO.File.ReadAllBytes(percorso)))
            Dim area As ClosedXML.Excel.IXLRange = wb.Worksheet(nomeFoglio).RangeUsed()
            ' A sheet with no used cells gives a table with no columns and no rows.
            If area Is Nothing Then Return tabella
            Dim righe As Integer = area.RowCount()
            For c As Integer = 1 To area.ColumnCount()
                Dim valori As New List(Of Object)
                ' Data starts on the second row of the used range; the first row of that range
                ' holds the headers.
                For r As Integer = 2 To righe
                    valori.Add(ValoreCellaExcel(area.Cell(r, c).Value))
                Next
                Dim pieni As List(Of Object) = valori.Where(Function(v) Not IsDBNull(v)).ToList()
                Dim tipo As Type = GetType(String)
                If pieni.Count > 0 Then
                    Dim primo As Type = pieni(0).GetType()
                    ' A column keeps a non-text type only when all its filled cells share it.
                    ' Example: 3.5, blank, 7 gives Double. 3.5 and "abc" give String. A column
                    ' with no filled cells stays String.
                    If primo IsNot GetType(String) AndAlso pieni.All(Function(v) v.GetType() Is primo) Then tipo = primo
                End If
                Dim nome As String = Trim(area.Cell(1, c).GetFormattedString())
                ' A blank header becomes F plus the column's position in the used range. A
                ' repeated name gets that position appended until it is unique, so "Prezzo" in
                ' positions 2 and 5 gives "Prezzo" and "Prezzo5".
                If nome = "" Then nome = "F" & c
                While tabella.Columns.Contains(nome)
                    nome = nome & c
                End While
                tabella.Columns.Add(nome, tipo)
                For r As Integer = 0 To valori.Count - 1
                    ' Rows are created during the first column's pass. Every column holds the same
                    ' number of values, so the later columns fill those rows.
                    If c = 1 Then tabella.Rows.Add()
                    ' In String columns each filled value is stored as text with Convert.ToString,
                    ' which uses the current culture for numbers and dates. Blank cells stay
                    ' DBNull.
                    tabella.Rows(r)(c - 1) = If(tipo Is GetType(String) AndAlso Not IsDBNull(valori(r)), CObj(Convert.ToString(valori(r))), valori(r))
                Next
            Next
        End Using
        Return tabella
    End Function

    ''' <summary>
    ''' Maps a ClosedXML cell value to a .NET value. Time spans become text, and blank cells, empty
    ''' text and any other type become DBNull.
    ''' </summary>
    Private Shared Function ValoreCellaExcel(v As ClosedXML.Excel.XLCellValue) As Object
        Select Case v.Type
            Case ClosedXML.Excel.XLDataType.Number : Return v.GetNumber()
            Case ClosedXML.Excel.XLDataType.DateTime : Return v.GetDateTime()
            Case ClosedXML.Excel.XLDataType.Boolean : Return v.GetBoolean()
            Case ClosedXML.Excel.XLDataType.TimeSpan : Return v.GetTimeSpan().ToString()
            Case ClosedXML.Excel.XLDataType.Text : If v.GetText() <> "" Then Return v.GetText()
        End Select
        Return DBNull.Value
    End Function

    ''' <summary>
    ''' Loads the sheet named in cmbElencoFogli into DataGridView1 and shows the row count. On any
    ''' failure it offers to install the database engine package.
    ''' </summary>
    Public Sub FileExcelInDatagrid()

        Dim strPercFile As String = Trim(txtPercorsoFile.Text)
        strNomeFoglioExcel = Trim(cmbElencoFogli.Text)

        Dim DataSet As DataSet

        Try

            DataSet = New DataSet
            DataSet.Tables.Add(FoglioExcelInTabella(strPercFile, strNomeFoglioExcel))
            ' The grid binds to the new table and replaces whatever was shown before. Column
            ' mappings are refilled only by btnVisualizzaDati_Click.
            DataGridView1.DataSource = DataSet.Tables(0)

            txtNumRighe.Text = DataGridView1.RowCount

        Catch ex As Exception
            ' Any exception while reading, whatever its cause, leads to the same installation
            ' prompt.
            Dim Risposta As Integer

            Risposta = MessageBox.Show("Il motore di database Microsoft Access (Microsoft.ACE.OLEDB.12.0) non è presente nel computer locale." & vbCrLf &
                                 "Scaricare e installare AccessDatabaseEngine per Office2007" & vbCrLf &
                                 "Si desidera scaricarlo e installarlo?",
                                 "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Information)


            If Risposta = DialogResult.Yes Then


                ' The installer is looked for in the Download folder under the program directory.
                ' If it is there, it is started and this form closes; otherwise it is downloaded
                ' through frmDownloadAgg and the form stays open.
                Dim PercorsoFile As String = My.Application.Info.DirectoryPath & "\Download\" & "AccessDatabaseEngine.exe"

                ' verifico che il file esiste
                If Not System.IO.File.Exists(PercorsoFile) Then
                    ' File non trovato lo scarico
                    Dim URL As String = "https://www.downloads.example/App/"

                    Dim frmDown As New frmDownloadAgg
                    frmDown.Owner = Me
                    frmDown.lblInfoDownload.Text = "Download e installazione AccessDatabaseEngine per Office2007"
                    frmDown.strNumVerSuServer = Nothing
                    frmDown.URL = URL
                    frmDown.nomefile = "AccessDatabaseEngine.exe"
                    frmDown.ShowDialog()
                    MessageBox.Show("Le modifiche avranno effetto dopo la riapertura della maschera", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    System.Diagnostics.Process.Start(PercorsoFile)
                    MessageBox.Show("Le modifiche avranno effetto dopo la riapertura della maschera", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Me.Close()
                End If
            Else
                Exit Sub
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Shows in txtNumRighe how many grid rows are currently selected.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGridView1.GetCellCount(DataGridViewElementStates.Selected)
        Dim countRows As Integer = DataGridView1.Rows.GetRowCount(DataGridViewElementStates.Selected)
        Dim countCols As Integer = DataGridView1.Columns.GetColumnCount(DataGridViewElementStates.Selected)
        txtNumRighe.Text = countRows
    End Sub

    Private Sub lnkAssociaTipologie_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAssociaTipologie.LinkClicked
        Dim maschera As New frmAssociaTipologie
        maschera.ShowDialog()
    End Sub

    Private Sub lnkAssociaCodiciIva_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAssociaCodiciIva.LinkClicked
        Dim maschera As New frmAssociaCodIva
        maschera.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each time a cell is formatted, its whole row gets an azure background. Header cells, with
    ''' row index -1, are skipped.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        Dim valRig As Integer = e.RowIndex

        If valRig >= 0 Then
            DataGridView1.Rows(valRig).DefaultCellStyle.BackColor = Color.Azure
        End If
    End Sub

    ''' <summary>
    ''' Handling the event keeps the grid from showing its default error dialog when a cell value
    ''' cannot be displayed.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
    End Sub

End Class
