Imports System.Xml
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.Data.Common

Imports System.Drawing.Printing
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Design
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json.Linq
Imports System.Security
Imports System.Net.Mail

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recolours buttons on the named tab page from Configurazione\ColoriPulsanti.xml in the
    ''' application folder, and changes nothing when that file is absent. NomeTabControl must be the
    ''' Name of an existing page of TabControl1, because the page is looked up by that key and its
    ''' Controls are read directly.
    ''' </summary>
    Public Sub LeggiColorePulsanti(ByVal NomeTabControl As String)
        Dim AppoK = My.Application.Info.DirectoryPath & "\Configurazione"

        'Leggo gli articoli nel file xml
        If File.Exists(AppoK & "\ColoriPulsanti.xml") Then
            Dim doc As XElement = XElement.Load(AppoK & "\ColoriPulsanti.xml")

            ' Pairs each Pulsante element with its colore and coloreDefault child elements and its
            ' NomeBtn attribute through nested anonymous types. It then drops entries without
            ' NomeBtn and flattens the rest to the three values; the a.a.a access unwraps those
            ' nested layers.
            Dim Pulsante = doc.Elements("Pulsante").Select(Function(el) New With {el, ._Colore = el.Element("colore")}).
                Select(Function(a) New With {a, ._ColoreDefault = a.el.Element("coloreDefault")}).
                Select(Function(a) New With {a, ._AttributoNomeBtn = a.a.el.Attribute("NomeBtn")}).
                Where(Function(a) a._AttributoNomeBtn IsNot Nothing).
                Select(Function(a) New With {a.a.a._Colore, a.a._ColoreDefault, a._AttributoNomeBtn})

            For Each v In Pulsante
                ' The XAttribute and XElement values become String and Integer through their
                ' conversion operators, so the attribute value and element text are what get used.
                Dim NomeBtn As String = v._AttributoNomeBtn
                Dim _Colore As String = v._Colore
                Dim _ColDefault As Integer = v._ColoreDefault

                ' bisogna fare il controllo se esiste il pulsante sulla form
                'Variazione Pannello Principale
                For Each btn As Button In TabControl1.TabPages(NomeTabControl).Controls.OfType(Of Button)()
                    If btn.Name = NomeBtn Then
                        ' The colour is kept as one signed 32-bit ARGB integer in text form; for
                        ' example "-65536" is 0xFFFF0000, which Color.FromArgb turns into opaque
                        ' red.
                        btn.BackColor = Color.FromArgb(CInt(_Colore))
                        ' The first button with a matching Name wins; the jump skips the group-box
                        ' search and goes on to the next XML entry.
                        GoTo ProssimoPulsante
                    End If
                Next

                'cerco dentro i group box
                For Each ctr As Control In TabControl1.TabPages(NomeTabControl).Controls
                    For Each ctt As Control In ctr.Controls
                        ' Controllo che sia davvero un Button
                        If TypeOf ctt Is Button Then
                            If DirectCast(ctt, Button).Name = NomeBtn Then
                                ctt.BackColor = Color.FromArgb(CInt(_Colore))
                                GoTo ProssimoPulsante
                            End If
                        End If
                    Next
                Next

