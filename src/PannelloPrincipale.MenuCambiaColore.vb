Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every nota element from NotePanPreferiti.xml in the Configurazione folder beside the
    ''' executable. Each note is handed to Aggiungi_Elimina_Nota in document order. When the file is
    ''' missing nothing is read and no note is created.
    ''' </summary>
    Sub CreaNotePannello()
        Dim DirectoryProdotto As String = My.Application.Info.DirectoryPath() & "\Configurazione"
        ' fileName is declared outside the loop. A nota without an ID attribute therefore reuses
        ' the ID of the previous note, or an empty string if it is the first one.
        Dim fileName As String = ""
        If File.Exists(DirectoryProdotto & "\NotePanPreferiti.xml") Then
            'Imports the XML file            
            Dim xmlDoct As New XmlDataDocument
            ' FileShare.ReadWrite lets the file be opened for reading even while another handle
            ' has it open for writing.
            Dim fileReader As New FileStream(DirectoryProdotto & "\NotePanPreferiti.xml",
                FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            xmlDoct.Load(fileReader)
            Dim xmlNameList As XmlNodeList        'Selects all nodes named 'nota'
            xmlNameList = xmlDoct.GetElementsByTagName("nota")
            Dim Testo, Dimensione, Posizione, Colore As String
            Dim larghezza, altezza, LeftNota, TopNota As Integer
            For i As Integer = 0 To xmlNameList.Count - 1
                ' Children are read by position, not by name. The first four children of each nota
                ' must be text, size, position and colour, in that order, and surrounding
                ' whitespace is trimmed from each value.
                Testo = xmlNameList(i).ChildNodes.Item(0).InnerText.Trim()
                Dimensione = xmlNameList(i).ChildNodes.Item(1).InnerText.Trim()
                Posizione = xmlNameList(i).ChildNodes.Item(2).InnerText.Trim()
                Colore = xmlNameList(i).ChildNodes.Item(3).InnerText.Trim()
                Dim attr As XmlAttribute = xmlNameList(i).Attributes("ID")
                If attr IsNot Nothing Then
                    fileName = attr.Value
                End If
                Dim ValNote() As String

                ' Size has the form "width,height": "200,150" gives larghezza 200 and altezza 150.
                ' A value without a comma fails when reading ValNote(1), and non-numeric parts
                ' make Convert.ToInt32 throw.
                ValNote = Split(Dimensione, ",")
                larghezza = Convert.ToInt32(ValNote(0))
                altezza = Convert.ToInt32(ValNote(1))

                Dim ValLeftTop() As String
                ' Position has the same "left,top" form: "10,40" places the note's left edge at 10
                ' and its top at 40.
                ValLeftTop = Split(Posizione, ",")
                LeftNota = Convert.ToInt32(ValLeftTop(0))
                TopNota = Convert.ToInt32(ValLeftTop(1))
                ' Each note is passed on as soon as it is parsed. If a later nota throws, the
                ' notes before it have already been added.
                Aggiungi_Elimina_Nota(larghezza, altezza, Testo, fileName, LeftNota, TopNota, Colore)
            Next
            'Close the File Stream
            fileReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Each social button passes its page address to NavigateWebURL with the "default" browser
    ''' value.
    ''' </summary>
    Private Sub btnWhatsapp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWhatsapp.Click
        Dim Link = "https://wa.me/15555550100"
        Me.NavigateWebURL(Link, "default")
    End Sub

    Private Sub btnFacebook_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFacebook.Click
        Dim Link = "https://www.facebook.com/ExampleSoftware/"
        Me.NavigateWebURL(Link, "default")
    End Sub

    Private Sub btnInstagram_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInstagram.Click
        Dim Link = "https://www.instagram.com/examplesoftware/"
        Me.NavigateWebURL(Link, "default")
    End Sub

    ''' <summary>
    ''' With browser "default", Process.Start receives the URL alone. On .NET Framework this goes
    ''' through the shell, so Windows opens the link with its registered handler. Any other value is
    ''' launched as an executable with the URL as its argument. If that launch throws, the shell
    ''' handler is used instead.
    ''' </summary>
    Private Sub NavigateWebURL(ByVal URL As String, Optional ByVal browser As String = "default")
        If Not (browser = "default") Then
            Try
                System.Diagnostics.Process.Start(browser, URL)
            Catch ex As Exception
                System.Diagnostics.Process.Start(URL)
            End Try
        Else
            System.Diagnostics.Process.Start(URL)
        End If
    End Sub

    ''' <summary>
    ''' This handler is bound to btnlinkedin.Click through its Handles clause, so the method name
    ''' plays no part in which button triggers it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnlinkedin.Click
        Dim Link = "https://www.linkedin.com/company/example-software"
        Me.NavigateWebURL(Link, "default")
    End Sub

    Private Sub btnyoutube_Click(sender As Object, e As EventArgs) Handles btnyoutube.Click
        Dim Link = "https://www.youtube.com/channel/EXAMPLE_CHANNEL_ID"
        Me.NavigateWebURL(Link, "default")
    End Sub

    Private Sub SurroundingSub()

    End Sub

    ''' <summary>
    ''' Previews a menu theme while the pointer is over a colour item. The item's visible Text
    ''' selects the renderer, so changing an item's Text in the designer breaks its match.
    ''' ToolStripManager.Renderer applies to every tool strip whose RenderMode is ManagerRenderMode,
    ''' not just this menu.
    ''' </summary>
    Private Sub LightGreenToolStripMenuItem_MouseEnter(sender As Object, e As EventArgs) _
       Handles GreenToolStripMenuItem.MouseEnter, DarkGreenToolStripMenuItem.MouseEnter, MagentaToolStripMenuItem.MouseEnter, LightPurpleToolStripMenuItem.MouseEnter, PurpleToolStripMenuItem.MouseEnter, DarkPurpleToolStripMenuItem.MouseEnter, DarkenToolStripMenuItem.MouseEnter, TealToolStripMenuItem.MouseEnter, BlueToolStripMenuItem.MouseEnter, DarkBlueToolStripMenuItem.MouseEnter, YellowToolStripMenuItem.MouseEnter, OrangeToolStripMenuItem.MouseEnter, DarkOrangeToolStripMenuItem.MouseEnter, RedToolStripMenuItem.MouseEnter, DarkRedToolStripMenuItem.MouseEnter, LimeGreenToolStripMenuItem.MouseEnter, PinkToolStripMenuItem.MouseEnter, SilverToolStripMenuItem.MouseEnter, BrownToolStripMenuItem.MouseEnter
        Dim EventSender As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        If EventSender.Text = "Lime" Then
            ToolStripManager.Renderer = Lime
        ElseIf EventSender.Text = "Yellow" Then
            ToolStripManager.Renderer = Yellow
        ElseIf EventSender.Text = "Teal" Then
            ToolStripManager.Renderer = Teal
        ElseIf EventSender.Text = "Red" Then
            ToolStripManager.Renderer = Red
        ElseIf EventSender.Text = "Purple" Then
            ToolStripManager.Renderer = Purple
        ElseIf EventSender.Text = "Orange" Then
            ToolStripManager.Renderer = Orange
        ElseIf EventSender.Text = "Magenta" Then
            ToolStripManager.Renderer = Magenta
        ElseIf EventSender.Text = "Light Purple" Then
            ToolStripManager.Renderer = LightPurple
        ElseIf EventSender.Text = "Green" Then
            ToolStripManager.Renderer = Green
        ElseIf EventSender.Text = "Dark Red" Then
            ToolStripManager.Renderer = DarkRed
        ElseIf EventSender.Text = "Dark Purple" Then
            ToolStripManager.Renderer = DarkPurple
        ElseIf EventSender.Text = "Dark Orange" Then
            ToolStripManager.Renderer = DarkOrange
        ElseIf EventSender.Text = "Dark Green" Then
            ToolStripManager.Renderer = DarkGreen
        ElseIf EventSender.Text = "Darken" Then
            ToolStripManager.Renderer = Darken
        ElseIf EventSender.Text = "Dark Blue" Then
            ToolStripManager.Renderer = DarkBlue
        ElseIf EventSender.Text = "Blue" Then
            ToolStripManager.Renderer = Blue
        ElseIf EventSender.Text = "Pink" Then
            ToolStripManager.Renderer = Pink
        ElseIf EventSender.Text = "Silver" Then
            ToolStripManager.Renderer = Silver
        ElseIf EventSender.Text = "Brown" Then
            ToolStripManager.Renderer = Brown
        Else
            ' A Text that matches none of the strings above leaves the manager in the same state
            ' as after MouseLeave.
            ToolStripManager.Renderer = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Leaving any colour item ends the preview. Themes are only shown while hovering and are never
    ''' saved by this handler.
    ''' </summary>
    Private Sub GreenToolStripMenuItem_MouseLeave(sender As Object, e As EventArgs) _
      Handles GreenToolStripMenuItem.MouseLeave, DarkGreenToolStripMenuItem.MouseLeave, MagentaToolStripMenuItem.MouseLeave, LightPurpleToolStripMenuItem.MouseLeave, PurpleToolStripMenuItem.MouseLeave, DarkPurpleToolStripMenuItem.MouseLeave, DarkenToolStripMenuItem.MouseLeave, TealToolStripMenuItem.MouseLeave, BlueToolStripMenuItem.MouseLeave, DarkBlueToolStripMenuItem.MouseLeave, YellowToolStripMenuItem.MouseLeave, OrangeToolStripMenuItem.MouseLeave, DarkOrangeToolStripMenuItem.MouseLeave, RedToolStripMenuItem.MouseLeave, DarkRedToolStripMenuItem.MouseLeave, LimeGreenToolStripMenuItem.MouseLeave, PinkToolStripMenuItem.MouseLeave, SilverToolStripMenuItem.MouseLeave, BrownToolStripMenuItem.MouseLeave
        ToolStripManager.Renderer = Nothing
    End Sub

    ''' <summary>
    ''' Copies the clicked colour item's BackColor onto the right-clicked button. It then stores the
    ''' colour's ARGB value in the first child, colore, of the matching Pulsante element and saves
    ''' the file. It relies on mnuCambiaColore_Opening having set BtnNameCambioColore and
    ''' NomeTabControl and having created that element.
    ''' </summary>
    Private Sub ToolStripMenuItem_Click(sender As Object, e As EventArgs) _
      Handles GreenToolStripMenuItem.Click, DarkGreenToolStripMenuItem.Click, MagentaToolStripMenuItem.Click, LightPurpleToolStripMenuItem.Click, PurpleToolStripMenuItem.Click, DarkPurpleToolStripMenuItem.Click, DarkenToolStripMenuItem.Click, TealToolStripMenuItem.Click, BlueToolStripMenuItem.Click, DarkBlueToolStripMenuItem.Click, YellowToolStripMenuItem.Click, OrangeToolStripMenuItem.Click, DarkOrangeToolStripMenuItem.Click, RedToolStripMenuItem.Click, DarkRedToolStripMenuItem.Click, LimeGreenToolStripMenuItem.Click, PinkToolStripMenuItem.Click, SilverToolStripMenuItem.Click, BrownToolStripMenuItem.Click
        Dim DirectoryProdotto As String = My.Application.Info.DirectoryPath() & "\Configurazione"
        ' PER I PULSANTI DI TestBtn directly placed into TabPageA
        For Each Wtf As Button In TabControl1.TabPages(NomeTabControl).Controls.OfType(Of Button)()
            ' Only the first button with the matching name is changed. Exit Sub ends both passes
            ' as soon as the file has been saved.
            If Wtf.Name = BtnNameCambioColore Then
                ' sender is the clicked ToolStripMenuItem and is typed Object, so BackColor is
                ' resolved late-bound at run time. The item's own background colour is the swatch
                ' applied to the button.
                Wtf.BackColor = sender.BackColor ' -->  Remember that you don't need to use "Me" because you're in the Form class.
                Dim xmlDoc As New XmlDocument()
                xmlDoc.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                ' ToArgb packs alpha, red, green and blue into one signed Integer, which is stored
                ' as decimal text. For example, opaque red (255,255,0,0) becomes -65536. If no
                ' Pulsante matches, SelectSingleNode returns Nothing and reading ChildNodes
                ' throws.
                xmlDoc.SelectSingleNode("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']").ChildNodes.Item(0).InnerText = Wtf.BackColor.ToArgb()
                xmlDoc.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                Exit Sub
            End If
        Next
        ' PER I PULSANTI DI TestBtn DentroTabControl
        For Each TabCtrl As Control In TabControl1.TabPages(NomeTabControl).Controls
            For Each child As Control In TabCtrl.Controls
                If TypeOf child Is Button Then
                    If CType(child, Button).Name = BtnNameCambioColore Then
                        child.BackColor = sender.BackColor ' -->  Remember that you don't need to use "Me" because you're in the Form class.
                        Dim xmlDoc As New XmlDocument()
                        xmlDoc.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                        xmlDoc.SelectSingleNode("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']").ChildNodes.Item(0).InnerText = child.BackColor.ToArgb()
                        xmlDoc.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                        Exit Sub
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Visits every descendant of ctrlParent depth-first by recursing whenever a child has children
    ''' of its own.
    ''' </summary>
    Private Sub GetAllChildControls(ctrlParent As Control)
        Dim strControlName As String
        For Each child As Control In ctrlParent.Controls
            If TypeOf child Is Button Then
                strControlName = CType(child, Button).Name
            End If
            If child.HasChildren Then
                GetAllChildControls(child)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs before the colour menu shows. It records which button was right-clicked and which tab
    ''' page owns it. It then makes sure ColoriPulsanti.xml exists and holds a Pulsante entry for
    ''' that pair, seeding the entry from the button's current colour. Every later colour action
    ''' depends on this entry existing.
    ''' </summary>
    Private Sub mnuCambiaColore_Opening(sender As Object, e As CancelEventArgs) Handles mnuCambiaColore.Opening
        Dim MenuContestuale As ContextMenuStrip = CType(sender, ContextMenuStrip)
        BtnNameCambioColore = MenuContestuale.SourceControl.Name
        NomeTabControl = MenuContestuale.SourceControl.Parent.Name
        ' The delete item is only offered for buttons whose direct parent is panPreferiti.
        If NomeTabControl <> "panPreferiti" Then
            EliminaPulsanteToolStripMenuItem.Visible = False
        Else
            EliminaPulsanteToolStripMenuItem.Visible = True
        End If
        ' For buttons inside one of the listed panels, the panel's parent name replaces the
        ' panel's name, so the key becomes the tab page name. For a button in panelTastiRicambi on
        ' a tab page named Ricambi, NomeTabControl ends up as Ricambi. A button under any other
        ' parent keeps its parent's name. That name must itself be a tab page name, or
        ' TabPages(NomeTabControl) finds no page.
        If NomeTabControl = "panelTastiRicambi" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiDocClienti" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiDocFornitori" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiPagamenti" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiDocContabilità" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiTabelle" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panelTastiUtilità" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        ElseIf NomeTabControl = "panPreferiti" Then
            NomeTabControl = MenuContestuale.SourceControl.Parent.Parent.Name
        End If
        Dim DirectoryProdotto As String = My.Application.Info.DirectoryPath() & "\Configurazione"
        Dim pathFileXml As String
        ' The folder and file are created on first use. The new file holds only an empty Pulsanti
        ' root, written as indented UTF-8 with a standalone declaration.
        If Not System.IO.Directory.Exists(DirectoryProdotto) Then
            System.IO.Directory.CreateDirectory(DirectoryProdotto)
        End If
        'percorso file colori pulsanti
        pathFileXml = DirectoryProdotto & "\ColoriPulsanti.xml"
        If Not System.IO.File.Exists(pathFileXml) Then
            Dim xtw As New XmlTextWriter(DirectoryProdotto & "\ColoriPulsanti.xml", System.Text.Encoding.UTF8)
            xtw.WriteStartDocument(True)
            xtw.Formatting = Formatting.Indented
            xtw.Indentation = 2
            'Scriviamo ora gli elementi
            xtw.WriteStartElement("Pulsanti")
            xtw.WriteEndElement()
            xtw.WriteEndDocument()
            ' Alla fine chiudiamo il documento
            xtw.Close()
        End If
        Dim xmlDoc1 As New XmlDocument()
        xmlDoc1.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
        ' An entry is added only when none exists for this button and tab page pair. Reopening the
        ' menu therefore never overwrites a saved colour or duplicates the entry.
        If xmlDoc1.SelectNodes("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']").Count = 0 Then
            Dim xmlDoc2 As New XmlDocument()
            xmlDoc2.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
            Dim NuovoElemento As XmlNode = xmlDoc2.CreateNode(XmlNodeType.Element, "Pulsante", Nothing)
            'Create a new attribute.
            Dim attrib As XmlAttribute = xmlDoc2.CreateAttribute("NomeBtn")
            'Set the value of the new attribute.
            attrib.Value = BtnNameCambioColore
            NuovoElemento.Attributes.Append(attrib)
            Dim attrib2 As XmlAttribute = xmlDoc2.CreateAttribute("NomeTabControl")
            'Set the value of the new attribute.
            attrib2.Value = NomeTabControl
            NuovoElemento.Attributes.Append(attrib2)
            'Append the new node.
            xmlDoc2.DocumentElement.AppendChild(NuovoElemento)
            For Each Wtf As Button In TabControl1.TabPages(NomeTabControl).Controls.OfType(Of Button)()
                If Wtf.Name = BtnNameCambioColore Then
                    ' colore holds the current colour and coloreDefault the colour to restore.
                    ' Both start with the button's present colour, and they must stay in this
                    ' order because the other handlers read and write them by position.
                    Dim ColoreOf1 As String = Wtf.BackColor.ToArgb()
                    Dim ColoreNode As XmlNode = xmlDoc2.CreateElement("colore")
                    ColoreNode.InnerText = ColoreOf1
                    Dim ColoreDefaultNode As XmlNode = xmlDoc2.CreateElement("coloreDefault")
                    ColoreDefaultNode.InnerText = ColoreOf1
                    NuovoElemento.AppendChild(ColoreNode)
                    NuovoElemento.AppendChild(ColoreDefaultNode)
                    xmlDoc2.DocumentElement.AppendChild(NuovoElemento)
                    xmlDoc2.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                    Exit Sub
                End If
            Next
            ' This repeats the search one level deeper, mirroring ToolStripMenuItem_Click, so both
            ' handlers find the same button.
            For Each TabCtrl As Control In TabControl1.TabPages(NomeTabControl).Controls
                For Each child As Control In TabCtrl.Controls
                    If TypeOf child Is Button Then
                        If CType(child, Button).Name = BtnNameCambioColore Then
                            Dim ColoreOf1 As String = child.BackColor.ToArgb()
                            Dim ColoreNode As XmlNode = xmlDoc2.CreateElement("colore")
                            ColoreNode.InnerText = ColoreOf1
                            Dim ColoreDefaultNode As XmlNode = xmlDoc2.CreateElement("coloreDefault")
                            ColoreDefaultNode.InnerText = ColoreOf1
                            NuovoElemento.AppendChild(ColoreNode)
                            NuovoElemento.AppendChild(ColoreDefaultNode)
                            xmlDoc2.DocumentElement.AppendChild(NuovoElemento)
                            xmlDoc2.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                            Exit Sub
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Restores the right-clicked button to the colour stored in coloreDefault of its Pulsante
    ''' entry. It then writes that colour into both colore and coloreDefault and saves the file. The
    ''' entry must already exist, which mnuCambiaColore_Opening ensures when the menu opens.
    ''' </summary>
    Private Sub ColoreDefaultToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ColoreDefaultToolStripMenuItem.Click
        Dim DirectoryProdotto As String = My.Application.Info.DirectoryPath() & "\Configurazione"
        Dim CodiceColore As String

        ' PER I PULSANTI DI TestBtn directly placed into TabPageA
        For Each Wtf As Button In TabControl1.TabPages(NomeTabControl).Controls.OfType(Of Button)()
            If Wtf.Name = BtnNameCambioColore Then
                Dim xmlDoc As New XmlDocument()
                xmlDoc.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                Dim xmlDoc1 As New XmlDocument()
                xmlDoc1.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                Dim root As XmlElement = xmlDoc1.DocumentElement
                Dim nodes As XmlNodeList = root.SelectNodes("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']")

                ' If several entries match, the last one's coloreDefault wins. An entry without a
                ' coloreDefault child is passed over by the Catch, and the loop continues.
                For Each node As XmlNode In nodes
                    Try
                        CodiceColore = node.SelectSingleNode("coloreDefault").InnerText
                    Catch ex As Exception

                    End Try
                Next
                ' CInt parses the stored decimal ARGB text back into the packed Integer: "-65536"
                ' gives Color.FromArgb(-65536), which is opaque red.
                Wtf.BackColor = System.Drawing.Color.FromArgb(CInt(CodiceColore))


                Dim xmlDoc5 As New XmlDocument()
                xmlDoc5.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                ' The entry is located again in a fresh load, and its first two children are
                ' overwritten by position. Both colore and coloreDefault end up holding the
                ' restored value.
                Dim nodeA As XmlNode = xmlDoc5.SelectSingleNode("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']")
                Dim nodeB As XmlNode = nodeA.ChildNodes.Item(0)
                Dim nodeC As XmlNode = nodeA.ChildNodes.Item(1)
                nodeB.InnerText = Wtf.BackColor.ToArgb()
                nodeC.InnerText = Wtf.BackColor.ToArgb()
                xmlDoc5.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                Exit Sub
            End If
        Next
        ' PER I PULSANTI DI TestBtn DentroTabControl
        For Each TabCtrl As Control In TabControl1.TabPages(NomeTabControl).Controls
            For Each child As Control In TabCtrl.Controls
                If TypeOf child Is Button Then
                    If CType(child, Button).Name = BtnNameCambioColore Then
                        Dim xmlDoc1 As New XmlDocument()
                        xmlDoc1.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                        Dim xmlDoc2 As New XmlDocument()
                        xmlDoc2.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                        Dim root As XmlElement = xmlDoc2.DocumentElement
                        Dim nodes As XmlNodeList = root.SelectNodes("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']")

                        For Each node As XmlNode In nodes
                            Try
                                CodiceColore = node.SelectSingleNode("coloreDefault").InnerText
                            Catch ex As Exception

                            End Try
                        Next
                        ' The restored colour is applied before the file is rewritten, so the
                        ' button changes even if the save below fails.
                        child.BackColor = System.Drawing.Color.FromArgb(CInt(CodiceColore))


                        Dim xmlDoc5 As New XmlDocument()
                        xmlDoc5.Load(DirectoryProdotto & "\ColoriPulsanti.xml")
                        Dim nodeA As XmlNode = xmlDoc5.SelectSingleNode("/Pulsanti/Pulsante[@NomeBtn='" & BtnNameCambioColore & "' and @NomeTabControl='" & NomeTabControl & "']")
                        Dim nodeB As XmlNode = nodeA.ChildNodes.Item(0)
                        Dim nodeC As XmlNode = nodeA.ChildNodes.Item(1)
                        nodeB.InnerText = child.BackColor.ToArgb()
                        nodeC.InnerText = child.BackColor.ToArgb()
                        xmlDoc5.Save(DirectoryProdotto & "\ColoriPulsanti.xml")
                        Exit Sub
                    End If
                End If

            Next
        Next

    End Sub
End Class
