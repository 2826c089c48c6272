Imports System.IO
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports ClosedXML
Imports System.Data.SqlClient


Imports exc = Microsoft.Office.Interop.Excel

''' <summary>
''' Copies a DataGridView into a new Excel workbook in two ways: one writes an .xlsx through
''' ClosedXML, the other drives a running Excel instance through COM Interop. Inheriting Control
''' lets it sit on a form, though neither method reads any control state.
''' </summary>
Public Class clsGenerateExcel
    Inherits Control

    ''' <summary>
    ''' The grid's bound DataSource is what gets written, so hidden columns, header text and display
    ''' formatting are not carried over. DataSource must be a type InsertTable accepts.
    ''' </summary>
    Sub esportaDatagrid(ByVal datagrid As DataGridView)

        'Creo un'istanza della classe Workbook, uguale al foglio Excel.
        Using wb As New ClosedXML.Excel.XLWorkbook

        'Aggiungo un foglio di lavoro all'istanza precedente.
        wb.AddWorksheet("Foglio 1")

        'Ottengo il foglio appena creato.
        Dim ws = wb.Worksheet(1)

        'Inserisco i dati della tabella all'interno del foglio (partendo da A1).
        ws.Cell(1, 1).InsertTable(datagrid.DataSource)

        'Salvo il file Excel.
        wb.SaveAs("percorso") 'es. C:\test.xlsx
        End Using

    End Sub

    ''' <summary>
    ''' Opens a visible Excel window and writes the grid cell by cell. Row 1 gets each column's
    ''' HeaderText and Name joined by a hyphen, and data starts on row 2.
    ''' </summary>
    Public Sub ExportDataGridViewToExcel(ByVal DataGridView_data As DataGridView)

        Dim x As Integer 'righe foglio excel
        Dim y As Integer 'col foglio excel

        Dim intRecordcount As Integer 'righe datatable
        Dim intcolcount As Integer 'col datatable


        Dim oExcel As New Microsoft.Office.Interop.Excel.Application
        Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks
        Dim oBook As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheets As Microsoft.Office.Interop.Excel.Sheets
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oCells As Microsoft.Office.Interop.Excel.Range

        oExcel.Visible = True
        oExcel.DisplayAlerts = False

        oBooks = oExcel.Workbooks
        oBook = oBooks.Add

        oSheets = oBook.Worksheets
        oSheet = oSheets(1)
        oSheet.Name = "Griglia"


        ' Both counts are last indexes, not sizes. A grid with 3 rows and 4 columns gives 2 and 3,
        ' so x runs over 0..2 and y over 0..3. Rows.Count includes the new-row placeholder when
        ' AllowUserToAddRows is on, so its empty cells are written too.
        intRecordcount = DataGridView_data.Rows.Count - 1
        intcolcount = DataGridView_data.Columns.Count - 1
        For x = 0 To intcolcount
            oSheet.Cells(1, x + 1) = DataGridView_data.Columns(x).HeaderText & "-" & DataGridView_data.Columns(x).Name
        Next x

        For x = 0 To intRecordcount 'alimenta la tabella EXcel con i campi della DataGrid - l'intestazione della tabella invece avviene leggendo la datatable utilizzata
            For y = 0 To intcolcount
                ' Grid row x lands on sheet row x+2 and column y on column y+1, because Excel
                ' counts from 1 and row 1 holds the headers.
                oSheet.Cells(x + 2, y + 1) = DataGridView_data.Rows(x).Cells(y).Value
            Next y
        Next x

        ' creo un nuovo foglio come SECONDO foglio

        oSheets.Add(After:=oSheets(1))
        oSheet = oSheets(2)
        oSheet.Name = "MDS"

    End Sub

End Class
