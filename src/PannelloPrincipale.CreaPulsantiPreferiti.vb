Imports System.Xml

Partial Public Class PannelloPrincipale
    Inherits Form

#Region "FUNZIONI/SUB PER LA GESTIONE DEI PULSANTI DEL PANNELLO PRINCIPALE"
    'SUB PER CREARE, CHE GESTISCE I PULSANTI PREFERITI DEL TABPAGE_PREFERITI IN MODO
    'DA SHIFTARE NEI NODI DEL TREEVIEW_MENU I PULSANTI 'FAVORITI' MANTENENDO INVARIAVATO
    'QUELLI NELLA POSIZIONE AD ESSO ASSEGNATA
    Public Sub CreaPulsantiPannello()
        CreaNotePannello()
        CreaCartellePannello()
        TabPage_Preferiti.BackColor = Color.Gainsboro
        'Creo o verifico l'esistenza del file XML dove sono memorizzati i parametri x i pulsanti
        Call MMod_CreaFileBtnPan.VerificaEsistenzaFileBtnPan()
        'istanzio un oggetto di tipo XMLDocument per caricare i parametri del file XML dei pulsanti
        Dim xmlCreaBtnDoc As New XmlDocument
        ' The file path is the application folder plus "\Configurazione" plus this name, for
        ' example "<app dir>\Configurazione\FileBtnPan.xml".
        Dim xNomeFileBtnPan As String = "\" & "FileBtnPan.xml"
        Dim AppPath As String
        AppPath = My.Application.Info.DirectoryPath & "\Configurazione"
        ' Load runs only after the existence check above. A file that is not well-formed XML makes
        ' Load throw an XmlException, and then no favourite button is built.
        xmlCreaBtnDoc.Load(AppPath & xNomeFileBtnPan)
        'istanzio un oggetto di tipo node
        Dim nodeBtn As Xml.XmlNode = xmlCreaBtnDoc.DocumentElement
        ' The enumeration is taken from the root element before the loop variable is reused, so
        ' this walks the root's direct children. Each child's own children are the button entries.
        For Each nodeBtn In nodeBtn
            For Each node2 As Xml.XmlNode In nodeBtn.ChildNodes
                ' Each entry's text must be "x,y". For example "120,45" gives posX 120 and posY
                ' 45. Text with no comma leaves x with one element, so x(1) throws. Non-numeric
                ' parts make Convert.ToInt32 throw.
                Dim x = Split(node2.InnerText, ",")
                Dim posX As Integer = Convert.ToInt32(x(0))
                Dim posY As Integer = Convert.ToInt32(x(1))

                ' The element name picks the existing form button whose look and Enabled state are
                ' copied. A name not listed here falls through the Select, and the entry is
                ' ignored.
                Select Case node2.Name
                    Case "btnSchedaVeicolo"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnSchedaVeicolo, posX, posY)
                    Case "btnSkIntervento"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnSkIntervento, posX, posY)
                    Case "btnVeicoliInVendita"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnVeicoliInVendita, posX, posY)
                    Case "btnGestioneContratti"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnGestioneContratti, posX, posY)
                    Case "btnClienti"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnClienti, posX, posY)
                    Case "btnFornitori"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnFornitori, posX, posY)
                    Case "MnuAnagraficaAgenti"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuAnagraficaAgenti, posX, posY)
                    Case "MnuELencoClienti"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuELencoClienti, posX, posY)
                    Case "btnArticoli"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnArticoli, posX, posY)
                    Case "btnElencoMovimenti"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnElencoMovimenti, posX, posY)
                    Case "MnuArtInEsaurimento"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuArtInEsaurimento, posX, posY)
                    Case "btnInventario"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnInventario, posX, posY)
                    Case "Mnu_Statistiche"
                        Aggiungi_EliminaPulsantiDaXML(node2, Mnu_Statistiche, posX, posY)
                    Case "MnuElencoArticoli"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuElencoArticoli, posX, posY)
                    Case "btnFattImmediata"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnFattImmediata, posX, posY)
                    Case "btnFatturaElettronica"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnFatturaElettronica, posX, posY)
                    Case "btnPrenventivoVendita"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnPrenventivoVendita, posX, posY)
                    Case "btnFattAcc"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnFattAcc, posX, posY)
                    Case "btnVBancoDoc"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnVBancoDoc, posX, posY)
                    Case "MnuVBancoModTouch"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuVBancoModTouch, posX, posY)
                    Case "btnDDT"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnDDT, posX, posY)
                    Case "btnOrdiniCliente"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnOrdiniCliente, posX, posY)
                    Case "MnuGeneraFattDaOrdine"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuGeneraFattDaOrdine, posX, posY)
                    Case "btnRegFattCaricoMag"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnRegFattCaricoMag, posX, posY)
                    Case "btnDDTAcqDaFornitore"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnDDTAcqDaFornitore, posX, posY)
                    Case "btnOrdiniAcqAlFornitore"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnOrdiniAcqAlFornitore, posX, posY)
                    Case "MnuRegFattPagAlFornitore"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuRegFattPagAlFornitore, posX, posY)
                    Case "MnuDocResoAFornitore"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuDocResoAFornitore, posX, posY)
                    Case "MnuNotaAccreditoDaFornitore"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuNotaAccreditoDaFornitore, posX, posY)
                    Case "btnScadPagamenti"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnScadPagamenti, posX, posY)
                    Case "btnGestioneDocIncassiUscite"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnGestioneDocIncassiUscite, posX, posY)
                    Case "btnElencoPagamentoAssegni"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnElencoPagamentoAssegni, posX, posY)
                    Case "btnEmissioneRIBA"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnEmissioneRIBA, posX, posY)
                    Case "MnuGiroconto"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuGiroconto, posX, posY)
                    Case "MnuGestPartite"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuGestPartite, posX, posY)
                    Case "btnScadenzarioIva"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnScadenzarioIva, posX, posY)
                    Case "btnSituazionePatrimoniale"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnSituazionePatrimoniale, posX, posY)
                    Case "btnPrimaNotaContabile"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnPrimaNotaContabile, posX, posY)
                    Case "btnPrimaNotaIva"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnPrimaNotaIva, posX, posY)
                    Case "MnuRegPrimaNotaCorrispettivi"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuRegPrimaNotaCorrispettivi, posX, posY)
                    Case "MnuPromemoria"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuPromemoria, posX, posY)
                    Case "btnPlanning"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnPlanning, posX, posY)
                    Case "btnGestioneUtenti"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnGestioneUtenti, posX, posY)
                    Case "btnMemo"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnMemo, posX, posY)
                    Case "MnuElencoProvvigioni"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuElencoProvvigioni, posX, posY)
                    Case "MnuInvioEmail"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuInvioEmail, posX, posY)
                    Case "GuidaToolStripMenuItem"
                        Aggiungi_EliminaPulsantiDaXML(node2, GuidaToolStripMenuItem, posX, posY)
                    Case "MnuLogAttività"
                        Aggiungi_EliminaPulsantiDaXML(node2, MnuLogAttività, posX, posY)
                    Case "btnSincronizzaTraSedi"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnSincronizzaTraSedi, posX, posY)
                    Case "btnOrdiniWeb"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnOrdiniWeb, posX, posY)
                    Case "btnInvioSuPrestashop"
                        Aggiungi_EliminaPulsantiDaXML(node2, btnInvioSuPrestashop, posX, posY)
                End Select
            Next
        Next
        ' This runs once, after every entry in the file has been turned into a panel button.
        Call LeggiColorePulsanti("TabPage_Preferiti")
    End Sub
    ''' <summary>
    ''' Builds one favourite button as a copy of the source button Btn and places it at the saved
    ''' coordinates. Its name is the XML element name, which the drag, save and delete code all use
    ''' as the key.
    ''' </summary>
    Public Sub Aggiungi_EliminaPulsantiDaXML(node2 As XmlNode, Btn As Button, posX As Integer, posY As Integer)
        Dim NewBtn As Button
        ' Only the first button added changes these. The panel turns white, the lock control is
        ' shown and the placeholder message is hidden. Later calls find them already switched and
        ' leave them alone.
        If panPreferiti.BackColor = Color.Gainsboro Then panPreferiti.BackColor = Color.White
        If lblMsgPreferiti.Visible = True Then
            BtnBloccaPulsanti.Visible = True
            lblMsgPreferiti.Visible = False
        End If
        ' Duplicate guard by name. A second entry with the same element name adds nothing, so the
        ' first position wins. Calling CreaPulsantiPannello again does not move buttons that
        ' already exist.
        For Each czBtn As Button In panPreferiti.Controls.OfType(Of Button)
            If czBtn.Name = node2.Name Then Exit Sub
        Next
        NewBtn = New Button
        ' Name and Tag both hold the XML element name. Name is what OnButtonMouseUp uses to read
        ' and store the position, and what OnButtonMouseEnter copies for deletion.
        NewBtn.Tag = node2.Name
        NewBtn.Name = node2.Name
        NewBtn.Text = Btn.Text
        NewBtn.TextAlign = ContentAlignment.MiddleCenter
        NewBtn.Image = Btn.Image
        NewBtn.ImageAlign = ContentAlignment.BottomLeft
        ' Every favourite has the same 153 x 203 size. Because VerificaCollisionePulsanti compares
        ' Bounds, this size decides how close two buttons may be placed.
        NewBtn.Height = 203
        NewBtn.Width = 153
        NewBtn.BackColor = Btn.BackColor
        NewBtn.Enabled = Btn.Enabled
        NewBtn.Cursor = Cursors.Hand
        NewBtn.Font = Btn.Font
        NewBtn.ForeColor = Btn.ForeColor
        NewBtn.FlatStyle = FlatStyle.Flat
        ' All favourites share one context menu. The delete item finds its target through
        ' lblButtonSelect, not through the menu's source control.
        NewBtn.ContextMenuStrip = mnuCambiaColore

        NewBtn.Location = New Point(posX, posY)
        panPreferiti.Controls.Add(NewBtn)

        ' The duplicate guard above returns before this point for an existing name, so each button
        ' gets its handlers only once.
        AddHandler NewBtn.MouseDown, AddressOf OnButtonMouseDown
        AddHandler NewBtn.MouseMove, AddressOf OnButtonMouseMove
        AddHandler NewBtn.Click, AddressOf OnButtonCLick
        AddHandler NewBtn.MouseUp, AddressOf OnButtonMouseUp
        AddHandler NewBtn.MouseEnter, AddressOf OnButtonMouseEnter

    End Sub
    ''' <summary>
    ''' Only a single click can start a drag. A double click (Clicks = 2) clears isDragging. When
    ''' the lock box is checked, the grab point is still stored but the button will not move.
    ''' </summary>
    Private Sub OnButtonMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Clicks = 1 Then
            If CheckBoxBloccaPulsanti.Checked = True Then
                isDragging = False
            Else
                isDragging = True
            End If
            ' e.X and e.Y are relative to the button, so currentX and currentY record where inside
            ' the button it was grabbed.
            currentX = e.X
            currentY = e.Y
        Else
            isDragging = False
        End If
    End Sub
    ''' <summary>
    ''' Moves the button by the cursor's offset from the grab point. For example, grabbed at (10,20)
    ''' and the mouse reports (15,22): Left grows by 5 and Top by 2. After that move the cursor is
    ''' again at (10,20) inside the button.
    ''' </summary>
    Private Sub OnButtonMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim btn As Button
        ' The exact-type check means only plain Button senders are moved.
        If sender.GetType Is GetType(Button) Then
            btn = DirectCast(sender, Button)
            If Not isDragging Then Exit Sub
            btn.Top += e.Y - currentY
            btn.Left += e.X - currentX
        End If
    End Sub
    ''' <summary>
    ''' Ends a drag. An overlapping drop snaps the button back; any other drop saves the new place.
    ''' A release at the stored place with the left button opens the linked function, so a plain
    ''' click (or a click while locked) opens it.
    ''' </summary>
    Private Sub OnButtonMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Btn As Button
        Dim PosizBtnX As Integer
        Dim PosizBtnY As Integer
        Dim PosizBtnXY As String
        Dim NewPosizBtnXY As String
        Dim PosizBtnX_New As Integer
        Dim PosizBtnY_New As Integer
        Dim NomeBtn As String
        If sender.GetType Is GetType(Button) Then
            Btn = DirectCast(sender, Button)
            NomeBtn = Btn.Name
            ' The stored position for this button name is expected as "x,y", the same format the
            ' XML entries use.
            Dim xPosBtn = Split(_VisStatoCampoTestoBtn(NomeBtn), ",")
            PosizBtnX = Convert.ToInt32(xPosBtn(0))
            PosizBtnY = Convert.ToInt32(xPosBtn(1))
            PosizBtnXY = Convert.ToString(PosizBtnX & "," & PosizBtnY)

            PosizBtnX_New = Btn.Location.X
            PosizBtnY_New = Btn.Location.Y
            NewPosizBtnXY = Convert.ToString(PosizBtnX_New & "," & PosizBtnY_New)

            ' Example: saved "100,50", dropped at (130,50) on top of a neighbour. Location returns
            ' to (100,50) and nothing is stored. Because "100,50" differs from "130,50", the
            ' function is not opened either.
            If VerificaCollisionePulsanti(Btn) = True Then
                Btn.Location = New Point(PosizBtnX, PosizBtnY)
            Else
                ' When there is no collision the new position is always written, even when it
                ' equals the old one.
                Call _Agg_StatoCampoTestoBtn(NomeBtn, NewPosizBtnXY)
            End If
            isDragging = False
            ' The strings are compared, not the numbers, so both sides are built in the same "x,y"
            ' form with no spaces.
            If PosizBtnXY = NewPosizBtnXY Then
                If e.Button = MouseButtons.Left Then
                    AssociaAperturaPulsanti(sender)
                End If
            End If
        End If
    End Sub
    Private Sub OnButtonCLick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim btn As Button
        btn = DirectCast(sender, Button)
        Dim Posiz_X As Integer = btn.Location.X
        Dim Posiz_Y As Integer = btn.Location.Y
    End Sub
    ''' <summary>
    ''' Records which button the mouse last entered. EliminaPulsanteToolStripMenuItem_Click reads
    ''' this label, so a delete acts on the last button hovered over.
    ''' </summary>
    Private Sub OnButtonMouseEnter(sender As Object, e As EventArgs)
        Dim btn As Button
        btn = DirectCast(sender, Button)
        lblButtonSelect.Text = btn.Name
    End Sub
    ''' <summary>
    ''' Returns True when the button's rectangle overlaps any other button in the panel. If it is
    ''' never set, the Boolean function returns False. Edges that only touch do not count: a button
    ''' at X 0 with width 153 and another at X 153 gives 153 &lt; 153, which is false.
    ''' </summary>
    Private Function VerificaCollisionePulsanti(ByVal sender As Object) As Boolean
        Dim mainButton As Button
        mainButton = DirectCast(sender, Button)

        For Each button As Button In panPreferiti.Controls.OfType(Of Button)
            If Not button.Equals(mainButton) Then

                If mainButton.Bounds.IntersectsWith(button.Bounds) Then
                    VerificaCollisionePulsanti = True
                End If
            End If
        Next
        ' As a side effect this always ends any drag in progress, whatever the result.
        isDragging = False
    End Function
    ''' <summary>
    ''' Removes the hovered favourite. Its entry is deleted from the XML file first, and then the
    ''' button is removed from the panel, both keyed by the name held in lblButtonSelect.
    ''' </summary>
    Private Sub EliminaPulsanteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim NomePulsanteDaEliminareDaFileXml As String = lblButtonSelect.Text
        Call DeleteNodeXM_PulsantiPannelloL(NomePulsanteDaEliminareDaFileXml, "")
        Call RimuoviPulsante_Pannello(NomePulsanteDaEliminareDaFileXml)
    End Sub

#End Region


End Class
