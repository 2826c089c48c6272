Imports System.Xml
Imports System.IO
Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for the two column handlers of dgDettagli: while it is False, width and display-index
    ''' changes are not written to Colonne.xml. AggiornaPosizioneColonne lowers it while it applies
    ''' saved values, so those values are not written straight back.
    ''' </summary>
    Dim bitAvviSpostamentoColonne As Boolean

    ''' <summary>
    ''' Restores dgDettagli from Colonne.xml. It takes the elements named after the given grid whose
    ''' IDTipoDoc matches intTipoDocumento. It sorts them by Index and applies width, visibility and
    ''' DisplayIndex to the column with the stored Name, so every stored Name must exist in
    ''' dgDettagli.
    ''' </summary>
    Public Sub AggiornaPosizioneColonne(strNomeDatagrid As String)
        Dim sysIndex As Integer

        ' Lowered first because setting Width and DisplayIndex below raises the change events
        ' handled further down.
        bitAvviSpostamentoColonne = False

        Dim pathCartella As String = pathCartellaConfig() & "\" & "Colonne.xml"
        ' With no saved file the designer layout stays as it is; saving is re-enabled so the next
        ' change creates the file.
        If Not File.Exists(pathCartella) Then
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If

        ' The attribute's string is compared with the Integer by VB conversion, so IDTipoDoc="3"
        ' matches intTipoDocumento = 3. Sorting by Index means each column is placed in a slot
        ' after those already placed, so a later DisplayIndex assignment does not push an earlier
        ' one.
        Dim Col = From el In XElement.Load(pathCartella).Elements(strNomeDatagrid)
                    Let _Name = el.Element("Name")
                    Let _Index = CInt(el.Element("Index"))
                    Let _HeaderText = el.Element("HeaderText")
                    Let _Width = el.Element("Width")
                    Let _Visible = el.Element("Visible")
                    Let _Attributo = el.Attribute("IDTipoDoc")
                    Where el.Attribute("IDTipoDoc").Value = intTipoDocumento
                    Order By _Index
                    Select _Name, _Index, _HeaderText, _Width, _Visible, _Attributo

        For Each riga In Col
            Dim IDTipoDoc As Integer = riga._Attributo
            Dim Name As String = riga._Name
            Dim Index As Integer = riga._Index
            Dim HeaderText As String = riga._HeaderText
            ' Width and Visible come from the element text through VB conversion; Visible is
            ' stored as "True" or "False", because the writers assign a Boolean to InnerText.
            Dim Width As Integer = riga._Width
            Dim Visible As Boolean = riga._Visible

            If IDTipoDoc = intTipoDocumento Then
                dgDettagli.Columns(Name).Width = Width
                dgDettagli.Columns(Name).Visible = Visible
                dgDettagli.Columns(Name).DisplayIndex = Index
                sysIndex = sysIndex + 1
            End If
        Next

        ' Restored only after every saved value has been applied, so from here on user changes are
        ' saved.
        bitAvviSpostamentoColonne = True
    End Sub

    ''' <summary>
    ''' Saves the new width of a dgDettagli column. The sender grid's Name becomes the XML element
    ''' name, and the IDTipoDoc and Col attributes identify the entry that AggiornaPosizioneColonne
    ''' reads later.
    ''' </summary>
    Private Sub dgDettagli_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnWidthChanged

        If bitAvviSpostamentoColonne Then
            Dim strNomeColonna As String = e.Column.Name
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name
            Dim intLarghezza As Integer = dgDettagli.Columns(strNomeColonna).Width


            Dim pathCartella As String
            ' Called before the file is created below, so the config folder is in place before
            ' anything is written into it.
            VerificaEsistDirectoryConfigurazione()

            pathCartella = pathCartellaConfig() & "\" & "Colonne.xml"

            ' Creates a file that holds only the empty root ColonneDg, so the Load and
            ' DocumentElement calls below always find a root element.
            If Not File.Exists(pathCartella) Then
                'creo il file config.xmlF
                Dim xmlconf As XmlTextWriter = New XmlTextWriter(pathCartella, System.Text.Encoding.UTF8)
                xmlconf.WriteStartDocument(True)
                xmlconf.Formatting = Formatting.Indented
                xmlconf.Indentation = 2
                xmlconf.WriteStartElement("ColonneDg")
                xmlconf.WriteEndElement()
                xmlconf.WriteEndDocument()
                xmlconf.Close()
            End If

            ' Widths are saved only for a non-zero document type; the display-index handler below
            ' has no such check.
            If intTipoDocumento <> 0 Then


                Dim xmlDoc As XmlDocument
                xmlDoc = New XmlDocument
                xmlDoc.Load(pathCartella)

                'Verifico se il nodo è già presente
                Dim count As Integer = xmlDoc.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNomeColonna & "']").Count

                ' If an entry already exists, only its Width is changed; Index, HeaderText and
                ' Visible keep the values recorded when the entry was written.
                If count <> 0 Then
                    'modifico
                    Dim c As New XmlDocument
                    c.Load(pathCartella)
                    Dim singleNode As XmlNode = c.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNomeColonna & "']")

                    ' Item(3) relies on the fixed child order Name, Index, HeaderText, Width,
                    ' Visible that both writers use, which puts Width fourth. Changing that order
                    ' in either writer would make this line overwrite a different field.
                    singleNode.ChildNodes.Item(3).InnerText = intLarghezza

                    c.Save(pathCartella)
                Else
                    'dati da aggiungere al file xml
                    Dim strNomeColonna2 As String = e.Column.Name
                    ' A new entry records the column's full current state, so the first width
                    ' change of a column also saves its position and visibility.
                    Dim sysIndex As Integer = e.Column.DisplayIndex
                    Dim strHeaderText As String = e.Column.HeaderText
                    Dim sysWidth As Integer = e.Column.Width
                    Dim bitVisible As Boolean = e.Column.Visible

                    'carica il file xml
                    Dim c2 As New XmlDocument
                    c2.Load(pathCartella)

                    'crea un nodo col nome SETTORE
                    Dim settoreNode As XmlNode = c2.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)

                    'CREA UN attributo ID e aggiungilo al nodo SETTORE
                    Dim idAttribute As XmlAttribute = c2.CreateAttribute("IDTipoDoc")
                    ' The Integer becomes its decimal text, the form that the Where clause in
                    ' AggiornaPosizioneColonne compares against.
                    idAttribute.Value = intTipoDocumento
                    settoreNode.Attributes.Append(idAttribute)

                    Dim colAttribute As XmlAttribute = c2.CreateAttribute("Col")
                    colAttribute.Value = strNomeColonna2
                    settoreNode.Attributes.Append(colAttribute)

                    'aggiunge il settore node al documento
                    c2.DocumentElement.AppendChild(settoreNode)


                    'crea il nodo NOME e aggiungi i dati al nodo settore
                    Dim nomeNode As XmlNode = c2.CreateElement("Name")
                    nomeNode.InnerText = strNomeColonna2

                    Dim IndexNode As XmlNode = c2.CreateElement("Index")
                    IndexNode.InnerText = sysIndex

                    Dim HeaderTextNode As XmlNode = c2.CreateElement("HeaderText")
                    HeaderTextNode.InnerText = strHeaderText

                    Dim WidthNode As XmlNode = c2.CreateElement("Width")
                    WidthNode.InnerText = sysWidth

                    Dim VisibleNode As XmlNode = c2.CreateElement("Visible")
                    VisibleNode.InnerText = bitVisible

                    ' This order fixes the child positions that the width update reads through
                    ' ChildNodes.Item(3).
                    settoreNode.AppendChild(nomeNode)
                    settoreNode.AppendChild(IndexNode)
                    settoreNode.AppendChild(HeaderTextNode)
                    settoreNode.AppendChild(WidthNode)
                    settoreNode.AppendChild(VisibleNode)

                    'appende al documento originalel
                    c2.DocumentElement.AppendChild(settoreNode)

                    'salva le modifiche effettuate al file xml pers
                    c2.Save(pathCartella)

                End If
            End If
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
    End Sub

    ''' <summary>
    ''' Saves a column's new position. Any existing entry for the same grid, document type and
    ''' column is deleted and a new one is written with the column's full current state. This keeps
    ''' one entry per column, and it also writes entries when intTipoDocumento is 0.
    ''' </summary>
    Private Sub dgDettagli_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgDettagli.ColumnDisplayIndexChanged

        If bitAvviSpostamentoColonne Then
            Dim strNomeDatagrid As String = CType(sender, DataGridView).Name

            Dim pathCartella As String
            VerificaEsistDirectoryConfigurazione()

            pathCartella = pathCartellaConfig() & "\" & "Colonne.xml"

            If Not File.Exists(pathCartella) Then
                'creo il file config.xml
                Dim xmlconf As XmlTextWriter = New XmlTextWriter(pathCartella, System.Text.Encoding.UTF8)

                xmlconf.WriteStartDocument(True)
                xmlconf.Formatting = Formatting.Indented
                xmlconf.Indentation = 2
                xmlconf.WriteStartElement("ColonneDg")
                xmlconf.WriteEndElement()
                xmlconf.WriteEndDocument()
                xmlconf.Close()
            End If

            ' Everything is read from the column itself, so the rewritten entry also picks up the
            ' current width and visibility.
            Dim strNomeColonna As String = e.Column.Name
            Dim sysIndex As Integer = e.Column.DisplayIndex
            Dim strHeaderText As String = e.Column.HeaderText
            Dim sysWidth As Integer = e.Column.Width
            Dim bitVisible As Boolean = e.Column.Visible

            'apre il file x mlesistente
            Dim c As New XmlDocument
            c.Load(pathCartella)

            'Verifico se il nodo è già presente
            Dim count As Integer = c.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNomeColonna & "']").Count

            ' Removing the entry and adding it again moves it to the end of the file. Order in the
            ' file does not matter, because the reader sorts by Index.
            If count <> 0 Then
                'lo cancello e lo ricco
                Dim c2 As New XmlDocument
                c2.Load(pathCartella)
                Dim singleNode As XmlNode = c2.SelectSingleNode("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strNomeColonna & "']")
                singleNode.ParentNode.RemoveChild(singleNode)

                ' Saved before c3 reloads the file, so c3 starts from the document without the old
                ' entry.
                c2.Save(pathCartella)
            End If


            'carica il file xml
            Dim c3 As New XmlDocument
            c3.Load(pathCartella)

            'crea un nodo col nome SETTORE
            Dim settoreNode As XmlNode = c3.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)

            'CREA UN attributo ID e aggiungilo al nodo SETTORE
            Dim idAttribute As XmlAttribute = c3.CreateAttribute("IDTipoDoc")
            idAttribute.Value = intTipoDocumento
            settoreNode.Attributes.Append(idAttribute)

            Dim colAttribute As XmlAttribute = c3.CreateAttribute("Col")
            colAttribute.Value = strNomeColonna
            settoreNode.Attributes.Append(colAttribute)

            'aggiunge il settore node al documento
            c3.DocumentElement.AppendChild(settoreNode)


            'crea il nodo NOME e aggiungi i dati al nodo settore
            Dim nomeNode As XmlNode = c3.CreateElement("Name")
            nomeNode.InnerText = strNomeColonna

            Dim IndexNode As XmlNode = c3.CreateElement("Index")
            IndexNode.InnerText = sysIndex

            Dim HeaderTextNode As XmlNode = c3.CreateElement("HeaderText")
            HeaderTextNode.InnerText = strHeaderText

            Dim WidthNode As XmlNode = c3.CreateElement("Width")
            WidthNode.InnerText = sysWidth

            Dim VisibleNode As XmlNode = c3.CreateElement("Visible")
            VisibleNode.InnerText = bitVisible

            ' Same child order as the width handler; Width must stay fourth.
            settoreNode.AppendChild(nomeNode)
            settoreNode.AppendChild(IndexNode)
            settoreNode.AppendChild(HeaderTextNode)
            settoreNode.AppendChild(WidthNode)
            settoreNode.AppendChild(VisibleNode)

            'appende al documento originalel
            c3.DocumentElement.AppendChild(settoreNode)

            'salva le modifiche effettuate al file xml pers
            c3.Save(pathCartella)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick the company bank from the bank list. The ID chosen there comes back
    ''' through VariabiliGlobali.intElementoSel, which is cleared first so that a closed list
    ''' without a choice reads as 0.
    ''' </summary>
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click

        Dim strNomeBanca As String
        Dim strIBAN As String
        Dim strDescrBancaAzienda As String

        VariabiliGlobali.intElementoSel = 0

        AperturaForm.visElencoBanche(Me, 0)

        ' For an Integer, Nothing is 0, so both tests catch the same case: nothing chosen, and the
        ' fields stay unchanged.
        If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = Nothing Then
            Exit Sub
        End If

        strNomeBanca = VariabiliGlobali.cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & VariabiliGlobali.intElementoSel)
        strIBAN = VariabiliGlobali.cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & VariabiliGlobali.intElementoSel)

        ' The "Iban: " prefix is kept even when the bank has no IBAN, so the label then reads
        ' "Banca Rif. ns Azienda - Iban: ".
        If strIBAN.Length = 0 Then
            strIBAN = "Iban: "
        Else
            strIBAN = "Iban: " & strIBAN
        End If

        txtIDBancaNs.Text = VariabiliGlobali.intElementoSel
        txtBancaAzienda.Text = Trim(strNomeBanca)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & strIBAN

        strDescrBancaAzienda = strNomeBanca & strIBAN

        'cerco le righe X AGGIORNARE I DATI di pagamenti e banca azienda
        If Registra = True Then
            ' Only instalments credited to "Banca" get the chosen bank; every other row is reset
            ' to ID 0 and an empty description. A row with no value passes through CStr as an
            ' empty string and lands in the reset branch.
            For intX = 0 To dgRatePagamenti.RowCount - 1
                If CStr(dgRatePagamenti.Item("dgAccreditoInConto", intX).Value) = "Banca" Then
                    dgRatePagamenti.Item("dgIDBancaAzienda", intX).Value = VariabiliGlobali.intElementoSel
                    dgRatePagamenti.Item("dgDescrBancaAzienda", intX).Value = strDescrBancaAzienda
                Else
                    dgRatePagamenti.Item("dgIDBancaAzienda", intX).Value = 0
                    dgRatePagamenti.Item("dgDescrBancaAzienda", intX).Value = ""
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the bank fields for a payment method. It uses the bank linked to that method, or the
    ''' company's default bank when the lookup returns 0.
    ''' </summary>
    Private Sub SelezionaBancaAssociataModalità(intModPag As Integer)
        Dim IDBanca As Integer

        IDBanca = VariabiliGlobali.cl._sqlScalar_int("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento ='" & intModPag & "'", Nothing)

        If IDBanca = 0 Then
            'cerca la banca di default se esiste
            BancaPredefinitaAzienda()
        Else
            DatiBancaPerIDBanca(IDBanca)
        End If
    End Sub

    ''' <summary>
    ''' The default is the TabBanche row with IDAnagrafica '0' and Predefinito 'True'. Whatever ID
    ''' the lookup returns is passed on unchanged.
    ''' </summary>
    Private Sub BancaPredefinitaAzienda()
        Dim IDBanca As Integer

        IDBanca = VariabiliGlobali.cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = 'True'", Nothing)
        DatiBancaPerIDBanca(IDBanca)
    End Sub

    ''' <summary>
    ''' Shows a bank by its ID. Unlike btnBanca_Click, the label gets the trimmed IBAN with no
    ''' "Iban: " prefix, and dgRatePagamenti is not touched.
    ''' </summary>
    Private Sub DatiBancaPerIDBanca(intIDBanca As Integer)
        Dim strNomeBanca As String
        Dim strIBAN As String
        Dim IDConto As Integer

        strNomeBanca = VariabiliGlobali.cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intIDBanca)
        strIBAN = VariabiliGlobali.cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intIDBanca)
        IDConto = VariabiliGlobali.cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca = " & intIDBanca, Nothing)

        txtIDBancaNs.Text = intIDBanca
        txtBancaAzienda.Text = Trim(strNomeBanca)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & Trim(strIBAN)

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only when the user changes the selection. Code that sets
    ''' SelectedValue therefore has to fill the bank itself, as btnPagamento_Click does.
    ''' </summary>
    Private Sub cmbPagamento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPagamento.SelectionChangeCommitted
        SelezionaBancaAssociataModalità(cmbPagamento.SelectedValue)
    End Sub
    ''' <summary>
    ''' Opens the payment-method editor, then reloads the combo, because the list may have changed
    ''' there. If the editor returned a choice, that method is selected and its bank is filled in;
    ''' otherwise the text typed before is restored.
    ''' </summary>
    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Dim strModPagamenti As String
        Try

            VariabiliGlobali.intElementoSel = 0

            ' Kept before the editor opens and the combo is reloaded, so the previous text can be
            ' put back when nothing is chosen.
            strModPagamenti = cmbPagamento.Text

            AperturaForm.visModPagamento(Me)

            PopolaModPagamenti()

            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = Nothing Then
                If Len2(strModPagamenti) = 0 Then
                    cmbPagamento.Text = Nothing
                Else
                    cmbPagamento.Text = strModPagamenti
                End If
            Else
                ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the
                ' bank is filled explicitly on the next line.
                cmbPagamento.SelectedValue = VariabiliGlobali.intElementoSel
                SelezionaBancaAssociataModalità(VariabiliGlobali.intElementoSel)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
