Imports System.IO
Imports System.Text
Imports System.Xml

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    'Personalizziamo i pulsanti dinamici del pannello
    Sub buttonBorderRadius(ByRef buttonObj As Object, borderRadiusINT As Integer)

        ' The members of buttonObj are late-bound because it is typed Object. Any control with
        ' Width, Height and Region works, and anything else throws at run time.
        Dim buttonPath As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath

        buttonPath.StartFigure()

        ' Each corner is a quarter arc inside a square with side borderRadiusINT. For a 100x100
        ' button with radius 20 the squares sit at (0,0), (80,0), (80,80) and (0,80).
        buttonPath.AddArc(New Rectangle(0, 0, borderRadiusINT, borderRadiusINT), 180, 90)

        ' Consecutive segments in one figure are joined automatically. So the fixed start at x=40
        ' is bridged from the end of the first arc by an implicit line, and the same holds at y=40
        ' on the right edge.
        buttonPath.AddLine(40, 0, buttonObj.Width - borderRadiusINT, 0)

        buttonPath.AddArc(New Rectangle(buttonObj.Width - borderRadiusINT, 0, borderRadiusINT, borderRadiusINT), -90, 90)

        buttonPath.AddLine(buttonObj.Width, 40, buttonObj.Width, buttonObj.Height - borderRadiusINT)

        buttonPath.AddArc(New Rectangle(buttonObj.Width - borderRadiusINT, buttonObj.Height - borderRadiusINT, borderRadiusINT, borderRadiusINT), 0, 90)

        buttonPath.AddLine(buttonObj.Width - borderRadiusINT, buttonObj.Height, borderRadiusINT, buttonObj.Height)

        buttonPath.AddArc(New Rectangle(0, buttonObj.Height - borderRadiusINT, borderRadiusINT, borderRadiusINT), 90, 90)
        ' CloseFigure joins the last arc back to the start of the first one, which closes the
        ' outline.
        buttonPath.CloseFigure()

        ' The Region clips both painting and hit-testing. Clicks in the cut-off corners no longer
        ' reach the button.
        buttonObj.Region = New Region(buttonPath)

    End Sub

    ''' <summary>
    ''' One handler serves ten menu controls. Every sender must be a Button, or the cast throws.
    ''' </summary>
    Private Sub MnuBackupDb_MouseEnter(sender As Object, e As EventArgs) Handles MnuBackupDb.MouseEnter, btnImpostazioni.MouseEnter, btnClose.MouseEnter, lnkFatturaPro.MouseEnter, MnuAttivaSoftware.MouseEnter, MnuGestioneMultiazienda.MouseEnter, MnuAggiornamentiDisponibili.MouseEnter, btnTeleassistenza.MouseEnter, btnElencoScadenze.MouseEnter, btnArchvioDoc.MouseEnter

        PanelPositionButton.Visible = True
        Dim posY As Int32 = CType(sender, Button).Location.Y
        ' X is fixed at 0. Y is in the hovered button's parent coordinates, so the bar lines up
        ' only if it shares that parent.
        PanelPositionButton.Location = New Point(0, posY)


    End Sub

    Private Sub MnuBackupDb_MouseLeave(sender As Object, e As EventArgs) Handles MnuBackupDb.MouseLeave, btnImpostazioni.MouseLeave, btnClose.MouseLeave, lnkFatturaPro.MouseLeave, MnuAttivaSoftware.MouseLeave, MnuGestioneMultiazienda.MouseLeave, MnuAggiornamentiDisponibili.MouseLeave, btnTeleassistenza.MouseLeave, btnElencoScadenze.MouseLeave, btnArchvioDoc.MouseLeave

        PanelPositionButton.Visible = False

    End Sub

    ''' <summary>
    ''' Collapses the side menu to 64 px and moves the content left. btnOpenMenu_Click mirrors it
    ''' with 206 px, so offsets changed here must be changed there too.
    ''' </summary>
    Private Sub btnCloseMenu_Click(sender As Object, e As EventArgs) Handles btnCloseMenu.Click
        PanelBtSinistro.Width = 64
        btnCloseMenu.Visible = False
        btnOpenMenu.Visible = True
        btnOpenMenu.Size = New Size(36, 36)
        btnOpenMenu.Location = New Point(14, 8)
        ' Tooltips are on only while the menu is collapsed. Opening the menu turns them off again.
        ToolTip1.Active = True
        PanelBtSinistro.Size = New Size(64, PanelBtSinistro.Size.Height)
        ' The tab area fills the header width minus the 70 px taken by the narrow menu. A 1200 px
        ' header gives 1130 px.
        TabControl1.Size = New Size((PanelTestata.Size.Width - 70), TabControl1.Size.Height)
        TabControl1.Location = New Point(90, TabControl1.Location.Y)
        ' This reads the TabControl's X, so it must come after the TabControl is moved. Otherwise
        ' the sub-header buttons would keep the old offset.
        PanelPulsantiSottoTestata.Location = New Point(TabControl1.Location.X, PanelPulsantiSottoTestata.Location.Y)
        PanVersioneSincr.Location = New Point(90, PanVersioneSincr.Location.Y)
        panVersion.Location = New Point(90, panVersion.Location.Y)
        ' Saves the menu state as the string "False" under UltimoFocus/PanelBtSinistro. The open
        ' handler saves "True" under the same key.
        Mod_CreaFileConfig._Agg_StatoCampoTesto("UltimoFocus", "PanelBtSinistro", "False")
    End Sub

    Private Sub btnOpenMenu_Click(sender As Object, e As EventArgs) Handles btnOpenMenu.Click
        PanelBtSinistro.Width = 206
        btnOpenMenu.Visible = False
        btnCloseMenu.Visible = True
        btnCloseMenu.Size = New Size(36, 36)
        btnCloseMenu.Location = New Point(165, 8)
        ToolTip1.Active = False
        PanelBtSinistro.Size = New Size(206, PanelBtSinistro.Size.Height)
        ' With the wide menu the tab area is the header width minus 215, and it starts at 235
        ' instead of 90. A 1200 px header gives 985 px.
        TabControl1.Size = New Size((PanelTestata.Size.Width - 215), TabControl1.Size.Height)
        TabControl1.Location = New Point(235, TabControl1.Location.Y)
        PanelPulsantiSottoTestata.Location = New Point(TabControl1.Location.X, PanelPulsantiSottoTestata.Location.Y)
        btnOpenMenu.Visible = False
        PanVersioneSincr.Location = New Point(235, PanVersioneSincr.Location.Y)
        panVersion.Location = New Point(235, panVersion.Location.Y)
        Mod_CreaFileConfig._Agg_StatoCampoTesto("UltimoFocus", "PanelBtSinistro", "True")
    End Sub

    ''' <summary>
    ''' Any of the three parts of the Tables entry selects the Tables page. PanelBTnPanel is moved
    ''' under PanelTabelle's X and made visible.
    ''' </summary>
    Private Sub PB_Tabelle_Click(sender As Object, e As EventArgs) Handles PanelTabelle.Click, LBL_Tabelle.Click, PB_Tabelle2.Click
        TabControl1.SelectedTab = TabPage_Tabelle
        PanelBTnPanel.Location = New Point(PanelTabelle.Location.X, PanelBTnPanel.Location.Y)
        PanelBTnPanel.Visible = True
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ChiudiApplicazione()
    End Sub

    Private Sub btnMemo_Click(sender As Object, e As EventArgs) Handles btnMemo.Click
        AperturaForm.visMemo()
    End Sub

    Private Sub btnFatturaElettronica_Click(sender As Object, e As EventArgs) Handles btnFatturaElettronica.Click
        _FatturaElettronica()
    End Sub

    ''' <summary>
    ''' Although named MouseClick, this runs on MouseDown. So the point is captured before the
    ''' context menu opens. Only the right button updates it, and the ToString/CInt round trip gives
    ''' back the same integer.
    ''' </summary>
    Private Sub panPreferiti_MouseClick(sender As Object, e As MouseEventArgs) Handles panPreferiti.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            mousePosX = CInt(e.X.ToString())
            mousePosY = CInt(e.Y.ToString())
        End If

    End Sub

    ''' <summary>
    ''' Adds a folder shortcut. It picks a folder, works out its label, makes sure the config file
    ''' exists, gives the shortcut the next ID, appends a cartella entry, saves, and then draws the
    ''' button at the last right-click point.
    ''' </summary>
    Private Sub AggiungiCartellaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiCartellaToolStripMenuItem.Click

        '################## SELEZIONA CARTELLA DA AGGIUNGERE AL PANNELLO #########################################
        Dim DirectorySelectbb As String, PulsanteID As String, NomeCartella As String

        Dim FolderBrowserDialog1 As New FolderBrowserDialog

        ' Cancelling the dialog leaves both the file and the board untouched.
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then

            DirectorySelectbb = FolderBrowserDialog1.SelectedPath

            ' Collapses a doubled separator after the drive letter. For example, C:\\Dati becomes
            ' C:\Dati before it is stored.
            DirectorySelectbb = DirectorySelectbb.Replace(":\\", ":\")

            ' Path.GetFileName returns an empty string for a drive root such as C:\. In that case
            ' the whole path becomes the label.
            If Len2(Path.GetFileName(FolderBrowserDialog1.SelectedPath)) <> 0 Then
                NomeCartella = Path.GetFileName(FolderBrowserDialog1.SelectedPath)
            Else
                NomeCartella = DirectorySelectbb '(aggiungi nome cartella Originale)
            End If
            If Not IO.Directory.Exists(DirectorySelectbb) Then
                My.Computer.FileSystem.CreateDirectory(DirectorySelectbb)
            End If

            '################################################################################################## 
            'Location Btn strPosizioneBTN,Dimensione tstSize,Immagine Btn imgImmagine,Testo btn tstTesto,Carica e Apri cartella findPath.,Tipo Btn strTYPE
            Dim loc As String = (Convert.ToString(mousePosX) + "," + Convert.ToString(mousePosY))

            '################## IMPOSTAZIONI FILE XML CONFIGURAZIONE #########################################
            Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"

            If Not IO.Directory.Exists(percordoCartella) Then
                IO.Directory.CreateDirectory(percordoCartella)
            End If

            ' On first use this writes a file with only an empty Cartelle root. That way the Load
            ' and DocumentElement calls below always have a root to work with.
            If Not IO.File.Exists(percordoCartella & "\CartellePanPreferiti.xml") Then
                Dim xmlCreaCart As New XmlTextWriter(percordoCartella & "\CartellePanPreferiti.xml", System.Text.Encoding.UTF8)
                xmlCreaCart.WriteStartDocument(True)
                xmlCreaCart.Formatting = Xml.Formatting.Indented
                xmlCreaCart.Indentation = 2
                xmlCreaCart.WriteStartElement("Cartelle")
                xmlCreaCart.WriteEndElement()
                xmlCreaCart.WriteEndDocument()
                xmlCreaCart.Close()
            End If

            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(percordoCartella & "\CartellePanPreferiti.xml")
            ' Counts the cartella children of the root. A count of 0 means the new shortcut gets
            ' ID 1.
            Dim ContaCamp As Int32 = doc.SelectNodes("Cartelle/cartella").Count

            '============================== CREA XML CON IL NUOVO PULSANTE  =================================================================================================
            Dim XmlPrefCartella As New XmlDocument()
            XmlPrefCartella.Load(percordoCartella & "\CartellePanPreferiti.xml")
            Dim ElTDoc As XmlNode = XmlPrefCartella.CreateNode(XmlNodeType.Element, "cartella", Nothing)

            'Aggiungo parametro ID (permette di attribuire un numero progressivo unico ad ogni pulsante (successivamento verrà utilizzato per il drag&drop).
            Dim attribut As XmlAttribute = XmlPrefCartella.CreateAttribute("ID")
            If ContaCamp = 0 Then
                PulsanteID = 1
            Else
                ' The next ID is the ID of the last cartella in document order plus one, not the
                ' largest ID. Entries are always appended, so the IDs grow, but deleting the last
                ' shortcut lets its ID be handed out again.
                Dim doc2 As New XmlDataDocument
                ' Load the XML source file 
                Dim s As New FileStream(percordoCartella & "\CartellePanPreferiti.xml", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                doc2.Load(s)

                ' ID dell'ultima cartella presente nel file XML
                Dim node As XmlNode = doc2.GetElementsByTagName("cartella")(ContaCamp - 1).Attributes("ID")
                ' The attribute text is added to 1 numerically through late binding. A last ID of
                ' "7" gives 8.
                If Not node Is Nothing Then PulsanteID = (node.Value + 1)

                s.Close()
                '=================================================================================================================================================================
            End If
            attribut.Value = PulsanteID
            ElTDoc.Attributes.Append(attribut)

            XmlPrefCartella.DocumentElement.AppendChild(ElTDoc)

            Dim percorso As XmlElement = XmlPrefCartella.CreateElement("percorso")
            percorso.InnerText = DirectorySelectbb
            Dim posizione As XmlElement = XmlPrefCartella.CreateElement("posizione")
            posizione.InnerText = loc

            Dim nodoNomeCartella As XmlElement = XmlPrefCartella.CreateElement("nomecartella")
            nodoNomeCartella.InnerText = NomeCartella


            ' The child order percorso, posizione, nomecartella must be kept.
            ' CreaCartellePannello, the mouse-up handler and the edit handler read these children
            ' by index 0, 1 and 2.
            ElTDoc.AppendChild(percorso)
            ElTDoc.AppendChild(posizione)
            ElTDoc.AppendChild(nodoNomeCartella)

            ' The node is already in the tree from the earlier AppendChild. Appending it again
            ' moves it to the same last position, so the file still holds one entry for it.
            XmlPrefCartella.DocumentElement.AppendChild(ElTDoc)
            XmlPrefCartella.Save(percordoCartella & "\CartellePanPreferiti.xml")

            ' Passes the ID as a string. It becomes the button's Name, which links the button to
            ' its XML entry.
            Aggiungi_EliminaCartella(mousePosX, mousePosY, NomeCartella, PulsanteID)

        End If
        '################################################################################################## 

    End Sub

    ''' <summary>
    ''' Rebuilds the folder buttons from CartellePanPreferiti.xml. If the file is missing, nothing
    ''' happens.
    ''' </summary>
    Sub CreaCartellePannello()
        Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"

        If IO.File.Exists(percordoCartella & "\CartellePanPreferiti.xml") Then

            Dim doc As New XmlDataDocument
            ' Load the XML source file 
            Dim s As New FileStream(percordoCartella & "\CartellePanPreferiti.xml", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            doc.Load(s)

            ' GetElementsByTagName returns every cartella in document order, so the buttons are
            ' created in the order they were saved.
            Dim NodeList As XmlNodeList = doc.GetElementsByTagName("cartella")
            Dim CartellaPulsante As String, PosXY As String, NomeCartella As String, PulsanteID As String, PosX As String, PosY As String
            For i As Int32 = 0 To NodeList.Count - 1
                ' Whitespace is not preserved on load, so the indented file yields only element
                ' children. Index 0 is percorso, index 1 is posizione and index 2 is nomecartella.
                CartellaPulsante = NodeList.Item(i).ChildNodes.Item(0).InnerText.Trim 'percorso da aprire
                PosXY = NodeList.Item(i).ChildNodes.Item(1).InnerText.Trim 'position pulsante
                NomeCartella = NodeList.Item(i).ChildNodes.Item(2).InnerText.Trim
                Dim CartellaID As XmlAttribute = NodeList.Item(i).Attributes("ID")         'caricamento dati pulsante
                ' PulsanteID is declared outside the loop. An entry without an ID attribute reuses
                ' the ID of the previous entry, which the duplicate guard then skips.
                If Not CartellaID Is Nothing Then PulsanteID = CartellaID.Value

                ' "120,45" splits into "120" and "45". A value without a comma or with non-numeric
                ' parts throws and stops the loop.
                Dim Arr() As String = Split(PosXY, ",")
                PosX = Convert.ToInt32(Arr(0))
                PosY = Convert.ToInt32(Arr(1))
                ' Calling this again for IDs already on the board does nothing, because of the
                ' Name check in Aggiungi_EliminaCartella.
                Aggiungi_EliminaCartella(PosX, PosY, NomeCartella, PulsanteID)
            Next

            s.Close()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected shortcut. It removes the entry from the XML and then removes the button
    ''' from the board.
    ''' </summary>
    Private Sub EliminaCartellaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCartellaToolStripMenuItem.Click

        'elimina riferimento xml e pulsante 
        Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"

        If IO.File.Exists(percordoCartella & "\CartellePanPreferiti.xml") Then

            Dim pulsanteID As String = lblButtonSelect.Text
            'carica xml
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(percordoCartella & "\CartellePanPreferiti.xml")
            ' percorso XPath del pulsante
            Dim pulsanteName As XmlNode = doc.SelectSingleNode("/Cartelle/cartella[@ID='" + pulsanteID + "']")
            ' cancello il nodo
            pulsanteName.ParentNode.RemoveChild(pulsanteName)
            ' salvo l'XML !! 'importante
            doc.Save(percordoCartella & "\CartellePanPreferiti.xml")
            ' Runs only after the file has been saved without the entry.
            RimuoviPulsante_Pannello(pulsanteID)

        End If

    End Sub

    ''' <summary>
    ''' Only adds. It creates the button for an ID unless a Button with that Name is already on the
    ''' board.
    ''' </summary>
    Sub Aggiungi_EliminaCartella(posX As Integer, posY As Integer, strTestoCartella As String, IDCartella As String)

        'mostra messaggio preferiti
        If panPreferiti.BackColor = Color.Gainsboro Then
            panPreferiti.BackColor = Color.White
        End If

        If lblMsgPreferiti.Visible Then
            BtnBloccaPulsanti.Visible = True
            lblMsgPreferiti.Visible = False
        End If

        ' Only Buttons are checked. Note IDs come from a separate file and sequence, so a note
        ' with the same number does not block a folder.
        For Each btn As Button In panPreferiti.Controls.OfType(Of Button)()

            If btn.Name = IDCartella Then
                Return
            End If
        Next
        Dim newCartella As New Button()
        newCartella.Name = IDCartella
        newCartella.TextAlign = ContentAlignment.MiddleCenter
        newCartella.ImageAlign = ContentAlignment.BottomLeft
        newCartella.Height = 100
        newCartella.Width = 100
        newCartella.Cursor = Cursors.Hand
        newCartella.FlatAppearance.BorderSize = 0
        newCartella.FlatStyle = FlatStyle.Flat
        ' Right-clicking any shortcut opens the shared menu. Its handlers act on the ID in
        ' lblButtonSelect.
        newCartella.ContextMenuStrip = Me.ContextMenuStripDelCartella
        newCartella.BackColor = Color.Transparent 'color Background Pulsante
        newCartella.BackgroundImage = My.Resources.Icona_Cartella
        newCartella.BackgroundImageLayout = ImageLayout.Zoom
        newCartella.ForeColor = Color.Black
        newCartella.ImageAlign = ContentAlignment.TopCenter
        newCartella.Text = strTestoCartella
        newCartella.TabIndex = 1
        ' TextAlign and ImageAlign are each set twice above; the later values are the ones that
        ' stay.
        newCartella.TextAlign = ContentAlignment.BottomCenter
        newCartella.UseVisualStyleBackColor = False
        newCartella.Location = New Point(posX, posY)

        panPreferiti.Controls.Add(newCartella)

        ' Handlers are attached after the button is added. Only the MouseUp handler in this class
        ' saves positions and opens folders.
        AddHandler newCartella.MouseDown, AddressOf OnButtonMouseDown
        AddHandler newCartella.MouseMove, AddressOf OnButtonMouseMove
        AddHandler newCartella.Click, AddressOf OnButtonCLick
        AddHandler newCartella.MouseUp, AddressOf OnButtonMouseUp_Cartella
        AddHandler newCartella.MouseEnter, AddressOf OnButtonMouseEnter

    End Sub

    ''' <summary>
    ''' On every mouse-up over a shortcut it compares the current location with the saved one. A
    ''' move is saved, or undone on collision. An unmoved left-button release opens the folder. Any
    ''' exception, such as a missing entry or a bad position, is shown to the user in a message box.
    ''' </summary>
    Private Sub OnButtonMouseUp_Cartella(sender As Object, e As MouseEventArgs)

        Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"

        Try

            If IO.File.Exists(percordoCartella & "\CartellePanPreferiti.xml") Then

                Dim PulsanteID As String
                'carica xml

                Dim buttonS As Button = CType(sender, Button)

                ' The button's Name is its XML ID.
                PulsanteID = buttonS.Name

                ' This is an exact type test, so controls derived from Button skip the whole
                ' block.
                If sender.GetType Is GetType(Button) Then
                    Dim button As Object = DirectCast(sender, Button)

                    Dim buttonText As String = button.Name

                    ' Stringa di testo del pulsante selezionato.
                    ' Non stringa di testo aggiornata.

                    Dim doc As XmlDocument = New XmlDocument()
                    doc.Load(percordoCartella & "\CartellePanPreferiti.xml")
                    ' percorso XPath del pulsante

                    Dim pulsanteName As XmlNode = doc.SelectSingleNode("/Cartelle/cartella[@ID='" + PulsanteID + "']")
                    Dim pulsante As String = pulsanteName.ChildNodes.Item(1).InnerText.Trim
                    ' Index 0 is percorso, so NomeCartella holds the folder path, not the label.
                    Dim NomeCartella As String = pulsanteName.ChildNodes.Item(0).InnerText.Trim

                    Dim Arr() As String = Split(pulsante, ",")

                    'vecchia posizione
                    Dim OLD_posX As Int32 = Convert.ToInt32(Arr(0))
                    Dim OLD_posY As Int32 = Convert.ToInt32(Arr(1))

                    'nuova posizione
                    Dim posX As Integer = button.Location.X
                    Dim posY As Integer = button.Location.Y
                    Dim PosNew As String = (Convert.ToString(posX) + "," + Convert.ToString(posY))

                    ' A True result rejects the drop, and the button goes back to its saved
                    ' position.
                    Dim VerifAreaPulsanteColl As Boolean = VerificaCollisionePulsanti(button)

                    If VerifAreaPulsanteColl = False Then
                        Dim XmlPrefCartella As New XmlDocument()
                        XmlPrefCartella.Load(percordoCartella & "\CartellePanPreferiti.xml")
                        ' Walks every cartella entry and rewrites the posizione child of the one
                        ' whose ID matches. An entry without an ID attribute throws and ends in
                        ' the Catch.
                        Dim rightNode As XmlNodeList = XmlPrefCartella.GetElementsByTagName("cartella")
                        Dim i As Integer = 0
                        For Each node As XmlNode In rightNode
                            If (CType(node.Attributes.GetNamedItem("ID"), Xml.XmlAttribute).Value) = PulsanteID Then
                                rightNode(i).ChildNodes(1).InnerText = PosNew
                            End If
                            i = i + 1
                        Next
                        XmlPrefCartella.Save(percordoCartella & "\CartellePanPreferiti.xml")

                    Else
                        ' After snapping back, PosNew still holds the drop point. So a rejected
                        ' drag is not taken as a click.
                        button.Location = New Point(OLD_posX, OLD_posY)
                    End If

                    isDragging = False
                    ' A mouse-up counts as a click only when the button is still exactly where the
                    ' file says. For example, saved "120,45" with the button at 120,45 opens the
                    ' folder, but a drag to 200,80 saves the new position without opening
                    ' anything.
                    If pulsante = PosNew Then

                        '################## APRE LA CARTELLA DA PANNELLO #########################################

                        If Not IO.Directory.Exists(NomeCartella) Then
                            ' A folder that was deleted from disk is recreated empty before it is
                            ' opened.
                            System.IO.Directory.CreateDirectory(NomeCartella)
                        End If

                        '***************** APERTURA CARTELLA *********************************
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ' With a directory path, Process.Start on .NET Framework goes through
                            ' the shell and shows the folder. Right-button releases never open it.
                            System.Diagnostics.Process.Start(NomeCartella)
                        End If

                        '##############################################################################################################

                    End If


                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the type chooser modally with the last right-click point, so whatever it adds can be
    ''' placed there.
    ''' </summary>
    Private Sub AggiungiPulsanteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiPulsanteToolStripMenuItem.Click

        Dim FrmSeleziona As New SelezionTipoBtnPan
        FrmSeleziona.intPosX = mousePosX
        FrmSeleziona.intPosY = mousePosY
        FrmSeleziona.Owner = Me
        FrmSeleziona.Location = New Point(mousePosX, mousePosY)
        FrmSeleziona.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads the selected entry and hands its ID, path and label to ModificaCartella. If no entry
    ''' matches, the child reads throw.
    ''' </summary>
    Private Sub ModificaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaToolStripMenuItem.Click

        Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"

        If File.Exists(percordoCartella & "\CartellePanPreferiti.xml") Then

            Dim pulsanteID As String
            pulsanteID = lblButtonSelect.Text
            'carica xml
            Dim doc As XmlDocument = New XmlDocument()
            doc.Load(percordoCartella & "\CartellePanPreferiti.xml")

            ' percorso XPath del pulsante
            Dim pulsanteName As XmlNode = doc.SelectSingleNode("/Cartelle/cartella[@ID='" + pulsanteID + "']")
            Dim percorso As String = pulsanteName.ChildNodes.Item(0).InnerText.Trim
            Dim posXY As String = pulsanteName.ChildNodes.Item(1).InnerText.Trim
            Dim nomecartella As String = pulsanteName.ChildNodes.Item(2).InnerText.Trim

            Dim Arr() As String = Split(posXY, ",")
            Dim posX = Convert.ToInt32(Arr(0))
            Dim posY = Convert.ToInt32(Arr(1))

            Dim FrmModificaCartella As New ModificaCartella
            FrmModificaCartella.Owner = Me

            FrmModificaCartella.valorizzaVariabili(pulsanteID, percorso, nomecartella)
            FrmModificaCartella.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Adds a sticky note. It follows the same scheme as folders but uses NotePanPreferiti.xml,
    ''' with its own ID sequence and the children TestoNota, Location, Dimensione and colore.
    ''' </summary>
    Private Sub AggiungiNotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiNotaToolStripMenuItem.Click

        Dim percordoCartella As String = My.Application.Info.DirectoryPath & "\Configurazione"
        Dim PulsanteID As String, TestoNota As String, posColoreDef As String 'Default posizione all'interno del datagridview delle note

        'Location Btn strPosizioneBTN,Dimensione tstSize,Immagine Btn imgImmagine,Testo btn tstTesto,Carica e Apri cartella findPath.,Tipo Btn strTYPE
        Dim loc As String = (Convert.ToString(mousePosX) + "," + Convert.ToString(mousePosY))


        ' Stored as an integer string. Aggiungi_Elimina_Nota turns it into the text box colour
        ' with Color.FromArgb.
        posColoreDef = "-128"

        Dim dateNoteAdd As New Date
        dateNoteAdd = Now
        ' The default text uses the short date of the current culture.
        TestoNota = "Appunti del " & dateNoteAdd.ToShortDateString



        'Permette di inizializzare note di prova di dimensioni predefinita quando apro il pannello delle note.
        Dim newSizeX As Integer = 250
        ' Every new note starts 250x250 and is saved as "250,250".
        Dim newSizeY As Integer = 250
        Dim SizeNote As String = Convert.ToString(newSizeX) + "," + Convert.ToString(newSizeY)

        If Not IO.Directory.Exists(percordoCartella) Then
            IO.Directory.CreateDirectory(percordoCartella)
        End If

        If Not IO.File.Exists(percordoCartella & "\NotePanPreferiti.xml") Then
            Dim xmlCreaNote As New XmlTextWriter(percordoCartella & "\NotePanPreferiti.xml", System.Text.Encoding.UTF8)
            xmlCreaNote.WriteStartDocument(True)
            xmlCreaNote.Formatting = Xml.Formatting.Indented
            xmlCreaNote.Indentation = 2
            xmlCreaNote.WriteStartElement("Note")
            xmlCreaNote.WriteEndElement()
            xmlCreaNote.WriteEndDocument()
            xmlCreaNote.Close()

        End If

        Dim dc As XmlDocument = New XmlDocument()
        dc.Load(percordoCartella & "\NotePanPreferiti.xml")
        Dim ContaNote As Int32 = dc.SelectNodes("Note/nota").Count

        '============================== CREA XML CON IL NUOVO PULSANTE  =================================================================================================
        Dim XmlPrefNota As New XmlDocument()
        XmlPrefNota.Load(percordoCartella & "\NotePanPreferiti.xml")
        Dim ElTDoc As XmlNode = XmlPrefNota.CreateNode(XmlNodeType.Element, "nota", Nothing)

        'Parametro ID 
        'Aggiungo parametro ID (permette di attribuire un numero progressivo unico ad ogni pulsante (successivamento verrà utilizzato per il drag&drop).
        Dim attribut As XmlAttribute = XmlPrefNota.CreateAttribute("ID")
        Dim doc As XmlDataDocument    'Dichiara Doc
        ' As with folders, the ID is the last nota's ID plus one. An empty file starts at 1.
        If ContaNote = 0 Then
            PulsanteID = 1
        Else

            doc = New XmlDataDocument
            ' Load the XML source file 
            Dim s As New FileStream(percordoCartella & "\NotePanPreferiti.xml", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            doc.Load(s)

            ' ID dell'ultima nota presente nel file XML
            Dim node As XmlNode = doc.GetElementsByTagName("nota")(ContaNote - 1).Attributes("ID")
            If Not node Is Nothing Then PulsanteID = (node.Value + 1)

            s.Close()
            'Chiudo il documento che non serve più.

        End If
        attribut.Value = PulsanteID
        ElTDoc.Attributes.Append(attribut)

        XmlPrefNota.DocumentElement.AppendChild(ElTDoc)

        Dim TestoNotaDgv As XmlElement = XmlPrefNota.CreateElement("TestoNota")
        TestoNotaDgv.InnerText = TestoNota
        Dim Location As XmlElement = XmlPrefNota.CreateElement("Location")
        Location.InnerText = loc
        Dim Dimensione As XmlElement = XmlPrefNota.CreateElement("Dimensione")
        Dimensione.InnerText = SizeNote 'Prendi i valori dichiarati da sopra

        Dim posColore As XmlElement = XmlPrefNota.CreateElement("colore")
        posColore.InnerText = posColoreDef

        ElTDoc.AppendChild(TestoNotaDgv)
        ElTDoc.AppendChild(Location)
        ElTDoc.AppendChild(Dimensione)
        ElTDoc.AppendChild(posColore)


        ' The node was already appended above; this moves it to the same place, so only one nota
        ' is saved.
        XmlPrefNota.DocumentElement.AppendChild(ElTDoc)
        XmlPrefNota.Save(percordoCartella & "\NotePanPreferiti.xml")

        ' Builds the note from the values just written, without reading the file back.
        Aggiungi_Elimina_Nota(mousePosX, mousePosY, TestoNota, PulsanteID, newSizeX, newSizeY, posColoreDef)

    End Sub

    ''' <summary>
    ''' Places a saved or new note on the board as an embedded frmMemoPanel, unless a note with that
    ''' ID is already shown.
    ''' </summary>
    Sub Aggiungi_Elimina_Nota(posX As Integer, posY As Integer, strTestoNota As String, IDNota As String, SizeX As Integer, SizeY As Integer, ColorDefault As String)

        'mostra messaggio preferiti
        If panPreferiti.BackColor = Color.Gainsboro Then
            panPreferiti.BackColor = Color.White
        End If

        If lblMsgPreferiti.Visible Then
            BtnBloccaPulsanti.Visible = True
            lblMsgPreferiti.Visible = False
        End If

        ' Only frmMemoPanel controls are checked, so a folder button with the same number does not
        ' block a note.
        For Each Memo As frmMemoPanel In panPreferiti.Controls.OfType(Of frmMemoPanel)()

            If Memo.Name = IDNota Then
                Return
            End If
        Next

        '*******************************************************************************************************
        'Aggiunge al pannello le note salvate in origine dal file XML
        '*******************************************************************************************************
        Dim newNota As New frmMemoPanel()
        newNota.Name = IDNota
        newNota.TopMost = True
        ' A Form must have TopLevel set to False before it can be added to a panel's Controls
        ' collection, or the Add throws.
        newNota.TopLevel = False
        ' avviaSalvataggio is False while text, colour, size and location are applied, and set to
        ' True only after the last of them.
        newNota.avviaSalvataggio = False
        newNota.txtTestoNota.Text = strTestoNota
        ' The colour string must parse as an integer, or CInt throws and the note is not added.
        newNota.txtTestoNota.BackColor = Color.FromArgb(CInt(ColorDefault))
        panPreferiti.Controls.Add(newNota)
        ' The embedded form is shown before its size and location are applied.
        newNota.Show()
        newNota.Size = New Size(SizeX, SizeY)
        newNota.Location = New Point(posX, posY)
        newNota.avviaSalvataggio = True


    End Sub

End Class
