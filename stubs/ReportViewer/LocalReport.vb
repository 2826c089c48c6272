' Stand-in for Microsoft.Reporting.WinForms (Microsoft ReportViewer for WinForms), which can't be had
' on Mono or from NuGet here. It keeps only the members the program calls. There are no .rdlc
' layouts: every report is laid out plainly (ReportLayout.vb) from what the program hands over:
' the report's name, its parameters and the rows of each data source.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    ''' <summary>How the viewer shows the report; both modes show the laid-out pages here.</summary>
    Public Enum DisplayMode
        Normal = 0
        PrintLayout = 1
    End Enum

    Public Enum ZoomMode
        FullPage = 0
        PageWidth = 1
        Percent = 2
    End Enum

    ''' <summary>Called by Render("Image", ...) once per page; the page is written into the stream it returns.</summary>
    Public Delegate Function CreateStreamCallback(name As String, extension As String, encoding As Encoding, mimeType As String, willSeek As Boolean) As Stream

    ''' <summary>A rendering warning. The plain layout raises none, so the arrays handed back are empty.</summary>
    Public NotInheritable Class Warning
    End Class

    Public NotInheritable Class ReportParameter
        Public Sub New()
        End Sub

        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Values.Add(value)
        End Sub

        Public Sub New(name As String, values As String())
            Me.Name = name
            If values IsNot Nothing Then Me.Values.AddRange(values)
        End Sub

        Public Property Name As String
        Public ReadOnly Property Values As New Specialized.StringCollection
    End Class

    Public NotInheritable Class ReportDataSource
        Public Sub New()
        End Sub

        Public Sub New(name As String, dataSourceValue As Object)
            Me.Name = name
            Me.Value = dataSourceValue
        End Sub

        Public Property Name As String
        ''' <summary>A BindingSource, DataTable, DataView or any list; its rows are what the report shows.</summary>
        Public Property Value As Object
    End Class

    Public NotInheritable Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    ''' <summary>Only BearerToken is set (to Nothing) by the designers; there is no report server here.</summary>
    Public NotInheritable Class ServerReport
        Public Property BearerToken As String
    End Class

    Public NotInheritable Class RenderingCompleteEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Friend Sub New([error] As Exception, warnings As Warning())
            MyBase.New([error], False, Nothing)
            Me.Warnings = warnings
        End Sub

        Public ReadOnly Property Warnings As Warning()

        ''' <summary>The error of the rendering, if any (the real viewer's name for it).</summary>
        Public ReadOnly Property Exception As Exception
            Get
                Return [Error]
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A report processed on this machine. It keeps the name of the embedded report, the data sources
    ''' and the parameters, and renders them to PDF or page images.
    ''' </summary>
    Public NotInheritable Class LocalReport
        Private ReadOnly _parametri As New List(Of ReportParameter)

        Public Property ReportEmbeddedResource As String
        Public Property EnableExternalImages As Boolean
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        ''' <summary>Used for the printed layout: set by the viewer from its PrinterSettings.</summary>
        Friend Property Landscape As Boolean

        ''' <summary>Title shown on the pages: the embedded resource name without root namespace and ".rdlc".</summary>
        Friend ReadOnly Property DisplayName As String
            Get
                Dim nome As String = If(ReportEmbeddedResource, "")
                If nome.EndsWith(".rdlc", StringComparison.OrdinalIgnoreCase) Then nome = nome.Substring(0, nome.Length - 5)
                Dim punto As Integer = nome.LastIndexOf("."c)
                If punto >= 0 Then nome = nome.Substring(punto + 1)
                Return If(nome = "", "Report", nome)
            End Get
        End Property

        ''' <summary>A later value for a name already set replaces the earlier one in place.</summary>
        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            If parameters Is Nothing Then Throw New ArgumentNullException(NameOf(parameters))
            For Each p As ReportParameter In parameters
                Dim i As Integer = _parametri.FindIndex(Function(x) String.Equals(x.Name, p.Name, StringComparison.OrdinalIgnoreCase))
                If i >= 0 Then _parametri(i) = p Else _parametri.Add(p)
            Next
        End Sub

        Friend ReadOnly Property Parameters As IList(Of ReportParameter)
            Get
                Return _parametri
            End Get
        End Property

        ''' <summary>Nothing is kept from an earlier rendering: every Render lays the report out anew.</summary>
        Public Sub Refresh()
        End Sub

        ''' <summary>Only "PDF" is rendered to bytes.</summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If Not String.Equals(format, "PDF", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Formato di rendering non supportato: " & format)
            End If
            Dim pagina As PageSetup = PageSetup.FromDeviceInfo(deviceInfo, Landscape)
            Dim pagine As List(Of ReportPage) = ReportLayout.Build(Me, pagina)
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = New String() {}
            warnings = New Warning() {}
            Return ReportPdf.Write(pagine, pagina, DisplayName)
        End Function

        ''' <summary>
        ''' "Image": one stream per page asked from createStream. OutputFormat EMF (the one the program
        ''' asks for) gives metafiles that System.Drawing.Imaging.Metafile loads; any other gives PNG.
        ''' </summary>
        Public Sub Render(format As String, deviceInfo As String, createStream As CreateStreamCallback, ByRef warnings As Warning())
            If Not String.Equals(format, "Image", StringComparison.OrdinalIgnoreCase) Then
                Throw New NotSupportedException("Formato di rendering non supportato: " & format)
            End If
            Dim pagina As PageSetup = PageSetup.FromDeviceInfo(deviceInfo, Landscape)
            Dim pagine As List(Of ReportPage) = ReportLayout.Build(Me, pagina)
            Dim emf As Boolean = pagina.OutputFormat = "" OrElse String.Equals(pagina.OutputFormat, "EMF", StringComparison.OrdinalIgnoreCase)
            For n As Integer = 0 To pagine.Count - 1
                Dim nome As String = DisplayName & "_" & (n + 1).ToString()
                Dim s As Stream = createStream(nome, If(emf, "emf", "png"), Nothing, If(emf, "image/emf", "image/png"), False)
                ReportPageImage.Write(pagine(n), pagina, s, emf)
            Next
            warnings = New Warning() {}
        End Sub
    End Class

End Namespace
