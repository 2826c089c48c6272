Imports System.IO
Imports System.Xml
Imports System.Xml.Linq

Partial Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the two column handlers: while False they save nothing, so layout changes made by
    ''' code are not written to Colonne.xml.
    ''' </summary>
    Private bitAvviSpostamentoColonne As Boolean

    ''' <summary>
    ''' Restores the saved layout of dgDettagli from Colonne.xml, reading only entries whose element
    ''' name is strNomeDatagrid and whose IDTipoDoc attribute equals intTipoDocumento. The flag is
    ''' cleared first because setting Width and DisplayIndex below raises the grid's
    ''' ColumnWidthChanged and ColumnDisplayIndexChanged handlers, which would otherwise write each
    ''' value back to the file while it is being read.
    ''' </summary>
    Sub AggiornaPosizioneColonne(ByVal strNomeDatagrid As String)
        'Per evitare che si innesti ricorsivamente la variabile globale la pongo false e alla fine rivaluto true

        bitAvviSpostamentoColonne = False
        ' With no file there is nothing to restore, but the flag must still be set back to True,
        ' or the handlers would stay disabled and user changes would never be saved.
        If File.Exists(pathCartellaConfig() & "\Colonne.xml") = False Then
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If
        ' Index is converted with CInt before Order By, so sorting is numeric: saved indexes 2 and
        ' 10 are applied as 2 then 10, where text order would put "10" first.
        Dim xmlColonneDg = From el In XElement.Load(pathCartellaConfig() & "\Colonne.xml").Elements(strNomeDatagrid)
                           Let _Name = el.Element("Name")
                           Let _Index = CInt(el.Element("Index"))
                           Let _HeaderText = el.Element("HeaderText")
                           Let _Width = el.Element("Width")
                           Let _Visible = el.Element("Visible")
                           Let _Attributo = el.Attribute("IDTipoDoc")
                           Where el.Attribute("IDTipoDoc").Value = intTipoDocumento
                           Order By _Index
                           Select _Name, _Index, _HeaderText, _Width, _Visible, _Attributo

        Dim I As Integer = 0
        For Each rsReader In xmlColonneDg
            Dim IdDoc_Letto As Integer = CInt(rsReader._Attributo)
            Dim Col As String = rsReader._Name
            Dim Ind As Integer = rsReader._Index
            Dim Head As String = rsReader._HeaderText
            Dim Widt As Integer = rsReader._Width
            Dim Vis As Boolean = rsReader._Visible
            If IdDoc_Letto = intTipoDocumento AndAlso dgDettagli.Columns.Contains(Col) Then
                ' A saved name that matches no column in dgDettagli is skipped, so the remaining
                ' entries are still applied and the flag is set back to True.
                dgDettagli.Columns(Col).Width = Widt
                dgDettagli.Columns(Col).Visible = Vis
                ' DisplayIndex values are applied in ascending Index order because each assignment
                ' shifts the other columns; placing positions 0, 1, 2 in that order leaves earlier
                ' columns where they were put.
                dgDettagli.Columns(Col).DisplayIndex = Ind

                I = I + 1
            End If
        Next
        bitAvviSpostamentoColonne = True
    End Sub

    ''' <summary>
    ''' Saves a column's new width. When an entry already exists for this grid, document type and
    ''' column, only its Width child is updated; otherwise a full entry is appended with name,
    ''' position, header, width and visibility.
    ''' </summary>
    Private Sub dgDettagli_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnWidthChanged
        If bitAvviSpostamentoColonne = True Then
            Dim strNomeSorgente As String = e.Column.Name
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name
            Dim strWidth As Integer = dgDettagli.Columns(strNomeSorgente).Width

            ' The configuration folder must exist before the file can be created or saved.
            VerificaEsistDirectoryConfigurazione()

            ' Creates the file holding only an empty ColonneDg root, so the Load and
            ' DocumentElement.AppendChild calls below always find a root element.
            If File.Exists(pathCartellaConfig() & "\Colonne.xml") = False Then
                Dim xmlWriter As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                xmlWriter.WriteStartDocument(True)
                xmlWriter.Formatting = Formatting.Indented
                xmlWriter.Indentation = 2
                xmlWriter.WriteStartElement("ColonneDg")
                xmlWriter.WriteEndElement()
                xmlWriter.WriteEndDocument()
                xmlWriter.Close()
            End If

            ' Widths are never stored for document type 0, although the empty file may already
            ' have been created above.
            If intTipoDocumento = 0 Then GoTo EsciDaSub

            Dim xmlDaLeggere As New XmlDocument()
            xmlDaLeggere.Load(pathCartellaConfig() & "\Colonne.xml")

            ' One entry per grid, document type and column: the element name is the grid's Name,
            ' and the IDTipoDoc and Col attributes identify the rest.
            If xmlDaLeggere.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "'" & " and @Col='" & strNomeSorgente & "']").Count <> 0 Then
                Dim MyDocumento As New XmlDocument()
                MyDocumento.Load(pathCartellaConfig() & "\Colonne.xml")
                Dim rootNode As XmlNode = MyDocumento.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "'" & " and @Col='" & strNomeSorgente & "']")
                ' Item(3) is Width only because entries are always written with children in the
                ' order Name, Index, HeaderText, Width, Visible; changing that order would make
                ' this line overwrite another field.
                rootNode.ChildNodes.Item(3).InnerText = strWidth
                MyDocumento.Save(pathCartellaConfig() & "\Colonne.xml")
                GoTo EsciDaSub
            End If

            ' A new entry records the column's whole current state, not just its width, so a later
            ' restore can also set its position and visibility.
            Dim strNameCol As String = e.Column.Name
            Dim intIndexCol As Integer = e.Column.DisplayIndex
            Dim strHeadText As String = e.Column.HeaderText
            Dim intWidthCol As Integer = e.Column.Width
            Dim strVisibleCol As Boolean = e.Column.Visible

            Dim xmlDaCreare As New XmlDocument()
            xmlDaCreare.Load(pathCartellaConfig() & "\Colonne.xml")

            ' The grid's Name becomes the element name, so it must be a valid XML name for Save
            ' and the XPath lookups to work.
            Dim nodoGeneratoPRI As XmlNode = xmlDaCreare.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)
            Dim attributesGen As XmlAttribute = xmlDaCreare.CreateAttribute("IDTipoDoc")
            attributesGen.Value = intTipoDocumento
            nodoGeneratoPRI.Attributes.Append(attributesGen)
            Dim attributesGenNom As XmlAttribute = xmlDaCreare.CreateAttribute("Col")
            attributesGenNom.Value = strNameCol
            nodoGeneratoPRI.Attributes.Append(attributesGenNom)
            xmlDaCreare.DocumentElement.AppendChild(nodoGeneratoPRI)

            Dim inodoName As XmlNode = xmlDaCreare.CreateElement("Name")
            inodoName.InnerText = strNameCol
            Dim inodoIndex As XmlNode = xmlDaCreare.CreateElement("Index")
            inodoIndex.InnerText = intIndexCol
            Dim inodoHead As XmlNode = xmlDaCreare.CreateElement("HeaderText")
            inodoHead.InnerText = strHeadText
            Dim inodoWidth As XmlNode = xmlDaCreare.CreateElement("Width")
            inodoWidth.InnerText = intWidthCol
            Dim inodoVisible As XmlNode = xmlDaCreare.CreateElement("Visible")
            inodoVisible.InnerText = strVisibleCol
            nodoGeneratoPRI.AppendChild(inodoName)
            nodoGeneratoPRI.AppendChild(inodoIndex)
            nodoGeneratoPRI.AppendChild(inodoHead)
            nodoGeneratoPRI.AppendChild(inodoWidth)
            nodoGeneratoPRI.AppendChild(inodoVisible)

            xmlDaCreare.DocumentElement.AppendChild(nodoGeneratoPRI)
            xmlDaCreare.Save(pathCartellaConfig() & "\Colonne.xml")
