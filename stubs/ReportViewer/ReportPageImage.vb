' Stand-in for Microsoft.Reporting.WinForms: draws the laid-out pages (ReportLayout.vb) with
' System.Drawing, for the viewer, the printer and Render("Image"). A page image asked as EMF is the page
' drawn at 150 dpi and stored as filled black polygons (EMR_POLYPOLYGON16), the records that
' System.Drawing.Imaging.Metafile can play back both on Windows and on Mono's libgdiplus (which plays
' neither text nor bitmap records).
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Reporting.WinForms

    Friend NotInheritable Class ReportPageImage
        Private Const Dpi As Integer = 150

        Private Shared ReadOnly _lock As New Object
        Private Shared ReadOnly _font As New Dictionary(Of String, Font)

        Private Sub New()
        End Sub

        Private Shared Function GdiFont(size As Double, bold As Boolean) As Font
            Dim chiave As String = size.ToString() & If(bold, "b", "r")
            SyncLock _lock
                Dim f As Font = Nothing
                If Not _font.TryGetValue(chiave, f) Then
                    f = New Font(ReportFonts.GdiFamily, CSng(size), If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.World)
                    _font(chiave) = f
                End If
                Return f
            End SyncLock
        End Function

        ''' <summary>Draws a page in points: the caller's transform maps points to its device.</summary>
        Public Shared Sub Draw(g As Graphics, pagina As ReportPage)
            Using formato As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat),
                  formatoDestra As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
                formato.FormatFlags = StringFormatFlags.NoWrap
                formatoDestra.FormatFlags = formato.FormatFlags
                formatoDestra.Alignment = StringAlignment.Far
                For Each item As PageItem In pagina.Items
                    If TypeOf item Is PageFill Then
                        Dim f As PageFill = DirectCast(item, PageFill)
                        g.FillRectangle(Brushes.Gainsboro, CSng(f.X), CSng(f.Y), CSng(f.W), CSng(f.H))
                    ElseIf TypeOf item Is PageLine Then
                        Dim l As PageLine = DirectCast(item, PageLine)
                        Using p As New Pen(Color.Black, CSng(l.Width))
                            g.DrawLine(p, CSng(l.X1), CSng(l.Y1), CSng(l.X2), CSng(l.Y2))
                        End Using
                    Else
                        Dim t As PageText = DirectCast(item, PageText)
                        g.DrawString(t.Text, GdiFont(t.Size, t.Bold), Brushes.Black, New RectangleF(CSng(t.X), CSng(t.Y), CSng(t.W + 1), CSng(t.H)),
                                     If(t.RightAlign, formatoDestra, formato))
                    End If
                Next
            End Using
        End Sub

        ''' <summary>The page at 150 dpi into the stream: as EMF, or else as PNG.</summary>
        Public Shared Sub Write(pagina As ReportPage, setup As PageSetup, s As Stream, emf As Boolean)
            Dim w As Integer = CInt(Math.Round(setup.Width / 72 * Dpi))
            Dim h As Integer = CInt(Math.Round(setup.Height / 72 * Dpi))
            Using bmp As New Bitmap(w, h, PixelFormat.Format24bppRgb)
                bmp.SetResolution(Dpi, Dpi)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.ScaleTransform(Dpi / 72.0F, Dpi / 72.0F)
                    Draw(g, pagina)
                End Using
                If emf Then
                    Dim dati As Byte() = Metafile(bmp)
                    s.Write(dati, 0, dati.Length)
                Else
                    bmp.Save(s, ImageFormat.Png)
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Dark pixels as rectangles: runs of each row, a run continuing the same run of the row above
        ''' makes that rectangle taller. Then an EMF: header, black brush, no pen, the rectangles as
        ''' polygons, end.
        ''' </summary>
        Private Shared Function Metafile(bmp As Bitmap) As Byte()
            Dim w As Integer = bmp.Width, h As Integer = bmp.Height
            Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, PixelFormat.Format24bppRgb)
            Dim pixel(dati.Stride * h - 1) As Byte
            Marshal.Copy(dati.Scan0, pixel, 0, pixel.Length)
            bmp.UnlockBits(dati)

            ' Each rectangle: left, top, right, bottom (exclusive).
            Dim rett As New List(Of Integer())
            Dim aperti As New Dictionary(Of Long, Integer)
            For y As Integer = 0 To h - 1
                Dim riga As Integer = y * dati.Stride
                Dim x As Integer = 0
                While x < w
                    If Scuro(pixel, riga + x * 3) Then
                        Dim x0 As Integer = x
                        While x < w AndAlso Scuro(pixel, riga + x * 3)
                            x += 1
                        End While
                        Dim chiave As Long = CLng(x0) << 32 Or CLng(x)
                        Dim i As Integer
                        If aperti.TryGetValue(chiave, i) AndAlso rett(i)(3) = y Then
                            rett(i)(3) = y + 1
                        Else
                            aperti(chiave) = rett.Count
                            rett.Add({x0, y, x, y + 1})
                        End If
                    Else
                        x += 1
                    End If
                End While
            Next

            Using corpo As New MemoryStream(), b As New BinaryWriter(corpo)
                Dim record As Integer = 0
                ' EMR_CREATEBRUSHINDIRECT: handle 1, BS_SOLID, black.
                b.Write(39) : b.Write(24) : b.Write(1) : b.Write(0) : b.Write(0) : b.Write(0) : record += 1
                ' EMR_SELECTOBJECT: the brush, then the stock NULL_PEN.
                b.Write(37) : b.Write(12) : b.Write(1) : record += 1
                b.Write(37) : b.Write(12) : b.Write(&H80000008) : record += 1
                ' EMR_POLYPOLYGON16 in blocks of up to 8000 rectangles.
                For inizio As Integer = 0 To rett.Count - 1 Step 8000
                    Dim n As Integer = Math.Min(8000, rett.Count - inizio)
                    b.Write(91) : b.Write(32 + 4 * n + 16 * n)
                    b.Write(0) : b.Write(0) : b.Write(w - 1) : b.Write(h - 1)
                    b.Write(n) : b.Write(4 * n)
                    For i As Integer = 1 To n
                        b.Write(4)
                    Next
                    For i As Integer = inizio To inizio + n - 1
                        Dim r As Integer() = rett(i)
                        For Each v As Integer In {r(0), r(1), r(2), r(1), r(2), r(3), r(0), r(3)}
                            b.Write(CShort(v))
                        Next
                    Next
                    record += 1
                Next
                ' EMR_EOF
                b.Write(14) : b.Write(20) : b.Write(0) : b.Write(16) : b.Write(20) : record += 1
                b.Flush()

                Dim larghezzaMm100 As Integer = CInt(w * 2540L \ Dpi), altezzaMm100 As Integer = CInt(h * 2540L \ Dpi)
                Using file As New MemoryStream(), e As New BinaryWriter(file)
                    ' EMR_HEADER: bounds in pixels, frame in 0.01 mm, " EMF", version, size, records,
                    ' handles, no description or palette, reference device in pixels and millimetres.
                    e.Write(1) : e.Write(88)
                    e.Write(0) : e.Write(0) : e.Write(w - 1) : e.Write(h - 1)
                    e.Write(0) : e.Write(0) : e.Write(larghezzaMm100) : e.Write(altezzaMm100)
                    e.Write(&H464D4520) : e.Write(&H10000) : e.Write(CInt(88 + corpo.Length)) : e.Write(record + 1)
                    e.Write(CShort(2)) : e.Write(CShort(0))
                    e.Write(0) : e.Write(0) : e.Write(0)
                    e.Write(w) : e.Write(h) : e.Write(larghezzaMm100 \ 100) : e.Write(altezzaMm100 \ 100)
                    e.Write(corpo.ToArray())
                    e.Flush()
                    Return file.ToArray()
                End Using
            End Using
        End Function

        ''' <summary>Darker than light grey: the grey edges of the glyphs count as black, the header band as white.</summary>
        Private Shared Function Scuro(pixel As Byte(), i As Integer) As Boolean
            Return CInt(pixel(i)) + pixel(i + 1) + pixel(i + 2) < 600
        End Function
    End Class

End Namespace
