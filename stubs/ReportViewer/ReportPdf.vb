' Stand-in for Microsoft.Reporting.WinForms: writes the laid-out pages (ReportLayout.vb) as a PDF
' with PDFsharp.
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Writes each laid-out page as a PDF page of the setup's size in points and returns the saved
    ''' document's bytes. Fills, lines and text are drawn with PDFsharp in item order, and any item
    ''' that is not a fill or a line is cast to text.
    ''' </summary>
    Friend NotInheritable Class ReportPdf
        Private Sub New()
        End Sub

        Public Shared Function Write(pagine As List(Of ReportPage), setup As PageSetup, titolo As String) As Byte()
            Using doc As New PdfDocument()
                doc.Info.Title = titolo
                For Each p As ReportPage In pagine
                    Dim pagina As PdfPage = doc.AddPage()
                    pagina.Width = XUnit.FromPoint(setup.Width)
                    pagina.Height = XUnit.FromPoint(setup.Height)
                    Using g As XGraphics = XGraphics.FromPdfPage(pagina)
                        For Each item As PageItem In p.Items
                            Disegna(g, item)
                        Next
                    End Using
                Next
                Using ms As New MemoryStream()
                    doc.Save(ms, False)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        Private Shared Sub Disegna(g As XGraphics, item As PageItem)
            If TypeOf item Is PageFill Then
                Dim f As PageFill = DirectCast(item, PageFill)
                g.DrawRectangle(XBrushes.Gainsboro, f.X, f.Y, f.W, f.H)
            ElseIf TypeOf item Is PageLine Then
                Dim l As PageLine = DirectCast(item, PageLine)
                g.DrawLine(New XPen(XColors.Black, l.Width), l.X1, l.Y1, l.X2, l.Y2)
            Else
                Dim t As PageText = DirectCast(item, PageText)
                g.DrawString(t.Text, ReportFonts.PdfFont(t.Size, t.Bold), XBrushes.Black, New XRect(t.X, t.Y, t.W, t.H),
                             If(t.RightAlign, XStringFormats.TopRight, XStringFormats.TopLeft))
            End If
        End Sub
    End Class

End Namespace