EsciDaSub:
        End If
    End Sub

    ''' <summary>
    ''' Saves a column's new display position. Any existing entry for the same grid, type and column
    ''' is removed and a fresh one is written, so every field is refreshed. Unlike the width
    ''' handler, document type 0 is also saved here.
    ''' </summary>
    Private Sub dgDettagli_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnDisplayIndexChanged
        If bitAvviSpostamentoColonne = True Then
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name

            VerificaEsistDirectoryConfigurazione()

            If File.Exists(pathCartellaConfig() & "\Colonne.xml") = False Then
                Dim xmlWriter As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                xmlWriter.WriteStartDocument(True)
                xmlWriter.Formatting = Formatting.Indented
                xmlWriter.Indentation = 2
                xmlWriter.WriteStartElement("ColonneDg")
                xmlWriter.WriteEndElement()
                xmlWriter.WriteEndDocument()
                xmlWriter.Close()
            End If

            Dim strNameCol As String = e.Column.Name
            Dim intIndexCol As Integer = e.Column.DisplayIndex
            Dim strHeadText As String = e.Column.HeaderText
            Dim intWidthCol As Integer = e.Column.Width
            Dim strVisibleCol As Boolean = e.Column.Visible

            Dim xmlDaLeggere1 As New XmlDocument()
            xmlDaLeggere1.Load(pathCartellaConfig() & "\Colonne.xml")

            ' The removal is made on its own document and saved to disk before the file is loaded
            ' again below.
            If xmlDaLeggere1.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "'" & " and @Col='" & strNameCol & "']").Count <> 0 Then
                Dim MyDocRemove As New XmlDocument()
                MyDocRemove.Load(pathCartellaConfig() & "\Colonne.xml")
                Dim rootNodeRem As XmlNode = MyDocRemove.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "'" & " and @Col='" & strNameCol & "']")
                rootNodeRem.ParentNode.RemoveChild(rootNodeRem)
                MyDocRemove.Save(pathCartellaConfig() & "\Colonne.xml")
            End If

            ' Reloading after the removal is saved means the new entry is added to a file without
            ' the old one, leaving a single entry for the column.
            Dim xmlDaCreare As New XmlDocument()
            xmlDaCreare.Load(pathCartellaConfig() & "\Colonne.xml")

            Dim nodoGeneratoPRI As XmlNode = xmlDaCreare.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)
            Dim attributesGen As XmlAttribute = xmlDaCreare.CreateAttribute("IDTipoDoc")
            attributesGen.Value = intTipoDocumento
            nodoGeneratoPRI.Attributes.Append(attributesGen)
            Dim attributesGenNom As XmlAttribute = xmlDaCreare.CreateAttribute("Col")
            attributesGenNom.Value = strNameCol
            nodoGeneratoPRI.Attributes.Append(attributesGenNom)
            xmlDaCreare.DocumentElement.AppendChild(nodoGeneratoPRI)

            Dim inodoName As XmlNode = xmlDaCreare.CreateElement("Name")
            inodoName.InnerText = strNameCol
            Dim inodoIndex As XmlNode = xmlDaCreare.CreateElement("Index")
            inodoIndex.InnerText = intIndexCol
            Dim inodoHead As XmlNode = xmlDaCreare.CreateElement("HeaderText")
            inodoHead.InnerText = strHeadText
            Dim inodoWidth As XmlNode = xmlDaCreare.CreateElement("Width")
            inodoWidth.InnerText = intWidthCol
            Dim inodoVisible As XmlNode = xmlDaCreare.CreateElement("Visible")
            inodoVisible.InnerText = strVisibleCol
            nodoGeneratoPRI.AppendChild(inodoName)
            nodoGeneratoPRI.AppendChild(inodoIndex)
            nodoGeneratoPRI.AppendChild(inodoHead)
            nodoGeneratoPRI.AppendChild(inodoWidth)
            nodoGeneratoPRI.AppendChild(inodoVisible)

            xmlDaCreare.DocumentElement.AppendChild(nodoGeneratoPRI)
            xmlDaCreare.Save(pathCartellaConfig() & "\Colonne.xml")
        End If
    End Sub
    'GESTIONE MOSTRA PARTITE APERTE 
    Public Sub FiltraPartiteAperte(ByVal IdCliente As Integer, ByVal VisMexFido As Boolean)
        ' Sum of the customer's open residual amounts; it is shown in the label and compared with
        ' the credit limit.
        Dim TotPArtiteAperte As Decimal = SQL_SommaTotDocResiduoPerIDAnagrafica(IdCliente)

        ' The number of decimals and the currency format come from the document-total settings, so
        ' the label matches how totals are shown elsewhere.
        LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: " & Format(TotPArtiteAperte, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta()))

        'AVVISO DI SUPERAMENTO FIDO CLIENTE
        If VisMexFido Then
            ' The query filters on bitAttivaFido, so a limit is only read when it is switched on
            ' for the customer.
            Dim decFido As Decimal = cl._sqlScalar_dec("SELECT Fido FROM ANAGRAFICA WHERE IDAnagrafica ='" & IdCliente & "' AND bitAttivaFido = 'True' ")

            ' A zero value is treated as no limit, and no warning is shown.
            If decFido <> 0 Then
                ' The comparison is strict: with a limit of 1000 and open items of exactly 1000
                ' there is no warning, while 1000.01 shows one.
                If TotPArtiteAperte > decFido Then
                    MessageBoxAutoClose.Show("Attenzione il cliente ha superato il valore di Fido impostato!" & vbNewLine & vbNewLine &
                                             "Fido: " & Format(decFido, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta())) & vbNewLine &
                                             "Partite Aperte: " & Format(TotPArtiteAperte, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta())), "attenzione")
                End If
            End If
        End If
    End Sub

    'MOSTRA NASCONDI TEXT E COLONNE COSTI E PERC RICAVI
    Private Sub chkMostraCostiRicavi_Click(sender As Object, e As EventArgs) Handles chkMostraCostiRicavi.Click
        ' The checkbox state is saved under this form's Name before the controls are updated, so
        ' the choice is kept for later.
        _Agg_StatoCheckBox("chkMostraCostiRicavi", Name, chkMostraCostiRicavi.Checked)
        MostraNascondiTextEColonneCostiRIcavi()
    End Sub
    ''' <summary>
    ''' Switches between two sets of total boxes: when checked, the real cost, revenue and
    ''' percentage boxes are shown and the _Zero boxes are hidden; when unchecked, the reverse.
    ''' Exactly one box of each pair is visible at a time, and the TotImponibileRicavo column
    ''' follows the checkbox.
    ''' </summary>
    Sub MostraNascondiTextEColonneCostiRIcavi()
        If chkMostraCostiRicavi.Checked = True Then
            txtTotCosto_Zero.Visible = False
            txtTotRicavo_zero.Visible = False
            txtTotPercRIcavo_Zero.Visible = False

            txtTotCosto.Visible = True
            txtTotRicavo.Visible = True
            txtTotPercRIcavo.Visible = True


            dgDettagli.Columns("TotImponibileRicavo").Visible = True
        Else
            txtTotCosto_Zero.Visible = True
            txtTotRicavo_zero.Visible = True
            txtTotPercRIcavo_Zero.Visible = True

            txtTotCosto.Visible = False
            txtTotRicavo.Visible = False
            txtTotPercRIcavo.Visible = False

            dgDettagli.Columns("TotImponibileRicavo").Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Sets the reference supplier of row numRiga in dgDettagli. An ID of 0 means no supplier, so
    ''' the name cell is cleared whatever text is passed.
    ''' </summary>
    Public Sub ModificaFornitoreRifInDg(intIDFornitoreRIf As Integer, strFornitoreRif As String, ByVal numRiga As Integer)
        If intIDFornitoreRIf = 0 Then
            dgDettagli("NomeFornitoreRif", numRiga).Value = ""
        Else
            dgDettagli("NomeFornitoreRif", numRiga).Value = strFornitoreRif
        End If
        ' The ID cell is always written, so 0 is stored when the supplier is removed.
        dgDettagli("IdFornRiferimento", numRiga).Value = intIDFornitoreRIf
    End Sub
End Class
