Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports System.Xml

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------
    'leggo la tabella delle colonne della datagrid dei dettagli del documento
    '------------------------------------------------------------------------------------------------------
    Dim bitAvviSpostamentoColonne As Boolean 'uso questa variabile perchè appena carica la maschera mi si spostano le colonne e va in conflitto col file xml
    ''' <summary>
    ''' The flag is cleared first so that the width, visibility and DisplayIndex changes made here
    ''' do not fire the two handlers below into rewriting Colonne.xml while it is being read; it is
    ''' set back at the end, or at once when there is no file to read.
    ''' </summary>
    Public Sub AggiornaPosizioneColonne(strNomeDatagrid As String)
        bitAvviSpostamentoColonne = False
        If IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml") = False Then
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If
        ' When this returns False, colTarga is kept hidden even if its saved entry says Visible.
        Dim bitVis As Boolean = _VisStatoCheckBox("chkAvvisaSeTargaNonInserita", "")
        Dim xmlColonneDG As XElement
        xmlColonneDG = XElement.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

        ' Reads the entries named after the grid whose IDTipoDoc attribute matches the current
        ' document type, sorted by Index ascending; setting DisplayIndex shifts the other columns,
        ' so applying them in order, e.g. stored indexes 2, 0, 1 applied as 0, 1, 2, leaves each
        ' column at its saved place.
        Dim strColonne = From el In xmlColonneDG.Elements(strNomeDatagrid)
            Let _Name = el.Element("Name"), _Index = CInt(el.Element("Index")), _HeaderText = el.Element("HeaderText"), _Width = el.Element("Width"), _Visible = el.Element("Visible"), _Attributo = el.Attribute("IDTipoDoc")
            Where el.Attribute("IDTipoDoc").Value = intTipoDocumento
            Order By _Index
            Select _Name, _Index, _HeaderText, _Width, _Visible, _Attributo

        Dim intConta As Integer = 0
        For Each strC In strColonne
            Dim intIDTipoDoc As Integer = strC._Attributo
            Dim strCol As String = strC._Name
            Dim nIndex As Integer = strC._Index
            Dim strHeaderText As String = strC._HeaderText
            Dim nWidth As Integer = strC._Width
            Dim bitVisible As Boolean = strC._Visible

            If intIDTipoDoc = intTipoDocumento Then
                ' Looks the column up by its Name, so every Name stored in the file must match a
                ' column of dgDettagli.
                dgDettagli.Columns(strCol).Width = nWidth
                If strCol = "colTarga" And bitVis = False Then
                    dgDettagli.Columns(strCol).Visible = False
                Else
                    dgDettagli.Columns(strCol).Visible = bitVisible
                End If

                ' Position is set last, after width and visibility.
                dgDettagli.Columns(strCol).DisplayIndex = nIndex
                intConta += 1
            End If
        Next
        ' From here on, user changes to widths and order are written to the file again.
        bitAvviSpostamentoColonne = True
    End Sub

    ''' <summary>
    ''' Saves only while bitAvviSpostamentoColonne is True. An existing entry for this grid,
    ''' document type and column gets only its width updated; otherwise a full entry with name,
    ''' index, header, width and visibility is appended.
    ''' </summary>
    Private Sub dgDettagli_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnWidthChanged
        If bitAvviSpostamentoColonne Then
            Dim strColonna As String = e.Column.Name
            Dim strDG As String = CType(sender, DataGridView).Name
            ' Reads the width from dgDettagli by the column's name, so the value comes from the
            ' detail grid, whichever grid raised the event.
            Dim nWidth As Integer = dgDettagli.Columns(strColonna).Width

            '----------------------------------------------------------------
            'creo file configurazione se non esiste
            '----------------------------------------------------------------
            Mod_CreaFileConfig.VerificaEsistDirectoryConfigurazione()
            If IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml") = False Then
                ' Creates a file holding only the XML declaration and an empty ColonneDg root,
                ' which the loads below need because new entries are appended to DocumentElement.
                Dim objfile As New XmlTextWriter(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                objfile.WriteStartDocument(True)
                objfile.Formatting = Formatting.Indented
                objfile.Indentation = 2
                objfile.WriteStartElement("ColonneDg")
                objfile.WriteEndElement()
                objfile.WriteEndDocument()
                objfile.Close()
            End If
            '----------------------------------------------------------------

            If intTipoDocumento <> 0 Then
                Dim xdoc As New XmlDocument()
                xdoc.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

                '------------------------------------------------------------------
                'creo nodo nel xml
                '------------------------------------------------------------------
                'carico documento configurazione xml
                If xdoc.SelectNodes("/ColonneDg/" & strDG & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strColonna & "']").Count <> 0 Then
                    ' The existence check and the update use two separate XmlDocument instances,
                    ' each loaded from the file, and only the second one is saved.
                    Dim xmlDoc1 As New XmlDocument

                    xmlDoc1.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")
                    ' Item(3) is the Width child only because entries are always written with
                    ' children in the order Name, Index, HeaderText, Width, Visible (positions 0
                    ' to 4); changing that order would overwrite another value.
                    xmlDoc1.SelectSingleNode("/ColonneDg/" & strDG & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strColonna & "']").ChildNodes.Item(3).InnerText = nWidth
                    xmlDoc1.Save(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")
                    Exit Sub
                End If

                ' Snapshot of the column's current state for a new entry; nWidth1 holds the same
                ' width as nWidth, but read from the event's column.
                Dim strNome As String = e.Column.Name
                Dim nIndex As Integer = e.Column.DisplayIndex
                Dim strHeaderText As String = e.Column.HeaderText
                Dim nWidth1 As Integer = e.Column.Width
                Dim bitVisible As Boolean = e.Column.Visible

                Dim xmlDoc As New XmlDocument
                xmlDoc.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

                ' The element is named after the grid, e.g. dgDettagli, which is the name
                ' AggiornaPosizioneColonne searches for; the IDTipoDoc and Col attributes make the
                ' entry unique per document type and column.
                Dim nodeMain As XmlNode = xmlDoc.CreateNode(XmlNodeType.Element, strDG, Nothing)

                Dim xmlTipoDocAttribute As XmlAttribute
                xmlTipoDocAttribute = xmlDoc.CreateAttribute("IDTipoDoc")
                xmlTipoDocAttribute.Value = intTipoDocumento
                nodeMain.Attributes.Append(xmlTipoDocAttribute)

                Dim xmlColAttribute As XmlAttribute
                xmlColAttribute = xmlDoc.CreateAttribute("Col")
                xmlColAttribute.Value = strNome
                nodeMain.Attributes.Append(xmlColAttribute)

                ' Appending nodeMain again after filling its children moves the same node to the
                ' end rather than duplicating it, so each save adds exactly one entry.
                xmlDoc.DocumentElement.AppendChild(nodeMain)

                'creo nodi secondari e gli attribuisco dati ricevuti da argomenti
                Dim _Name As XmlNode = xmlDoc.CreateElement("Name")
                _Name.InnerText = strNome

                Dim _Index As XmlNode = xmlDoc.CreateElement("Index")
                _Index.InnerText = nIndex

                Dim _HeaderText As XmlNode = xmlDoc.CreateElement("HeaderText")
                _HeaderText.InnerText = strHeaderText

                Dim _Width As XmlNode = xmlDoc.CreateElement("Width")
                _Width.InnerText = nWidth1

                Dim _Visible As XmlNode = xmlDoc.CreateElement("Visible")
                ' Stored as the Boolean's text and read back as Boolean when the layout is
                ' restored.
                _Visible.InnerText = bitVisible

                'creo nodi figli
                nodeMain.AppendChild(_Name)
                nodeMain.AppendChild(_Index)
                nodeMain.AppendChild(_HeaderText)
                nodeMain.AppendChild(_Width)
                nodeMain.AppendChild(_Visible)

                'aggiungo nodo ed altri figlir al documento XML
                xmlDoc.DocumentElement.AppendChild(nodeMain)

                'salvo il file xml
                xmlDoc.Save(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the width handler, this one saves even when intTipoDocumento is 0. It replaces the
    ''' moved column's entry as a whole: the old one is removed and saved, then the file is reloaded
    ''' and a new entry with the column's current index, width and visibility is appended.
    ''' </summary>
    Private Sub dgDettagli_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnDisplayIndexChanged
        'qui hanno cambiato posizione delle colonne

        If bitAvviSpostamentoColonne Then
            Dim strDG As String = CType(sender, DataGridView).Name

            '----------------------------------------------------------------
            'creo file configurazione se non esiste
            '----------------------------------------------------------------
            Mod_CreaFileConfig.VerificaEsistDirectoryConfigurazione()
            If IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml") = False Then
                Dim objfile As New XmlTextWriter(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                objfile.WriteStartDocument(True)
                objfile.Formatting = Formatting.Indented
                objfile.Indentation = 2
                objfile.WriteStartElement("ColonneDg")
                objfile.WriteEndElement()
                objfile.WriteEndDocument()
                objfile.Close()
            End If
            '----------------------------------------------------------------

            Dim strNome As String = e.Column.Name
            ' DisplayIndex here is already the new position, since the event is raised after the
            ' change.
            Dim nIndex As Integer = e.Column.DisplayIndex
            Dim strHeaderText As String = e.Column.HeaderText
            Dim nWidth As Integer = e.Column.Width
            Dim bitVisible As Boolean = e.Column.Visible


            '------------------------------------------------------------------
            'se trovo già una struttura del nodo la rimuovo x riaggiungerla
            '------------------------------------------------------------------
            Dim xdoc As New XmlDocument()
            xdoc.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

            If xdoc.SelectNodes("/ColonneDg/" & strDG & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNome & "']").Count <> 0 Then
                Dim xmlDoc As New XmlDocument

                xmlDoc.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")
                ' Removes only the first entry that matches; the save right after must complete
                ' before the reload below, or the old entry would come back.
                Dim node As XmlNode = xmlDoc.SelectSingleNode("/ColonneDg/" & strDG & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNome & "']")
                node.ParentNode.RemoveChild(node)
                xmlDoc.Save(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")
            End If
            '------------------------------------------------------------------

            '------------------------------------------------------------------
            'creo nuovo nodo nel xml
            '------------------------------------------------------------------
            Dim xmlDoc1 As New XmlDocument
            ' Reloaded from disk so this document reflects the removal saved above.
            xmlDoc1.Load(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

            Dim nodeMain As XmlNode = xmlDoc1.CreateNode(XmlNodeType.Element, strDG, Nothing)

            Dim xmlTipoDocAttribute As XmlAttribute
            xmlTipoDocAttribute = xmlDoc1.CreateAttribute("IDTipoDoc")
            xmlTipoDocAttribute.Value = intTipoDocumento
            nodeMain.Attributes.Append(xmlTipoDocAttribute)

            Dim xmlColAttribute As XmlAttribute
            xmlColAttribute = xmlDoc1.CreateAttribute("Col")
            xmlColAttribute.Value = strNome
            nodeMain.Attributes.Append(xmlColAttribute)

            xmlDoc1.DocumentElement.AppendChild(nodeMain)

            'creo nodi secondari e gli attribuisco dati ricevuti da argomenti
            Dim _Name As XmlNode = xmlDoc1.CreateElement("Name")
            _Name.InnerText = strNome

            Dim _Index As XmlNode = xmlDoc1.CreateElement("Index")
            _Index.InnerText = nIndex

            Dim _HeaderText As XmlNode = xmlDoc1.CreateElement("HeaderText")
            _HeaderText.InnerText = strHeaderText

            Dim _Width As XmlNode = xmlDoc1.CreateElement("Width")
            _Width.InnerText = nWidth

            Dim _Visible As XmlNode = xmlDoc1.CreateElement("Visible")
            _Visible.InnerText = bitVisible

            'creo nodi figli
            nodeMain.AppendChild(_Name)
            nodeMain.AppendChild(_Index)
            nodeMain.AppendChild(_HeaderText)
            nodeMain.AppendChild(_Width)
            nodeMain.AppendChild(_Visible)

            'aggiungo nodo ed altri figlir al documento XML
            xmlDoc1.DocumentElement.AppendChild(nodeMain)

            'salvo il file xml
            xmlDoc1.Save(Mod_CreaFileConfig.pathCartellaConfig() & "\Colonne.xml")

            '------------------------------------------------------------------

        End If

    End Sub

    ''' <summary>
    ''' The grid's own deletion is cancelled so that a row is removed only after the user confirms,
    ''' and only when the current row is actually selected; totals and instalments are then
    ''' recalculated. Any exception ends the handler with a message.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        Try
            If dgDettagli.RowCount = 0 Then
                Return
            End If

            '------------------------------------------------------
            'elimino riga dal dgDettagli e ricalcolo le rate
            '------------------------------------------------------
            e.Cancel = True
            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata.", "attenzione")
                Exit Sub
            Else
                If dgDettagli.CurrentRow.Selected = False Then
                    MessageBoxAutoClose.Show("Riga non selezionata.", "attenzione")
                    Exit Sub
                End If
            End If

            Dim intRigaCorrente As Integer = dgDettagli.CurrentCell.RowIndex

            If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                ' Removes by the index captured before the dialog, i.e. the row that was current
                ' when deletion started.
                dgDettagli.Rows.RemoveAt(intRigaCorrente)

                ' With no detail lines left, the instalments are cleared too, so the branch below
                ' takes the path without instalments.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                'elimino riga e ricalcolo saldi rate pagamento
                If dgRatePagamenti.RowCount <> 0 Then
                    ' Totals are always recalculated first, because both the instalment rebuild
                    ' and the balance recalculation follow them.
                    CalcoloTotali()
                    If Registra Then
                        InserisciRateInCollection(False, False)
                    Else
                        RicalcolaSaldoPagamenti()
                    End If
                Else
                    CalcoloTotali()
                    RicalcolaSaldoPagamenti()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' numRiga is a row index of dgDettagli. An id of 0 blanks the supplier name whatever
    ''' strFornitoreRif holds, while the id itself is always written.
    ''' </summary>
    Public Sub ModificaFornitoreRifInDg(intIDFornitoreRIf As Integer, strFornitoreRif As String, numRiga As Integer)
        If intIDFornitoreRIf = 0 Then
            dgDettagli.Item("NomeFornitoreRif", numRiga).Value = ""
        Else
            dgDettagli.Item("NomeFornitoreRif", numRiga).Value = strFornitoreRif
        End If
        dgDettagli.Item("IdFornRiferimento", numRiga).Value = intIDFornitoreRIf
    End Sub

    ''' <summary>
    ''' Does anything only when bitEliminaArtSottoscortaDalDoc is True: it removes every detail line
    ''' whose Col_nPos equals a value in the collection, then brings instalments and totals back in
    ''' line. An exception ends it with a message.
    ''' </summary>
    Public Sub ConfermaCreazioneOrdine(bitEliminaArtSottoscortaDalDoc As Boolean, collectionArtInSottoscortaSelezionati As Collection)
        Try
            If bitEliminaArtSottoscortaDalDoc Then
                Dim nRiga As Integer
                Dim intNPos As Integer
                Dim strnPos As Object

                Dim contaRighe As Integer = dgDettagli.RowCount

                ' For each value, the rows are scanned from the top; after a removal the index is
                ' not advanced because the next row moves up into it. Example: rows with positions
                ' 1, 2, 2, 3 and the value 2 leave rows 1 and 3, scanned at indexes 0, 1, 1, 1 and
                ' then stopping when the index reaches the count of 2.
                For Each strnPos In collectionArtInSottoscortaSelezionati
                    Do Until nRiga = dgDettagli.RowCount
                        intNPos = dgDettagli.Item("Col_nPos", nRiga).Value
                        If strnPos = intNPos Then
                            dgDettagli.Rows.RemoveAt(nRiga)
                        Else
                            nRiga += 1
                        End If
                    Loop
                    ' Reset so the next value is searched from the first row again.
                    nRiga = 0
                Next

                'se precedentemente mi hanno eliminato le righe con le rate le elimino anche qui
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If


                'elimino riga e ricalcolo saldi rate pagamento
                If dgRatePagamenti.RowCount <> 0 Then
                    CalcoloTotali()
                    If Registra Then
                        InserisciRateInCollection(False, False)
                    End If
                End If

                ' Recalculates totals, also after the instalments may have been rebuilt.
                CalcoloTotali()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Update_nPos_inRow runs before the order is generated; ConfermaCreazioneOrdine later removes
    ''' lines by matching their Col_nPos values, so the two calls keep this order.
    ''' </summary>
    Private Sub btnGeneraOrdineSottoscorta_Click(sender As Object, e As EventArgs) Handles btnGeneraOrdineSottoscorta.Click
        Update_nPos_inRow()

        GeneraOrdineDaArtSottoscorta(True)
    End Sub
End Class
