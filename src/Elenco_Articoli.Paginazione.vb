' Keeps the article grid's column layout and paging in step with what the user does, and loads
' query results into the grid. When a column is dragged to a new position, that column's entry in
' Colonne.xml is replaced with its current position, header, width and visibility, but only while
' bitAvviSpostamentoColonne is True. The paging checkbox and the four navigation buttons change
' the page number held in lblPageStart and then call FiltraRecord. LoadData binds a result table
' to dgArticolo, keeps it in DSElencoArticoli, refreshes the count and adds up quantity and value
' totals.
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Threading.Tasks
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Xml

Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The entry is replaced rather than edited: any matching entry is removed and saved, then a
    ''' new one holding all five values is appended, so every field reflects the column's state
    ''' after the move.
    ''' </summary>
    Private Sub dgArticolo_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgArticolo.ColumnDisplayIndexChanged
        If bitAvviSpostamentoColonne = True Then
            Dim myTipoPropr As Integer = Mod_Parametri.enum_TipoDocumento.Articoli         '106
            Dim strNomeDG As String = DirectCast(sender, DataGridView).Name
            VerificaEsistDirectoryConfigurazione()
            ' A missing file is created with an empty ColonneDg root, so DocumentElement exists
            ' for the append further down.
            If System.IO.File.Exists(pathCartellaConfig() & "\Colonne.xml") = False Then
                Dim colonneXmlVers As XmlTextWriter
                colonneXmlVers = New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                colonneXmlVers.WriteStartDocument(True)
                colonneXmlVers.Formatting = System.Xml.Formatting.Indented
                colonneXmlVers.Indentation = 2
                colonneXmlVers.WriteStartElement("ColonneDg")
                colonneXmlVers.WriteEndElement()
                colonneXmlVers.WriteEndDocument()
                colonneXmlVers.Close()
            End If
            '*****prelevo lo stato delle colonne della griglia
            Dim strNomeColonnaAtt As String = DirectCast(e.Column, DataGridViewColumn).Name
            Dim intValDisplayIndex As Integer = DirectCast(e.Column, DataGridViewColumn).DisplayIndex
            Dim strValHeaderText As String = DirectCast(e.Column, DataGridViewColumn).HeaderText
            Dim intValWidth As Integer = DirectCast(e.Column, DataGridViewColumn).Width
            Dim blnValVisible As Boolean = DirectCast(e.Column, DataGridViewColumn).Visible

            Dim docColXmlVers As XmlDocument
            Dim nodeColonneVers As XmlNode
            Dim attIDTipoDocColVers, attNomeDgColVers As XmlAttribute
            Dim childNameColVers, childIndexColVers, childHeaderTextColVers, childWidthColVers, childVisibleColVers As XmlNode
            ' ******* elimino eventuali duplicati presenti
            docColXmlVers = New XmlDocument()
            docColXmlVers.Load(pathCartellaConfig() & "\Colonne.xml")
            Dim retnodes As XmlNodeList = docColXmlVers.SelectNodes("/ColonneDg/" & strNomeDG & "[@IDTipoDoc='" & myTipoPropr & "' and @Col='" & strNomeColonnaAtt & "']")
            ' SelectSingleNode picks the first match, and only that node is removed before the
            ' file is saved.
            If retnodes.Count <> 0 Then
                Dim doc As XmlDocument = New XmlDocument
                doc.Load(pathCartellaConfig() & "\Colonne.xml")
                Dim node As XmlNode = doc.SelectSingleNode("/ColonneDg/" & strNomeDG & "[@IDTipoDoc='" & myTipoPropr & "' and @Col='" & strNomeColonnaAtt & "']")
                node.ParentNode.RemoveChild(node)
                doc.Save(pathCartellaConfig() & "\Colonne.xml")
            End If
            ' The file is loaded again because the removal was saved through a separate document;
            ' the earlier docColXmlVers would still hold the removed node.
            docColXmlVers = New XmlDocument
            docColXmlVers.Load(pathCartellaConfig() & "\Colonne.xml")
            nodeColonneVers = docColXmlVers.CreateNode(XmlNodeType.Element, strNomeDG, Nothing)
            '*****imposto le proprieta
            attIDTipoDocColVers = docColXmlVers.CreateAttribute("IDTipoDoc")
            attIDTipoDocColVers.Value = myTipoPropr
            nodeColonneVers.Attributes.Append(attIDTipoDocColVers)
            attNomeDgColVers = docColXmlVers.CreateAttribute("Col")
            attNomeDgColVers.Value = strNomeColonnaAtt
            nodeColonneVers.Attributes.Append(attNomeDgColVers)
            docColXmlVers.DocumentElement.AppendChild(nodeColonneVers)
            '*********************
            childNameColVers = docColXmlVers.CreateElement("Name")
            childNameColVers.InnerText = strNomeColonnaAtt
            childIndexColVers = docColXmlVers.CreateElement("Index")
            childIndexColVers.InnerText = intValDisplayIndex
            childHeaderTextColVers = docColXmlVers.CreateElement("HeaderText")
            childHeaderTextColVers.InnerText = strValHeaderText
            childWidthColVers = docColXmlVers.CreateElement("Width")
            childWidthColVers.InnerText = intValWidth
            childVisibleColVers = docColXmlVers.CreateElement("Visible")
            ' Numbers and the Boolean are stored as text, so Visible reads "True" or "False",
            ' which AggiornaPosizioneColonne converts back when it restores the layout.
            childVisibleColVers.InnerText = blnValVisible
            '**********************
            nodeColonneVers.AppendChild(childNameColVers)
            nodeColonneVers.AppendChild(childIndexColVers)
            nodeColonneVers.AppendChild(childHeaderTextColVers)
            nodeColonneVers.AppendChild(childWidthColVers)
            nodeColonneVers.AppendChild(childVisibleColVers)
            ' The node is already attached at the earlier append, so this second AppendChild moves
            ' it to the same last position rather than adding a copy.
            docColXmlVers.DocumentElement.AppendChild(nodeColonneVers)
            docColXmlVers.Save(pathCartellaConfig() & "\Colonne.xml")
        End If
    End Sub

    ''' <summary>
    ''' dlgAnagrafica is placed at the search box's screen coordinates, so it is closed when the
    ''' form moves instead of being left at the old spot.
    ''' </summary>
    Private Sub Elenco_Articoli_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        ChiusuraForm_PerNome("dlgAnagrafica")
    End Sub


    Private Sub chkAttivaPaginazione_Click(sender As Object, e As EventArgs) Handles chkAttivaPaginazione.Click
        ' The checkbox state is saved first, and StatoPaginazioneDati runs before FiltraRecord so
        ' that turning paging on resets the page to 1 before the data is reloaded.
        _Agg_StatoCheckBox("chkAttivaPaginazione", Me.Name, chkAttivaPaginazione.Checked)
        If chkAttivaPaginazione.Checked = True Then MessageBox.Show("Attivando la paginazione dei record si otterrà  " & vbCrLf & _
                                        "una visualizzazione più rapida dei dati.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
        StatoPaginazioneDati()
        FiltraRecord()
    End Sub

    Private Sub StatoPaginazioneDati() '***26-09-2020 aggiunta per limitare le elaborazioni in output
        ' The grid gives up 30 pixels while the pager panel shows and gets them back when it
        ' hides, for example 400 to 370 and back to 400; this holds only if the calls alternate
        ' between checked and unchecked.
        Dim altezzaDGVldaSottrarre As Integer = 30
        If chkAttivaPaginazione.Checked = True Then
            lblPageStart.Text = "1"
            panScrollRecord.Visible = True
            dgArticolo.Height = dgArticolo.Height - altezzaDGVldaSottrarre
            lblNumArtFiltrati.Text = "Articoli per pagina"
        Else
            panScrollRecord.Visible = False
            dgArticolo.Height = dgArticolo.Height + altezzaDGVldaSottrarre
            lblNumArtFiltrati.Text = "Articoli Filtrati"
        End If
    End Sub

    Private Sub btnPrimo_Click(sender As Object, e As EventArgs) Handles btnPrimo.Click
        lblPageStart.Text = "1"
        FiltraRecord()
    End Sub

    Private Sub btnPrecedente_Click(sender As Object, e As EventArgs) Handles btnPrecedente.Click
        ' The label text is compared and decremented through VB's implicit conversion, so "3"
        ' becomes "2"; page 1 is the lower limit.
        If lblPageStart.Text > 1 Then
            lblPageStart.Text = lblPageStart.Text - 1
            FiltraRecord()
        End If
    End Sub

    Private Sub btnSuccessivo_Click(sender As Object, e As EventArgs) Handles btnSuccessivo.Click
        ' pageRows is the upper limit for the page number, and btnUltimo jumps straight to it.
        If lblPageStart.Text < pageRows Then
            lblPageStart.Text = lblPageStart.Text + 1
            FiltraRecord()
        End If
    End Sub

    Private Sub btnUltimo_Click(sender As Object, e As EventArgs) Handles btnUltimo.Click
        lblPageStart.Text = pageRows
        FiltraRecord()
    End Sub


    Private Async Sub LoadData(Sql As String, Optional condiz1 As String = Nothing, Optional condiz2 As String = Nothing)
        Try
            dgArticolo.AutoGenerateColumns = False
            Dim dataTable As New DataTable

            ' The query runs on the calling thread; the awaited Task.Run only hands back the table
            ' that is already filled.
            dataTable = cl._DataTable(Sql)          '***14-09-2020 spostato SQL su classe separata

            dgArticolo.DataSource = Await Task.Run(Function() dataTable)

            If DSElencoArticoli Is Nothing Then
                DSElencoArticoli = New DataSet      '***29-09-2021
            End If
            ' The DataSet is cleared on every load so it holds only the most recent result table.
            DSElencoArticoli.Tables.Clear()
            DSElencoArticoli.Tables.Add(dataTable)      '***29-09-2021
            ' RowCount counts the grid's rows, so with paging on this is the number of rows on the
            ' current page, which is why the label then reads "Articoli per pagina".
            txtArtFiltrati.Text = FormatNumber(dgArticolo.RowCount.ToString, 0)


            If chkAttivaPaginazione.Checked = True Then
                ' condiz1 and condiz2 are added after the fixed WHERE clause, so each must be
                ' empty or begin with a connective such as AND.
                CountRows("SELECT COUNT(*) AS CONTA FROM ARTICOLI A WHERE A.IDArticolo > 0 " & condiz1 & " " & condiz2, "")
            End If

            '***12-10-2020  somma totali
            Dim totQtaDisp, totValUnit, totValTot As Decimal

            ' Null or unparsable values count as 0. For rows with quantity 2 at price 5.50 and
            ' quantity 3 at price 1, the totals are quantity 5, unit value 6.50 and total value
            ' 14.00.
            For Each e As DataRow In dataTable.Rows
                Dim numQtaDisp As Decimal = Nothing
                Dim numPrcFornit As Decimal = Nothing
                If IsDBNull(e("QtàDisponibile")) = False Then
                    Decimal.TryParse((e("QtàDisponibile")).ToString, numQtaDisp)
                End If
                If IsDBNull(e("PrezzoFornitore")) = False Then
                    Decimal.TryParse((e("PrezzoFornitore")).ToString, numPrcFornit)
                End If
                totQtaDisp += numQtaDisp
                totValUnit += numPrcFornit
                totValTot += numQtaDisp * numPrcFornit
            Next
            txtTotQtaDisponibile.Text = FormatNumber(totQtaDisp, 2)
            ' Both value totals use the format pattern that RicavaFormattazioneNumeri builds from
            ' SQL_intNumDecTotDoc and _TipoValuta.
            txtTotValoreUnitario.Text = Format(totValUnit, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
            txtTotValoreTotale.Text = Format(totValTot, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))
        Catch ex As Exception
            ' This is an Async Sub, so exceptions cannot reach the caller and are reported here
            ' instead.
            MessageBox.Show(String.Format("Errore durante il caricamento dei dati: {0}", ex.Message), "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
