Imports System.IO
Imports System.Xml


Partial Public Class Elenco_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears intElementoSel before the archive list opens, so that a nonzero value read after the
    ''' call returns means a record was picked there; the search text is captured beforehand so it
    ''' can be restored if nothing was picked.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        Try
            intElementoSel = 0
            Dim strRagSociale As String
            strRagSociale = Trim(txtCercaXNominativo.Text)
            AperturaForm.visElencoNominativiPerDoc(Me, 0, 2)
            ' Altrimenti se non ha selezionato alcun elemnto sull' archivio imposto
            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' If nothing was picked, a blank or all-space search text is cleared to Nothing
                ' and any other text is put back trimmed, so the box never keeps stray spaces.
                If Len2(strRagSociale) = 0 Then
                    txtCercaXNominativo.Text = Nothing
                Else
                    ' Se ha cercato il fornitore per nome e senza fare una nuova selezione e aver
                    ' annullato la ricerca
                    txtCercaXNominativo.Text = strRagSociale
                End If
            Else
                ' Se ha effettuato una selezione allora imposto il codice cliente
                ' Cerco e imposto il nome selezionato nel text box cerca rag sociale
                ' e applico il filtro
                txtIDFornitore.Text = intElementoSel
                ' Looks up the display name for the picked ID in ANAGRAFICA; the ID goes into
                ' txtIDFornitore first, and FiltraRecord runs only after both boxes hold the new
                ' supplier.
                strRagSociale = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                ' VISUALIZZO SULLA TEXT BOX IL NOMINATIVO
                txtCercaXNominativo.Text = Trim(strRagSociale)
                FiltraRecord()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


#Region "Vari metodi"
    ''' <summary>
    ''' Opens the search dialog with no starting text, unlike typing in the search box, which passes
    ''' the typed character.
    ''' </summary>
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub
#End Region

