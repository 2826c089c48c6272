' Stand-in for the WinForms Chart control (System.Windows.Forms.DataVisualization.Charting.Chart), whose
' Mono assembly only throws NotImplementedException. Not a chart renderer: it keeps the series, areas,
' titles and legends the program sets, binds a DataTable/DataView/list through XValueMember and
' YValueMembers, and paints plainly: titles on top, a legend list on the right, and in each chart area
' the series as bars (Column) or lines scaled to the area, with the Y values and X labels on the axes.
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Tavolozza As Color() = {Color.SteelBlue, Color.Orange, Color.SeaGreen, Color.Firebrick,
                                                        Color.MediumPurple, Color.Goldenrod, Color.Teal, Color.Gray}

        Private _dataSource As Object
        Private _legato As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            Series = New SeriesCollection(Me)
            ChartAreas = New ChartAreaCollection(Me)
            Titles = New TitleCollection(Me)
            Legends = New LegendCollection(Me)
        End Sub

        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property ChartAreas As ChartAreaCollection
        Public ReadOnly Property Titles As TitleCollection
        Public ReadOnly Property Legends As LegendCollection

        ''' <summary>
        ''' DataTable, DataView, DataSet (first table), BindingSource or any list of rows/objects. It is
        ''' bound by DataBind, or when the chart is next painted if DataBind is not called.
        ''' </summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _legato = False
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Fills every series that names YValueMembers with one point per row of DataSource (its old
        ''' points are dropped). With no DataSource the series stay as they are.
        ''' </summary>
        Public Sub DataBind()
            _legato = True
            If _dataSource Is Nothing Then Return
            Dim righe = RigheDi(_dataSource)
            For Each s In Series
                If String.IsNullOrWhiteSpace(s.YValueMembers) Then Continue For
                Dim colonneY = s.YValueMembers.Split(","c).Select(Function(c) c.Trim()).ToArray()
                s.Points.Clear()
                For Each riga In righe
                    Dim x = If(String.IsNullOrWhiteSpace(s.XValueMember), Nothing, ValoreDi(riga, s.XValueMember.Trim()))
                    s.Points.AddXY(x, colonneY.Select(Function(c) ValoreDi(riga, c)).ToArray())
                Next
            Next
            Invalidate()
        End Sub

        ''' <summary>Axis ranges are worked out at each painting, so this only repaints.</summary>
        Public Sub ResetAutoValues()
            Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Private Shared Function RigheDi(origine As Object) As List(Of Object)
            If TypeOf origine Is DataSet Then
                Dim ds = DirectCast(origine, DataSet)
                origine = If(ds.Tables.Count > 0, CObj(ds.Tables(0)), New Object() {})
            End If
            If TypeOf origine Is DataTable Then origine = DirectCast(origine, DataTable).DefaultView
            If TypeOf origine Is IListSource Then origine = DirectCast(origine, IListSource).GetList()
            If TypeOf origine Is IEnumerable AndAlso Not TypeOf origine Is String Then
                Return DirectCast(origine, IEnumerable).Cast(Of Object)().ToList()
            End If
            Return New List(Of Object) From {origine}
        End Function

        Private Shared Function ValoreDi(riga As Object, nome As String) As Object
            If TypeOf riga Is DataRowView Then Return DirectCast(riga, DataRowView)(nome)
            If TypeOf riga Is DataRow Then Return DirectCast(riga, DataRow)(nome)
            If TypeOf riga Is IDataRecord Then Return DirectCast(riga, IDataRecord)(nome)
            Dim prop = TypeDescriptor.GetProperties(riga).Find(nome, True)
            If prop Is Nothing Then Throw New ArgumentException("Column or property '" & nome & "' not found in the data source.")
            Return prop.GetValue(riga)
        End Function

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Try
                If Not _legato AndAlso _dataSource IsNot Nothing Then DataBind()
                Disegna(g)
            Catch ex As Exception
                g.Clear(BackColor)
                TextRenderer.DrawText(g, ex.Message, Font, ClientRectangle, Color.DarkRed, TextFormatFlags.WordBreak)
            End Try
        End Sub

        Private Function ColoreDi(s As Series) As Color
            If Not s.Color.IsEmpty Then Return s.Color
            ' A series with no Color takes one of these eight colors in turn, by its position in
            ' Series. The real chart instead colors such series from its Palette setting, which
            ' this stub does not use.
            Return Tavolozza(Series.IndexOf(s) Mod Tavolozza.Length)
        End Function

        Private Sub Disegna(g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim r = ClientRectangle
            r.Inflate(-4, -4)

            ' Every title is stacked at the top, centered and in black. The real chart places and
            ' colors titles by their Docking, Alignment and ForeColor, which are ignored here.
            For Each t In Titles
                If String.IsNullOrEmpty(t.Text) Then Continue For
                Dim f = If(t.Font, Font)
                Dim h = CInt(Math.Ceiling(g.MeasureString(t.Text, f, r.Width).Height))
                Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(t.Text, f, Brushes.Black, New RectangleF(r.X, r.Y, r.Width, h), fmt)
                End Using
                r.Y += h
                r.Height -= h
            Next

            ' Only whether any legend exists is checked. All series are then listed on the right,
            ' whatever the legends' docking or each series' IsVisibleInLegend setting. The real
            ' chart honors both of these.
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                Dim riga = Font.Height + 2
                Dim larg = CInt(Series.Max(Function(s) g.MeasureString(s.Name, Font).Width)) + 22
                Dim y0 = r.Y + Math.Max(0, (r.Height - riga * Series.Count) \ 2)
                Dim x0 = r.Right - larg
                For i = 0 To Series.Count - 1
                    Dim y = y0 + i * riga
                    Using b As New SolidBrush(ColoreDi(Series(i)))
                        g.FillRectangle(b, x0, y + (riga - 10) \ 2, 12, 10)
                    End Using
                    g.DrawString(Series(i).Name, Font, Brushes.Black, x0 + 16, y)
                Next
                r.Width -= larg + 6
            End If

            If ChartAreas.Count = 0 OrElse r.Width < 20 OrElse r.Height < 20 Then Return
            Dim altezza = r.Height \ ChartAreas.Count
            For i = 0 To ChartAreas.Count - 1
                Dim area = ChartAreas(i)
                Dim prima = (i = 0)
                Dim serie = Series.Where(Function(s) s.ChartArea = area.Name OrElse
                                             (prima AndAlso ChartAreas.Cerca(s.ChartArea) Is Nothing)).ToList()
                DisegnaArea(g, area, serie, New Rectangle(r.X, r.Y + i * altezza, r.Width, altezza))
            Next
        End Sub

        ''' <summary>A round step (1, 2 or 5 times a power of ten) near span / parts.</summary>
        Private Shared Function PassoTondo(ampiezza As Double, parti As Integer) As Double
            Dim grezzo = ampiezza / parti
            If grezzo <= 0 OrElse Double.IsNaN(grezzo) OrElse Double.IsInfinity(grezzo) Then Return 1
            Dim pot = Math.Pow(10, Math.Floor(Math.Log10(grezzo)))
            Dim m = grezzo / pot
            Return pot * If(m <= 1, 1, If(m <= 2, 2, If(m <= 5, 5, 10)))
        End Function

        Private Shared Function Formatta(v As Double, formato As String) As String
            If Math.Abs(v) < 0.0000000001 Then v = 0
            If String.IsNullOrEmpty(formato) Then Return v.ToString("#,##0.##")
            Try
                Return v.ToString(formato)
            Catch ex As FormatException
                Return v.ToString("#,##0.##")
            End Try
        End Function

        Private Shared Function PennaGriglia(gr As Grid) As Pen
            If Not gr.Enabled OrElse gr.LineDashStyle = ChartDashStyle.NotSet Then Return Nothing
            ' Every enabled grid is drawn with a thin solid Gainsboro pen, whatever dash style is
            ' set. The real chart draws grid lines with the grid's own LineColor, LineWidth and
            ' LineDashStyle.
            Return New Pen(Color.Gainsboro)
        End Function

        Private Sub DisegnaArea(g As Graphics, area As ChartArea, serie As List(Of Series), r As Rectangle)
            If Not area.BackColor.IsEmpty Then
                Using b As New SolidBrush(area.BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Dim conPunti = serie.Where(Function(s) s.Points.Count > 0).ToList()
            Dim ax = area.AxisX, ay = area.AxisY

            ' X placed by order (categories) when there are bars or when X were given as text.
            Dim perOrdine = conPunti.Any(Function(s) s.ChartType = SeriesChartType.Column) OrElse
                            conPunti.All(Function(s) s.Points.All(Function(p) p.XValue = 0))
            Dim nCat = If(conPunti.Count = 0, 0, conPunti.Max(Function(s) s.Points.Count))
            Dim xDate = conPunti.Any(Function(s) s.XIsDate)

            ' Y range: the data with zero, rounded, unless Minimum/Maximum are set.
            Dim yVal = conPunti.SelectMany(Function(s) s.Points.Select(Function(p) p.YValues(0))).ToList()
            Dim yMin = If(yVal.Count = 0, 0, Math.Min(0, yVal.Min()))
            Dim yMax = If(yVal.Count = 0, 1, Math.Max(0, yVal.Max()))
            If yMax <= yMin Then yMax = yMin + 1
            Dim passoY = If(ay.Interval > 0, ay.Interval, PassoTondo(yMax - yMin, 5))
            If Double.IsNaN(ay.Minimum) Then yMin = Math.Floor(yMin / passoY) * passoY Else yMin = ay.Minimum
            If Double.IsNaN(ay.Maximum) Then yMax = Math.Ceiling(yMax / passoY) * passoY Else yMax = ay.Maximum
            If yMax <= yMin Then yMax = yMin + passoY
            If ay.Interval <= 0 AndAlso Not (Double.IsNaN(ay.Minimum) AndAlso Double.IsNaN(ay.Maximum)) Then passoY = PassoTondo(yMax - yMin, 5)
            Dim passiY = Math.Min(50, CInt(Math.Floor((yMax - yMin) / passoY + 0.000001)))

            ' X range when placed by value.
            Dim xVal = conPunti.SelectMany(Function(s) s.Points.Select(Function(p) p.XValue)).ToList()
            Dim xMin = If(Double.IsNaN(ax.Minimum), If(xVal.Count = 0, 0, xVal.Min()), ax.Minimum)
            Dim xMax = If(Double.IsNaN(ax.Maximum), If(xVal.Count = 0, 1, xVal.Max()), ax.Maximum)
            If xMax <= xMin Then xMax = xMin + 1

            ' Margins for the labels and axis titles.
            Dim fY = If(ay.LabelStyle.Font, Font), fX = If(ax.LabelStyle.Font, Font)
            Dim etichetteY = Enumerable.Range(0, passiY + 1).Select(Function(k) Formatta(yMin + k * passoY, ay.LabelStyle.Format)).ToList()
            Dim sinistra = 6, sotto = 6
            If ay.LabelStyle.Enabled Then sinistra += CInt(etichetteY.Max(Function(t) g.MeasureString(t, fY).Width))
            If ax.LabelStyle.Enabled Then sotto += fX.Height
            Dim fTx = If(ax.TitleFont, Font), fTy = If(ay.TitleFont, Font)
            If Not String.IsNullOrEmpty(ax.Title) Then sotto += fTx.Height
            If Not String.IsNullOrEmpty(ay.Title) Then sinistra += fTy.Height
            Dim piano = New Rectangle(r.X + sinistra, r.Y + 6, r.Width - sinistra - 10, r.Height - 6 - sotto)
            If piano.Width < 10 OrElse piano.Height < 10 Then Return

            Dim pixY = Function(v As Double) CSng(piano.Bottom - (v - yMin) / (yMax - yMin) * piano.Height)
            Dim larghezzaCat = If(nCat > 0, piano.Width / nCat, piano.Width)
            Dim pixX = Function(p As DataPoint, i As Integer) CSng(If(perOrdine, piano.Left + larghezzaCat * (i + 0.5),
                                                                 piano.Left + (p.XValue - xMin) / (xMax - xMin) * piano.Width))

            ' Y axis: grid, ticks, labels.
            Using pg = PennaGriglia(ay.MajorGrid)
                For k = 0 To passiY
                    Dim y = pixY(yMin + k * passoY)
                    If pg IsNot Nothing Then g.DrawLine(pg, piano.Left, y, piano.Right, y)
                    If ay.MajorTickMark.Enabled Then g.DrawLine(Pens.Black, piano.Left - 4, y, piano.Left, y)
                    If ay.LabelStyle.Enabled Then
                        Dim w = g.MeasureString(etichetteY(k), fY).Width
                        g.DrawString(etichetteY(k), fY, Brushes.Black, piano.Left - 4 - w, y - fY.Height / 2.0F)
                    End If
                Next
            End Using

            ' X axis: one label per category (every Interval-th), or by value with a round step.
            Dim tacche As New List(Of Tuple(Of Single, String))
            If perOrdine Then
                Dim ogni = Math.Max(1, CInt(If(ax.Interval > 0, ax.Interval, 1)))
                For i = 0 To nCat - 1 Step ogni
                    Dim idx = i
                    Dim sp = conPunti.Where(Function(s) s.Points.Count > idx).First()
                    Dim p = sp.Points(idx)
                    Dim testo = If(Not String.IsNullOrEmpty(p.AxisLabel), p.AxisLabel,
                                   If(p.XValue = 0, (idx + 1).ToString(), EtichettaX(p.XValue, sp.XIsDate, ax.LabelStyle.Format)))
                    tacche.Add(Tuple.Create(pixX(p, i), testo))
                Next
            ElseIf conPunti.Count > 0 Then
                Dim passoX = If(ax.Interval > 0, ax.Interval, PassoTondo(xMax - xMin, 5))
                If (xMax - xMin) / passoX > 50 Then passoX = PassoTondo(xMax - xMin, 50)
                Dim v = Math.Ceiling(xMin / passoX - 0.000001) * passoX
                While v <= xMax + passoX * 0.000001
                    tacche.Add(Tuple.Create(CSng(piano.Left + (v - xMin) / (xMax - xMin) * piano.Width), EtichettaX(v, xDate, ax.LabelStyle.Format)))
                    v += passoX
                End While
            End If
            Dim fineUltima = Single.MinValue
            Using pg = PennaGriglia(ax.MajorGrid)
                For Each tc In tacche
                    If pg IsNot Nothing Then g.DrawLine(pg, tc.Item1, piano.Top, tc.Item1, piano.Bottom)
                    If ax.MajorTickMark.Enabled Then g.DrawLine(Pens.Black, tc.Item1, piano.Bottom, tc.Item1, piano.Bottom + 4)
                    If ax.LabelStyle.Enabled Then
                        Dim w = g.MeasureString(tc.Item2, fX).Width
                        Dim x0 = tc.Item1 - w / 2
                        If x0 > fineUltima Then
                            g.DrawString(tc.Item2, fX, Brushes.Black, x0, piano.Bottom + 5)
                            fineUltima = x0 + w + 2
                        End If
                    End If
                Next
            End Using

            ' Axis titles.
            If Not String.IsNullOrEmpty(ax.Title) Then
                Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(ax.Title, fTx, Brushes.Black, New RectangleF(piano.Left, r.Bottom - fTx.Height, piano.Width, fTx.Height), fmt)
                End Using
            End If
            If Not String.IsNullOrEmpty(ay.Title) Then
                Dim stato = g.Save()
                g.TranslateTransform(r.X, piano.Top + piano.Height / 2.0F)
                g.RotateTransform(-90)
                Using fmt As New StringFormat With {.Alignment = StringAlignment.Center}
                    g.DrawString(ay.Title, fTy, Brushes.Black, New RectangleF(-piano.Height / 2.0F, 0, piano.Height, fTy.Height), fmt)
                End Using
                g.Restore(stato)
            End If

            ' Series: bars side by side within each category, then lines on top.
            Dim colonne = conPunti.Where(Function(s) s.ChartType = SeriesChartType.Column).ToList()
            Dim stato2 = g.Save()
            g.SetClip(Rectangle.Inflate(piano, 1, 1))
            Dim base = pixY(Math.Min(Math.Max(0, yMin), yMax))
            ' Only Column and Line series are painted. A series of any other ChartType, such as
            ' Pie or Area, which the real chart renders, leaves nothing in the plot. Its points
            ' still count toward the axis ranges above, because conPunti includes them.
            For c = 0 To colonne.Count - 1
                Dim s = colonne(c)
                Dim larghezzaBarra = CSng(larghezzaCat * 0.8 / colonne.Count)
                Using b As New SolidBrush(ColoreDi(s)), bordo As New Pen(s.BorderColor, Math.Max(1, s.BorderWidth))
                    For i = 0 To s.Points.Count - 1
                        Dim x0 = CSng(piano.Left + larghezzaCat * (i + 0.1) + larghezzaBarra * c)
                        Dim y = pixY(s.Points(i).YValues(0))
                        Dim rett = New RectangleF(x0, Math.Min(y, base), larghezzaBarra, Math.Abs(base - y))
                        g.FillRectangle(b, rett)
                        If Not s.BorderColor.IsEmpty AndAlso s.BorderWidth > 0 Then g.DrawRectangle(bordo, rett.X, rett.Y, rett.Width, rett.Height)
                    Next
                End Using
            Next
            For Each s In conPunti.Where(Function(x) x.ChartType = SeriesChartType.Line)
                ' Only the first Y value of each point is used, for both the lines and the Y
                ' range.
                Dim punti = s.Points.Select(Function(p, i) New PointF(pixX(p, i), pixY(p.YValues(0)))).ToArray()
                Using pn As New Pen(ColoreDi(s), Math.Max(1, s.BorderWidth)), b As New SolidBrush(ColoreDi(s))
                    If punti.Length > 1 Then g.DrawLines(pn, punti)
                    Dim d = Math.Max(4, s.BorderWidth + 2)
                    If punti.Length = 1 Then g.FillEllipse(b, punti(0).X - d / 2.0F, punti(0).Y - d / 2.0F, d, d)
                End Using
            Next
            g.Restore(stato2)

            g.DrawLine(Pens.Black, piano.Left, piano.Top, piano.Left, piano.Bottom)
            g.DrawLine(Pens.Black, piano.Left, piano.Bottom, piano.Right, piano.Bottom)
        End Sub

        Private Shared Function EtichettaX(v As Double, comeData As Boolean, formato As String) As String
            If comeData Then
                Dim d = DateTime.FromOADate(v)
                Return If(String.IsNullOrEmpty(formato), d.ToShortDateString(), d.ToString(formato))
            End If
            If String.IsNullOrEmpty(formato) Then Return Math.Round(v, 10).ToString("G")
            Return Formatta(v, formato)
        End Function

#End Region

    End Class

End Namespace
