Imports System.IO
Imports ClosedXML.Excel
Imports System.Text

''' <summary>
''' Exports the rows of a DataSet handed in through Inizializza to a file the user picks in
''' SaveFileDialog1, in one of three ways chosen by the radio buttons when Conferma is pressed. The
''' .xlsx path writes a fixed header row and then table 0 in a single ClosedXML call. The .xls path
''' starts Excel through late-bound COM, fills the sheet cell by cell while advancing ProgressBar1,
''' and afterwards kills the Excel process that appeared during the export. The CSV path writes the
''' table named ARTICOLI through ExpCsv and then asks the owning Elenco_Articoli to refilter. All
''' paths read objDataSet and reuse SaveFileDialog1, so Inizializza must run before the user
''' confirms.
''' </summary>
Public Class FrmEsportaArticoli
    Dim FormAttivo As New Form
    ''' <summary>
    ''' Replaced by the DataSet given to Inizializza; the Excel paths read Tables(0), while the CSV
    ''' path looks its table up by the name ARTICOLI.
    ''' </summary>
    Dim objDataSet As New DataSet
    Dim strCondizWhere As String
    Dim collectionArtDaExport As Collection
    Dim strTipoEsportazione As String
    ''' <summary>
    ''' Becomes ProgressBar1.Maximum in the .xls export, so it must be at least the number of rows
    ''' in table 0.
    ''' </summary>
    Dim NumRecDaEsportare As Integer

    Private Sub FrmEsportaArticoli_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub
    ''' <summary>
    ''' Must be called before the form is confirmed: until then objDataSet is an empty DataSet with
    ''' no tables, and every export path would fail when it indexes a table.
    ''' </summary>
    Public Sub Inizializza(ByVal frm As Form, ByVal DSDatiDaEsportare As DataSet, ByVal intNumrecord As Integer, ByVal strCondizioneWhere As String)
        NumRecDaEsportare = intNumrecord
        FormAttivo = frm
        lblNumArtSel.Text = "N° Record Selezionati: " & intNumrecord
        objDataSet = DSDatiDaEsportare
        strCondizWhere = strCondizioneWhere
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' opzExcel2007 starts checked and opzExcel97_2003 is hidden in the designer, so by default
        ' the .xlsx path runs; the CSV path runs whenever neither Excel option is checked.
        If opzExcel2007.Checked = True Then
            ExportToExcel_xlsx(objDataSet)
        ElseIf opzExcel97_2003.Checked = True Then
            ExportToExcel_xls("xls")
        Else
            EsportaCSV()
        End If

        ' Reached after a completed, cancelled or failed .xlsx or CSV export alike, so the window
        ' never stays open for a retry.
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

