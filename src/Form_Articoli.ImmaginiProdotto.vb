Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports ClosedXML.Excel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the purchase-cost trend of one article as a line chart, one point per distinct
    ''' purchase price at the latest date that price was used. Only rows with Carica = 1 are read.
    ''' When all prices or all dates are equal, the method stops early: the chart gets only the
    ''' title "Dati non sufficienti" and no data source.
    ''' </summary>
    Public Sub VisualizzaAndamentoCostoArt(ByVal int_IDArticolo As Integer)

        Try
            Dim strQuery1, StrDataMaxQuery, StrDataMinQuery, qryMaxPrezzo, qryMinPrezzo As String
            Dim dt As New DataSet
            ' Clearing series, titles and data source first lets repeated calls for different
            ' articles start from an empty chart. Without it the next Series.Add would meet an
            ' existing series named "Costo".
            ChartAndamentoCostoArt.Series.Clear()
            ChartAndamentoCostoArt.Titles.Clear()
            ChartAndamentoCostoArt.DataSource = Nothing
            Dim series As New DataVisualization.Charting.Series
            Dim myChartArea As New DataVisualization.Charting.ChartArea
            Dim myTitle As New DataVisualization.Charting.Title
            myTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 9, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            myTitle.Name = "Title1"
            myTitle.Text = "Andamento Costo Articolo"
            ' The series is drawn in the area named ChartArea1, and every axis setting below goes
            ' through ChartAreas(0), so both must be the same area.
            series.ChartArea = "ChartArea1"
            series.Name = "Costo"
            series.ChartType = Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
            series.Color = Color.FromArgb(44, 149, 207)
            series.BorderWidth = 5
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.TitleFont = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Segoe UI", 10, FontStyle.Bold)
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 10)
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.LabelStyle.Font = New System.Drawing.Font("Segoe UI", 10)
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.NotSet
            ' X labels are hidden, so the only readable values are the prices on the Y axis.
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.LabelStyle.Enabled = False
            ChartAndamentoCostoArt.Series.Add(series)
            ' These member names must match the column aliases returned by strQuery1
            ' (DataDocumento and PrezzoAcquisto), or binding finds no values.
            ChartAndamentoCostoArt.Series(series.Name).XValueMember = "DataDocumento"
            ChartAndamentoCostoArt.Series(series.Name).YValueMembers = "PrezzoAcquisto"
            ' At this point DataSource is still Nothing from the reset above, so these calls bind
            ' and redraw an empty chart before any query runs.
            ChartAndamentoCostoArt.DataBind()
            ChartAndamentoCostoArt.Update()
            ChartAndamentoCostoArt.Refresh()
            ChartAndamentoCostoArt.ResetAutoValues()
            ' Grouping by Carica and PrezzoAcquisto gives one row per distinct price, dated by its
            ' most recent document. HAVING on Carica acts as a filter because Carica is a grouping
            ' column. Example: price 10 on day 1 and day 9 and price 12 on day 5 give two points,
            ' (day 5, 12) and (day 9, 10), ordered by date so the line runs left to right.
            strQuery1 = " SELECT TOP (100) PERCENT A.PrezzoAcquisto, MAX(B.DataDocumento) AS DataDocumento " & _
                        " FROM  TabDocumenti_Dettaglio AS A INNER JOIN " & _
                        " TabDocumenti AS B ON A.IDDocumento = B.IDDocumento " & _
                        " WHERE(A.IDarticolo = '" & int_IDArticolo & "') " & _
                        " GROUP BY A.Carica, A.PrezzoAcquisto " & _
                        " HAVING(A.Carica = 1) " & _
                        " ORDER BY DataDocumento "

            ' Latest document date among all loading rows of the article, used as the right end of
            ' the X axis.
            StrDataMaxQuery = " SELECT TOP (100) PERCENT MAX(B.DataDocumento) AS DataDocumento " & _
                        " FROM  TabDocumenti_Dettaglio AS A INNER JOIN " & _
                        " TabDocumenti AS B ON A.IDDocumento = B.IDDocumento " & _
                        " WHERE(A.IDarticolo = '" & int_IDArticolo & "') " & _
                        " GROUP BY A.Carica " & _
                        " HAVING(A.Carica = 1) " & _
                        " ORDER BY DataDocumento "

            ' Earliest loading date, used as the left end of the X axis. Because each point
            ' carries the latest date of its price, the first point can lie right of this bound:
            ' in the example above the axis starts at day 1 but the first point is at day 5.
            StrDataMinQuery = " SELECT TOP (100) PERCENT Min(B.DataDocumento) AS DataDocumento " & _
                        " FROM  TabDocumenti_Dettaglio AS A INNER JOIN " & _
                        " TabDocumenti AS B ON A.IDDocumento = B.IDDocumento " & _
                        " WHERE(A.IDarticolo= '" & int_IDArticolo & "') " & _
                        " GROUP BY A.Carica " & _
                        " HAVING(A.Carica = 1) " & _
                        " ORDER BY DataDocumento "

            ' Highest and lowest purchase price over all loading rows, used as the Y-axis bounds.
            qryMaxPrezzo = "SELECT TOP (100) PERCENT MAX(PrezzoAcquisto) AS PrezzoAcquistoMax FROM TabDocumenti_Dettaglio WHERE (IDarticolo = '" & int_IDArticolo & "') AND (Carica = 1)"

            qryMinPrezzo = "SELECT TOP (100) PERCENT MIN(PrezzoAcquisto) AS PrezzoAcquistoMin FROM TabDocumenti_Dettaglio WHERE (IDarticolo = '" & int_IDArticolo & "') AND (Carica = 1)"

            Dim intDataMax As Date = cl.sqlScalar_date(StrDataMaxQuery)
            Dim intDataMin As Date = cl.sqlScalar_date(StrDataMinQuery)
            Dim PrezzoMax As Decimal = cl._sqlScalar_dec(qryMaxPrezzo)
            Dim PrezzoMin As Decimal = cl._sqlScalar_dec(qryMinPrezzo)
            ' Equal extremes mean a single price, which would also give the Y axis zero height.
            ' Only the warning title is added and the data source stays Nothing.
            If PrezzoMax = PrezzoMin Then
                myTitle.Text = "Dati non sufficienti"
                ChartAndamentoCostoArt.Titles.Add(myTitle)
                Exit Sub
            End If

            ' A single date would give the X axis zero width, so the same warning is shown
            ' instead.
            If intDataMax = intDataMin Then
                myTitle.Text = "Dati non sufficienti"
                ChartAndamentoCostoArt.Titles.Add(myTitle)
                Exit Sub
            End If


            ' The table name "Anni" passed here is the key used on the next line to pick the
            ' table.
            dt = cl._DataSet(strQuery1, "Anni")
            ChartAndamentoCostoArt.DataSource = dt.Tables("Anni")
            ' The chart holds DateTime X values as OLE Automation doubles, so the date bounds are
            ' converted with ToOADate to match them.
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.Maximum = intDataMax.ToOADate
            ChartAndamentoCostoArt.ChartAreas(0).AxisX.Minimum = intDataMin.ToOADate


            ' The Y label format is derived from the number of decimals set for prices and from
            ' the currency type.
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.LabelStyle.Format = ModuloFunzioniVarie2.RicavaFormattazioneNumeri(SQL_intNumDecPrz(), _TipoValuta())
            ' The Y axis is clipped exactly to the lowest and highest price, so the extreme points
            ' lie on the edges of the plot.
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.Maximum = PrezzoMax
            ChartAndamentoCostoArt.ChartAreas(0).AxisY.Minimum = PrezzoMin

            ' The title is added once per call on every path, because the Titles collection was
            ' emptied at the start.
            ChartAndamentoCostoArt.Titles.Add(myTitle)
            ChartAndamentoCostoArt.Invalidate()
        Catch ex As Exception
            MessageBox.Show("Errore durante la visualizzazione dell'andamento costo articolo:" & vbCrLf & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Shows the article's cover image. The database lookup uses the form field intIDArticolo, not
    ''' the parameter. The parameter is overwritten when a cover row exists and is used only to
    ''' build the fallback path when none does. str_PathFileAllegato is only reassigned when a new
    ''' path applies, so it can keep the value of a previous call.
    ''' </summary>
    Public Sub GetImageProduct(ByVal strNomeFileImmagine As String)
        Dim strQueryNameImageCover As String
        Dim strResultQueryNameImageCover As String
        '--- rintraccio il path --
        strQueryNameImageCover = String.Format("SELECT name FROM TabImmaginiProdotto  WHERE  (Id_Articolo = {0}) AND (cover = 1)", intIDArticolo)
        strResultQueryNameImageCover = cl.sqlScalar_str(strQueryNameImageCover)

        ' A cover name was found, so the image is looked for in <folder from
        ' ReadFolderDefault>\<article id>\<name>. The shared path changes only if that file
        ' exists.
        If Len2(strResultQueryNameImageCover) <> 0 Then
            strNomeFileImmagine = strResultQueryNameImageCover
            Dim path As String = ReadFolderDefault() + String.Format("\{0}\", intIDArticolo) + strNomeFileImmagine
            If File.Exists(path) Then
                str_PathFileAllegato = path
            End If
        Else

            ' No cover row: the location depends on the configured storage mode. "NoCopia", or any
            ' other value, leaves str_PathFileAllegato unchanged.
            Select Case _tipologiaPathArticoli()
                Case "NoCopia"

                Case "Locale"
                    str_PathFileAllegato = My.Application.Info.DirectoryPath + "\" + strCartellaArchivio + "\" + "AllegatiArticoli" + "\" + strNomeFileImmagine
                Case "Personalizzato"
                    str_PathFileAllegato = Trim(_pathAllegatiArticoli()) + "\" + strNomeFileImmagine
            End Select
        End If

        ' The text boxes show whatever name and path resulted. The picture box is filled only when
        ' the file really exists, so a path to a missing file clears it.
        txtNomeFileImmagine_Cover.Text = strNomeFileImmagine
        txtPathFIleImmagine_Cover.Text = str_PathFileAllegato
        If File.Exists(str_PathFileAllegato) Then
            pbFotoArt.ImageLocation = str_PathFileAllegato
        Else : pbFotoArt.ImageLocation = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Adds one image to the current article. It ensures the settings XML exists, lets the user
    ''' pick a file, and copies it into &lt;image folder&gt;\&lt;article id&gt;. It then records it
    ''' in TabImmaginiProdotto, reloads the grid and shows the new picture. IsCover sets the cover
    ''' flag that is stored and decides whether the main article picture is updated too.
    ''' </summary>
    Private Sub AddImageProduct(ByVal IsCover As Boolean)
        Dim intID_art As Integer
        Dim pathFolderDestination As String = ""
        Dim pathFileOrigine As String = ""
        Dim strNomeFileAllegato As String = ""
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o selezionare prima l'articolo!", "Attenzione")
            Exit Sub
        End If

        ' Convert.ToInt32 throws on non-numeric text; that case is not handled here.
        intID_art = Convert.ToInt32(txtIDArticolo.Text)

        If intID_art = 0 Then
            Exit Sub
        End If
        ' This must run before ReadFolderDefault below. Without the XML file ReadFolderDefault
        ' returns an empty string and the destination becomes "\<id>", relative to the drive root.
        verificaFilePath()
        With OpenFileDialog1
            .FileName = ""
            ' FilterIndex 1 preselects the jpg filter, the first pair in this list.
            .Filter = "jpg files (*.jpg)|*.jpg|bmp files (*.bmp)|*.bmp|gif files (*.gif)|*.gif| All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                pathFileOrigine = OpenFileDialog1.FileName
                strNomeFileAllegato = OpenFileDialog1.SafeFileName

                ' In VB an empty string compares equal to Nothing, so an empty file name also ends
                ' the method here.
                If pathFileOrigine = Nothing Then Exit Sub
            Catch ex As System.Exception
                Throw ex
            End Try

            If pathFileOrigine <> Nothing Then

                ' Each article gets its own subfolder named by its numeric ID under the folder
                ' read from the XML.
                pathFolderDestination = ReadFolderDefault() + "\" + CStr(intID_art)
                Dim nPath As String = pathFolderDestination + "\" + strNomeFileAllegato
                ' If a file with the same name already exists there, it is left untouched and the
                ' chosen file's content is not copied, but registration still runs.
                CopiaFIleImmagineInPathLocale(pathFileOrigine,
                                              pathFolderDestination,
                                              strNomeFileAllegato)

                ' The row is inserted only when no row with this article ID and file name exists
                ' yet, so re-adding the same name adds no grid row.
                Sql_RegistraImmagineAllegata(intID_art, IsCover, pathFolderDestination, strNomeFileAllegato)

                PopolaElencoImmaginiArticolo(intID_art)

                Dim rowNumber As Integer
                ' The grid's last row becomes current, while the preview always shows nPath, the
                ' file just chosen.
                rowNumber = dgImmaginiProdotto.RowCount - 1
                dgImmaginiProdotto.CurrentCell = dgImmaginiProdotto("name_IMG", rowNumber)
                picImageProduct.ImageLocation = nPath
                If IsCover = True Then
                    txtNomeFileImmagine_Cover.Text = strNomeFileAllegato
                    ' Here the path box receives only the folder, while GetImageProduct puts the
                    ' full file path in the same box.
                    txtPathFIleImmagine_Cover.Text = pathFolderDestination
                    pbFotoArt.ImageLocation = nPath

                End If
            Else
                picImageProduct.ImageLocation = Nothing
            End If
        End If

    End Sub

    Private Sub btnAddImageProduct_Click(sender As Object, e As EventArgs) Handles btnAddImageProduct.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o selezionare prima l'articolo!", "Attenzione")
            Exit Sub
        End If

        ' The first image of an article with an empty list becomes its cover automatically; later
        ' ones are added without the flag.
        If dgImmaginiProdotto.RowCount = 0 Then
            AddImageProduct(True)
        Else
            AddImageProduct(False)

        End If
    End Sub

    ''' <summary>
    ''' Creates the destination folder when needed and copies the file under its own name. A file of
    ''' the same name already in the folder is kept as is.
    ''' </summary>
    Public Sub CopiaFIleImmagineInPathLocale(ByVal pathFIleOrigine As String,
                                             ByVal pathFolderDestination As String,
                                             ByVal strNomeFileOrigine As String)

        If Not Directory.Exists(pathFolderDestination) Then
            Directory.CreateDirectory(pathFolderDestination)
        End If

        If Len2(pathFIleOrigine) <> 0 Then
            If File.Exists(pathFolderDestination + "\" + strNomeFileOrigine) = False Then
                File.Copy(pathFIleOrigine, pathFolderDestination + "\" + strNomeFileOrigine, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the article's image folder in Explorer and creates it first if missing. The path is
    ''' built directly under the archive folder, not read from the XML, so it matches the XML only
    ''' while the default written by verificaFilePath is in use.
    ''' </summary>
    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        Try
            ' For an Integer field, Nothing compares as 0, so ID 0 is treated as no article
            ' selected.
            If intIDArticolo = Nothing Then
                MessageBoxAutoClose.Show("Selezionare un articolo", "Attenzione")
                Exit Sub
            End If
            Dim pathFolderOrigine As String = My.Application.Info.DirectoryPath + "\" + strCartellaArchivio
            Dim cartellaImmagini As String = "\" + "ImmaginiArticoli"
            Dim pathfolderArticolo As String = pathFolderOrigine + cartellaImmagini + "\" + CStr(intIDArticolo)

            If Not Directory.Exists(pathfolderArticolo) Then
                Directory.CreateDirectory(pathfolderArticolo)
            End If
            System.Diagnostics.Process.Start(pathfolderArticolo)
        Catch ex As Exception
            MessageBoxAutoClose.Show(ex.Message, "Attenzione")
        End Try
    End Sub
    ''' <summary>
    ''' Writes PathImageProduct.xml into the archive folder with a default image folder &lt;app
    ''' dir&gt;\&lt;archive&gt;\ImmaginiArticoli, but only when the file does not exist yet. A file
    ''' already present, including an edited pathFileImmagine, is never overwritten.
    ''' </summary>
    Public Sub verificaFilePath()
        Dim strfilenameXML As String
        Dim xmlDoc As New XmlDocument
        Dim pathFolderOrigine As String = My.Application.Info.DirectoryPath + "\" + strCartellaArchivio
        strfilenameXML = "\PathImageProduct.xml"
        Dim cartellaImmagini As String = "\" + "ImmaginiArticoli"
        Dim strPathFileImmagine As String = pathFolderOrigine + cartellaImmagini

        If System.IO.File.Exists(pathFolderOrigine + strfilenameXML) = False Then
            ' The path is inserted as raw text, so a path containing & or < would make LoadXml
            ' throw. The XML declaration sits at the very start of the literal, as LoadXml
            ' requires.
            Dim xmlContent As String =
                String.Format("<?xml version=""1.0"" encoding=""utf-8"" ?>
                                <Parametri>
                                     <pathFileImmagine>{0}</pathFileImmagine>
                                     <connectString/>
                                     <pathCartellaXML/>
                               </Parametri>", strPathFileImmagine)


            xmlDoc.LoadXml(xmlContent)
            xmlDoc.Save(pathFolderOrigine + strfilenameXML)

        End If

        VerificaEInserisciNodoXML()
    End Sub

    Private Sub VerificaEInserisciNodoXML()

    End Sub


    ''' <summary>
    ''' Reads the image root folder from the pathFileImmagine element of the root Parametri element.
    ''' It returns an empty string when the file is missing or unreadable, or when the element is
    ''' absent, because its null Value access ends up in the Catch. Callers append
    ''' "\&lt;id&gt;\&lt;name&gt;" to the result.
    ''' </summary>
    Public Function ReadFolderDefault() As String
        Dim pathFolder As String = ""
        Try

            Dim pathFolderOrigine As String = My.Application.Info.DirectoryPath + "\" + strCartellaArchivio
            Dim strfilename As String = "\PathImageProduct.xml"
            Dim dq2 = From c In System.Xml.Linq.XDocument.Load(pathFolderOrigine + strfilename).Elements("Parametri") Select c

            ' Elements on the document yields at most the one root element, so the loop runs zero
            ' or one time.
            For Each f In dq2
                pathFolder = f.Element("pathFileImmagine").Value
            Next
            Return pathFolder
        Catch ex As Exception
            Return pathFolder
        End Try
    End Function

    ''' <summary>
    ''' Records an image for an article unless a row with the same article ID and name already
    ''' exists. The stored path is the folder, not the full file path. Other rows' cover flags are
    ''' not changed here, so the caller clears them first when a single cover is wanted.
    ''' </summary>
    Public Sub Sql_RegistraImmagineAllegata(ByVal idArt As Integer,
                                            ByVal bitCover As Boolean,
                                            ByVal path As String,
                                            ByVal nameImage As String)
        ' If turns a Nothing name into an empty string before the quotes are doubled for the SQL
        ' literal.
        Dim qryChk As String = String.Format("SELECT COUNT(*) FROM TabImmaginiProdotto WHERE Id_Articolo = {0} AND name = '{1}'", idArt, If(nameImage, "").Replace("'", "''"))
        Dim verificaEsistenzaChiave As Integer = cl._sqlScalar_int(qryChk, Nothing)
        If verificaEsistenzaChiave <= 0 Then

            Dim query As String = "INSERT INTO TabImmaginiProdotto ([Id_Articolo], [Id_Attributo], [Barcode], [cover], [path], [name]) VALUES (@Id_Articolo, @Id_Attributo, @Barcode, @cover, @path, @name) "

            Using connection As New SqlConnection(strConnServer())
                Dim command As New SqlCommand(query, connection)

                ' Aggiunta dei parametri al comando
                command.Parameters.AddWithValue("@Id_Articolo", idArt)
                ' Id_Attributo is always 0 and Barcode always empty for images added this way.
                command.Parameters.AddWithValue("@Id_Attributo", 0)
                command.Parameters.AddWithValue("@Barcode", "")
                command.Parameters.AddWithValue("@cover", bitCover)
                command.Parameters.AddWithValue("@path", path)
                command.Parameters.AddWithValue("@name", nameImage)
                connection.Open()
                ' Esecuzione della query
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                ' The row count is only written to the console output.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)

                connection.Close()
            End Using
        End If
    End Sub


    ''' <summary>
    ''' Deletes the selected image row from the database and from the grid, and clears the preview.
    ''' The image file stays on disk. Deletion runs only while the form flag Registra is False.
    ''' </summary>
    Private Sub btnEliminaImgAllegata_Click(sender As Object, e As EventArgs) Handles btnEliminaImgAllegata.Click
        If dgImmaginiProdotto.RowCount = 0 Then Exit Sub

        Dim colNumber As Integer = dgImmaginiProdotto.CurrentCell.ColumnIndex, rowNumber As Integer = dgImmaginiProdotto.CurrentCell.RowIndex
        If MessageBox.Show("Confermi Eliminazione ?", My.Application.Info.Title, MessageBoxButtons.YesNo, icon:=MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If Registra = False Then

                ' The cell value is converted implicitly to Integer; a non-numeric cell throws.
                Dim id_Img As Integer = dgImmaginiProdotto.Item("Id_image", rowNumber).Value
                cl.UpdateQuery("DELETE FROM TabImmaginiProdotto WHERE Id_image ='" & id_Img & "'")
                dgImmaginiProdotto.Rows.RemoveAt(rowNumber)
                picImageProduct.ImageLocation = Nothing
            End If
        End If
    End Sub

    Private Sub dgImmaginiProdotto_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgImmaginiProdotto.RowEnter

    End Sub

    ''' <summary>
    ''' Previews the clicked row's image, built as &lt;image folder&gt;\&lt;article
    ''' id&gt;\&lt;name&gt;, the same layout used when adding. Any error, such as an empty name
    ''' cell, is ignored and leaves the preview unchanged.
    ''' </summary>
    Private Sub dgImmaginiProdotto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgImmaginiProdotto.CellClick
        Try

            If dgImmaginiProdotto.RowCount = 0 Then Exit Sub

            Dim colNumber As Integer = dgImmaginiProdotto.CurrentCell.ColumnIndex, rowNumber As Integer = dgImmaginiProdotto.CurrentCell.RowIndex
            Dim strName As String = dgImmaginiProdotto.Rows(rowNumber).Cells("name_IMG").Value.ToString
            Dim Id_Art As Integer = CInt(dgImmaginiProdotto.Rows(rowNumber).Cells("Id_Articolo").Value)


            Dim path As String = ReadFolderDefault() & "\" & CStr(Id_Art) + "\" + strName
            Dim strPathMostraImamgeSelezionato As String = path
            ' Zoom scales the picture to fit while keeping its proportions.
            picImageProduct.SizeMode = PictureBoxSizeMode.Zoom
            If path.Length = 0 Then
                picImageProduct.ImageLocation = Nothing
            Else : picImageProduct.ImageLocation = strPathMostraImamgeSelezionato
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Handles clicks on the cover checkbox. It acts only when the clicked column is "cover" and
    ''' that row is not already the cover. After confirmation every flag in the grid and database is
    ''' cleared, then only this image is set as cover, so an article keeps at most one cover set
    ''' through this path.
    ''' </summary>
    Private Sub dgImmaginiProdotto_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgImmaginiProdotto.CellContentClick
        Try
            If dgImmaginiProdotto.Rows.Count = 0 Then Exit Sub

            Dim colNumber As Integer = dgImmaginiProdotto.CurrentCell.ColumnIndex, rowNumber As Integer = dgImmaginiProdotto.CurrentCell.RowIndex
            Dim strName As String = dgImmaginiProdotto.Rows(rowNumber).Cells("name_IMG").Value.ToString
            Dim Id_Art As Integer = CInt(dgImmaginiProdotto.Rows(rowNumber).Cells("Id_Articolo").Value)
            Dim Id_Img As Integer = CInt(dgImmaginiProdotto.Rows(rowNumber).Cells("Id_image").Value)

            Dim CoverSelected As Boolean = CBool(dgImmaginiProdotto.Rows(rowNumber).Cells("cover").Value)
            If dgImmaginiProdotto.Rows(rowNumber).Cells("cover").ColumnIndex = colNumber And CoverSelected = False Then

                If MessageBox.Show("Impostare l'immagine:" & vbCrLf & String.Format("{0} ", strName) & vbCrLf & "come predefinita di copertina ?", "Messaggi di conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    For Each row As DataGridViewRow In dgImmaginiProdotto.Rows
                        row.Cells("cover").Value = False
                        ' The same article-wide reset is sent once per grid row; repeating it
                        ' gives the same result as running it once.
                        cl._sql_comando(String.Format("UPDATE [TabImmaginiProdotto] SET cover = 'False' WHERE Id_Articolo = '{0}'", Id_Art))
                    Next
                    cl._sql_comando(String.Format("UPDATE [TabImmaginiProdotto] SET cover = 'True' WHERE Id_image = '{0}'", Id_Img))
                    If CoverSelected = True Then
                        dgImmaginiProdotto.Rows(rowNumber).Cells("cover").Value = False
                    Else
                        dgImmaginiProdotto.Rows(rowNumber).Cells("cover").Value = True

                    End If
                    ' Passing Nothing makes GetImageProduct rely only on the database cover
                    ' lookup. That lookup uses intIDArticolo, so it shows the new cover only while
                    ' that field matches this row's article.
                    GetImageProduct(Nothing)

                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'impostazione dell'immagine di copertina:" & vbCrLf & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the current row's image file, built with the same folder layout as the preview, in the
    ''' program associated with its type.
    ''' </summary>
    Private Sub btnMostraImmagine_Click(sender As Object, e As EventArgs) Handles btnMostraImmagine.Click
        If dgImmaginiProdotto.Rows.Count = 0 Then Exit Sub
        Dim rowNumber As Integer = dgImmaginiProdotto.CurrentRow.Index
        Dim strName As String = dgImmaginiProdotto.Rows(rowNumber).Cells("name_IMG").Value.ToString
        Dim Id_Art As Integer = CInt(dgImmaginiProdotto.Rows(rowNumber).Cells("Id_Articolo").Value)
        Dim path As String = ReadFolderDefault() & "\" & CStr(Id_Art) + "\" + strName
        ApriFileSelezionato(path)
    End Sub

    ''' <summary>
    ''' Process.Start on a file path opens it through the shell association. Any exception, not only
    ''' a missing association, shows the same message.
    ''' </summary>
    Public Sub ApriFileSelezionato(ByVal strPathFile As String)
        Try
            If Not File.Exists(strPathFile) Then
                MessageBoxAutoClose.Show("Il file nel percorso " & strPathFile & vbCrLf & "non esiste!", "Attenzione")
                Exit Sub
            End If

            System.Diagnostics.Process.Start(strPathFile)

        Catch ex As Exception
            MessageBoxAutoClose.Show("Nessuna applicazione associata al file specificato", "Attenzione")
        End Try
    End Sub

    ''' <summary>
    ''' Makes the next chosen picture the article's only cover. All existing cover flags are cleared
    ''' in the grid and database before the picture is added with IsCover True.
    ''' </summary>
    Private Sub btnInsFoto_Click(sender As Object, e As EventArgs) Handles btnInsFoto.Click
        If Len2(txtIDArticolo.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare o selezionare prima l'articolo!", "Attenzione")
            Exit Sub
        End If


        ' CInt throws on non-numeric text; that case is not handled here.
        Dim Id_Art As Integer = CInt(txtIDArticolo.Text)

        For Each row As DataGridViewRow In dgImmaginiProdotto.Rows
            row.Cells("cover").Value = False
            cl._sql_comando(String.Format("UPDATE [TabImmaginiProdotto] SET cover = 'False' WHERE Id_Articolo = '{0}'", Id_Art))
        Next

        AddImageProduct(True)
    End Sub

    ''' <summary>
    ''' Prints the article's movements shown in dgVendite. The grid must be bound to a DataSet that
    ''' contains a MovimentazioneArticoli table with rows; any other source counts as no data.
    ''' Header texts come from the current search options, and totals are taken as displayed in the
    ''' total text boxes.
    ''' </summary>
    Private Sub btnStampaMovimentiArticolo_Click(sender As Object, e As EventArgs) Handles btnStampaMovimentiArticolo.Click
        Try
            ' TryCast returns Nothing when the grid is bound to a DataTable or anything other than
            ' a DataSet, which leads to the "no data" message.
            Dim dsMovimenti As DataSet = TryCast(dgVendite.DataSource, DataSet)
            If dsMovimenti Is Nothing Then
                MessageBox.Show("Nessun dato disponibile per la stampa.", "Stampa movimenti articolo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If Not dsMovimenti.Tables.Contains("MovimentazioneArticoli") Then
                MessageBox.Show("La tabella MovimentazioneArticoli non è disponibile.", "Stampa movimenti articolo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim dtMovimenti As DataTable = dsMovimenti.Tables("MovimentazioneArticoli")
            If dtMovimenti.Rows.Count = 0 Then
                MessageBox.Show("Non ci sono movimenti da stampare.", "Stampa movimenti articolo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim listaMovimenti As List(Of ReportMovimentoArticolo) = ReportMovimentiArticoloHelper.CreaListaDaDataTable(dtMovimenti)
            Dim strTitolo As String = "Movimenti articolo"
            Dim strPeriodo As String = CreaDescrizionePeriodoMovimenti()
            Dim strFiltro As String = CreaDescrizioneFiltroMovimenti()
            Dim strArticolo As String = CreaDescrizioneArticoloReport()

            Dim frmReport As New FormReportMovimentiArticolo(listaMovimenti, strTitolo, strPeriodo, strFiltro, strArticolo,
                                                             ValoreTextboxReport(txtTotvenduto),
                                                             ValoreTextboxReport(txtTotImpVend),
                                                             ValoreTextboxReport(txtTotAcquistato),
                                                             ValoreTextboxReport(txtTotImportoAcq))
            frmReport.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Errore durante la stampa dei movimenti articolo:" & vbCrLf & ex.Message, "Stampa movimenti articolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text exactly as displayed, trimmed, or "0,00" with a decimal comma when the box
    ''' is missing or blank, so the report never prints an empty total.
    ''' </summary>
    Private Function ValoreTextboxReport(ByVal txt As TextBox) As String
        If txt Is Nothing Then
            Return "0,00"
        ElseIf String.IsNullOrWhiteSpace(txt.Text) Then
            Return "0,00"
        Else
            Return txt.Text.Trim()
        End If
    End Function

    ''' <summary>
    ''' The first checked option wins, in the order tested here. For a date range both texts must
    ''' parse with the current culture; if either fails, a generic description is used instead of
    ''' "dd/MM/yyyy" dates.
    ''' </summary>
    Private Function CreaDescrizionePeriodoMovimenti() As String
        If opzEDCercaPerDate.Checked Then
            Dim dataInizio As Date
            Dim dataFine As Date
            If Date.TryParse(ED_DataInizio.Text, dataInizio) AndAlso Date.TryParse(ED_DataFine.Text, dataFine) Then
                Return "Periodo: dal " & dataInizio.ToString("dd/MM/yyyy") & " al " & dataFine.ToString("dd/MM/yyyy")
            Else
                Return "Periodo: date selezionate"
            End If
        ElseIf opzEDGiornoCorr.Checked Then
            Return "Periodo: giorno corrente"
        ElseIf opzEDMeseCorrente.Checked Then
            Return "Periodo: mese corrente"
        ElseIf opzEDFinoAdOggi.Checked Then
            Return "Periodo: fino ad oggi"
        Else
            Return "Periodo: non specificato"
        End If
    End Function

    ''' <summary>
    ''' The checked movement filter is described in words; when none is checked, the text says no
    ''' filter is specified.
    ''' </summary>
    Private Function CreaDescrizioneFiltroMovimenti() As String
        If opzTutto.Checked Then
            Return "Movimenti: venduto e acquistato"
        ElseIf opzVenduto.Checked Then
            Return "Movimenti: solo venduto"
        ElseIf opzAcquistato.Checked Then
            Return "Movimenti: solo acquistato"
        Else
            Return "Movimenti: filtro non specificato"
        End If
    End Function

    ''' <summary>
    ''' With both boxes empty the result is "Articolo:  - ".
    ''' </summary>
    Private Function CreaDescrizioneArticoloReport() As String
        Return "Articolo: " & txtCodArticolo.Text.Trim() & " - " & txtDescrizione.Text.Trim()
    End Function

    ''' <summary>
    ''' Reads a combo's selected value as an integer, returning 0 for a missing combo, blank text,
    ''' no value, or a DataRowView. A DataRowView is what SelectedValue returns while the combo is
    ''' bound but its ValueMember is not yet applied. A stored value of 0 therefore cannot be told
    ''' apart from no selection.
    ''' </summary>
    Private Function ValoreSelezionatoComboInteger(ByVal combo As ComboBox) As Integer
        Try
            If combo Is Nothing Then
                Return 0
            End If

            If Len2(combo.Text) = 0 Then
                Return 0
            End If

            If combo.SelectedValue Is Nothing OrElse combo.SelectedValue Is DBNull.Value Then
                Return 0
            End If

            If TypeOf combo.SelectedValue Is DataRowView Then
                Return 0
            End If

            Return Mod_SqlDataHelper.DbInteger(combo.SelectedValue)
        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura del valore selezionato nella combo." & vbCrLf & "Dettaglio errore: " & ex.Message, "Articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function



End Class
