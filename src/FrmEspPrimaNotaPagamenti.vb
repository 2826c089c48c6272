' Exports the first-note movements handed over by Inizializza to a workbook (.xlsx) or a
' semicolon-separated .csv file chosen in a save dialog. Inizializza has to run before the form is
' shown, because Load reads the stored dataset and count to fill the two labels. btnOK_Click picks
' the writer from the radio buttons, and EsportaExcel or EsportaCsv walk the rows of the first
' table using the indexes from Colonne, which keeps only the ColonneEsportate entries found in the
' data. After a successful write the optional UPDATE reuses the stored AND condition and the form
' closes; an exception leaves it open with a message.
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel

''' <summary>
''' Esporta i movimenti della prima nota passati da ApriEsportaPrimaNotaPagamenti (tutti quelli
''' filtrati, o solo le righe selezionate quando _bitEsportaPerSelezione è True) in un file Excel o
''' CSV scelto dall'utente, con le colonne della prima nota presenti nei dati. A esportazione fatta i
''' movimenti si possono segnare come esportati (TabPrimaNotaContabile.Esportato) con la stessa
''' condizione del filtro.
''' </summary>
Public Class FrmEspPrimaNotaPagamenti

    ''' <summary>True: i dati sono le righe selezionate nella prima nota, non tutto il filtro.</summary>
    Public _bitEsportaPerSelezione As Boolean
    Private FormAttivo As Form
    ''' <summary>
    ''' Only Tables(0) is ever read; when the set is Nothing, has no tables or has no rows,
    ''' btnOK_Click stops with a message before asking for a file.
    ''' </summary>
    Private objDataSet As DataSet
    ''' <summary>
    ''' Shown in the label exactly as the caller passed it; the writers export every row of the
    ''' table regardless of this number.
    ''' </summary>
    Private NumRecDaEsportare As Integer
    ''' <summary>Condizione (con AND davanti) su TabPrimaNotaContabile delle righe esportate.</summary>
    Private strCondizioneAND As String

    ''' <summary>Colonne esportate, nell'ordine, con la loro intestazione (se presenti nei dati).</summary>
    Private Shared ReadOnly ColonneEsportate As String(,) = {
        {"Data", "Data"}, {"Operazione", "Descrizione"}, {"RagSociale_Nominativo", "Nominativo"}, {"TipoConto", "Conto"},
        {"CassaBanca", "Cassa / banca"}, {"Entrate", "Entrate"}, {"Uscite", "Uscite"}, {"Saldo", "Saldo"},
        {"ImportoImponibile", "Imponibile"}, {"ImportoIva", "IVA"}, {"TipoPagamento", "Pagamento"}, {"DescrizionePagamento", "Riferimento"}, {"Note", "Note"}}

    Private Sub FrmEspPrimaNotaPagamenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblNumRecord.Text = If(_bitEsportaPerSelezione, "Movimenti selezionati: ", "Movimenti filtrati: ") & NumRecDaEsportare
        Dim intGiaEsportati As Integer = 0
        ' The count of already exported rows is taken only when the data carries an Esportato
        ' column; otherwise it stays 0 and the label reads as if none had been exported.
        If objDataSet IsNot Nothing AndAlso objDataSet.Tables.Count > 0 AndAlso objDataSet.Tables(0).Columns.Contains("Esportato") Then
            intGiaEsportati = objDataSet.Tables(0).AsEnumerable().Count(Function(r) DbBoolean(r("Esportato")))
        End If
        lblEsportati.Text = If(intGiaEsportati = 0, "Nessuno dei movimenti è già stato esportato.", "Movimenti già esportati in precedenza: " & intGiaEsportati)
    End Sub

    ''' <summary>
    ''' strCondizAND must start with " AND ...", since btnOK_Click appends it directly after the
    ''' fixed WHERE clause of the UPDATE.
    ''' </summary>
    Public Sub Inizializza(ByVal frm As Form, ByVal DSDatiDaEsportare As DataSet, ByVal intNumrecord As Integer, ByVal strCondizAND As String)
        FormAttivo = frm
        objDataSet = DSDatiDaEsportare
        NumRecDaEsportare = intNumrecord
        strCondizioneAND = strCondizAND
    End Sub

    ''' <summary>Le colonne da esportare presenti nella tabella.</summary>
    Private Function Colonne(ByVal dt As DataTable) As List(Of Integer)
        ' Holds indexes into ColonneEsportate, not DataTable ordinals, so callers read the field
        ' name (index 0) and the header (index 1) from the same entry; e.g. a table with only
        ' Data, Entrate and Note gives {0, 5, 12}.
        Dim elenco As New List(Of Integer)
        For i As Integer = 0 To ColonneEsportate.GetLength(0) - 1
            If dt.Columns.Contains(ColonneEsportate(i, 0)) Then elenco.Add(i)
        Next
        Return elenco
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If objDataSet Is Nothing OrElse objDataSet.Tables.Count = 0 OrElse objDataSet.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Nessun movimento da esportare.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim strEst As String = If(opzExcel.Checked, "xlsx", "csv")
        With SaveFileDialog1
            .FileName = "PrimaNota_" & DataNow.ToString("yyyyMMdd")
            .Filter = strEst & " files (*." & strEst & ")|*." & strEst
            .FilterIndex = 1
            .Title = "Salva il file in: "
        End With
        ' A cancelled dialog leaves the form open with nothing written.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            If opzExcel.Checked Then
                EsportaExcel(SaveFileDialog1.FileName)
            Else
                EsportaCsv(SaveFileDialog1.FileName)
            End If
            ' Reached only after the file was saved without an exception, so a failed write
            ' neither flags the movements nor closes the form; rows with TipoDocumento 7 are left
            ' untouched by the UPDATE.
            If chkSegnaEsportati.Checked Then
                cl._sql_comando("UPDATE TabPrimaNotaContabile SET Esportato = 1 WHERE IDPrimaNotaContabile > 0 AND TipoDocumento <> 7 " & strCondizioneAND)
            End If
            ' There is no Finally, so the cursor is reset here and again in the Catch, each time
            ' before the message box appears.
            Me.Cursor = Cursors.Default
            MessageBox.Show("File creato correttamente in " & SaveFileDialog1.FileName, "Esportazione completata", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message, "Si è verificato un errore durante l'esportazione:", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub EsportaExcel(ByVal strFile As String)
        Dim dt As DataTable = objDataSet.Tables(0)
        Dim elenco As List(Of Integer) = Colonne(dt)
        Using wb As New XLWorkbook
            Dim ws As IXLWorksheet = wb.Worksheets.Add("Prima nota")
            For c As Integer = 0 To elenco.Count - 1
                ' ClosedXML cells are 1-based: headers go in row 1 and data row r in row r + 2.
                ws.Cell(1, c + 1).Value = ColonneEsportate(elenco(c), 1)
                ws.Cell(1, c + 1).Style.Font.Bold = True
            Next
            For r As Integer = 0 To dt.Rows.Count - 1
                For c As Integer = 0 To elenco.Count - 1
                    Dim valore As Object = dt.Rows(r)(ColonneEsportate(elenco(c), 0))
                    Dim cella As IXLCell = ws.Cell(r + 2, c + 1)
                    ' Typed values keep their cell type so Excel can sort and sum them: dates get
                    ' a dd/MM/yyyy display format, Decimal and Double become numbers with
                    ' thousands separators and two decimals, and everything else is written as
                    ' trimmed text.
                    If TypeOf valore Is Date Then
                        cella.Value = CDate(valore)
                        cella.Style.DateFormat.Format = "dd/MM/yyyy"
                    ElseIf TypeOf valore Is Decimal OrElse TypeOf valore Is Double Then
                        cella.Value = DbDecimal(valore)
                        cella.Style.NumberFormat.Format = "#,##0.00"
                    Else
                        cella.Value = SafeText(valore).Trim
                    End If
                Next
            Next
            ' Widths are fitted only after all cells are filled, so they match the longest value
            ' in each column.
            ws.Columns().AdjustToContents()
            wb.SaveAs(strFile)
        End Using
    End Sub

    Private Sub EsportaCsv(ByVal strFile As String)
        Dim dt As DataTable = objDataSet.Tables(0)
        Dim elenco As List(Of Integer) = Colonne(dt)
        Dim sb As New StringBuilder
        sb.AppendLine(String.Join(";", elenco.Select(Function(i) CampoCsv(ColonneEsportate(i, 1)))))
        For Each rw As DataRow In dt.Rows
            Dim campi As New List(Of String)
            For Each i As Integer In elenco
                Dim valore As Object = rw(ColonneEsportate(i, 0))
                If TypeOf valore Is Date Then
                    campi.Add(CDate(valore).ToString("dd/MM/yyyy"))
                ElseIf TypeOf valore Is Decimal OrElse TypeOf valore Is Double Then
                    ' Numbers have no thousands separator and use the decimal mark of the current
                    ' culture, so 1234.5 becomes 1234,50 under an Italian culture; neither dates
                    ' nor such numbers can contain the separator, so they skip CampoCsv.
                    campi.Add(DbDecimal(valore).ToString("0.00"))
                Else
                    campi.Add(CampoCsv(SafeText(valore).Trim))
                End If
            Next
            sb.AppendLine(String.Join(";", campi))
        Next
        ' UTF8Encoding(True) writes a byte-order mark at the start, which lets readers recognise
        ' the file as UTF-8.
        File.WriteAllText(strFile, sb.ToString, New UTF8Encoding(True))
    End Sub

    Private Shared Function CampoCsv(ByVal strTesto As String) As String
        ' Quoting happens only when the field holds the separator, a quote or a line break, and
        ' inner quotes are doubled: a"b;c becomes "a""b;c".
        If strTesto.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return strTesto
        Return """" & strTesto.Replace("""", """""") & """"
    End Function

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
