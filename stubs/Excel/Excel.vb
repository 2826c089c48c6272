' Stand-in for Microsoft.Office.Interop.Excel (Excel driven over COM), which can't be had here: no
' Excel, no COM. Only the members the program calls. Workbooks live in ClosedXML, so what the program
' writes is saved as a real .xlsx file (also when the name ends in .xls) and what it reads comes from
' one. Mono's CreateObject("Excel.Application") finds Application by its ProgId among the program's
' assemblies.
Imports System.IO
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Friend ActiveWorkbook As Workbook

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks
        ''' <summary>There is no window to show: kept only.</summary>
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook?.ActiveSheet
            End Get
        End Property

        ''' <summary>Closes every workbook without saving, as Excel does once its alerts are answered.</summary>
        Public Sub Quit()
            Workbooks.ChiudiTutti()
            ActiveWorkbook = Nothing
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Private ReadOnly _aperte As New List(Of Workbook)

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>A new workbook with one sheet, Foglio1.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim xl As New XLWorkbook()
            xl.Worksheets.Add("Foglio1")
            Return Registra(New Workbook(_app, xl, Nothing))
        End Function

        ''' <summary>An .xlsx file, whatever its extension; the file is read whole and not kept open.</summary>
        Public Function Open(Filename As String) As Workbook
            Return Registra(New Workbook(_app, New XLWorkbook(New MemoryStream(File.ReadAllBytes(Filename))), Filename))
        End Function

        Private Function Registra(wb As Workbook) As Workbook
            _aperte.Add(wb)
            _app.ActiveWorkbook = wb
            Return wb
        End Function

        Friend Sub ChiudiTutti()
            For Each wb As Workbook In _aperte
                wb.Chiudi()
            Next
            _aperte.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly _app As Application
        Private _xl As XLWorkbook
        Private _percorso As String
        Friend Attivo As IXLWorksheet

        Friend Sub New(app As Application, xl As XLWorkbook, percorso As String)
            _app = app
            _xl = xl
            _percorso = percorso
            Attivo = xl.Worksheets.First()
            Worksheets = New Sheets(Me)
        End Sub

        Friend ReadOnly Property XL As XLWorkbook
            Get
                If _xl Is Nothing Then Throw New InvalidOperationException("La cartella di lavoro è stata chiusa.")
                Return _xl
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets

        Friend ReadOnly Property ActiveSheet As Worksheet
            Get
                Return New Worksheet(Me, Attivo)
            End Get
        End Property

        Public Sub Activate()
            _app.ActiveWorkbook = Me
        End Sub

        ''' <summary>Saves to the file it was opened from or last saved as.</summary>
        Public Sub Save()
            If _percorso Is Nothing Then Throw New InvalidOperationException("La cartella di lavoro non è mai stata salvata: usare SaveAs.")
            SaveAs(_percorso)
        End Sub

        ''' <summary>Always the .xlsx format, whatever the extension.</summary>
        Public Sub SaveAs(Filename As Object)
            Dim percorso As String = CStr(Filename)
            ' Not disposed: ClosedXML goes back to the last stream it saved to when it saves again.
            Dim ms As New MemoryStream()
            XL.SaveAs(ms)
            File.WriteAllBytes(percorso, ms.ToArray())
            _percorso = percorso
        End Sub

        Friend Sub Chiudi()
            _xl?.Dispose()
            _xl = Nothing
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _wb As Workbook

        Friend Sub New(wb As Workbook)
            _wb = wb
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _wb.XL.Worksheets.Count
            End Get
        End Property

        ''' <summary>By position (from 1) or by name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then Return New Worksheet(_wb, _wb.XL.Worksheet(CStr(Index)))
                Return New Worksheet(_wb, _wb.XL.Worksheet(Convert.ToInt32(Index)))
            End Get
        End Property

        ''' <summary>
        ''' A new sheet FoglioN (the first free N) before Before, after After, or else before the active
        ''' sheet; it becomes the active sheet.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            Dim posizione As Integer
            If TypeOf After Is Worksheet Then
                posizione = DirectCast(After, Worksheet).XL.Position + 1
            ElseIf TypeOf Before Is Worksheet Then
                posizione = DirectCast(Before, Worksheet).XL.Position
            Else
                posizione = _wb.Attivo.Position
            End If
            Dim n As Integer = 1
            Dim esistente As IXLWorksheet = Nothing
            While _wb.XL.Worksheets.TryGetWorksheet("Foglio" & n.ToString(), esistente)
                n += 1
            End While
            _wb.Attivo = _wb.XL.Worksheets.Add("Foglio" & n.ToString(), posizione)
            Return New Worksheet(_wb, _wb.Attivo)
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly _wb As Workbook
        Friend ReadOnly XL As IXLWorksheet

        Friend Sub New(wb As Workbook, xl As IXLWorksheet)
            _wb = wb
            Me.XL = xl
        End Sub

        Public Property Name As String
            Get
                Return XL.Name
            End Get
            Set(value As String)
                XL.Name = value
            End Set
        End Property

        Public Sub Activate()
            _wb.Attivo = XL
            _wb.Activate()
        End Sub

        ''' <summary>Every cell of the sheet.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(XL, 1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber)
            End Get
        End Property

        ''' <summary>
        ''' "A1", "A1:C3" (also "A1:B1:C1", taken as the block that holds them all), or two corners,
        ''' each an address or a Range.
        ''' </summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim angoli As New List(Of IXLAddress)
                For Each c As Object In {Cell1, Cell2}
                    If c Is Nothing Then Continue For
                    If TypeOf c Is Range Then
                        Dim r As Range = DirectCast(c, Range)
                        angoli.Add(XL.Cell(r.Riga1, r.Col1).Address)
                        angoli.Add(XL.Cell(r.Riga2, r.Col2).Address)
                    Else
                        For Each parte As String In CStr(c).Split(":"c)
                            angoli.Add(XL.Cell(parte.Trim().Replace("$", "")).Address)
                        Next
                    End If
                Next
                Return New Range(XL, angoli.Min(Function(a) a.RowNumber), angoli.Min(Function(a) a.ColumnNumber),
                                 angoli.Max(Function(a) a.RowNumber), angoli.Max(Function(a) a.ColumnNumber))
            End Get
        End Property
    End Class

    ''' <summary>A block of cells of a sheet, rows and columns from 1.</summary>
    Public Class Range
        Private ReadOnly _ws As IXLWorksheet
        Friend ReadOnly Riga1, Col1, Riga2, Col2 As Integer

        Friend Sub New(ws As IXLWorksheet, riga1 As Integer, col1 As Integer, riga2 As Integer, col2 As Integer)
            _ws = ws
            Me.Riga1 = riga1
            Me.Col1 = col1
            Me.Riga2 = riga2
            Me.Col2 = col2
        End Sub

        Private ReadOnly Property XL As IXLRange
            Get
                Return _ws.Range(Riga1, Col1, Riga2, Col2)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' The cell at (row, column) counted from this block's first cell; with the row alone, the
        ''' n-th cell of the block going across the rows. Setting it sets that cell's value.
        ''' </summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Return Cella(RowIndex, ColumnIndex)
            End Get
            Set(value As Object)
                Cella(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        Private Function Cella(RowIndex As Object, ColumnIndex As Object) As Range
            Dim r, c As Integer
            If ColumnIndex Is Nothing Then
                Dim n As Integer = Convert.ToInt32(RowIndex) - 1
                Dim larghezza As Integer = Col2 - Col1 + 1
                r = Riga1 + n \ larghezza
                c = Col1 + n Mod larghezza
            Else
                r = Riga1 + Convert.ToInt32(RowIndex) - 1
                c = Col1 + Convert.ToInt32(ColumnIndex) - 1
            End If
            Return New Range(_ws, r, c, r, c)
        End Function

        ''' <summary>
        ''' One cell: its value (Nothing when empty, Double for numbers). More cells: an Object(,) from
        ''' (1, 1). Setting a value fills every cell; setting an array fills the cells it covers.
        ''' </summary>
        Public Property Value As Object
            Get
                If Riga1 = Riga2 AndAlso Col1 = Col2 Then Return DaCella(_ws.Cell(Riga1, Col1).Value)
                Dim valori As Array = Array.CreateInstance(GetType(Object), {Riga2 - Riga1 + 1, Col2 - Col1 + 1}, {1, 1})
                For r As Integer = Riga1 To Riga2
                    For c As Integer = Col1 To Col2
                        valori.SetValue(DaCella(_ws.Cell(r, c).Value), r - Riga1 + 1, c - Col1 + 1)
                    Next
                Next
                Return valori
            End Get
            Set(value As Object)
                Dim matrice As Array = TryCast(value, Array)
                For r As Integer = Riga1 To Riga2
                    For c As Integer = Col1 To Col2
                        Dim v As Object = value
                        If matrice IsNot Nothing AndAlso matrice.Rank = 2 Then
                            Dim i As Integer = matrice.GetLowerBound(0) + r - Riga1, j As Integer = matrice.GetLowerBound(1) + c - Col1
                            v = If(i <= matrice.GetUpperBound(0) AndAlso j <= matrice.GetUpperBound(1), matrice.GetValue(i, j), Nothing)
                        End If
                        _ws.Cell(r, c).Value = VersoCella(v)
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Friend ReadOnly Property Stile As IXLStyle
            Get
                Return XL.Style
            End Get
        End Property

        Friend ReadOnly Property PrimaCella As IXLCell
            Get
                Return _ws.Cell(Riga1, Col1)
            End Get
        End Property

        ''' <summary>In characters, as Excel counts it; sets every column of the block.</summary>
        Public Property ColumnWidth As Object
            Get
                Return _ws.Column(Col1).Width
            End Get
            Set(value As Object)
                For c As Integer = Col1 To Col2
                    _ws.Column(c).Width = Convert.ToDouble(value)
                Next
            End Set
        End Property

        Public Property NumberFormat As Object
            Get
                Return PrimaCella.Style.NumberFormat.Format
            End Get
            Set(value As Object)
                Stile.NumberFormat.Format = CStr(value)
            End Set
        End Property

        Private Shared Function DaCella(v As XLCellValue) As Object
            Select Case v.Type
                Case XLDataType.Blank : Return Nothing
                Case XLDataType.Boolean : Return v.GetBoolean()
                Case XLDataType.Number : Return v.GetNumber()
                Case XLDataType.Text : Return v.GetText()
                Case XLDataType.DateTime : Return v.GetDateTime()
                Case XLDataType.TimeSpan : Return v.GetTimeSpan().TotalDays
            End Select
            Return v.ToString()
        End Function

        ''' <summary>Strings stay text; numbers, dates and Booleans keep their kind; Nothing or DBNull empties the cell.</summary>
        Private Shared Function VersoCella(v As Object) As XLCellValue
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return Blank.Value
            Return XLCellValue.FromObject(v, Globalization.CultureInfo.CurrentCulture)
        End Function
    End Class

    Public Class Font
        Private ReadOnly _range As Range

        Friend Sub New(range As Range)
            _range = range
        End Sub

        Public Property Bold As Object
            Get
                Return _range.PrimaCella.Style.Font.Bold
            End Get
            Set(value As Object)
                _range.Stile.Font.Bold = Convert.ToBoolean(value)
            End Set
        End Property
    End Class

End Namespace
