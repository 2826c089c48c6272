Imports System.Xml

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Case-insensitive search for a value in an array. It returns False when the first argument is
    ''' not an array or the search value is empty. For example, InArray({"Qtà","Giacenza"},
    ''' "giacenza") gives True, and it stops at the first match.
    ''' </summary>
    Function InArray(ByVal MiaArray, ByVal CosaCercare)
        InArray = False
        If IsArray(MiaArray) And CosaCercare <> "" Then
            For i As Object = 0 To UBound(MiaArray)
                If LCase(CosaCercare) = LCase(MiaArray(i)) Then
                    InArray = True
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Restores the grid layout for the current document type from Colonne.xml, then always applies
    ''' fixed overrides on top. When the file is missing, only those fixed defaults are applied.
    ''' </summary>
    Public Sub AggiornaPosizioneColonne(ByVal strNomeDatagrid As String)
        ' ''Ripristino le colonne nella visualizzazione corretta
        bitAvviSpostamentoColonne = False
        ' Must be computed the same way as in the two event handlers, or the keys they save will
        ' never be read back here.
        Dim intIDTipoDoc As Integer = intTipoDocumento + 100
        ' ''se non esiste il file di configurazione esco subito senza fare altro
        If Not System.IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml") Then
            ' Default layout when no settings file exists: lot columns and the edit-article image
            ' are hidden, and the checkbox column comes first.
            SerialeLotto.Visible = False
            DataScadLotto.Visible = False
            DataProdLotto.Visible = False
            col_ModArticolo.Visible = False
            Col_SelezionaInDg.DisplayIndex = 0
            ' With an intTipoDocumento of 4, the supplier name, stock, minimum quantity, ordered
            ' quantity and quantity-to-order columns take positions 1 to 5 after the checkbox. Any
            ' other type hides the minimum and ordered columns.
            If intIDTipoDoc = 104 Then
                NomeFornitoreRif.Visible = True
                NomeFornitoreRif.DisplayIndex = 1
                Giacenza.Visible = True
                Giacenza.DisplayIndex = 2
                Giacenza.DefaultCellStyle.ForeColor = Color.Red
                col_quantitàMinima.Visible = True
                col_quantitàMinima.DisplayIndex = 3
                col_quantitàMinima.DefaultCellStyle.ForeColor = Color.FromArgb(44, 149, 207)
                col_quantitàOrdinata.Visible = True
                col_quantitàOrdinata.DisplayIndex = 4
                col_quantitàOrdinata.DefaultCellStyle.ForeColor = Color.Green
                Quantità.Visible = True
                Quantità.HeaderText = "Qtà da Ordinare"
                Quantità.DisplayIndex = 5
            Else
                col_quantitàMinima.Visible = False
                col_quantitàOrdinata.Visible = False
                Quantità.HeaderText = "Qtà"
            End If
            ' Re-enables saving before the early return, so user changes made after a missing-file
            ' start create and fill the file.
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If

        ' Reached only when the file exists. A malformed file makes Load throw, and then the flag
        ' stays False.
        Dim docColonne = XElement.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")

        ' Selects the children of the root whose element name equals the grid name and whose
        ' IDTipoDoc attribute matches. Every such element must carry IDTipoDoc and an integer
        ' Index, or the query throws while it is enumerated.
        Dim employeeQuery = From el In docColonne.Elements(CType(strNomeDatagrid, XName))
                            Let Name = el.Element("Name"), Index = CInt(el.Element("Index")), HeaderText = el.Element("HeaderText"),
                            Width = el.Element("Width"), Visible = el.Element("Visible"),
                            Attributo = el.Attribute("IDTipoDoc")
                            Where Attributo.Value = intIDTipoDoc
                            Order By Index ' Ascending
                            Select Name, Index, HeaderText, Width, Visible, Attributo

        ' Incremented for each applied column but not read afterwards.
        Dim numColNelFileXML As Integer = 0
        ' Rows arrive sorted by Index ascending, so each DisplayIndex is set after the lower
        ' positions are already placed. This lets the final order follow the stored indexes.
        For Each riga2 In employeeQuery
            Dim intID As Integer = riga2.Attributo
            Dim strNomeColonna As String = riga2.Name
            Dim intIndice As Integer = riga2.Index
            Dim strHeaderText As String = riga2.HeaderText
            Dim intWidth As Integer = riga2.Width
            ' Width and Visible are converted from the element's text. Visible must hold text that
            ' VB can convert to Boolean, such as the "True"/"False" written by the handlers.
            Dim bitVisible As Boolean = riga2.Visible
            If intID = intIDTipoDoc Then
                ' The stored Name must match an existing column of dgDettagli; an unknown name
                ' makes Columns.Item throw.
                dgDettagli.Columns.Item(strNomeColonna).Width = intWidth
                dgDettagli.Columns.Item(strNomeColonna).Visible = bitVisible
                dgDettagli.Columns.Item(strNomeColonna).DisplayIndex = intIndice
                numColNelFileXML += 1
            End If
        Next

        ' These overrides run after the saved layout, so they win over anything in the file. The
        ' lot columns are always hidden and the checkbox is always at position 0.
        SerialeLotto.Visible = False
        DataScadLotto.Visible = False
        DataProdLotto.Visible = False
        col_ModArticolo.Visible = False
        Col_SelezionaInDg.DisplayIndex = 0

        ' The same fixed arrangement for type 104 as in the no-file branch, applied over the
        ' stored indexes and visibility.
        If intIDTipoDoc = 104 Then
            NomeFornitoreRif.Visible = True
            NomeFornitoreRif.DisplayIndex = 1
            Giacenza.Visible = True
            Giacenza.DisplayIndex = 2
            Giacenza.DefaultCellStyle.ForeColor = Color.Red
            col_quantitàMinima.Visible = True
            col_quantitàMinima.DisplayIndex = 3
            col_quantitàMinima.DefaultCellStyle.ForeColor = Color.Blue
            col_quantitàOrdinata.Visible = True
            col_quantitàOrdinata.DisplayIndex = 4
            col_quantitàOrdinata.DefaultCellStyle.ForeColor = Color.Green
            Quantità.Visible = True
            Quantità.HeaderText = "Qtà da Ordinare"
            Quantità.DisplayIndex = 5
        Else
            col_quantitàMinima.Visible = False
            col_quantitàOrdinata.Visible = False
            Quantità.HeaderText = "Qtà"
        End If
        ' From here on, user moves and resizes are persisted by the handlers.
        bitAvviSpostamentoColonne = True

    End Sub

    ''' <summary>
    ''' Persists a column's new width under the key grid name + IDTipoDoc + column name. It updates
    ''' the Width child of an existing entry, or appends a full new entry when none exists.
    ''' </summary>
    Private Sub dgDettagli_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnWidthChanged
        ' Ignores the width changes that AggiornaPosizioneColonne makes itself, and any raised
        ' before the layout has been applied.
        If bitAvviSpostamentoColonne = True Then
            Dim intIDTipoDoc As Integer = intTipoDocumento + 100
            Dim strColonna As String = e.Column.Name
            Dim NomeDatagrid As String = CType(sender, DataGridView).Name
            Dim newWidth As Integer = Me.dgDettagli.Columns(strColonna).Width
            ' The configuration folder must exist before XmlTextWriter can create the file inside
            ' it.
            VerificaEsistDirectoryConfigurazione()
            If Not System.IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml") Then
                ' Creates a file holding only an empty ColonneDg root, so the XPath queries and
                ' DocumentElement.AppendChild below have a root to work on.
                Dim writer As New XmlTextWriter(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml", System.Text.Encoding.UTF8)
                writer.WriteStartDocument(True)
                writer.Formatting = Formatting.Indented
                writer.Indentation = 2

                ''aggiungo il tag principale
                writer.WriteStartElement("ColonneDg")
                writer.WriteEndElement()


                writer.WriteEndDocument()
                writer.Close()
            End If
            '' '********Vedo se esite la colonna se si la modifico altrimenti la aggiungo
            If intIDTipoDoc <> 0 Then
                Dim xmlDoc As New XmlDocument()
                xmlDoc.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
                ''Verifico se esiste un TipoDoc e la colonna specificata altrimenti aggiungo tutto nuovo 
                If xmlDoc.SelectNodes("/ColonneDg/" & NomeDatagrid & "[@IDTipoDoc='" & intIDTipoDoc & "' and @Col='" & strColonna & "']").Count Then
                    Dim xmlDoc2 As XmlDocument = New XmlDocument()
                    xmlDoc2.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
                    ' Item(3) is Width only because entries are always written with children in
                    ' the order Name, Index, HeaderText, Width, Visible. Load drops
                    ' whitespace-only nodes by default, so indentation does not shift that
                    ' position. Only the width is changed; the stored Index and Visible stay as
                    ' they were.
                    xmlDoc2.SelectSingleNode("/ColonneDg/" & NomeDatagrid & "[@IDTipoDoc='" & intIDTipoDoc & "' and @Col='" & strColonna & "']").ChildNodes.Item(3).InnerText = newWidth
                    xmlDoc2.Save(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
                Else
                    ''ho scoperto il metodo diverso ma più evoluto per ora lascio quello che conosco
                    ''http: ''www.w3resource.com/xml/modification.php

                    Dim NomeColonna As String = e.Column.Name
                    ' A new entry records the column's full current state, not just the width, so
                    ' AggiornaPosizioneColonne can later restore all five values.
                    Dim Indice As Integer = e.Column.DisplayIndex
                    Dim HeaderTxt As String = e.Column.HeaderText
                    Dim Width As Integer = e.Column.Width
                    Dim Visibile As Boolean = e.Column.Visible
                    ''questo xml è per gestire la struttura ad albero con i campi opzionali senza dovere 
                    ''per forza mettere un nil=true sui campi opzionali e avere diverse chiusure 
                    ''inutili dei campi

                    Dim xmlDocREAD As New XmlDocument()
                    xmlDocREAD.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
                    ' CREATE A NEW ELEMENT.
                    Dim newElem As XmlNode = xmlDocREAD.CreateNode(XmlNodeType.Element, NomeDatagrid, Nothing)
                    ''qui aggiungo gli attributi al DataGridView 
                    Dim attributoTipoDocumento As XmlAttribute = xmlDocREAD.CreateAttribute("IDTipoDoc")
                    ' Stored as the offset value, for example 104, which is the same key
                    ' AggiornaPosizioneColonne filters on.
                    attributoTipoDocumento.Value = intIDTipoDoc
                    newElem.Attributes.Append(attributoTipoDocumento)

                    Dim attributoColonna As XmlAttribute = xmlDocREAD.CreateAttribute("Col")
                    attributoColonna.Value = NomeColonna
                    newElem.Attributes.Append(attributoColonna)

                    ' ADD THE NODE TO THE DOCUMENT.
                    xmlDocREAD.DocumentElement.AppendChild(newElem)


                    ' ASSIGN A VALUE TO THE NEWELEM
                    Dim newElem01 As XmlNode = xmlDocREAD.CreateElement("Name")
                    newElem01.InnerText = NomeColonna


                    Dim newElem02 As XmlNode = xmlDocREAD.CreateElement("Index")
                    newElem02.InnerText = Indice


                    Dim newElem03 As XmlNode = xmlDocREAD.CreateElement("HeaderText")
                    newElem03.InnerText = HeaderTxt


                    Dim newElem04 As XmlNode = xmlDocREAD.CreateElement("Width")
                    newElem04.InnerText = Width


                    Dim newElem05 As XmlNode = xmlDocREAD.CreateElement("Visible")
                    newElem05.InnerText = Visibile



                    ' ADD CHILD NODES TO newelem.
                    newElem.AppendChild(newElem01)
                    newElem.AppendChild(newElem02)
                    newElem.AppendChild(newElem03)
                    newElem.AppendChild(newElem04)
                    newElem.AppendChild(newElem05)

                    '' ADD THE NEWELEM TO THE ROOT ELEMENT.
                    xmlDocREAD.DocumentElement.AppendChild(newElem)
                    xmlDocREAD.Save(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")


                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Persists a column's new position by deleting any existing entry for this grid, document type
    ''' and column, then appending a fresh one with the column's current values.
    ''' </summary>
    Private Sub dgDettagli_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnDisplayIndexChanged

        ' As with width changes, moves made during AggiornaPosizioneColonne are not saved.
        If bitAvviSpostamentoColonne = True Then

            Dim NomeDatagrid As String = CType(sender, DataGridView).Name
            VerificaEsistDirectoryConfigurazione()
            If Not System.IO.File.Exists(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml") Then
                Dim writer As New XmlTextWriter(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml", System.Text.Encoding.UTF8)
                writer.WriteStartDocument(True)
                writer.Formatting = Formatting.Indented
                writer.Indentation = 2

                ''aggiungo il tag principale
                writer.WriteStartElement("ColonneDg")
                writer.WriteEndElement()


                writer.WriteEndDocument()
                writer.Close()
            End If

            ' The values are read from the column at the time of the event, so the rewritten entry
            ' also refreshes width, header and visibility, not only the index.
            Dim NomeColonna As String = e.Column.Name
            Dim Indice As Integer = e.Column.DisplayIndex
            Dim HeaderTxt As String = e.Column.HeaderText
            Dim Width As Integer = e.Column.Width
            Dim Visibile As Boolean = e.Column.Visible

            Dim intIDTipoDoc As Integer = intTipoDocumento + 100


            '' '********Vedo se esite la colonna: se si la tolgo e poi la aggiungo di nuovo
            Dim xmlDoc As New XmlDocument()
            xmlDoc.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
            ''Verifico se esiste un TipoDoc e la colonna specificata altrimenti aggiungo tutto nuovo 
            If xmlDoc.SelectNodes("/ColonneDg/" & NomeDatagrid & "[@IDTipoDoc='" & intIDTipoDoc & "' and @Col='" & NomeColonna & "']").Count Then
                ' The removal is saved to disk before xmlDocREAD loads the file again. Without
                ' that save, the old entry would be reloaded and the column would end up with two
                ' entries.
                Dim xmlDoc2 As XmlDocument = New XmlDocument()
                xmlDoc2.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
                Dim nodoColonna As XmlNode = xmlDoc2.SelectSingleNode("/ColonneDg/" & NomeDatagrid & "[@IDTipoDoc='" & intIDTipoDoc & "' and @Col='" & NomeColonna & "']")
                nodoColonna.ParentNode.RemoveChild(nodoColonna)


                xmlDoc2.Save(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
            End If

            ''ho scoperto il metodo diverso ma più evoluto per ora lascio quello che conosco
            ''http: ''www.w3resource.com/xml/modification.php


            ''questo xml è per gestire la struttura ad albero con i campi opzionali senza dovere 
            ''per forza mettere un nil=true sui campi opzionali e avere diverse chiusure 
            ''inutili dei campi

            Dim xmlDocREAD As New XmlDocument()
            ' The new entry is appended at the end of the root whether or not an old one was
            ' removed. Entry order in the file does not matter because the restore sorts by Index.
            xmlDocREAD.Load(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
            ' CREATE A NEW ELEMENT.
            Dim newElem As XmlNode = xmlDocREAD.CreateNode(XmlNodeType.Element, NomeDatagrid, Nothing)

            ''qui aggiungo gli attributi al DataGridView 
            Dim attributoTipoDocumento As XmlAttribute = xmlDocREAD.CreateAttribute("IDTipoDoc")
            attributoTipoDocumento.Value = intIDTipoDoc
            newElem.Attributes.Append(attributoTipoDocumento)

            Dim attributoColonna As XmlAttribute = xmlDocREAD.CreateAttribute("Col")
            attributoColonna.Value = NomeColonna
            newElem.Attributes.Append(attributoColonna)

            ' ADD THE NODE TO THE DOCUMENT.
            xmlDocREAD.DocumentElement.AppendChild(newElem)


            ' ASSIGN A VALUE TO THE NEWELEM
            Dim newElem01 As XmlNode = xmlDocREAD.CreateElement("Name")
            newElem01.InnerText = NomeColonna


            Dim newElem02 As XmlNode = xmlDocREAD.CreateElement("Index")
            newElem02.InnerText = Indice


            Dim newElem03 As XmlNode = xmlDocREAD.CreateElement("HeaderText")
            newElem03.InnerText = HeaderTxt


            Dim newElem04 As XmlNode = xmlDocREAD.CreateElement("Width")
            newElem04.InnerText = Width


            Dim newElem05 As XmlNode = xmlDocREAD.CreateElement("Visible")
            newElem05.InnerText = Visibile



            ' ADD CHILD NODES TO newelem.
            newElem.AppendChild(newElem01)
            newElem.AppendChild(newElem02)
            newElem.AppendChild(newElem03)
            newElem.AppendChild(newElem04)
            newElem.AppendChild(newElem05)

            '' ADD THE NEWELEM TO THE ROOT ELEMENT.
            xmlDocREAD.DocumentElement.AppendChild(newElem)
            ' Each handler saves the whole file on every event, so a drag that shifts several
            ' columns rewrites it several times.
            xmlDocREAD.Save(Mod_CreaFileConfig.pathCartellaConfig & "\Colonne.xml")
        End If

    End Sub

    ''' <summary>
    ''' Sets a row's VAT rate. An ID of 0 means no rate chosen and shows a prompt instead of a
    ''' description. For example, a description of "22%" becomes "22%  (Apri...)". The ID goes into
    ''' IDCodIva, and the VAT-inclusive price is recalculated from the four-decimal unit price.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Integer, ByVal DescrAliqIva As String, ByVal numRiga As Integer)
        If int_IDCodIva = 0 Then
            dgDettagli.Item("AliquotaIVA", numRiga).Value = "Scegliere Aliquota"
        Else
            dgDettagli.Item("AliquotaIVA", numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If
        ' numRiga must be a valid row index of dgDettagli, or the cell accessors throw.
        dgDettagli.Item("IDCodIva", numRiga).Value = int_IDCodIva
        'ricalcolo la riga
        Dim dec_PrezzoIvaInc As Decimal = CalcoloIVA(dgDettagli.Item("PrzUnit4dec", numRiga).Value, int_IDCodIva)
        ' Written before CalcoliInDettagli runs for the same row.
        dgDettagli.Item("PrzIvaIncl", numRiga).Value = dec_PrezzoIvaInc
        CalcoliInDettagli(numRiga)

    End Sub

    ''' <summary>
    ''' Sets a row's account-type cell. An ID of 0 is treated as nothing chosen and shows the
    ''' generic "Tipo di Conto" prompt; otherwise the description is shown with the "(Apri...)"
    ''' hint.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(ByVal intID As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        If intID = 0 Then
            dgDettagli.Item("colTipoConto", numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            dgDettagli.Item("colTipoConto", numRiga).Value = Descriz & "  (Apri...)"
        End If
        dgDettagli.Item("IDTipoConto", numRiga).Value = intID

    End Sub


End Class
