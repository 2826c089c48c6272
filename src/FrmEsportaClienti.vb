Imports System.IO
Imports System.Text
Imports ClosedXML.Excel

''' <summary>
''' Esportazione dei nominativi dell'elenco anagrafica in un file Excel (.xlsx, con ClosedXML) o di
''' testo separato da punto e virgola (.csv), con le colonne scelte. DatiEsportazione riceve le
''' righe dell'elenco: tutte se EsportaFiltrati, altrimenti solo quelle degli IDAnagrafica in
''' clientiSel.
''' </summary>
Public Class FrmEsportaClienti

    ' Colonne proposte (campo di ANAGRAFICA, intestazione); le prime sono già spuntate.
    ReadOnly colonne(,) As String = {
        {"Codice", "Codice"}, {"DescrizioneNominativo", "Nominativo"}, {"Indirizzo", "Indirizzo"}, {"Cap", "CAP"}, {"Città", "Città"},
        {"Provincia", "Provincia"}, {"Nazione", "Nazione"}, {"Piva", "Partita IVA"}, {"CodiceFiscale", "Codice fiscale"}, {"Telefono", "Telefono"},
        {"Cellulare", "Cellulare"}, {"Email", "Email"}, {"PEC", "PEC"}, {"RagSociale", "Ragione sociale"}, {"Cognome", "Cognome"}, {"Nome", "Nome"},
        {"Fax", "Fax"}, {"SitoWeb", "Sito web"}, {"RiferimentoPersona", "Riferimento"}, {"CodUfficioPA", "Codice destinatario"},
        {"Banca", "Banca"}, {"IBAN", "IBAN"}, {"Note", "Note"}}
    ''' <summary>
    ''' Entries with an index below 13 start ticked, which covers Codice through PEC; the other ten
    ''' start unticked.
    ''' </summary>
    Const COLONNE_PREDEFINITE As Integer = 13

    Dim dtEsporta As DataTable
    ''' <summary>
    ''' Also used as the worksheet name, the default file name and the label prefix.
    ''' </summary>
    Dim strTipo As String = "Nominativi"

    Private Sub FrmEsportaClienti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        For i As Integer = 0 To colonne.GetLength(0) - 1
            If dtEsporta Is Nothing OrElse dtEsporta.Columns.Contains(colonne(i, 0)) Then clbColonne.Items.Add(colonne(i, 1), i < COLONNE_PREDEFINITE)
        Next
    End Sub

    Public Sub DatiEsportazione(ByVal selDati As DataSet, ByVal clientiSel As Collection, ByVal EsportaFiltrati As Boolean, ByVal strTipoContatto As String)
        ' A blank contact type keeps the default "Nominativi".
        If Len2(strTipoContatto) <> 0 Then strTipo = Trim(strTipoContatto)
        Dim dtOrigine As DataTable = selDati.Tables(0)
        ' Clone copies only the schema, so the table starts empty and ImportRow fills it with
        ' copies of the chosen rows.
        dtEsporta = dtOrigine.Clone()
        Dim idScelti As New HashSet(Of Integer)
        ' With EsportaFiltrati False and no clientiSel the set stays empty, no row is imported and
        ' btnEsporta_Click later refuses to export.
        If Not EsportaFiltrati AndAlso clientiSel IsNot Nothing Then
            For Each id As Object In clientiSel
                ' The HashSet collapses duplicate IDs and gives a constant-time lookup for each
                ' source row.
                idScelti.Add(DbInteger(id))
            Next
        End If
        For Each r As DataRow In dtOrigine.Rows
            ' Rows keep the list order, not the selection order: choosing IDs {9, 5} yields the
            ' row for 5 first if it comes first in the list.
            If EsportaFiltrati OrElse idScelti.Contains(DbInteger(r("IDAnagrafica"))) Then dtEsporta.ImportRow(r)
        Next
        lblInfo.Text = strTipo & " da esportare: " & dtEsporta.Rows.Count
    End Sub

    ''' <summary>Campi spuntati con le loro intestazioni, nell'ordine dell'elenco.</summary>
    Function ColonneScelte() As List(Of String())
        Dim lista As New List(Of String())
        For i As Integer = 0 To colonne.GetLength(0) - 1
            ' Items are matched by header text, so headers in colonne must stay unique; an entry
            ' left out at Load gives -1 and is skipped.
            Dim indice As Integer = clbColonne.Items.IndexOf(colonne(i, 1))
            If indice >= 0 AndAlso clbColonne.GetItemChecked(indice) Then lista.Add(New String() {colonne(i, 0), colonne(i, 1)})
        Next
        Return lista
    End Function

    Private Sub lnkTutte_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTutte.LinkClicked
        For i As Integer = 0 To clbColonne.Items.Count - 1
            clbColonne.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        If dtEsporta Is Nothing OrElse dtEsporta.Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Nessun nominativo da esportare", "Attenzione")
            Exit Sub
        End If
        Dim scelte As List(Of String()) = ColonneScelte()
        If scelte.Count = 0 Then
            MessageBoxAutoClose.Show("Scegliere almeno una colonna", "Attenzione")
            Exit Sub
        End If

        Dim strEstensione As String = If(opzExcel.Checked, "xlsx", "csv")
        ' Using disposes the dialog once the export ends or is cancelled.
        Using dlg As New SaveFileDialog With {.FileName = strTipo, .Filter = strEstensione & " files (*." & strEstensione & ")|*." & strEstensione, .Title = "Salva il file in: "}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                Cursor = Cursors.WaitCursor
                ' Finally restores the cursor even when the Catch leaves through Exit Sub, which
                ' skips both the success message and Close.
                If opzExcel.Checked Then ScriviExcel(dlg.FileName, scelte) Else ScriviCsv(dlg.FileName, scelte)
            Catch ex As Exception
                MessageBox.Show("Esportazione non riuscita: " & ex.Message, "Esporta nominativi", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            Finally
                Cursor = Cursors.Default
            End Try
            MessageBox.Show("File creato correttamente in " & dlg.FileName, "Esportazione completata", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
        Close()
    End Sub

    Sub ScriviExcel(ByVal strFile As String, ByVal scelte As List(Of String()))
        Using wb As New XLWorkbook
            Dim ws As IXLWorksheet = wb.Worksheets.Add(strTipo)
            For c As Integer = 0 To scelte.Count - 1
                ws.Cell(1, c + 1).Value = scelte(c)(1)
            Next
            ws.Row(1).Style.Font.Bold = True
            For r As Integer = 0 To dtEsporta.Rows.Count - 1
                For c As Integer = 0 To scelte.Count - 1
                    ' Every value is written as trimmed text, so dates and numbers arrive in Excel
                    ' as strings.
                    ws.Cell(r + 2, c + 1).Value = Trim(SafeText(dtEsporta.Rows(r)(scelte(c)(0))))
                Next
            Next
            ws.Columns().AdjustToContents()
            wb.SaveAs(strFile)
        End Using
    End Sub

    Sub ScriviCsv(ByVal strFile As String, ByVal scelte As List(Of String()))
        ' False overwrites an existing file, and Encoding.UTF8 makes StreamWriter write a
        ' byte-order mark first.
        Using sw As New StreamWriter(strFile, False, Encoding.UTF8)
            sw.WriteLine(String.Join(";", scelte.Select(Function(s) CampoCsv(s(1)))))
            For Each r As DataRow In dtEsporta.Rows
                sw.WriteLine(String.Join(";", scelte.Select(Function(s) CampoCsv(Trim(SafeText(r(s(0))))))))
            Next
        End Using
    End Sub

    ''' <summary>Campo CSV: tra virgolette se contiene separatori, virgolette o a capo.</summary>
    Private Function CampoCsv(ByVal strValore As String) As String
        ' Quotes a field only when it holds a semicolon, a quote or a line break, doubling inner
        ' quotes: Via "Roma"; 3 becomes "Via ""Roma""; 3".
        If strValore.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then Return """" & strValore.Replace("""", """""") & """"
        Return strValore
    End Function

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