#Region "ESPORTAZIONE EXCEL"
    ''' <summary>
    ''' Works on the DataSet passed in rather than on objDataSet, and shows progress with the wait
    ''' cursor and the Attendere form instead of ProgressBar1.
    ''' </summary>
    Public Sub ExportToExcel_xlsx(ByVal dataSet As DataSet)
        Dim str As String = "xlsx"
        With SaveFileDialog1
            .FileName = "ARTICOLI"
            ' With str = "xlsx" this builds "xlsx files (*.xlsx)|*.xlsx", a single filter, so
            ' FilterIndex 1 selects it.
            .Filter = str & " files (*." & str & ")|*." & str & ""
            .FilterIndex = 1
            .Title = "Salva il file in: "
        End With

        Try
            ' Opening the dialog sits inside the Try, so an error anywhere from here to the save
            ' ends in the warning box of the Catch.
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim out_filename = SaveFileDialog1.FileName

                Me.Cursor = Cursors.WaitCursor
                Attendere.Show()
                ' The Using disposes the workbook even when SaveAs throws, so nothing stays held
                ' in memory after an error.
                Using wb As New XLWorkbook
                    Dim ws As IXLWorksheet = wb.Worksheets.Add("Data")

                    ws.Cell(1, 1).Value = "IDArticolo"
                    ws.Cell(1, 2).Value = "Cod.Articolo"
                    ws.Cell(1, 3).Value = "Cod.Articolo sostituito"
                    ws.Cell(1, 4).Value = "Cod.Fornitore"
                    ws.Cell(1, 5).Value = "Barcode"
                    ws.Cell(1, 6).Value = "Descrizione"
                    ' Widths are set by column number, independent of the data, so they survive
                    ' the InsertData call below.
                    ws.Column(2).Width = 20.29
                    ws.Column(5).Width = 20.29
                    ws.Column(6).Width = 35.29
                    ws.Column(11).Width = 20.29

                    ws.Cell(1, 7).Value = "UM"
                    ws.Cell(1, 8).Value = "UMPeso"
                    ws.Cell(1, 9).Value = "Prz.Fornitore"
                    ws.Cell(1, 10).Value = "Prz.Fornitore Ivato"
                    ws.Cell(1, 11).Value = "Categoria"
                    ws.Cell(1, 12).Value = "Ultimo Fornitore"
                    ws.Cell(1, 13).Value = "QtàMinima"
                    ws.Cell(1, 14).Value = "QtàDisponibile"
                    ws.Cell(1, 15).Value = "Peso"
                    ws.Cell(1, 16).Value = "Misure"
                    ws.Cell(1, 17).Value = "% Sc.1"
                    ws.Cell(1, 18).Value = "% Sc.2"
                    ws.Cell(1, 19).Value = "% Sc.3"
                    ws.Cell(1, 20).Value = "Note"
                    ws.Cell(1, 21).Value = "Provvigione"
                    ws.Cell(1, 22).Value = "AliquotaIva"
                    ws.Cell(1, 23).Value = "Tipologia Articolo"
                    ws.Cell(1, 24).Value = "IDContoAcquisti"
                    ws.Cell(1, 25).Value = "IDContoVendita"

                    ' Writes every DataRow of table 0 from A2 down, one row per record and one
                    ' column per table column in table order. The fixed header texts in row 1 line
                    ' up with the data only while table 0 keeps exactly these 25 columns in this
                    ' order.
                    ws.Cell(2, 1).InsertData(dataSet.Tables(0).AsEnumerable)

                    wb.SaveAs(out_filename)
                End Using

                Me.Cursor = Cursors.Default
                Attendere.Close()
                MessageBox.Show("File Excel creato correttamente in " & out_filename, "Esportazione completata",
                     MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Esportazione Dati annullata!", Application.ProductName, MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            ' The error may come before Attendere.Show ran (for example from the dialog), so the
            ' cursor is reset and the form closed only when VerificaFormAperto("Attendere")
            ' passes.
            If VerificaFormAperto("Attendere") Then
                Me.Cursor = Cursors.Default
                Attendere.Close()
            End If
            MessageBox.Show(ex.Message, "Si è verificato un errore durante l'esportazione:",
                 MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' The argument only builds the dialog filter, e.g. "xls" gives "xls files (*.xls)|*.xls"; the
    ''' data always comes from objDataSet.Tables(0).
    ''' </summary>
    Public Sub ExportToExcel_xls(ByVal strEstensionefile As String)

        With SaveFileDialog1
            .FileName = "ARTICOLI"
            .Filter = strEstensionefile & " files (*." & strEstensionefile & ")|*." & strEstensionefile & ""
            .FilterIndex = 1
            .Title = "Salva il file in: "
        End With

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim out_filename = SaveFileDialog1.FileName
            Dim procEsistente As Process
            Dim processList() As Process
            Dim NumProcess As Integer
            Dim ObjXL, ObjWB, ObjWS As Object
            Dim i As Integer

            ' Snapshot of the Excel processes running before this method starts its own instance;
            ' it is compared with a second snapshot after Quit to find the process to kill.
            processList = Process.GetProcessesByName("EXCEL")

            ' CreateObject needs Excel registered on the machine; all calls on ObjXL, ObjWB and
            ' ObjWS are late-bound and resolved at run time.
            ObjXL = CreateObject("Excel.Application")
            ObjWB = ObjXL.Workbooks.Add
            ObjWS = ObjWB.Worksheets(1)

            ObjWS.Range("A1").Value = "IDArticolo"
            ObjWS.Range("B1").Value = "Cod.Articolo"
            ObjWS.Range("C1").Value = "Cod.Articolo sostituito"
            ObjWS.Range("D1").Value = "Cod.Fornitore"
            ObjWS.Range("E1").Value = "Barcode"
            ObjWS.Range("F1").Value = "Descrizione"
            ObjWS.Range("G1").Value = "UM"
            ObjWS.Range("H1").Value = "UMPeso"
            ObjWS.Range("I1").Value = "Prz.Fornitore"
            ObjWS.Range("J1").Value = "Prz.Fornitore Ivato"
            ObjWS.Range("K1").Value = "Categoria"
            ObjWS.Range("L1").Value = "Ultimo Fornitore"
            ObjWS.Range("M1").Value = "QtàMinima"
            ObjWS.Range("N1").Value = "QtàDisponibile"
            ObjWS.Range("O1").Value = "Peso"
            ObjWS.Range("P1").Value = "Misure"
            ObjWS.Range("Q1").Value = "% Sc.1"
            ObjWS.Range("R1").Value = "% Sc.2"
            ObjWS.Range("S1").Value = "% Sc.3"
            ObjWS.Range("T1").Value = "Note"
            ObjWS.Range("U1").Value = "Provvigione"
            ObjWS.Range("V1").Value = "AliquotaIva"
            ObjWS.Range("W1").Value = "Tipologia Articolo"
            ObjWS.Range("X1").Value = "IDContoAcquisti"
            ObjWS.Range("Y1").Value = "IDContoVendita"

            ObjWS.Range("A1:B1:C1:D1:E1:F1:G1:H1:I1:J1:K1:L1:M1:N1:O1:P1:Q1:R1:S1:T1:U1:V1:W1:X1:Y1").Font.Bold = True

            ProgressBar1.Minimum = 0
            ProgressBar1.Value = ProgressBar1.Minimum
            ' ProgressBar1.Value is set to the running record count below, so a table with more
            ' rows than NumRecDaEsportare would push Value past Maximum and raise an
            ' ArgumentOutOfRangeException.
            ProgressBar1.Maximum = NumRecDaEsportare

            Dim intRiga As Integer = 2
            Dim intNumeroRec As Integer = 0

            ' Each row costs a separate COM call per cell value, width and format, so time grows
            ' with rows times columns; ColumnWidth is reassigned on every row with the same value.
            For i = 0 To objDataSet.Tables(0).Rows.Count - 1

                'IDArticolo
                ObjWS.Cells(intRiga, 1).Value = objDataSet.Tables(0).Rows(i).Item("IDArticolo")
                ObjWS.Cells(intRiga, 1).ColumnWidth = 20.29

                'CodiceArticolo
                ObjWS.Cells(intRiga, 2).Value = objDataSet.Tables(0).Rows(i).Item("CodiceArticolo")
                ObjWS.Cells(intRiga, 2).ColumnWidth = 20.29

                'CodiceArtSostituito
                ObjWS.Cells(intRiga, 3).Value = objDataSet.Tables(0).Rows(i).Item("CodiceArtSostituito")
                ObjWS.Cells(intRiga, 3).NumberFormat = "@"
                ObjWS.Cells(intRiga, 3).ColumnWidth = 20.29

                'CodiceFornitore
                ObjWS.Cells(intRiga, 4).Value = objDataSet.Tables(0).Rows(i).Item("CodiceFornitore")
                ObjWS.Cells(intRiga, 4).ColumnWidth = 20.29

                'Barcode
                ObjWS.Cells(intRiga, 5).Value = objDataSet.Tables(0).Rows(i).Item("Barcode")
                ObjWS.Cells(intRiga, 5).NumberFormat = "@"
                ObjWS.Cells(intRiga, 5).ColumnWidth = 20.29

                'Descrizione
                ObjWS.Cells(intRiga, 6).Value = objDataSet.Tables(0).Rows(i).Item("Descrizione")
                ObjWS.Cells(intRiga, 6).ColumnWidth = 30.29

                'UM
                ObjWS.Cells(intRiga, 7).Value = objDataSet.Tables(0).Rows(i).Item("UM")
                ObjWS.Cells(intRiga, 7).ColumnWidth = 20.29

                'UMPeso
                ObjWS.Cells(intRiga, 8).Value = objDataSet.Tables(0).Rows(i).Item("UMPeso")
                ObjWS.Cells(intRiga, 8).ColumnWidth = 20.29

                'Prz.Fornitore
                ObjWS.Cells(intRiga, 9).Value = objDataSet.Tables(0).Rows(i).Item("PrezzoFornitore")
                ObjWS.Cells(intRiga, 9).NumberFormat = "#,##0.00"
                ObjWS.Cells(intRiga, 9).ColumnWidth = 20.29

                'Prz.Fornitore Ivato
                ObjWS.Cells(intRiga, 10).Value = objDataSet.Tables(0).Rows(i).Item("PrezzoFornitoreIvato")
                ObjWS.Cells(intRiga, 10).NumberFormat = "#,##0.00"
                ObjWS.Cells(intRiga, 10).ColumnWidth = 20.29

                'Categoria
                ObjWS.Cells(intRiga, 11).Value = objDataSet.Tables(0).Rows(i).Item("categoria")
                ObjWS.Cells(intRiga, 11).ColumnWidth = 20.29

                'Ultimo Fornitore
                ObjWS.Cells(intRiga, 12).Value = objDataSet.Tables(0).Rows(i).Item("UltimoFornitore")
                ObjWS.Cells(intRiga, 12).ColumnWidth = 30.29

                'QtàMinima
                ObjWS.Cells(intRiga, 13).Value = objDataSet.Tables(0).Rows(i).Item("QtàMinima")
                ObjWS.Cells(intRiga, 13).NumberFormat = "@"
                ObjWS.Cells(intRiga, 13).ColumnWidth = 20.29

                'QtàDisponibile
                ObjWS.Cells(intRiga, 14).Value = objDataSet.Tables(0).Rows(i).Item("QtàDisponibile")
                ObjWS.Cells(intRiga, 14).NumberFormat = "@"
                ObjWS.Cells(intRiga, 14).ColumnWidth = 20.29

                'Peso
                ObjWS.Cells(intRiga, 15).Value = objDataSet.Tables(0).Rows(i).Item("Peso")
                ObjWS.Cells(intRiga, 15).ColumnWidth = 20.29

                'Misure
                ObjWS.Cells(intRiga, 16).Value = objDataSet.Tables(0).Rows(i).Item("Misure")
                ObjWS.Cells(intRiga, 16).ColumnWidth = 20.29

                '% Sc.1
                ObjWS.Cells(intRiga, 17).Value = objDataSet.Tables(0).Rows(i).Item("Sc1Art")
                ObjWS.Cells(intRiga, 17).ColumnWidth = 20.29

                '% Sc.2
                ObjWS.Cells(intRiga, 18).Value = objDataSet.Tables(0).Rows(i).Item("Sc2Art")
                ObjWS.Cells(intRiga, 18).ColumnWidth = 20.29

                '% Sc.3
                ObjWS.Cells(intRiga, 19).Value = objDataSet.Tables(0).Rows(i).Item("Sc3Art")
                ObjWS.Cells(intRiga, 19).ColumnWidth = 20.29

                'Note
                Dim strNoteMultiriga As String = objDataSet.Tables(0).Rows(i).Item("NoteArticolo").ToString
                ' Removing CR and LF without inserting a space keeps the note on one line: "riga1"
                ' CR LF "riga2" becomes "riga1riga2".
                strNoteMultiriga = strNoteMultiriga.Replace(Chr(13), "")
                strNoteMultiriga = strNoteMultiriga.Replace(Chr(10), "")
                ObjWS.Cells(intRiga, 20).Value = strNoteMultiriga
                ObjWS.Cells(intRiga, 20).ColumnWidth = 40.29

                'Provvigione
                ObjWS.Cells(intRiga, 21).Value = objDataSet.Tables(0).Rows(i).Item("Provvigione")
                ObjWS.Cells(intRiga, 21).ColumnWidth = 20.29

                'AliquotaIVA
                ObjWS.Cells(intRiga, 22).Value = objDataSet.Tables(0).Rows(i).Item("AliquotaIva")
                ObjWS.Cells(intRiga, 22).ColumnWidth = 20.29

                'Tipologia Articolo
                ObjWS.Cells(intRiga, 23).Value = objDataSet.Tables(0).Rows(i).Item("IDTipologiaArticolo")
                ObjWS.Cells(intRiga, 23).ColumnWidth = 20.29

                'IDContoAcquisti
                ObjWS.Cells(intRiga, 24).Value = objDataSet.Tables(0).Rows(i).Item("IDContoAcquisti")
                ObjWS.Cells(intRiga, 24).ColumnWidth = 20.29

                'IDContoVendita
                ObjWS.Cells(intRiga, 25).Value = objDataSet.Tables(0).Rows(i).Item("IDContoVendita")
                ObjWS.Cells(intRiga, 25).ColumnWidth = 20.29


                ' Data starts on sheet row 2 under the header, so row i of the table lands on
                ' sheet row i + 2; row 0 goes to row 2.
                intRiga += 1
                'contatore record
                intNumeroRec = intNumeroRec + 1

                'progressbar
                ProgressBar1.Value = intNumeroRec

            Next
            ObjWB.SaveAs(out_filename)

            MessageBoxAutoClose.Show("Esportazione Dati completata!", "Attenzione")

            ' Dropping the workbook and sheet references, quitting, then forcing a collection lets
            ' the runtime release its COM wrappers before the process scan below runs.
            ObjWS = Nothing
            ObjWB = Nothing

            ObjXL.Quit()
            ObjXL = Nothing
            GC.Collect()

            Dim exist As Boolean = False

            ' Second snapshot, taken after Quit; any Excel process still alive here is a candidate
            ' for the kill below.
            Dim processList2() As Process = Process.GetProcessesByName("EXCEL")

            ' With no Excel running before the export, the loop leaves NumProcess at the Id of the
            ' last process in the second snapshot, whichever one that is.
            If processList.Length = 0 Then
                For Each Item As Process In processList2
                    NumProcess = Item.Id
                Next
            Else
                'Scorri i diversi processi attivi
                For Each Item As Process In processList2
                    'Recupera l'Id di ciascun processo (processi Excel)
                    Dim i2 As Integer = Item.Id

                    ' A process counts as new until its Id matches one from the first snapshot;
                    ' when several are new, the last one met wins NumProcess.
                    exist = True
                    For Each procEsistente In processList
                        Dim i1 As Integer = procEsistente.Id

                        If i2 = i1 Then
                            exist = False
                        End If

                    Next

                    If exist = True Then
                        'Recupera il numero di processo di Excel  (devono essere quelli che sono stati creati recentemente)
                        NumProcess = Item.Id
                    End If
                Next
            End If

            ' NumProcess stays 0 when no Excel process remains or every one existed before the
            ' export, and then nothing is killed.
            If NumProcess <> 0 Then
                Dim MatchingProcess As Process = Process.GetProcessById(NumProcess)
                MatchingProcess.Kill()
            End If

        Else
            MessageBoxAutoClose.Show("Esportazione Dati annullata!", "Attenzione")

        End If
    End Sub
#End Region

#Region "ESPORTAZIONE CSV"
    ''' <summary>
    ''' Exports the table named ARTICOLI with whatever columns it has, unlike the Excel paths, which
    ''' read table 0 with a fixed set of columns.
    ''' </summary>
    Public Sub EsportaCSV()
        With SaveFileDialog1
            .FileName = "ARTICOLI"
            .Filter = "csv files (*.csv)|*.csv"
            .FilterIndex = 1
            .Title = "Salva il file in: "
        End With
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim out_filename = SaveFileDialog1.FileName
            Dim dt As DataTable
            dt = objDataSet.Tables("ARTICOLI")
            ' ExpCsv reports its own errors in a message box; on failure nothing else is done here.
            If ExpCsv(dt, out_filename, True) Then

                MessageBoxAutoClose.Show("Esportazione Dati completata!", "Attenzione")
                ' Requires the form to have been shown with an Elenco_Articoli as Owner; any other
                ' owner makes the cast fail, and no owner at all leaves Nothing to call FiltraRecord
                ' on.
                CType(Owner, Elenco_Articoli).FiltraRecord()
            End If
        Else
            MessageBoxAutoClose.Show("Esportazione Dati annullata!", "Attenzione")
        End If
    End Sub

    ''' <summary>
    ''' Writes any DataTable as semicolon-separated lines, with an optional header line of column
    ''' names. It returns True only after every row has been written and the stream closed; any
    ''' exception is shown with MsgBox and yields False.
    ''' </summary>
    Function ExpCsv(ByVal dt As DataTable _
        , ByVal CsvPathAndFileName As String _
        , ByVal ColumnsHeader As Boolean) As Boolean

        Dim bResult As Boolean = False
        Dim sLine As String
        Dim iColums As Integer
        Try

            ' False overwrites an existing file instead of appending; Encoding.UTF8 makes the
            ' writer emit a byte-order mark, so accented names such as QtàMinima keep their
            ' encoding.
            Using swCsv As New StreamWriter(CsvPathAndFileName, False, Encoding.UTF8)
                sLine = ""
                iColums = dt.Columns.Count

                If ColumnsHeader = True Then

                    ' scrivo il file di testo adottando il punto e virgola come separatore 
                    For i = (0) To iColums - 1
                        ' For columns IDArticolo and CodiceArticolo this builds
                        ' "IDArticolo;CodiceArticolo;", and the TrimEnd below leaves
                        ' "IDArticolo;CodiceArticolo".
                        sLine = sLine & dt.Columns(i).ColumnName & ";"
                    Next
                    sLine = sLine.TrimEnd(";")
                    swCsv.WriteLine(sLine)
                End If
                For Each dtRow As DataRow In dt.Rows
                    sLine = ""
                    For i = (0) To iColums - 1
                        ' A DBNull field turns into an empty string through ToString, so null
                        ' values leave an empty slot between separators.
                        sLine = sLine & CampoCsv(dtRow(i).ToString) & ";"
                    Next
                    ' Only the last semicolon is removed: values "A", "", "" give "A;;;" and end
                    ' up as "A;;", so trailing empty fields keep their place in the line.
                    If sLine.EndsWith(";") Then sLine = sLine.Substring(0, sLine.Length - 1)

                    'eventuali ritorni a capo nella descrizione
                    sLine = sLine.ToString.Replace(Chr(13), "")
                    ' Line breaks are removed from the whole joined line, not from one field, so
                    ' each record stays on a single line of the file.
                    sLine = sLine.ToString.Replace(Chr(10), "")

                    swCsv.WriteLine(sLine)
                Next
                swCsv.Close()
                bResult = True
            End Using

        Catch CsvEx As Exception
            bResult = False
            MsgBox(CsvEx.Message)
        End Try
        Return bResult

    End Function

    Private Function CampoCsv(ByVal strValore As String) As String
        If strValore.Contains(";") Then
            Return """" & strValore.Replace("""", """""") & """"
        End If
        Return strValore
    End Function
#Region "CODICI VECCHI CSV"
    ''' <summary>
    ''' Builds each line by hand from named columns of table 0 with its own 24-column header, which
    ''' has no IDArticolo, and ends every data line with an extra semicolon after IDContoVendita.
    ''' </summary>
    Public Sub EsportaCSV_DS()
        With SaveFileDialog1
            .FileName = "ARTICOLI"
            .Filter = "csv files (*.csv)|*.csv"
            .FilterIndex = 1
            .Title = "Salva il file in: "
        End With
        Dim intNumeroRec As Integer
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim out_filename = SaveFileDialog1.FileName
            Dim inxCont As Integer
            Dim txtCodiceArticolo As String
            Dim txtCodiceArtSostituito As String
            Dim txtCodiceFornitore As String
            Dim txtBarCode As String
            Dim txtDescrizione As String
            Dim txtIdTipologia As Integer
            Dim intSoggContoAcq As Integer
            Dim intSoggContoVend As Integer
            Dim txtUM As String
            Dim txtUMPeso As String
            Dim txtPrezzoFornitore As String
            Dim txtPrezzoFornitoreIvato As String
            Dim txtNote As String
            Dim strCategoria As String
            Dim strUltimoFornitore As String
            Dim dcmSconto1 As Single
            Dim dcmSconto2 As Single
            Dim dcmSconto3 As Single
            Dim dcmQtaMinima As Single
            Dim dcmQtaDisponibile As Single
            Dim dcmPeso As Single
            Dim strMisure As String
            Dim dcmProvvigione As Single
            Dim dcmAliquotaiva As Decimal

            Using sw As New StreamWriter(out_filename, False, Encoding.UTF8)
                sw.WriteLine("Cod.Articolo;Cod.Articolo sostituito;Cod.Fornitore;Barcode;Descrizione;UM;UM Peso;Prz.Fornitore;Prz.Fornitore Ivato;Categoria;Ultimo Fornitore;" _
                             & "QtàMinima;QtàDisponibile;Peso;Misure;% Sc.1;% Sc.2;% Sc.3;Note;Provvigione;AliquotaIva;Tipologia Articolo;IDContoAcquisti;IDContoVendita")
                ' A DBNull in any column passed through CSng or CType below raises an
                ' InvalidCastException and stops the export partway through, leaving the file
                ' written up to that row.
                For inxCont = 0 To objDataSet.Tables(0).Rows.Count - 1
                    txtCodiceArticolo = objDataSet.Tables(0).Rows(inxCont).Item("CodiceArticolo").ToString
                    txtCodiceArtSostituito = objDataSet.Tables(0).Rows(inxCont).Item("CodiceArtSostituito").ToString
                    txtCodiceFornitore = objDataSet.Tables(0).Rows(inxCont).Item("CodiceFornitore").ToString
                    txtBarCode = objDataSet.Tables(0).Rows(inxCont).Item("Barcode").ToString
                    txtDescrizione = objDataSet.Tables(0).Rows(inxCont).Item("Descrizione").ToString
                    txtUM = objDataSet.Tables(0).Rows(inxCont).Item("UM").ToString
                    txtUMPeso = objDataSet.Tables(0).Rows(inxCont).Item("UMPeso").ToString
                    txtPrezzoFornitore = objDataSet.Tables(0).Rows(inxCont).Item("PrezzoFornitore").ToString
                    txtPrezzoFornitoreIvato = objDataSet.Tables(0).Rows(inxCont).Item("PrezzoFornitoreIvato").ToString
                    strCategoria = objDataSet.Tables(0).Rows(inxCont).Item("categoria").ToString
                    strUltimoFornitore = objDataSet.Tables(0).Rows(inxCont).Item("UltimoFornitore").ToString
                    dcmQtaMinima = objDataSet.Tables(0).Rows(inxCont).Item("QtàMinima")
                    dcmQtaDisponibile = CSng(objDataSet.Tables(0).Rows(inxCont).Item("QtàDisponibile"))
                    dcmPeso = CSng(objDataSet.Tables(0).Rows(inxCont).Item("Peso"))
                    strMisure = objDataSet.Tables(0).Rows(inxCont).Item("Misure").ToString
                    dcmSconto1 = CSng(objDataSet.Tables(0).Rows(inxCont).Item("Sc1Art"))
                    dcmSconto2 = CSng(objDataSet.Tables(0).Rows(inxCont).Item("Sc2Art"))
                    dcmSconto3 = CSng(objDataSet.Tables(0).Rows(inxCont).Item("Sc3Art"))
                    txtNote = objDataSet.Tables(0).Rows(inxCont).Item("NoteArticolo").ToString
                    dcmProvvigione = CSng(objDataSet.Tables(0).Rows(inxCont).Item("Provvigione"))
                    ' Single and Decimal values are joined with & using the current culture, so
                    ' the decimal separator follows it; 12.5 is written as 12,5 under an Italian
                    ' culture.
                    dcmAliquotaiva = CType(objDataSet.Tables(0).Rows(inxCont).Item("AliquotaIva"), Decimal)
                    txtIdTipologia = CType(objDataSet.Tables(0).Rows(inxCont).Item("IDTipologiaArticolo"), Integer)
                    intSoggContoAcq = CType(objDataSet.Tables(0).Rows(inxCont).Item("IDContoAcquisti"), Integer)
                    intSoggContoVend = CType(objDataSet.Tables(0).Rows(inxCont).Item("IDContoVendita"), Integer)

                    'eventuali ritorni a capo nella descrizione
                    txtNote = txtNote.ToString.Replace(Chr(13), "")
                    txtNote = txtNote.ToString.Replace(Chr(10), "")

                    sw.WriteLine(txtCodiceArticolo & ";" & txtCodiceArtSostituito & ";" & txtCodiceFornitore & ";" & txtBarCode & ";" & txtDescrizione & ";" _
                                 & txtUM & ";" & txtUMPeso & ";" & txtPrezzoFornitore & ";" & txtPrezzoFornitoreIvato & ";" & strCategoria & ";" & strUltimoFornitore & ";" _
                                 & dcmQtaMinima & ";" & dcmQtaDisponibile & ";" & dcmPeso & ";" & strMisure & ";" & dcmSconto1 & ";" & dcmSconto2 & ";" & dcmSconto3 & ";" _
                                 & txtNote & ";" & dcmProvvigione & ";" & dcmAliquotaiva & ";" & txtIdTipologia & ";" & intSoggContoAcq & ";" & intSoggContoVend & ";")

                    intNumeroRec += 1
                    'progressbar
                    ProgressBar1.Increment(1)
                Next
                sw.Close()
            End Using

            MessageBoxAutoClose.Show("Esportazione Dati completata!", "Attenzione")
            CType(Owner, Elenco_Articoli).FiltraRecord()

        Else
            MessageBoxAutoClose.Show("Esportazione Dati annullata!", "Attenzione")

        End If
    End Sub
#End Region
#End Region
End Class
