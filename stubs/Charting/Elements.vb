' Stand-in for System.Windows.Forms.DataVisualization.Charting (the WinForms Chart control): the chart
' elements (series, points, chart areas, axes, titles, legends), their collections and the enums the
' program sets. Mono's own assembly only throws NotImplementedException. Settings the plain painter in
' Chart.vb does not use (3D, gradients, hatching, smart labels, markers, custom properties) are kept
' only so the program's code can set them.
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line
        Column
    End Enum

    Public Enum ChartValueType
        Auto
        [Double]
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Solid
    End Enum

    Public Enum AxisArrowStyle
        None
        SharpTriangle
    End Enum

    Public Enum GradientStyle
        None
        LeftRight
    End Enum

    Public Enum ChartHatchStyle
        None
        BackwardDiagonal
    End Enum

    ''' <summary>An element of a chart found by name in its collection.</summary>
    Public MustInherit Class ChartNamedElement
        Public Property Name As String = ""
        Friend Property Chart As Chart
    End Class

    ''' <summary>
    ''' Collection of named chart elements: an element added without a name gets prefix + number, a
    ''' name already present is refused, and Item(name) throws for a missing name.
    ''' </summary>
    Public MustInherit Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Private ReadOnly _chart As Chart
        Private ReadOnly _prefisso As String

        Friend Sub New(chart As Chart, prefisso As String)
            _chart = chart
            _prefisso = prefisso
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Dim trovato = Cerca(name)
                If trovato Is Nothing Then
                    Throw New ArgumentException("A chart element with the name '" & name & "' could not be found in the '" & Me.GetType().Name & "'.")
                End If
                Return trovato
            End Get
        End Property

        Friend Function Cerca(name As String) As T
            Return Me.FirstOrDefault(Function(x) String.Equals(x.Name, name, StringComparison.Ordinal))
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            If item Is Nothing Then Throw New ArgumentNullException(NameOf(item))
            If String.IsNullOrEmpty(item.Name) Then
                Dim n = Count + 1
                While Cerca(_prefisso & n) IsNot Nothing
                    n += 1
                End While
                item.Name = _prefisso & n
            ElseIf Cerca(item.Name) IsNot Nothing Then
                Throw New ArgumentException("A chart element with the name '" & item.Name & "' already exists in the '" & Me.GetType().Name & "'.")
            End If
            item.Chart = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            item.Chart = _chart
            MyBase.SetItem(index, item)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _chart.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _chart.Invalidate()
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits ChartNamedElementCollection(Of Series)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Series")
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ChartNamedElementCollection(Of ChartArea)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "ChartArea")
        End Sub
    End Class

    Public Class TitleCollection
        Inherits ChartNamedElementCollection(Of Title)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Title")
        End Sub
    End Class

    Public Class LegendCollection
        Inherits ChartNamedElementCollection(Of Legend)
        Friend Sub New(chart As Chart)
            MyBase.New(chart, "Legend")
        End Sub
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        ''' <summary>Nothing: the chart's own font.</summary>
        Public Property Font As Font
    End Class

    ''' <summary>A legend: the chart lists every series in it.</summary>
    Public Class Legend
        Inherits ChartNamedElement
    End Class

    Public Class ChartArea3DStyle
        Public Property Inclination As Integer
        Public Property IsRightAngleAxes As Boolean = True
        Public Property Perspective As Integer
        Public Property Rotation As Integer
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
        ''' <summary>Empty: the chart's background shows through.</summary>
        Public Property BackColor As Color = Color.Empty
        Public Property BackGradientStyle As GradientStyle
        Public Property BackHatchStyle As ChartHatchStyle
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
        ''' <summary>Nothing: the chart's own font.</summary>
        Public Property Font As Font
        ''' <summary>A .NET format string for the axis values, e.g. "'€' #,0.00".</summary>
        Public Property Format As String = ""
    End Class

    ''' <summary>Grid lines of an axis; LineDashStyle NotSet draws none.</summary>
    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    ''' <summary>
    ''' An axis. Minimum and Maximum are NaN until set (then the painter scales to the data); Interval 0
    ''' lets the painter choose the step.
    ''' </summary>
    Public Class Axis
        Public Property ArrowStyle As AxisArrowStyle
        Public Property Interval As Double
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public Property Maximum As Double = Double.NaN
        Public Property Minimum As Double = Double.NaN
        Public Property Title As String = ""
        ''' <summary>Nothing: the chart's own font.</summary>
        Public Property TitleFont As Font
    End Class

    Public Class SmartLabelStyle
        Public Property IsMarkerOverlappingAllowed As Boolean
        Public Property IsOverlappedHidden As Boolean = True
        Public Property MaxMovingDistance As Double = 30
    End Class

    ''' <summary>
    ''' One point: X as a number (dates as OLE Automation dates), its Y values and, when X was given as
    ''' text, that text as the axis label.
    ''' </summary>
    Public Class DataPoint
        Friend XValue As Double
        Friend YValues As Double()
        Friend AxisLabel As String = ""

        Friend Sub New()
        End Sub
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Private ReadOnly _serie As Series

        Friend Sub New(serie As Series)
            _serie = serie
        End Sub

        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Return AddXY(CObj(xValue), CObj(yValue))
        End Function

        ''' <summary>
        ''' Adds a point: a date X is kept as an OLE Automation date, a text X becomes the point's label
        ''' (its X stays 0, so the painter places points by their order). Returns the point's index.
        ''' </summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim p As New DataPoint()
            If TypeOf xValue Is DateTime Then
                p.XValue = DirectCast(xValue, DateTime).ToOADate()
                _serie.XIsDate = True
            ElseIf TypeOf xValue Is String Then
                p.AxisLabel = DirectCast(xValue, String)
            ElseIf xValue IsNot Nothing AndAlso Not TypeOf xValue Is DBNull Then
                p.XValue = Convert.ToDouble(xValue, Globalization.CultureInfo.CurrentCulture)
            End If
            Dim n = Math.Max(_serie.YValuesPerPoint, If(yValue Is Nothing, 0, yValue.Length))
            p.YValues = New Double(Math.Max(n, 1) - 1) {}
            If yValue IsNot Nothing Then
                For i = 0 To yValue.Length - 1
                    If yValue(i) IsNot Nothing AndAlso Not TypeOf yValue(i) Is DBNull Then
                        p.YValues(i) = Convert.ToDouble(yValue(i), Globalization.CultureInfo.CurrentCulture)
                    End If
                Next
            End If
            Add(p)
            Return Count - 1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            _serie.Chart?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _serie.XIsDate = False
            _serie.Chart?.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A data series. Drawn as bars (Column, the default) or as a line in the chart area named by
    ''' ChartArea (the first area when no area has that name) and listed in the legend.
    ''' </summary>
    Public Class Series
        Inherits ChartNamedElement

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub

        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Legend As String = ""
        Public ReadOnly Property Points As DataPointCollection
        Public ReadOnly Property SmartLabelStyle As New SmartLabelStyle
        ''' <summary>Column of the data source that gives X (see Chart.DataBind).</summary>
        Public Property XValueMember As String = ""
        ''' <summary>Column(s) of the data source, comma separated, that give the Y values.</summary>
        Public Property YValueMembers As String = ""
        Public Property YValuesPerPoint As Integer = 1
        Public Property YValueType As ChartValueType
        ''' <summary>Empty: a colour of the chart's own palette.</summary>
        Public Property Color As Color = Color.Empty
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public Property CustomProperties As String = ""
        Public Property LabelBorderWidth As Integer = 1
        Public Property MarkerBorderColor As Color = Color.Empty
        Public Property MarkerBorderWidth As Integer = 1

        ''' <summary>True once a point was added with a date X: axis labels are then shown as dates.</summary>
        Friend XIsDate As Boolean
    End Class

End Namespace
