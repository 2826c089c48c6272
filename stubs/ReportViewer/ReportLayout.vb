' Stand-in for Microsoft.Reporting.WinForms: the plain page layout used in place of the missing .rdlc
' files. A report becomes pages holding its title (the report's name), a list of its parameters and,
' for each data source, a table of its rows. Widths are measured with the same fonts the PDF uses,
' in points (1/72 inch); ReportPdf.vb and ReportPageImage.vb draw the pages.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WinForms

    ''' <summary>Page size, margins and output format, in points.</summary>
    Friend NotInheritable Class PageSetup
        Public Width As Double = 595.28
        Public Height As Double = 841.89
        Public MarginLeft As Double = 28.35
        Public MarginTop As Double = 28.35
        Public MarginRight As Double = 28.35
        Public MarginBottom As Double = 28.35
        Public OutputFormat As String = ""

        ''' <summary>A4; landscape swaps the sides. A DeviceInfo XML overrides what it names.</summary>
        Public Shared Function FromDeviceInfo(deviceInfo As String, landscape As Boolean) As PageSetup
            Dim p As New PageSetup
            If landscape Then
                Dim w As Double = p.Width
                p.Width = p.Height
                p.Height = w
            End If
            If String.IsNullOrWhiteSpace(deviceInfo) Then Return p
            For Each el As XElement In XElement.Parse(deviceInfo).Elements()
                Dim v As String = el.Value.Trim()
                ' Only these seven DeviceInfo elements are read; the rest, such as StartPage and
                ' EndPage, are ignored, so every page is always laid out, whereas the real PDF and
                ' Image renderers honour those page ranges.
                Select Case el.Name.LocalName
                    Case "OutputFormat" : p.OutputFormat = v
                    Case "PageWidth" : p.Width = Misura(v, p.Width)
                    Case "PageHeight" : p.Height = Misura(v, p.Height)
                    Case "MarginLeft" : p.MarginLeft = Misura(v, p.MarginLeft)
                    Case "MarginTop" : p.MarginTop = Misura(v, p.MarginTop)
                    Case "MarginRight" : p.MarginRight = Misura(v, p.MarginRight)
                    Case "MarginBottom" : p.MarginBottom = Misura(v, p.MarginBottom)
                End Select
            Next
            Return p
        End Function

        ''' <summary>"8.27in", "21cm", "210mm" or "595pt" in points; anything else keeps the default.</summary>
        Private Shared Function Misura(testo As String, predefinito As Double) As Double
            ' RDL sizes may also be given in picas ("pc"), but here such a value keeps the
            ' default, unlike the real renderer.
            Dim unita() As String = {"in", "cm", "mm", "pt"}
            Dim fattore() As Double = {72.0, 72.0 / 2.54, 72.0 / 25.4, 1.0}
            For i As Integer = 0 To unita.Length - 1
                If testo.EndsWith(unita(i), StringComparison.OrdinalIgnoreCase) Then
                    Dim n As Double
                    If Double.TryParse(testo.Substring(0, testo.Length - 2), NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return n * fattore(i)
                End If
            Next
            Return predefinito
        End Function
    End Class

    Friend MustInherit Class PageItem
    End Class

    Friend NotInheritable Class PageText
        Inherits PageItem
        Public X, Y, W, H, Size As Double
        Public Text As String
        Public Bold, RightAlign As Boolean
    End Class

    Friend NotInheritable Class PageLine
        Inherits PageItem
        Public X1, Y1, X2, Y2, Width As Double
    End Class

    ''' <summary>A light grey band behind a table header.</summary>
    Friend NotInheritable Class PageFill
        Inherits PageItem
        Public X, Y, W, H As Double
    End Class

    Friend NotInheritable Class ReportPage
        Public ReadOnly Items As New List(Of PageItem)
    End Class

    Friend NotInheritable Class ReportLayout
        Private Const SizeTitolo As Double = 14
        Private Const SizeSezione As Double = 10
        Private Const SizeTesto As Double = 8
        Private Const SizePiede As Double = 7
        Private Const Pad As Double = 2
        Private Const LarghezzaMinCol As Double = 24
        Private Const LarghezzaMaxCol As Double = 160

        Private ReadOnly _pagine As New List(Of ReportPage)
        Private ReadOnly _setup As PageSetup
        Private ReadOnly _sinistra, _larghezza, _fondo As Double
        Private _pagina As ReportPage
        Private _y As Double

        Private Sub New(setup As PageSetup)
            _setup = setup
            _sinistra = setup.MarginLeft
            _larghezza = setup.Width - setup.MarginLeft - setup.MarginRight
            ' The last line of the area is kept for the page footer.
            _fondo = setup.Height - setup.MarginBottom - Riga(SizePiede) - Pad
        End Sub

        Public Shared Function Build(report As LocalReport, setup As PageSetup) As List(Of ReportPage)
            Dim l As New ReportLayout(setup)
            l.NuovaPagina()
            l.Testo(report.DisplayName, SizeTitolo, True)
            l._y += Pad * 2
            If report.Parameters.Count > 0 Then l.Parametri(report.Parameters)
            For Each ds As ReportDataSource In report.DataSources
                l.Tabella(ds)
            Next
            l.PiediPagina(report.DisplayName)
            Return l._pagine
        End Function

        Private Shared Function Riga(size As Double) As Double
            Return size * 1.25
        End Function

        Private Sub NuovaPagina()
            _pagina = New ReportPage
            _pagine.Add(_pagina)
            _y = _setup.MarginTop
        End Sub

        Private Sub Spazio(altezza As Double)
            If _y + altezza > _fondo AndAlso _y > _setup.MarginTop Then NuovaPagina()
        End Sub

        Private Sub AggiungiTesto(testo As String, x As Double, y As Double, w As Double, size As Double, bold As Boolean, Optional destra As Boolean = False)
            If testo = "" Then Return
            _pagina.Items.Add(New PageText With {.X = x, .Y = y, .W = w, .H = Riga(size), .Size = size, .Text = testo, .Bold = bold, .RightAlign = destra})
        End Sub

        Private Sub AggiungiLinea(x1 As Double, y1 As Double, x2 As Double, y2 As Double, Optional spessore As Double = 0.5)
            _pagina.Items.Add(New PageLine With {.X1 = x1, .Y1 = y1, .X2 = x2, .Y2 = y2, .Width = spessore})
        End Sub

        ''' <summary>A wrapped paragraph across the whole width.</summary>
        Private Sub Testo(testo As String, size As Double, bold As Boolean)
            For Each r As String In ReportFonts.Wrap(testo, size, bold, _larghezza)
                Spazio(Riga(size))
                AggiungiTesto(r, _sinistra, _y, _larghezza, size, bold)
                _y += Riga(size)
            Next
        End Sub

        ''' <summary>One line per parameter: its name, then its values joined by ", " and wrapped.</summary>
        Private Sub Parametri(parametri As IList(Of ReportParameter))
            Testo("Parametri", SizeSezione, True)
            Dim colNome As Double = 0
            For Each p As ReportParameter In parametri
                colNome = Math.Max(colNome, ReportFonts.Width(If(p.Name, ""), SizeTesto, True))
            Next
            colNome = Math.Min(colNome + Pad * 3, _larghezza * 0.4)
            For Each p As ReportParameter In parametri
                Dim valori As String = String.Join(", ", p.Values.Cast(Of String)().Select(Function(v) If(v, "")))
                Dim righe As List(Of String) = ReportFonts.Wrap(valori, SizeTesto, False, _larghezza - colNome)
                Dim nome As List(Of String) = ReportFonts.Wrap(If(p.Name, ""), SizeTesto, True, colNome - Pad)
                Dim n As Integer = Math.Max(righe.Count, nome.Count)
                For i As Integer = 0 To n - 1
                    Spazio(Riga(SizeTesto))
                    If i < nome.Count Then AggiungiTesto(nome(i), _sinistra, _y, colNome - Pad, SizeTesto, True)
                    If i < righe.Count Then AggiungiTesto(righe(i), _sinistra + colNome, _y, _larghezza - colNome, SizeTesto, False)
                    _y += Riga(SizeTesto)
                Next
            Next
            _y += Riga(SizeTesto)
        End Sub

        Private NotInheritable Class Colonna
            Public Nome As String
            Public Proprieta As PropertyDescriptor
            Public Numerica As Boolean
            Public Larghezza As Double
        End Class

        ''' <summary>
        ''' The rows of a data source as a table. Columns holding binary data, or empty in every row,
        ''' are left out. Columns that do not fit the width go on in further bands of the same rows,
        ''' each with its own header and the first column again.
        ''' </summary>
        Private Sub Tabella(ds As ReportDataSource)
            Dim elenco As IEnumerable = TryCast(ListBindingHelper.GetList(ds.Value), IEnumerable)
            Dim proprieta As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(ds.Value)
            Dim elementi As New List(Of Object)
            If elenco IsNot Nothing Then
                For Each o As Object In elenco
                    elementi.Add(o)
                Next
            End If

            Dim colonne As New List(Of Colonna)
            For Each pd As PropertyDescriptor In proprieta
                Dim t As Type = If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType)
                If t Is GetType(Byte()) OrElse GetType(Drawing.Image).IsAssignableFrom(t) OrElse GetType(IList).IsAssignableFrom(t) Then Continue For
                colonne.Add(New Colonna With {.Nome = pd.DisplayName, .Proprieta = pd, .Numerica = Numerico(t)})
            Next

            Dim valori As New List(Of String())
            For Each o As Object In elementi
                valori.Add(colonne.Select(Function(c) Formatta(c.Proprieta.GetValue(o))).ToArray())
            Next
            If valori.Count > 0 Then
                Dim piene As New List(Of Colonna)
                Dim indici As New List(Of Integer)
                For i As Integer = 0 To colonne.Count - 1
                    Dim k As Integer = i
                    If valori.Any(Function(r) r(k) <> "") Then
                        piene.Add(colonne(i))
                        indici.Add(i)
                    End If
                Next
                colonne = piene
                valori = valori.Select(Function(r) indici.Select(Function(i) r(i)).ToArray()).ToList()
            End If

            _y += Pad
            Testo(If(ds.Name, "") & " (" & elementi.Count.ToString() & If(elementi.Count = 1, " riga)", " righe)"), SizeSezione, True)
            If colonne.Count = 0 Then
                _y += Riga(SizeTesto)
                Return
            End If

            For i As Integer = 0 To colonne.Count - 1
                Dim c As Colonna = colonne(i)
                Dim w As Double = ReportFonts.Width(c.Nome, SizeTesto, True)
                For Each r As String() In valori
                    w = Math.Max(w, ReportFonts.Width(r(i), SizeTesto, False))
                Next
                c.Larghezza = Math.Min(Math.Max(w + Pad * 3, LarghezzaMinCol), Math.Min(LarghezzaMaxCol, _larghezza))
            Next

            Dim prossima As Integer = 0
            While prossima < colonne.Count
                Dim scelte As New List(Of Integer)
                If prossima > 0 AndAlso colonne(0).Larghezza + colonne(prossima).Larghezza <= _larghezza Then scelte.Add(0)
                Dim somma As Double = scelte.Sum(Function(i) colonne(i).Larghezza)
                Do
                    scelte.Add(prossima)
                    somma += colonne(prossima).Larghezza
                    prossima += 1
                Loop While prossima < colonne.Count AndAlso somma + colonne(prossima).Larghezza <= _larghezza
                Banda(scelte.Select(Function(i) colonne(i)).ToList(), valori.Select(Function(r) scelte.Select(Function(i) r(i)).ToArray()).ToList())
            End While
            _y += Riga(SizeTesto)
        End Sub

        ''' <summary>A table of the given columns (and of the values of those columns), header repeated on each page.</summary>
        Private Sub Banda(colonne As List(Of Colonna), valori As List(Of String()))
            Dim celleTitolo As List(Of List(Of String)) = colonne.Select(
                Function(c) ReportFonts.Wrap(c.Nome, SizeTesto, True, c.Larghezza - Pad * 2)).ToList()
            Dim altezzaTitolo As Double = celleTitolo.Max(Function(c) c.Count) * Riga(SizeTesto) + Pad * 2
            Dim larghezza As Double = colonne.Sum(Function(c) c.Larghezza)
            Dim maxRighe As Integer = Math.Max(1, CInt(Math.Floor((_fondo - _setup.MarginTop - altezzaTitolo - Pad * 2) / Riga(SizeTesto))))

            Dim intestazione = Sub()
                                   Spazio(altezzaTitolo + Riga(SizeTesto) + Pad * 2)
                                   _pagina.Items.Add(New PageFill With {.X = _sinistra, .Y = _y, .W = larghezza, .H = altezzaTitolo})
                                   RigaTabella(colonne, celleTitolo, True)
                                   _y += altezzaTitolo
                                   AggiungiLinea(_sinistra, _y, _sinistra + larghezza, _y, 0.8)
                               End Sub

            intestazione()
            For Each r As String() In valori
                Dim celle As New List(Of List(Of String))
                For i As Integer = 0 To colonne.Count - 1
                    Dim righe As List(Of String) = ReportFonts.Wrap(r(i), SizeTesto, False, colonne(i).Larghezza - Pad * 2)
                    If righe.Count > maxRighe Then righe = righe.Take(maxRighe).ToList()
                    celle.Add(righe)
                Next
                Dim altezza As Double = Math.Max(1, celle.Max(Function(c) c.Count)) * Riga(SizeTesto) + Pad * 2
                If _y + altezza > _fondo Then
                    NuovaPagina()
                    intestazione()
                End If
                RigaTabella(colonne, celle, False)
                _y += altezza
                AggiungiLinea(_sinistra, _y, _sinistra + larghezza, _y, 0.3)
            Next
            _y += Riga(SizeTesto)
        End Sub

        ''' <summary>The wrapped lines of one table row at the current height.</summary>
        Private Sub RigaTabella(colonne As List(Of Colonna), celle As List(Of List(Of String)), bold As Boolean)
            Dim x As Double = _sinistra
            For i As Integer = 0 To celle.Count - 1
                Dim c As Colonna = colonne(i)
                For k As Integer = 0 To celle(i).Count - 1
                    AggiungiTesto(celle(i)(k), x + Pad, _y + Pad + k * Riga(SizeTesto), c.Larghezza - Pad * 2, SizeTesto, bold, c.Numerica)
                Next
                x += c.Larghezza
            Next
        End Sub

        Private Sub PiediPagina(titolo As String)
            Dim y As Double = _setup.Height - _setup.MarginBottom - Riga(SizePiede)
            For n As Integer = 0 To _pagine.Count - 1
                _pagina = _pagine(n)
                AggiungiLinea(_sinistra, y - Pad, _sinistra + _larghezza, y - Pad, 0.3)
                AggiungiTesto(titolo, _sinistra, y, _larghezza / 2, SizePiede, False)
                AggiungiTesto("Pagina " & (n + 1).ToString() & " di " & _pagine.Count.ToString(), _sinistra + _larghezza / 2, y, _larghezza / 2, SizePiede, False, True)
            Next
        End Sub

        Private Shared Function Numerico(t As Type) As Boolean
            Select Case Type.GetTypeCode(t)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>Dates without time as short dates, decimals with at least two digits, Booleans as Sì/No.</summary>
        Friend Shared Function Formatta(valore As Object) As String
            If valore Is Nothing OrElse TypeOf valore Is DBNull Then Return ""
            Select Case Type.GetTypeCode(valore.GetType())
                Case TypeCode.DateTime
                    Dim d As Date = CDate(valore)
                    Return If(d.TimeOfDay = TimeSpan.Zero, d.ToString("d"), d.ToString("g"))
                Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    Return CType(valore, IFormattable).ToString("#,##0.00######", CultureInfo.CurrentCulture)
                Case TypeCode.Boolean
                    Return If(CBool(valore), "Sì", "No")
            End Select
            Return Convert.ToString(valore, CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
