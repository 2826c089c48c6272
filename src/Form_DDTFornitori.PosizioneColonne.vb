Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Imports System.Xml
Imports System.Xml.Linq

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores the grid from the settings file, using only the entries whose element name equals
    ''' strNomeDatagrid and whose IDTipoDoc equals intTipoDocumento. The flag is True again once
    ''' this returns normally.
    ''' </summary>
    Public Sub AggiornaPosizioneColonne(strNomeDatagrid As String)

        bitAvviSpostamentoColonne = False
        Dim strPath As String
        ' The settings file always lives in the config folder, and the handlers below write to
        ' that same path.
        strPath = pathCartellaConfig() & "\" & "Colonne.xml"
        'Verifica se file di configurazione esiste
        If Not File.Exists(pathCartellaConfig() & "\" & "Colonne.xml") Then
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If

        ' Each entry is an element named after the grid, with IDTipoDoc and Col attributes and
        ' Name, Index, HeaderText, Width and Visible children, for example IDTipoDoc="3" with
        ' Index 2 and Width 120. The chained projections collect those values, keep the entries
        ' for the current type (compared as a number through CDbl) and sort them by Index.
        Dim x = XElement.Load(strPath).Elements(strNomeDatagrid).
        Select(Function(el) New With {Key .el = el,
                Key ._Name = el.Element("Name")}).
                Select(Function(a) New With {Key .rh = a, Key ._Index = CInt(a.el.Element("Index"))}).
                Select(Function(a) New With {Key .ri = a, Key ._HeaderText = a.rh.el.Element("HeaderText")}).
                Select(Function(a) New With {Key .rj = a, Key ._Width = a.ri.rh.el.Element("Width")}).
                Select(Function(a) New With {Key .rk = a, Key ._Visible = a.rj.ri.rh.el.Element("Visible")}).
                              Select(Function(a) New With {Key .rl = a, Key ._Attributo = a.rk.rj.ri.rh.el.Attribute("IDTipoDoc")}).
              Where(Function(a) CDbl(a.rl.rk.rj.ri.rh.el.Attribute("IDTipoDoc").Value) = intTipoDocumento).
      OrderBy(Function(a) a.rl.rk.rj.ri._Index).
Select(Function(a) New With {a.rl.rk.rj.ri.rh._Name, a.rl.rk.rj.ri._Index, a.rl.rk.rj._HeaderText, a.rl.rk._Width, a.rl._Visible, a._Attributo})
        Dim i As Integer = 0
        ' Because the entries arrive in ascending Index order, each DisplayIndex is set after
        ' every lower position has already been filled. A column moved to, say, position 2 then
        ' shifts only the columns at higher positions.
        For Each Ci In x

            Dim strDatagrid As Integer = CInt(Ci._Attributo)
            Dim strNomeColonna As String = CStr(Ci._Name)
            Dim intIndice As Integer = Ci._Index
            Dim strIntestazione As String = CStr(Ci._HeaderText)
            Dim intLarghezzaColonne As Integer = CInt(Ci._Width)
            ' Visible was saved with CStr on a Boolean, giving "True" or "False", which CBool
            ' turns back into the same value.
            Dim stBVisibile As Boolean = CBool(Ci._Visible)

            ' The query has already filtered on the same IDTipoDoc, so this test only repeats that
            ' condition.
            If strDatagrid = intTipoDocumento Then
                ' Columns are looked up by the saved Name, so a layout is tied to the design-time
                ' column names and not to header text.
                dgDettagli.Columns.Item(strNomeColonna).Width = intLarghezzaColonne
                dgDettagli.Columns.Item(strNomeColonna).Visible = stBVisibile
                dgDettagli.Columns.Item(strNomeColonna).DisplayIndex = intIndice
                i += 1
            End If
        Next
        bitAvviSpostamentoColonne = True

    End Sub
    ''' <summary>
    ''' Saves a column's width when the user resizes it. If the entry already exists, only its Width
    ''' is updated. Otherwise a full entry is created from the column's current state.
    ''' </summary>
    Private Sub dgDettagli_ColumnWidthChanged(ByVal sender As Object,
  ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) _
 Handles dgDettagli.ColumnWidthChanged

        ' Changes made while the layout is being restored are ignored here.
        If bitAvviSpostamentoColonne = True Then
            Dim strNomeColonna As String = e.Column.Name
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name
            Dim Width As Integer = dgDettagli.Columns.Item(strNomeColonna).Width

            Call VerificaEsistDirectoryConfigurazione()

            ' XmlDocument.Load below needs an existing file with a root element, so an empty
            ' ColonneDg document is created first. WriteStartDocument(True) marks it standalone.
            If Not File.Exists(pathCartellaConfig() & "\" & "Colonne.xml") Then
                Dim textWriter As XmlTextWriter = New XmlTextWriter(pathCartellaConfig() & "\" & "Colonne.xml", System.Text.Encoding.UTF8)
                textWriter.WriteStartDocument(True)
                textWriter.Formatting = Formatting.Indented
                textWriter.Indentation = 2
                textWriter.WriteStartElement("ColonneDg")
                textWriter.WriteEndElement()
                textWriter.WriteEndDocument()
                textWriter.Close()
            End If

            ' Widths are stored only when a document type is set. The display-index handler has no
            ' such guard.
            If intTipoDocumento <> 0 Then
                Dim document As XmlDocument = New XmlDocument()
                document.Load(pathCartellaConfig() & "\" & "Colonne.xml")
                ' The XPath finds the entry by grid name, document type and column name. The
                ' values are placed inside single quotes, for example
                ' /ColonneDg/dgDettagli[@IDTipoDoc='3' and @Col='IDTipoDoc'].
                If document.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc" & "=" & "'" & CStr(intTipoDocumento) & "'" & " and " & "@Col" & "=" & "'" & strNomeColonna & "']").Count <> 0 Then
                    Dim documento As XmlDocument = New XmlDocument()
                    documento.Load(pathCartellaConfig() & "\" & "Colonne.xml")
                    Dim node As XmlNode = documento.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc" & "=" & "'" & CStr(intTipoDocumento) & "'" & " and " & "@Col" & "=" & "'" & strNomeColonna & "']")
                    ' Child index 3 is Width, because entries are always written with the children
                    ' in the order Name, Index, HeaderText, Width, Visible.
                    node.ChildNodes.Item(3).InnerText = CStr(Width)
                    documento.Save(pathCartellaConfig() & "\" & "Colonne.xml")
                Else
                    Dim Col As String = e.Column.Name
                    Dim Ind As Integer = e.Column.DisplayIndex
                    Dim Intest As String = e.Column.HeaderText
                    Dim Wid As Integer = e.Column.Width
                    Dim Vis As Boolean = e.Column.Visible

                    Dim doc As XmlDocument = New XmlDocument()
                    doc.Load(pathCartellaConfig() & "\" & "Colonne.xml")

                    ' The element is named after the grid, so the name of each grid using these
                    ' handlers must be a valid XML element name.
                    Dim nodEl As XmlNode = doc.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)
                    Dim attrIDTipoDoc As XmlAttribute = doc.CreateAttribute("IDTipoDoc")
                    attrIDTipoDoc.Value = CStr(intTipoDocumento)
                    nodEl.Attributes.Append(attrIDTipoDoc)

                    Dim NomeColonna As XmlAttribute = doc.CreateAttribute("Col")
                    NomeColonna.Value = Col
                    nodEl.Attributes.Append(NomeColonna)


                    Dim rootNode As XmlNode = doc.DocumentElement
                    ' nodEl is appended again further down. Appending a node that is already in
                    ' the tree moves it, so the file still gets a single entry, placed last under
                    ' the root.
                    rootNode.AppendChild(nodEl)

                    Dim nodName As XmlNode = doc.CreateElement("Name")
                    nodName.InnerText = Col

                    Dim nodIndex As XmlNode = doc.CreateElement("Index")
                    nodIndex.InnerText = CStr(Ind)

                    Dim nodIntest As XmlNode = doc.CreateElement("HeaderText")
                    nodIntest.InnerText = Intest

                    Dim nodWidth As XmlNode = doc.CreateElement("Width")
                    nodWidth.InnerText = CStr(Wid)

                    Dim nodVisible As XmlNode = doc.CreateElement("Visible")
                    nodVisible.InnerText = CStr(Vis)

                    nodEl.AppendChild(nodName)
                    nodEl.AppendChild(nodIndex)
                    nodEl.AppendChild(nodIntest)
                    nodEl.AppendChild(nodWidth)
                    nodEl.AppendChild(nodVisible)

                    doc.DocumentElement.AppendChild(nodEl)

                    doc.Save(pathCartellaConfig() & "\" & "Colonne.xml")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves a column's position when it is moved. Any existing entry for that column and document
    ''' type is removed, and a new entry is written with the column's current index, header, width
    ''' and visibility. Moving one column shifts others, which fire this handler too, so their
    ''' entries are rewritten as well.
    ''' </summary>
    Private Sub dgDettagli_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) _
        Handles dgDettagli.ColumnDisplayIndexChanged
        If bitAvviSpostamentoColonne = True Then
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name
            Call VerificaEsistDirectoryConfigurazione()
            If Not File.Exists(pathCartellaConfig() & "\" & "Colonne.xml") Then
                Dim textWriter As XmlTextWriter = New XmlTextWriter(pathCartellaConfig() & "\" & "Colonne.xml", System.Text.Encoding.UTF8)
                textWriter.WriteStartDocument(True)
                textWriter.Formatting = Formatting.Indented
                textWriter.Indentation = 2
                textWriter.WriteStartElement("ColonneDg")
                textWriter.WriteEndElement()
                textWriter.WriteEndDocument()
                textWriter.Close()
            End If

            Dim Col As String = e.Column.Name
            Dim Ind As Integer = e.Column.DisplayIndex
            Dim Intest As String = e.Column.HeaderText
            Dim Wid As Integer = e.Column.Width
            Dim Vis As Boolean = e.Column.Visible

            Dim document As XmlDocument = New XmlDocument()
            document.Load(pathCartellaConfig() & "\" & "Colonne.xml")
            ' Removing the old entry before adding the new one keeps exactly one entry per grid,
            ' type and column, so the loader never sees duplicates.
            If document.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc" & "=" & "'" & CStr(intTipoDocumento) & "'" & " and " & "@Col" & "=" & "'" & Col & "']").Count <> 0 Then
                Dim documento As XmlDocument = New XmlDocument()
                documento.Load(pathCartellaConfig() & "\" & "Colonne.xml")
                Dim node As XmlNode = documento.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc" & "=" & "'" & CStr(intTipoDocumento) & "'" & " and " & "@Col" & "=" & "'" & Col & "']")
                ' This delete is saved to disk at once, because the append below reloads the file
                ' from scratch.
                node.ParentNode.RemoveChild(node)
                documento.Save(pathCartellaConfig() & "\" & "Colonne.xml")
            End If

            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(pathCartellaConfig() & "\" & "Colonne.xml")

            ' The new entry takes every value from the live column, so it also refreshes any width
            ' or visibility that was stale in the removed entry.
            Dim nodEl As XmlNode = doc.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)
            Dim attrIDTipoDoc As XmlAttribute = doc.CreateAttribute("IDTipoDoc")
            attrIDTipoDoc.Value = CStr(intTipoDocumento)
            nodEl.Attributes.Append(attrIDTipoDoc)

            Dim NomeColonna As XmlAttribute = doc.CreateAttribute("Col")
            NomeColonna.Value = Col
            nodEl.Attributes.Append(NomeColonna)


            Dim rootNode As XmlNode = doc.DocumentElement
            rootNode.AppendChild(nodEl)

            Dim nodName As XmlNode = doc.CreateElement("Name")
            nodName.InnerText = Col

            Dim nodIndex As XmlNode = doc.CreateElement("Index")
            nodIndex.InnerText = CStr(Ind)

            Dim nodIntest As XmlNode = doc.CreateElement("HeaderText")
            nodIntest.InnerText = Intest

            Dim nodWidth As XmlNode = doc.CreateElement("Width")
            nodWidth.InnerText = CStr(Wid)

            Dim nodVisible As XmlNode = doc.CreateElement("Visible")
            nodVisible.InnerText = CStr(Vis)

            nodEl.AppendChild(nodName)
            nodEl.AppendChild(nodIndex)
            nodEl.AppendChild(nodIntest)
            nodEl.AppendChild(nodWidth)
            nodEl.AppendChild(nodVisible)

            doc.DocumentElement.AppendChild(nodEl)

            ' The file is rewritten in full on every move or resize. Each event therefore costs a
            ' load and save of the whole document.
            doc.Save(pathCartellaConfig() & "\" & "Colonne.xml")
        End If

    End Sub
End Class
