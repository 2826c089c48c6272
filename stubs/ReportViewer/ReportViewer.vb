' Stand-in for Microsoft.Reporting.WinForms.ReportViewer (Microsoft ReportViewer for WinForms, which
' can't be had on Mono or from NuGet here). After RefreshReport it shows the pages of the plain layout
' (ReportLayout.vb): the report's name, its parameters and the rows of each data source. Its toolbar
' prints (PrintDialog) and saves the PDF that LocalReport.Render("PDF") gives.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits UserControl

        Private ReadOnly _barra As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
        Private ReadOnly _stampa As New ToolStripButton("Stampa...")
        Private ReadOnly _pdf As New ToolStripButton("Esporta PDF...")
        Private ReadOnly _info As New ToolStripLabel()
        Private ReadOnly _vista As New VistaPagine(Me)
        Private _printerSettings As PrinterSettings
        Private _pagine As List(Of ReportPage)
        Private _setup As PageSetup
        Private _errore As Exception
        Private _daElaborare As Boolean
        Private _zoomPercent As Integer = 100
        Private _zoomMode As ZoomMode = ZoomMode.Percent
        Private _displayMode As DisplayMode = DisplayMode.Normal

        Public Event RenderingComplete As EventHandler(Of RenderingCompleteEventArgs)

        Public Sub New()
            ' Only print and PDF export are on this toolbar, while the real viewer's toolbar also
            ' offers page navigation, zoom, search, refresh and export to other formats.
            _barra.Items.AddRange(New ToolStripItem() {_stampa, _pdf, New ToolStripSeparator(), _info})
            AddHandler _stampa.Click, AddressOf Stampa
            AddHandler _pdf.Click, AddressOf SalvaPdf
            _vista.Dock = DockStyle.Fill
            Controls.Add(_vista)
            Controls.Add(_barra)
            Size = New Size(400, 250)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property LocalReport As New LocalReport

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ServerReport As New ServerReport

        ''' <summary>
        ''' Only stored: this viewer shows no document map, while in the real viewer this property
        ''' sets the width of the document map pane.
        ''' </summary>
        Public Property DocumentMapWidth As Integer

        Public Property ZoomMode As ZoomMode
            Get
                Return _zoomMode
            End Get
            Set(value As ZoomMode)
                _zoomMode = value
                _vista.Aggiorna()
            End Set
        End Property

        Public Property ZoomPercent As Integer
            Get
                Return _zoomPercent
            End Get
            Set(value As Integer)
                _zoomPercent = Math.Max(10, value)
                _vista.Aggiorna()
            End Set
        End Property

        ''' <summary>Printer, copies and orientation for PrintDialog; Landscape also turns the laid-out pages.</summary>
        Public Property PrinterSettings As PrinterSettings
            Get
                If _printerSettings Is Nothing Then _printerSettings = New PrinterSettings()
                Return _printerSettings
            End Get
            Set(value As PrinterSettings)
                _printerSettings = value
            End Set
        End Property

        ''' <summary>Both modes show the laid-out pages: the mode is only kept.</summary>
        Public Sub SetDisplayMode(mode As DisplayMode)
            _displayMode = mode
        End Sub

        ''' <summary>
        ''' The report is laid out again once the control has a window, after the caller's code has run,
        ''' and then RenderingComplete is raised, as the real viewer does in the background.
        ''' </summary>
        Public Sub RefreshReport()
            _daElaborare = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf Elabora))
        End Sub

        Public Sub Clear()
            _daElaborare = False
            _pagine = Nothing
            _errore = Nothing
            _vista.Aggiorna()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _daElaborare Then BeginInvoke(New MethodInvoker(AddressOf Elabora))
        End Sub

        Private ReadOnly Property Orizzontale As Boolean
            Get
                If _printerSettings Is Nothing Then Return False
                Try
                    Return _printerSettings.DefaultPageSettings.Landscape
                Catch ex As InvalidPrinterException
                    ' With no printer installed the page settings can't be read: the pages stay upright.
                    Return False
                End Try
            End Get
        End Property

        Private Sub Elabora()
            If Not _daElaborare OrElse IsDisposed Then Return
            _daElaborare = False
            _errore = Nothing
            Try
                LocalReport.Landscape = Orizzontale
                _setup = PageSetup.FromDeviceInfo(Nothing, Orizzontale)
                _pagine = ReportLayout.Build(LocalReport, _setup)
            Catch ex As Exception
                _pagine = Nothing
                _errore = ex
            End Try
            _vista.Aggiorna()
            ' The warnings passed here are always an empty array, while the real viewer passes the
            ' warnings raised while processing the report.
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs(_errore, New Warning() {}))
        End Sub

        ''' <summary>Asks for the printer, then prints every page of the report as laid out now.</summary>
        Public Function PrintDialog() As DialogResult
            LocalReport.Landscape = Orizzontale
            Dim setup As PageSetup = PageSetup.FromDeviceInfo(Nothing, Orizzontale)
            Dim pagine As List(Of ReportPage) = ReportLayout.Build(LocalReport, setup)
            Using doc As New PrintDocument(), dlg As New System.Windows.Forms.PrintDialog()
                doc.DocumentName = LocalReport.DisplayName
                doc.PrinterSettings = PrinterSettings
                doc.DefaultPageSettings.Landscape = Orizzontale
                doc.PrinterSettings.MinimumPage = 1
                doc.PrinterSettings.MaximumPage = pagine.Count
                doc.PrinterSettings.FromPage = 1
                doc.PrinterSettings.ToPage = pagine.Count
                dlg.Document = doc
                dlg.UseEXDialog = True
                dlg.AllowSomePages = True
                Dim esito As DialogResult = dlg.ShowDialog(Me)
                If esito <> DialogResult.OK Then Return esito
                Dim indice As Integer = 0, ultima As Integer = pagine.Count - 1
                If doc.PrinterSettings.PrintRange = PrintRange.SomePages Then
                    indice = Math.Max(0, doc.PrinterSettings.FromPage - 1)
                    ultima = Math.Min(pagine.Count - 1, doc.PrinterSettings.ToPage - 1)
                End If
                AddHandler doc.PrintPage,
                    Sub(s As Object, ev As PrintPageEventArgs)
                        ' Margins of the layout are inside the page; the printer's hard margins are taken off.
                        ' Printer units are hundredths of an inch.
                        ev.Graphics.PageUnit = GraphicsUnit.Display
                        ev.Graphics.TranslateTransform(-ev.PageSettings.HardMarginX, -ev.PageSettings.HardMarginY)
                        ev.Graphics.ScaleTransform(100.0F / 72.0F, 100.0F / 72.0F)
                        ReportPageImage.Draw(ev.Graphics, pagine(indice))
                        indice += 1
                        ev.HasMorePages = indice <= ultima
                    End Sub
                If indice <= ultima Then doc.Print()
                Return esito
            End Using
        End Function

        Private Sub Stampa(sender As Object, e As EventArgs)
            Try
                PrintDialog()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Stampa", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub SalvaPdf(sender As Object, e As EventArgs)
            Using dlg As New SaveFileDialog With {.Filter = "PDF (*.pdf)|*.pdf", .FileName = LocalReport.DisplayName & ".pdf"}
                If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                Try
                    LocalReport.Landscape = Orizzontale
                    File.WriteAllBytes(dlg.FileName, LocalReport.Render("PDF", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing))
                Catch ex As Exception
                    MessageBox.Show(Me, ex.Message, "Esporta PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End Using
        End Sub

        ''' <summary>The pages one under the other on a grey ground, at the viewer's zoom.</summary>
        Private NotInheritable Class VistaPagine
            Inherits Panel

            Private Const Bordo As Integer = 12
            Private ReadOnly _viewer As ReportViewer

            Public Sub New(viewer As ReportViewer)
                _viewer = viewer
                AutoScroll = True
                BackColor = SystemColors.AppWorkspace
                DoubleBuffered = True
                SetStyle(ControlStyles.ResizeRedraw, True)
            End Sub

            ''' <summary>Pixels per point.</summary>
            Private Function Scala() As Single
                Dim setup As PageSetup = _viewer._setup
                Dim base As Single
                Using g As Graphics = CreateGraphics()
                    base = g.DpiX / 72.0F
                End Using
                If setup Is Nothing Then Return base
                Select Case _viewer._zoomMode
                    Case ZoomMode.PageWidth
                        Return CSng(Math.Max(0.1, (ClientSize.Width - 2 * Bordo - SystemInformation.VerticalScrollBarWidth) / setup.Width))
                    Case ZoomMode.FullPage
                        Return CSng(Math.Max(0.1, Math.Min((ClientSize.Width - 2 * Bordo) / setup.Width, (ClientSize.Height - 2 * Bordo) / setup.Height)))
                End Select
                Return base * _viewer._zoomPercent / 100.0F
            End Function

            Public Sub Aggiorna()
                Dim pagine As List(Of ReportPage) = _viewer._pagine
                If pagine Is Nothing OrElse _viewer._setup Is Nothing Then
                    AutoScrollMinSize = Size.Empty
                    _viewer._info.Text = ""
                Else
                    Dim s As Single = Scala()
                    AutoScrollMinSize = New Size(CInt(_viewer._setup.Width * s) + 2 * Bordo,
                                                 CInt((_viewer._setup.Height * s + Bordo) * pagine.Count) + Bordo)
                    _viewer._info.Text = If(pagine.Count = 1, "1 pagina", pagine.Count.ToString() & " pagine")
                End If
                Invalidate()
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                If _viewer._errore IsNot Nothing Then
                    TextRenderer.DrawText(e.Graphics, "Errore nell'elaborazione del report: " & _viewer._errore.Message, Font,
                                          New Rectangle(Bordo, Bordo, ClientSize.Width - 2 * Bordo, ClientSize.Height - 2 * Bordo), Color.White,
                                          TextFormatFlags.WordBreak)
                    Return
                End If
                Dim pagine As List(Of ReportPage) = _viewer._pagine
                Dim setup As PageSetup = _viewer._setup
                If pagine Is Nothing OrElse setup Is Nothing Then Return
                Dim s As Single = Scala()
                Dim wPx As Integer = CInt(setup.Width * s), hPx As Integer = CInt(setup.Height * s)
                For i As Integer = 0 To pagine.Count - 1
                    Dim x As Integer = Bordo + AutoScrollPosition.X
                    Dim y As Integer = Bordo + AutoScrollPosition.Y + i * (hPx + Bordo)
                    Dim r As New Rectangle(x, y, wPx, hPx)
                    If Not r.IntersectsWith(e.ClipRectangle) Then Continue For
                    e.Graphics.FillRectangle(Brushes.White, r)
                    e.Graphics.DrawRectangle(Pens.Black, r)
                    Dim stato As Drawing2D.GraphicsState = e.Graphics.Save()
                    e.Graphics.SetClip(r)
                    e.Graphics.TranslateTransform(x, y)
                    e.Graphics.ScaleTransform(s, s)
                    ReportPageImage.Draw(e.Graphics, pagine(i))
                    e.Graphics.Restore(stato)
                Next
            End Sub
        End Class
    End Class

End Namespace
