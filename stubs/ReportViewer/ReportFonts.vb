' Stand-in for Microsoft.Reporting.WinForms: the one sans-serif face (regular and bold) used by the
' plain report layout, for measuring, for the PDF (as PDFsharp's font resolver, which Linux needs) and
' for the screen, printer and page images. DejaVu Sans from /usr/share/fonts (Debian fonts-dejavu-core)
' or Arial from the Windows fonts folder.
Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Namespace Microsoft.Reporting.WinForms

    ''' <summary>
    ''' Picks one TrueType face on first use: Arial from the Windows fonts folder if WINDIR is set,
    ''' otherwise DejaVu Sans at its fixed path or found under /usr/share/fonts, throwing when none
    ''' exists. It becomes PDFsharp's font resolver only if none is set yet, and then maps every
    ''' family and style to this regular or bold file, ignoring italic. PdfFont and Width cache
    ''' fonts and measured widths under one shared lock, and the width cache is cleared once it
    ''' passes 100000 entries. Wrap breaks lines at newlines and spaces, splits over-long words, and
    ''' drops trailing empty lines.
    ''' </summary>
    Friend NotInheritable Class ReportFonts
        Implements IFontResolver

        Private Shared ReadOnly _lock As New Object
        Private Shared _regular, _bold, _famiglia As String
        Private Shared _misura As XGraphics
        Private Shared ReadOnly _font As New Dictionary(Of String, XFont)
        Private Shared ReadOnly _larghezze As New Dictionary(Of String, Double)

        ''' <summary>Family name for System.Drawing, matching the file PDFsharp gets.</summary>
        Public Shared ReadOnly Property GdiFamily As String
            Get
                Prepara()
                Return _famiglia
            End Get
        End Property

        ''' <summary>Finds the files once and hands this resolver to PDFsharp unless one is already set.</summary>
        Private Shared Sub Prepara()
            SyncLock _lock
                If _regular IsNot Nothing Then Return
                Dim windir As String = Environment.GetEnvironmentVariable("WINDIR")
                Dim coppie As New List(Of String())
                If Not String.IsNullOrEmpty(windir) Then
                    coppie.Add({Path.Combine(windir, "Fonts", "arial.ttf"), Path.Combine(windir, "Fonts", "arialbd.ttf"), "Arial"})
                End If
                coppie.Add({"/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans-Bold.ttf", "DejaVu Sans"})
                If Directory.Exists("/usr/share/fonts") Then
                    Dim trovato As String = Directory.EnumerateFiles("/usr/share/fonts", "DejaVuSans.ttf", SearchOption.AllDirectories).FirstOrDefault()
                    If trovato IsNot Nothing Then coppie.Add({trovato, Path.Combine(Path.GetDirectoryName(trovato), "DejaVuSans-Bold.ttf"), "DejaVu Sans"})
                End If
                For Each c As String() In coppie
                    If File.Exists(c(0)) Then
                        _regular = c(0)
                        _bold = If(File.Exists(c(1)), c(1), c(0))
                        _famiglia = c(2)
                        Exit For
                    End If
                Next
                If _regular Is Nothing Then
                    Throw New InvalidOperationException("Nessun font TrueType per i report: installare DejaVu Sans (fonts-dejavu-core) o Arial.")
                End If
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New ReportFonts()
                _misura = XGraphics.CreateMeasureContext(New XSize(2000, 2000), XGraphicsUnit.Point, XPageDirection.Downwards, Nothing)
            End SyncLock
        End Sub

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "report-bold", "report-regular"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes(If(faceName = "report-bold", _bold, _regular))
        End Function

        Public Shared Function PdfFont(size As Double, bold As Boolean) As XFont
            Prepara()
            Dim chiave As String = size.ToString() & If(bold, "b", "r")
            SyncLock _lock
                Dim f As XFont = Nothing
                If Not _font.TryGetValue(chiave, f) Then
                    f = New XFont(_famiglia, size, If(bold, XFontStyleEx.Bold, XFontStyleEx.Regular))
                    _font(chiave) = f
                End If
                Return f
            End SyncLock
        End Function

        Public Shared Function Width(testo As String, size As Double, bold As Boolean) As Double
            If String.IsNullOrEmpty(testo) Then Return 0
            Dim f As XFont = PdfFont(size, bold)
            Dim chiave As String = size.ToString() & If(bold, "b", "r") & testo
            SyncLock _lock
                Dim w As Double
                If Not _larghezze.TryGetValue(chiave, w) Then
                    w = _misura.MeasureString(testo, f).Width
                    If _larghezze.Count > 100000 Then _larghezze.Clear()
                    _larghezze(chiave) = w
                End If
                Return w
            End SyncLock
        End Function

        ''' <summary>Lines of at most the given width, broken at spaces, or inside a word longer than a line.</summary>
        Public Shared Function Wrap(testo As String, size As Double, bold As Boolean, larghezza As Double) As List(Of String)
            Dim righe As New List(Of String)
            If String.IsNullOrEmpty(testo) Then Return righe
            For Each paragrafo As String In testo.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbTab, " ").Split(ChrW(10))
                Dim corrente As String = ""
                For Each parola As String In paragrafo.Split(" "c)
                    Dim prova As String = If(corrente = "", parola, corrente & " " & parola)
                    If Width(prova, size, bold) <= larghezza Then
                        corrente = prova
                        Continue For
                    End If
                    If corrente <> "" Then righe.Add(corrente)
                    corrente = parola
                    While corrente.Length > 1 AndAlso Width(corrente, size, bold) > larghezza
                        Dim n As Integer = corrente.Length - 1
                        While n > 1 AndAlso Width(corrente.Substring(0, n), size, bold) > larghezza
                            n -= 1
                        End While
                        righe.Add(corrente.Substring(0, n))
                        corrente = corrente.Substring(n)
                    End While
                Next
                righe.Add(corrente)
            Next
            While righe.Count > 0 AndAlso righe(righe.Count - 1) = ""
                righe.RemoveAt(righe.Count - 1)
            End While
            Return righe
        End Function
    End Class

End Namespace