#Region "Funzione di ricerca a video e codice a barre"
    ''' <summary>
    ''' Only one search dialog is opened at a time; when none is open, intElementoSel is reset so a
    ''' selection from an earlier dialog is not mistaken for a new one.
    ''' </summary>
    Public Sub ApriDLgRicerca(ByVal strCarattere As String)
        ' Se la form di Ricerca avanzata dell anagrafica non è già aperta
        If VerificaFormAperto("dlgAnagrafica") = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagrafica(strCarattere)
        End If
    End Sub

    ''' <summary>
    ''' Builds the search dialog as a dropdown under the search box: the typed character becomes its
    ''' starting text and the caret goes after it, so the user keeps typing in the dialog without
    ''' overwriting that character.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim fDlgAnagrafica As New ObveVik.dlgAnagrafica
        fDlgAnagrafica.txtCercaXRagSociale.Text = strCarattere
        fDlgAnagrafica.txtCercaXRagSociale.SelectionStart = fDlgAnagrafica.txtCercaXRagSociale.Text.Length
        ' The dialog is placed at the coordinates Recuperacoordinate_Oggetto gives for the search
        ' box and is sized to the box's width by a fixed 300 pixels of height.
        Dim strX = Recuperacoordinate_Oggetto(txtCercaXNominativo, "X")
        Dim strY = Recuperacoordinate_Oggetto(txtCercaXNominativo, "Y")
        Dim intw = txtCercaXNominativo.Width

        fDlgAnagrafica.ClientSize = New System.Drawing.Size(intw, 300)
        fDlgAnagrafica.Owner = Me
        fDlgAnagrafica.Location = New Point(strX, strY)
        ' Passo il controllo text box che richiama la dlg, infatti se proviene dalla 
        ' text box cerca nominativo allora intSelTipoAnagrafica vale 0, infatti come param
        ' all interno della funzione visualizza , in byFornitore byRef vale 2 
        ' mentre se proviene dalle text box fornitore inserimento fattura byRef vale 0
        fDlgAnagrafica.Visualizza(Me, 0, 2, "Rag Sociale")
        ' Show is modeless and returns at once, so nothing after this call can read the user's
        ' choice; the dialog keeps Me as owner and was handed Me through Visualize.
        fDlgAnagrafica.Show()
    End Sub

    ''' <summary>
    ''' Backspace wipes both the visible name and the hidden supplier ID and refilters at once, so
    ''' the whole supplier filter is removed with one keystroke rather than edited a character at a
    ''' time.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativo.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtCercaXNominativo.Text = Nothing
                txtIDFornitore.Text = Nothing
                FiltraRecord()
        End Select
    End Sub

    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCercaXNominativo.KeyPress
        ' Char 8 (backspace) is left to the KeyDown handler and char 32 (space) is ignored; any
        ' other key opens the search dialog seeded with that character, for example typing "R"
        ' opens it with "R" already entered.
        If e.KeyChar <> Convert.ToChar(8) AndAlso e.KeyChar <> Convert.ToChar(32) Then
            ApriDLgRicerca(e.KeyChar)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The two brand combos turn yellow while they have the focus and white again when they lose
    ''' it.
    ''' </summary>
    Private Sub cmbMarcaArticolo_GotFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.GotFocus
        YellowColor(cmbMarcaArticolo)
    End Sub
    Private Sub cmbMarcaArticolo_LostFocus(sender As Object, e As EventArgs) Handles cmbMarcaArticolo.LostFocus
        WhiteColor(cmbMarcaArticolo)
    End Sub
    Private Sub cmbMarcaVeicolo_GotFocus(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.GotFocus
        YellowColor(cmbMarcaVeicolo)
    End Sub
    Private Sub cmbMarcaVeicolo_LostFocus(sender As Object, e As EventArgs) Handles cmbMarcaVeicolo.LostFocus
        WhiteColor(cmbMarcaVeicolo)
    End Sub

    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        ' Copy and paste simulate Ctrl+C and Ctrl+V keystrokes, so they act on whichever control
        ' has the keyboard focus when the menu closes.
        SendKeys.Send("^c")
    End Sub

    Private Sub IncollaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem.Click
        SendKeys.Send("^v")
    End Sub

    Private Sub ImpostaComeUltimoFocusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostaComeUltimoFocusToolStripMenuItem.Click
        ' The clicked item's Owner is the context menu, and its SourceControl is the control the
        ' menu was opened on; that control's name is saved under "UltimoFocus" for this form's
        ' name.
        Dim myMenu As ToolStripItem = sender
        Dim cM As ContextMenuStrip = myMenu.Owner
        Dim sNameControl As String
        ' Qui richiamo nuovamente la sub per passare il nome del controllo
        sNameControl = cM.SourceControl.Name

        _Agg_StatoCampoTesto("UltimoFocus", Me.Name, sNameControl)
    End Sub

    ''' <summary>
    ''' Reads back the control name saved by the context menu and focuses the matching control; any
    ''' other value, including nothing saved yet, falls back to txtCodArticolo.
    ''' </summary>
    Public Sub ultimoFocusSelezionato()
        Dim strNomeControllo As String

        strNomeControllo = _VisStatoCampoTesto("UltimoFocus", Me.Name)

        If strNomeControllo = "txtDescrizione" Then
            txtDescrizione.Focus()
        ElseIf strNomeControllo = "txtCodArticolo" Then
            txtCodArticolo.Focus()
        ElseIf strNomeControllo = "txtCodMultiplo" Then
            txtCodMultiplo.Focus()
        ElseIf strNomeControllo = "txtBarcode" Then
            txtBarcode.Focus()
        ElseIf strNomeControllo = "txtCercaXNominativo" Then
            txtCercaXNominativo.Focus()
        ElseIf strNomeControllo = "cmbCategoria" Then
            cmbCategoria.Focus()
        ElseIf strNomeControllo = "cmbMarcaArticolo" Then
            cmbMarcaArticolo.Focus()
        ElseIf strNomeControllo = "cmbMarcaVeicolo" Then
            cmbMarcaVeicolo.Focus()
        Else
            txtCodArticolo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Makes sure every column of dgArticolo has an entry in Colonne.xml for document type 106
    ''' before opening the columns dialog, so the dialog always finds a record for each column.
    ''' </summary>
    Private Sub btnMostraNascondiCOlonneInDG_Click(sender As Object, e As EventArgs) Handles btnMostraNascondiCOlonneInDG.Click
        Dim strNomeDatagrid As String
        Dim intIdtipodoc As Integer
        strNomeDatagrid = "dgArticolo"
        intIdtipodoc = 106

        Dim colonneDg As String() = New String() {"seleziona", "IDArticolo", "PrezzoListino", "PrezzoListinoIvato",
                                                   "selezionato", "IDTipologiaArticolo",
                                                   "IDAnagraficaFornitore", "IDcategorie", "IDCodiceIva"}

        VerificaEsistDirectoryConfigurazione()

        ' A new file holds only an XML declaration marked standalone and an empty ColonneDg root,
        ' which the loops below and AggiornaPosizioneColonne expect to find.
        If Not File.Exists(pathCartellaConfig() & "\Colonne.xml") Then
            Dim tw As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
            '   Print xml file using WriteXXX methods
            tw.WriteStartDocument(True)
            tw.Formatting = System.Xml.Formatting.Indented
            tw.Indentation = 2
            tw.WriteStartElement("ColonneDg")
            tw.WriteEndElement()
            tw.WriteEndDocument()
            tw.Close()
            ' ----------------------------------------
        End If

        ' Each column's current name, position, header, width and visibility is captured so it can
        ' be written as the default entry if the file has none.
        For intDg = 0 To dgArticolo.ColumnCount - 1
            Dim strColName, strColHeaderText As String
            Dim intColDisplayIndex, intColWidth As Integer
            Dim bitColVisibile As Boolean

            strColName = dgArticolo.Columns(intDg).Name
            intColDisplayIndex = dgArticolo.Columns(intDg).DisplayIndex
            strColHeaderText = dgArticolo.Columns(intDg).HeaderText
            intColWidth = dgArticolo.Columns(intDg).Width
            bitColVisibile = dgArticolo.Columns(intDg).Visible


            ' The file is reloaded on every pass, so an entry saved for one column is visible to
            ' the lookup for the next.
            Dim myXmlDocument_Col As New XmlDocument
            myXmlDocument_Col.Load(pathCartellaConfig() & "\Colonne.xml")

            Dim myXmlNodeList_Colonne As XmlNodeList
            ' For the IDArticolo column the query becomes /ColonneDg/dgArticolo[@IDTipoDoc='106'
            ' and @Col='IDArticolo']; an empty result means the column has no entry yet.
            myXmlNodeList_Colonne = myXmlDocument_Col.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intIdtipodoc & "' and @Col='" & strColName & "']")
            ' -----------------------------------------------------
            ' Se non esiste colonna nell xml la creo
            ' qui se la colonna non esiste nell xml allora l'aggiungo
            If myXmlNodeList_Colonne.Count = 0 Then
                Dim Xmldoc As New XmlDocument

                Xmldoc.Load(pathCartellaConfig() & "\Colonne.xml")
                ' The entry element is named after the grid and keyed by the attributes IDTipoDoc
                ' and Col; its children follow in the fixed order Name, Index, HeaderText, Width,
                ' Visible.
                Dim xmlelem As XmlNode = Xmldoc.CreateNode(XmlNodeType.Element, strNomeDatagrid, Nothing)

                Dim newAttr As XmlAttribute = Xmldoc.CreateAttribute("IDTipoDoc")
                newAttr.Value = intIdtipodoc
                xmlelem.Attributes.Append(newAttr)

                Dim newAttrCol As XmlAttribute = Xmldoc.CreateAttribute("Col")
                newAttrCol.Value = strColName
                xmlelem.Attributes.Append(newAttrCol)

                Xmldoc.DocumentElement.AppendChild(xmlelem)

                ' CREO LE NOSTRE CELLE 
                Dim xElemColName As XmlNode = Xmldoc.CreateElement("Name")
                xElemColName.InnerText = strColName

                Dim xElemColIndex As XmlNode = Xmldoc.CreateElement("Index")
                xElemColIndex.InnerText = intColDisplayIndex

                Dim xElemColHeaderText As XmlNode = Xmldoc.CreateElement("HeaderText")
                xElemColHeaderText.InnerText = strColHeaderText

                Dim xElemColWidth As XmlNode = Xmldoc.CreateElement("Width")
                xElemColWidth.InnerText = intColWidth

                Dim xElemColVisible As XmlNode = Xmldoc.CreateElement("Visible")
                xElemColVisible.InnerText = bitColVisibile

                ' This child order matters: the width handler later updates the fourth child
                ' (position 3) as Width.
                xmlelem.AppendChild(xElemColName)
                xmlelem.AppendChild(xElemColIndex)
                xmlelem.AppendChild(xElemColHeaderText)
                xmlelem.AppendChild(xElemColWidth)
                xmlelem.AppendChild(xElemColVisible)

                Xmldoc.DocumentElement.AppendChild(xmlelem)
                Xmldoc.Save(pathCartellaConfig() & "\Colonne.xml")
            End If
            ' -------------------------------------------------------
        Next

        ' The dialog gets the document type and grid name it works on, plus the names in colonneDg
        ' for PopolaDg, and is shown modally with this form as owner.
        If intIdtipodoc <> 0 Then
            Dim frm As New ColonneDg
            frm.IdTipoDocumento = intIdtipodoc
            frm.strNomeDatagrid = strNomeDatagrid
            frm.PopolaDg(colonneDg)
            frm.Owner = Me
            frm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Applies the saved width, visibility and position of each dgArticolo column stored for
    ''' document type 106; while it runs, the flag is false so the width changes it causes are not
    ''' written back to the file.
    ''' </summary>
    Public Sub AggiornaPosizioneColonne(ByVal strNomeDatagrid As String)
        Dim intIdtipodoc As Integer

        bitAvviSpostamentoColonne = False

        intIdtipodoc = 106

        ' With no settings file there is nothing to restore, so the grid keeps its design layout
        ' and saving is switched back on.
        If Not File.Exists(pathCartellaConfig() & "\Colonne.xml") Then
            bitAvviSpostamentoColonne = True
            Exit Sub
        End If

        ' Only children of the root named after the grid are read, so entries for other grids in
        ' the same file are skipped.
        Dim xml_load2 = XElement.Load(pathCartellaConfig() & "\Colonne.xml").Elements(strNomeDatagrid)

        ' Entries are filtered to IDTipoDoc 106 and sorted by stored Index; for stored indexes 2,
        ' 0, 1 the columns are set in the order 0, 1, 2, so each later DisplayIndex assignment
        ' does not displace one already placed.
        Dim xml_load3 = From el In xml_load2
                        Let _Name = el.Element("Name")
                        Let _Index = CInt(el.Element("Index"))
                        Let _HeaderText = el.Element("HeaderText")
                        Let _Width = el.Element("Width")
                        Let _Visible = el.Element("Visible")
                        Let _Attributo As XAttribute = el.Attribute("IDTipoDoc")
                        Where CInt(_Attributo) = intIdtipodoc
                        Order By _Index Ascending
                        Select _Name, _Index, _HeaderText, _Width, _Visible, _Attributo

        ' --------------------------------------------------
        Dim contaColonneImpostate As Integer = 0
        For Each infoColonna In xml_load3
            Dim intNumIdTipoDoc As Integer = infoColonna._Attributo
            Dim strColName As String = infoColonna._Name
            Dim intColDisplayIndex As Integer = infoColonna._Index
            Dim strColHeaderText As String = infoColonna._HeaderText
            Dim intColWidth As Integer = infoColonna._Width
            ' Visible was stored as the text of a VB Boolean and is read back here through the
            ' XElement conversion.
            Dim bitColVisibile As Boolean = infoColonna._Visible
            ' Se l'id arecuperato dall'xml corrisponde a quello della form
            ' attuale avvio l'impostazione della larghezza della colonna
            ' E angche la visibilità
            If intNumIdTipoDoc = intIdtipodoc Then
                ' Each stored Col name must match a column of dgArticolo, since the column is
                ' looked up by name.
                dgArticolo.Columns(strColName).Width = intColWidth
                dgArticolo.Columns(strColName).Visible = bitColVisibile
                dgArticolo.Columns(strColName).DisplayIndex = intColDisplayIndex
                contaColonneImpostate = contaColonneImpostate + 1
            End If
        Next

        ' The selection column is forced to the first position after the saved layout is applied,
        ' whatever index the file holds for it.
        _seleziona.DisplayIndex = 0

        ' From here on, width changes made by the user are saved by dgArticolo_ColumnWidthChanged.
        bitAvviSpostamentoColonne = True
    End Sub

    ' Questo evento scatta solo quando la cella cambia larghezza
    ' quindi ad ogni piccolo click su bordo cella
    Private Sub dgArticolo_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgArticolo.ColumnWidthChanged
        ' se bitAvviSpostamentoColonne NON è ancora stato messo a TRUE, significa che:
        ' 1- Sto caricando la form, quindi la form  è appena avviata e sto 
        '       eseguendo la funzione AggiornaPosizioneColonne
        ' 2- Sto caricando in seguito alla modifica dell' elenco articoli, la form eleenco articoli
        ' 3- Sto caricando da altra form

        If bitAvviSpostamentoColonne = True Then
            Dim intIdtipodoc As Integer
            ' The grid name comes from the sender and the column from the event, and together they
            ' build the same key used in the XML entries.
            Dim strcol As String = e.Column.Name
            Dim strdg As String = CType(sender, DataGridView).Name
            Dim width As Integer = dgArticolo.Columns(strcol).Width
            ' XMl -----------------------
            ' Procedo ad aggiornare l'xml se necessario
            ' Apro file di configurazione
            ' -------------------------------

            VerificaEsistDirectoryConfigurazione()
            ' The document type is fixed at 106 to match the entries written by the columns button
            ' and read by AggiornaPosizioneColonne.
            intIdtipodoc = 106
            ' Se il file non esiste lo creo
            If Not File.Exists(pathCartellaConfig() & "\Colonne.xml") Then
                ' The file is created as the columns button creates it, so a width change can be
                ' saved even if that button was never used.
                Dim tw As New XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
                tw.WriteStartDocument(True)
                tw.Formatting = System.Xml.Formatting.Indented
                tw.Indentation = 2
                tw.WriteStartElement("ColonneDg")
                tw.WriteEndElement()
                tw.WriteEndDocument()
                tw.Close()
            End If
            ' --------------------------
            If intIdtipodoc <> 0 Then
                ' -----------------------------------------------------------------------
                Dim myXmlDocument_Col As New XmlDocument
                myXmlDocument_Col.Load(pathCartellaConfig() & "\Colonne.xml")

                Dim myXmlNodeList_Colonne As XmlNodeList
                ' For a resize of PrezzoListino the query becomes
                ' /ColonneDg/dgArticolo[@IDTipoDoc='106' and @Col='PrezzoListino'].
                myXmlNodeList_Colonne = myXmlDocument_Col.SelectNodes("/ColonneDg/" & strdg & "[@IDTipoDoc='" & intIdtipodoc & "' and @Col='" & strcol & "']")

                ' Se la colonna esiste nell'xml allora devo aggiornare la larghezza
                If myXmlNodeList_Colonne.Count <> 0 Then

                    Dim myXmlDocument_Col2 As New XmlDocument
                    myXmlDocument_Col2.Load(pathCartellaConfig() & "\Colonne.xml")
                    ' Child 3 is Width because entries are written in the order Name(0), Index(1),
                    ' HeaderText(2), Width(3), Visible(4); only the width is changed, and position
                    ' and visibility stay as stored.
                    myXmlDocument_Col2.SelectSingleNode("/ColonneDg/" & strdg & "[@IDTipoDoc='" & intIdtipodoc & "' and @Col='" & strcol & "']").ChildNodes.Item(3).InnerText = width
                    myXmlDocument_Col2.Save(pathCartellaConfig() & "\Colonne.xml")

                Else
                    ' qui se la colonna non esiste nell xml allora l'aggiungo
                    Dim strColName, strColHeaderText As String
                    Dim intColDisplayIndex, intColWidth As Integer
                    Dim bitColVisibile As Boolean

                    ' A column with no entry yet gets one built from its current state, including
                    ' the new width, with the same layout the columns button writes.
                    strColName = e.Column.Name
                    intColDisplayIndex = e.Column.DisplayIndex
                    strColHeaderText = e.Column.HeaderText
                    intColWidth = e.Column.Width
                    bitColVisibile = e.Column.Visible

                    Dim Xmldoc As New XmlDocument

                    Xmldoc.Load(pathCartellaConfig() & "\Colonne.xml")
                    Dim xmlelem As XmlNode = Xmldoc.CreateNode(XmlNodeType.Element, strdg, Nothing)

                    Dim newAttr As XmlAttribute = Xmldoc.CreateAttribute("IDTipoDoc")
                    newAttr.Value = intIdtipodoc
                    xmlelem.Attributes.Append(newAttr)

                    Dim newAttrCol As XmlAttribute = Xmldoc.CreateAttribute("Col")
                    newAttrCol.Value = strColName
                    xmlelem.Attributes.Append(newAttrCol)

                    Xmldoc.DocumentElement.AppendChild(xmlelem)

                    ' CREO LE NOSTRE CELLE 
                    Dim xElemColName As XmlNode = Xmldoc.CreateElement("Name")
                    xElemColName.InnerText = strColName

                    Dim xElemColIndex As XmlNode = Xmldoc.CreateElement("Index")
                    xElemColIndex.InnerText = intColDisplayIndex

                    Dim xElemColHeaderText As XmlNode = Xmldoc.CreateElement("HeaderText")
                    xElemColHeaderText.InnerText = strColHeaderText

                    Dim xElemColWidth As XmlNode = Xmldoc.CreateElement("Width")
                    xElemColWidth.InnerText = intColWidth

                    Dim xElemColVisible As XmlNode = Xmldoc.CreateElement("Visible")
                    xElemColVisible.InnerText = bitColVisibile

                    xmlelem.AppendChild(xElemColName)
                    xmlelem.AppendChild(xElemColIndex)
                    xmlelem.AppendChild(xElemColHeaderText)
                    xmlelem.AppendChild(xElemColWidth)
                    xmlelem.AppendChild(xElemColVisible)

                    Xmldoc.DocumentElement.AppendChild(xmlelem)
                    Xmldoc.Save(pathCartellaConfig() & "\Colonne.xml")
                End If
            End If
            ' XMl -----------------------
        End If
    End Sub

End Class