' Both jumps land here; it sits at the end of the loop body, so a match carries on with the next
' Pulsante entry.
ProssimoPulsante:
            Next

        End If
    End Sub

    ''' <summary>
    ''' Removes the favourite button named in lblButtonSelect, first from the XML of panel buttons
    ''' and then from the panel itself. The name is read once, so both calls act on the same button.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EliminaPulsanteToolStripMenuItem.Click
        Dim ButtonSelect As String = lblButtonSelect.Text

        'Elimino il pulsante
        DeleteNodeXM_PulsantiPannelloL(ButtonSelect, "")
        RimuoviPulsante_Pannello(ButtonSelect)
    End Sub

#Region "Pannello MENU fisso"

#Region "Variazione Animazione Pulsanti MENU"

    ''' <summary>
    ''' Each tile has a hover and leave pair. Hover swaps the icon for a left-aligned list of the
    ''' tile's functions; leave puts back the icon, the caption and bottom-centre alignment. The
    ''' leave handler must restore the exact caption, because nothing else stores it.
    ''' </summary>
    Private Sub MetroTile_Veicoli_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Veicoli.MouseHover
        MetroTile_Veicoli.Text = "- Scheda Veicolo" & vbCrLf &
                                 "- Scheda Intervento Tecnico" & vbCrLf &
                                 "- Catalogo Veicoli in Vendita" & vbCrLf &
                                 "- Contratti Acquisto e Vendita"
        MetroTile_Veicoli.TextAlign = ContentAlignment.MiddleLeft
        ' Removing the image keeps the icon from being drawn under the multi-line list.
        MetroTile_Veicoli.Image = Nothing

    End Sub
    Private Sub MetroTile_Veicoli_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Veicoli.MouseLeave
        MetroTile_Veicoli.Image = My.Resources.Resources.w10_car_96px
        MetroTile_Veicoli.Text = "Gestione Veicoli"
        MetroTile_Veicoli.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_Magazzino_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Magazzino.MouseHover
        MetroTile_Magazzino.Text = "- Gestione Ricambi" & vbCrLf &
                                   "- Movimenti magazzino" & vbCrLf &
                                   "- Inventario" & vbCrLf &
                                   "- Carico e Scarico Manuale" & vbCrLf &
                                   "- Rettifica Magazzino" & vbCrLf &
                                   "- Statistiche" & vbCrLf &
                                   "- Importa Articoli da file Excel"
        MetroTile_Magazzino.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_Magazzino.Image = Nothing
    End Sub
    Private Sub MetroTile_Magazzino_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Magazzino.MouseLeave
        MetroTile_Magazzino.Image = My.Resources.Resources.w10_piston_96px
        MetroTile_Magazzino.Text = "Ricambi e Magazzino"
        MetroTile_Magazzino.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_DocVendita_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_DocVendita.MouseHover
        MetroTile_DocVendita.Text = "- Fattura Imm. / Accompagnatoria" & vbCrLf &
                                    "- Preventivi / Ordini" & vbCrLf &
                                    "- D.D.T." & vbCrLf &
                                    "- Doc. Vendita a Banco" & vbCrLf &
                                    "- Nota di Credito e Nota di Addebito" & vbCrLf &
                                    "- Reso da Cliente" & vbCrLf &
                                    "- Genera Fattura da..."
        MetroTile_DocVendita.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_DocVendita.Image = Nothing
    End Sub
    Private Sub MetroTile_DocVendita_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_DocVendita.MouseLeave
        MetroTile_DocVendita.Image = My.Resources.Resources.w10_check_document_96px
        MetroTile_DocVendita.Text = "Documenti Cliente"
        MetroTile_DocVendita.TextAlign = ContentAlignment.BottomCenter

    End Sub

    Private Sub MetroTile_DocFornitore_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_DocFornitore.MouseHover
        MetroTile_DocFornitore.Text = "- Reg. Fattura Fornitore" & vbCrLf &
                                      "- Reg. Fattura Carico Magazzino" & vbCrLf &
                                      "- Reg. D.D.T. Carico Magazzino" & vbCrLf &
                                      "- D.D.T.  Reso al Fornitore" & vbCrLf &
                                      "- Reg. Nota di Credito Fornitore" & vbCrLf &
                                      "- Importa File XML / Fatture Acquisto"
        MetroTile_DocFornitore.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_DocFornitore.Image = Nothing
    End Sub
    Private Sub MetroTile_DocFornitore_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_DocFornitore.MouseLeave
        MetroTile_DocFornitore.Image = My.Resources.Resources.w10_document_delivery_96px
        MetroTile_DocFornitore.Text = "Documenti Fornitore"
        MetroTile_DocFornitore.TextAlign = ContentAlignment.BottomCenter

    End Sub

    Private Sub MetroTile_Anagrafiche_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Anagrafiche.MouseHover
        MetroTile_Anagrafiche.Text = "- Clienti" & vbCrLf &
                                     "- Fornitori" & vbCrLf &
                                     "- Agenti" & vbCrLf &
                                     "- Elenco Nominativi" & vbCrLf &
                                     "- Importa Nominativi"
        MetroTile_Anagrafiche.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_Anagrafiche.Image = Nothing
    End Sub
    Private Sub MetroTile_Anagrafiche_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Anagrafiche.MouseLeave
        MetroTile_Anagrafiche.Image = My.Resources.Resources.w10_group_96px
        MetroTile_Anagrafiche.Text = "Anagrafiche"
        MetroTile_Anagrafiche.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_Pagamenti_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Pagamenti.MouseHover
        MetroTile_Pagamenti.Text = "- Scadenze Pagamenti" & vbCrLf &
                                   "- Entrate / Uscite" & vbCrLf &
                                   "- Emissione Riba" & vbCrLf &
                                   "- Gestione Assegni"
        MetroTile_Pagamenti.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_Pagamenti.Image = Nothing
    End Sub
    Private Sub MetroTile_Pagamenti_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Pagamenti.MouseLeave
        MetroTile_Pagamenti.Image = My.Resources.Resources.w10_money_96px
        MetroTile_Pagamenti.Text = "Pagamenti"
        MetroTile_Pagamenti.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_Contabilità_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Contabilità.MouseHover
        ' Unlike the other lists, this one ends with a line break, so an empty line follows the
        ' last entry on the tile.
        MetroTile_Contabilità.Text = "- Prima Nota Contabile" & vbCrLf &
                                     "- Prima Nota Iva" & vbCrLf &
                                     "- Scadenzario Iva" & vbCrLf &
                                     "- Giroconto" & vbCrLf &
                                     "- Reg. Corrispettivi" & vbCrLf &
                                     "- Partitario" & vbCrLf &
                                     "- Situaz. Patrimoniale" & vbCrLf
        MetroTile_Contabilità.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_Contabilità.Image = Nothing
    End Sub
    Private Sub MetroTile_Contabilità_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Contabilità.MouseLeave
        MetroTile_Contabilità.Image = My.Resources.Resources.w10_accounting_96px
        MetroTile_Contabilità.Text = "Contabilità"
        MetroTile_Contabilità.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_WebService_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_WebService.MouseHover
        MetroTile_WebService.Text = "- Ordini Web" & vbCrLf &
                                    "- Sincronizza sede distaccata" & vbCrLf &
                                    "- E-commerce" & vbCrLf &
                                    "- Credenziali Web Service"
        MetroTile_WebService.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_WebService.Image = Nothing
    End Sub
    Private Sub MetroTile_WebService_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_WebService.MouseLeave
        MetroTile_WebService.Image = My.Resources.Resources.w10_cloud_sync_96px
        MetroTile_WebService.Text = "Web Service"
        MetroTile_WebService.TextAlign = ContentAlignment.BottomCenter
    End Sub

    Private Sub MetroTile_Utilità_MouseHover(sender As Object, e As EventArgs) Handles MetroTile_Utilità.MouseHover
        MetroTile_Utilità.Text = "- Promemoria Conti" & vbCrLf &
                                 "- Planning" & vbCrLf &
                                 "- Gestione Utenti" & vbCrLf &
                                 "- Liquida Provvigioni Agenti"
        MetroTile_Utilità.TextAlign = ContentAlignment.MiddleLeft
        MetroTile_Utilità.Image = Nothing
    End Sub
    Private Sub MetroTile_Utilità_MouseLeave(sender As Object, e As EventArgs) Handles MetroTile_Utilità.MouseLeave
        MetroTile_Utilità.Image = My.Resources.Resources.w10_idea_96px
        MetroTile_Utilità.Text = "Utilità"
        MetroTile_Utilità.TextAlign = ContentAlignment.BottomCenter
    End Sub

    ''' <summary>
    ''' Returns one coordinate of a control's Location as text. Oggetto is late-bound, so it must
    ''' have a Location property. For a Location of (10, 20), ToString gives "{X=10,Y=20}", the
    ''' Replace calls leave "10,20", and Split gives "10" and "20".
    ''' </summary>
    Public Function Recuperacoordinate(ByVal Oggetto As Object, ByVal coordinata As String) As String
        Dim Coord As String = Oggetto.Location.ToString

        Dim Coordinate = Coord.Replace("{X=", "").Replace("Y=", "").Replace("}", "").Split(","c)

        ' Index 0 is X and index 1 is Y, following the order that ToString writes them in.
        Dim C1 = Coordinate(0)
        Dim C2 = Coordinate(1)

        ' Only an exact "X" returns the X value; any other string, including "x" or "", returns Y.
        If coordinata = "X" Then
            Return C1
        Else
            Return C2

        End If

    End Function

#End Region

#Region "STATISTICHE VENDITE"

    Private Sub btnContiPredefiniti_Click(sender As Object, e As EventArgs) Handles btnContiPredefiniti.Click
        AperturaForm.visContiPredefiniti(Me)
    End Sub

    Private Sub btnPianoDeiConti_Click(sender As Object, e As EventArgs) Handles btnPianoDeiConti.Click
        AperturaForm.visTipoConto("", Me)
    End Sub

    ''' <summary>
    ''' One handler serves both buttons; the caption of the clicked button, taken from sender, names
    ''' the function in the message.
    ''' </summary>
    Private Sub btnBilancio_Click(sender As Object, e As EventArgs) Handles btnBilancio.Click, btnLibroContabile.Click
        Dim Messaggio As String = DirectCast(sender, Button).Text
        MessageBox.Show("La funzione: " & Messaggio & vbCrLf &
                        "è in fase si sviluppo!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

#End Region

#Region "ANDAMENTO"

    ''' <summary>
    ''' Runs on a click on the tab strip and acts on the tab that is selected after it, matched by
    ''' page Name; clicks on other pages do nothing here.
    ''' </summary>
    Private Sub TabPanello_Click(sender As Object, e As EventArgs) Handles TabControl1.Click

        Dim NameTabSelect As String = TabControl1.SelectedTab.Name
        Select Case NameTabSelect
            Case "TabPage_Andamento"
                'abilito i cmb 
                cmbPerAnno.Text = DataNow().Year
                ChekPerAnno.Checked = True
                cmbPerAnno.Enabled = True

                ChekDaAnno_ad_Anno.Checked = False
                cmbDaAnno.Enabled = False
                cmbAdAnno.Enabled = False


            Case "TabPage_Preferiti"
                ' The favourite buttons are rebuilt on every click on this tab.
                CreaPulsantiPannello()

        End Select

    End Sub

    ''' <summary>
    ''' On Enter the chart is redrawn for the text in the box, so a typed year is charted without
    ''' choosing a list item.
    ''' </summary>
    Private Sub cmbPerAnno_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPerAnno.KeyDown
        ' Verifica se il tasto premuto è Enter
        If e.KeyCode = Keys.Enter Then
            ' The wait cursor is shown only around the chart call and is put back after it.
            Cursor = Cursors.WaitCursor
            If ChekEntrate.Checked = True Then
                GraficoEntrateCrediti(cmbPerAnno.Text)
            Else
                If ChekUscite.Checked = True Then
                    GraficoUsciteDebiti(cmbPerAnno.Text)
                Else
                    If ChekEntrateUscite.Checked = True Then
                        GraficoEntrateUscite(cmbPerAnno.Text)
                    End If
                End If
            End If
            Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Makes the same chart choice as the Enter handler, run when an item is picked from the list.
    ''' </summary>
    Private Sub cmbPerAnno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPerAnno.SelectedIndexChanged
        Cursor = Cursors.WaitCursor
        If ChekEntrate.Checked = True Then
            GraficoEntrateCrediti(cmbPerAnno.Text)
        Else
            If ChekUscite.Checked = True Then
                GraficoUsciteDebiti(cmbPerAnno.Text)
            Else
                If ChekEntrateUscite.Checked = True Then
                    GraficoEntrateUscite(cmbPerAnno.Text)
                End If
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' In range mode the check runs only when the end year is filled in. Years are compared as
    ''' text, which orders four-digit years as numbers. "2021" &gt; "2023" is False and the two
    ''' differ, so 2021 to 2023 passes; a start of "2024" with an end of "2023" is rejected.
    ''' </summary>
    Private Sub cmbDaAnno_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDaAnno.KeyDown

        ' Verifica se il tasto premuto è Enter
        If e.KeyCode = Keys.Enter Then

            If Not cmbAdAnno.Text = "" Then
                'controllo date
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            ' While either box is empty nothing is drawn, so picking the first year of a range
            ' waits for the second.
            If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub

            Cursor = Cursors.WaitCursor

            If ChekEntrate.Checked = True Then
                ' Both bounds go to the chart methods as text, start year first.
                GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
            Else
                If ChekUscite.Checked = True Then
                    GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                Else
                    If ChekEntrateUscite.Checked = True Then
                        GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                    End If
                End If
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Uses the same validation and chart choice as the Enter handler, when a start year is picked
    ''' from the list.
    ''' </summary>
    Private Sub cmbDaAnno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDaAnno.SelectedIndexChanged
        If Not cmbAdAnno.Text = "" Then
            'controllo date
            If cmbDaAnno.Text > cmbAdAnno.Text Then
                MessageBox.Show("L'anno di partenza non può essere superiore all'anno finale.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub

        Cursor = Cursors.WaitCursor

        If ChekEntrate.Checked = True Then
            GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)

        Else
            If ChekUscite.Checked = True Then
                GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
            Else
                If ChekEntrateUscite.Checked = True Then
                    GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                End If
            End If
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Mirrors the start-year handler for the end box; only the warning wording differs, naming the
    ''' end year as the one out of order.
    ''' </summary>
    Private Sub cmbAdAnno_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAdAnno.KeyDown

        ' Verifica se il tasto premuto è Enter
        If e.KeyCode = Keys.Enter Then
            If Not cmbDaAnno.Text = "" Then
                'controllo date
                If cmbDaAnno.Text > cmbAdAnno.Text Then
                    MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                    MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            End If

            If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub

            Cursor = Cursors.WaitCursor
            If ChekEntrate.Checked = True Then
                GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
            Else
                If ChekUscite.Checked = True Then
                    GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                Else
                    If ChekEntrateUscite.Checked = True Then
                        GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                    End If
                End If
            End If
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Works like the Enter handler for the end year, run when an item is picked from the list.
    ''' </summary>
    Private Sub cmbAdAnno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAdAnno.SelectedIndexChanged
        If Not cmbDaAnno.Text = "" Then
            'controllo date
            If cmbDaAnno.Text > cmbAdAnno.Text Then
                MessageBox.Show("L'anno finale non può essere inferiore all'anno di partenza.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            ElseIf cmbDaAnno.Text = cmbAdAnno.Text Then
                MessageBox.Show("Scegliere un anno diverso dall'altro.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        If cmbDaAnno.Text = "" Or cmbAdAnno.Text = "" Then Exit Sub


        Cursor = Cursors.WaitCursor
        If ChekEntrate.Checked = True Then
            GraficoEntrateCreditiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
        Else
            If ChekUscite.Checked = True Then
                GraficoUsciteDebitiDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
            Else
                If ChekEntrateUscite.Checked = True Then
                    GraficoEntrateUsciteDaAnno_A_Anno(cmbDaAnno.Text, cmbAdAnno.Text)
                End If
            End If
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties the chart and sets up two blank series, Entrate and Crediti, ready for points. They
    ''' refer by name to a chart area "ChartArea1" and a legend "Legend1", so both must exist on
    ''' Chart1.
    ''' </summary>
    Public Sub PulisciGraficoEntrateCrediti()
        ' Clearing every series first drops whatever chart was drawn before.
        Chart1.Series.Clear()

        Dim SerieEntrate As New DataVisualization.Charting.Series
        Dim SerieCrediti As New DataVisualization.Charting.Series
        Dim NewAreaGrafico As New DataVisualization.Charting.ChartArea

        ' Define Series attributes.
        SerieEntrate.BorderColor = Drawing.Color.Black
        ' Entrate gets a black two-pixel border around its shapes.
        SerieEntrate.BorderWidth = 2
        SerieEntrate.ChartArea = "ChartArea1"
        SerieEntrate.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        SerieEntrate.Legend = "Legend1"
        SerieEntrate.Name = "Entrate"
        SerieEntrate.CustomProperties = "DrawingStyle=Emboss"
        ' Labels may overlap markers and stay visible when overlapped, and smart labelling moves a
        ' label by at most 50 pixels.
        SerieEntrate.SmartLabelStyle.IsMarkerOverlappingAllowed = True
        SerieEntrate.SmartLabelStyle.IsOverlappedHidden = False
        SerieEntrate.SmartLabelStyle.MaxMovingDistance = 50.0
        ' Y values of Entrate are held as Double.
        SerieEntrate.YValueType = DataVisualization.Charting.ChartValueType.Double


        SerieCrediti.ChartArea = "ChartArea1"
        SerieCrediti.Color = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(207, Byte), Integer))
        SerieCrediti.Legend = "Legend1"
        SerieCrediti.Name = "Crediti"
        SerieCrediti.CustomProperties = "DrawingStyle=Emboss"
        ' Crediti gets no border colour or width of its own, unlike Entrate; only the border width
        ' of its labels is set.
        SerieCrediti.LabelBorderWidth = 2

        'Aggiungo le serie al grafico
        Chart1.Series.Add(SerieEntrate)
        Chart1.Series.Add(SerieCrediti)

        ' Binding, updating and refreshing redraw the chart at once with the empty series.
        Chart1.DataBind()
        Chart1.Update()
        Chart1.Refresh()



        ' Clears the axis values worked out for earlier data, so the scale is computed again from
        ' the points added next.
        Chart1.ResetAutoValues()
    End Sub
#End Region

#End Region

End Class
