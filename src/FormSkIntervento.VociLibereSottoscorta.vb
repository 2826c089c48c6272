Imports ObveVik.ModSQL_MOvimentazione
Imports System.Data.SqlClient
Imports ObveVik.ModDocumenti
Imports ClosedXML.Excel

Partial Public Class FormSkIntervento
    Inherits Form

    ''' <summary>
    ''' Background thread created anew on every VerificaSottoscorta call; it only waits and then
    ''' hands the check back to the form's UI thread.
    ''' </summary>
    Dim thSottoScorta As Threading.Thread
    ''' <summary>
    ''' Window shown while the mouse is over txtTipoNSec, so the full text can be read; it is closed
    ''' and disposed when the mouse leaves.
    ''' </summary>
    Dim popup As PopupForm

#Region "Var"

    'Colonne DataGridView

#End Region

#Region "Controlli"

#End Region

#Region "Pagamento"

    ''' <summary>
    ''' Payment picker: the previous text is kept, the payment-mode window is opened, and then the
    ''' combo is either restored or set to the chosen mode together with its associated bank.
    ''' </summary>
    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Try
            intElementoSel = Nothing
            ' Saved before the combo is reloaded, so it can be put back if the user closes the
            ' window without choosing.
            Dim ValoreRitorno = cmbPagamento.Text
            AperturaForm.visModPagamento(Me)
            ' The list is reloaded before SelectedValue is assigned, so a mode added in the window
            ' can be selected.
            PopolaModPagamenti()

            If intElementoSel = 0 _
                Or intElementoSel = Nothing Then

                If Len2(ValoreRitorno) = 0 Then
                    cmbPagamento.Text = Nothing
                Else
                    cmbPagamento.Text = ValoreRitorno
                End If

            Else
                ' Setting SelectedValue only works if that id is among the reloaded items; the
                ' bank lookup then uses the same id.
                cmbPagamento.SelectedValue = intElementoSel
                SelezionaBancaAssociataMOdalità(intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

#End Region

#Region "Voce Libera 1"
    'Libero1
    Private Sub txtLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtLibero1.GotFocus
        ' Highlights the field in yellow while it has focus. The matching LostFocus handler turns
        ' it white again; the other text boxes and combos follow the same pattern.
        YellowColor(txtLibero1)
    End Sub

    Private Sub txtLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(txtLibero1)
    End Sub

#End Region

#Region "Voce Libera 2"
    'Libero2
    Private Sub txtLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(txtLibero2)
    End Sub

    Private Sub txtLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(txtLibero2)
    End Sub

#End Region

#Region "Voce Libera 3"
    'Libero3
    Private Sub txtLibero3_GotFocus(sender As Object, e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(txtLibero3)
    End Sub

    Private Sub txtLibero3_LostFocus(sender As Object, e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(txtLibero3)
    End Sub

    'Cancella valore voce libera.
    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        ' Clears the entry directly, without opening the free-entry chooser.
        txtLibero1.Clear()
    End Sub

    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        txtLibero2.Clear()
    End Sub

    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        txtLibero3.Clear()
    End Sub

#End Region

#Region "Inserimento Voci Libere"
    ''' <summary>
    ''' Free entry 1: opens the chooser for type 1. If nothing is picked, it restores the trimmed
    ''' previous text; otherwise it loads the description of the chosen id.
    ''' </summary>
    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            intElementoSel = Nothing
            Dim ValoreRitorno = Trim(txtLibero1.Text)
            ' The dialog is modal; the selection is read from intElementoSel only after it closes.
            ApriVociLibere(1)
            If intElementoSel = 0 _
                Or intElementoSel = Nothing Then

                If Len2(ValoreRitorno) = 0 Then
                    txtLibero1.Text = Nothing
                Else
                    txtLibero1.Text = ValoreRitorno
                End If
            Else
                Dim strVociLibere As String
                ' A single-value query: the Descrizione column of the TabVociLibere row whose id
                ' is the selection.
                Dim comando = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                strVociLibere = cl.sqlScalar_str(comando)
                txtLibero1.Text = Trim(strVociLibere)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, using type 2 and txtLibero2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try
            intElementoSel = Nothing
            Dim ValoreRitorno = Trim(txtLibero2.Text)
            ApriVociLibere(2)
            If intElementoSel = 0 _
                Or intElementoSel = Nothing Then

                If Len2(ValoreRitorno) = 0 Then
                    txtLibero2.Text = Nothing
                Else
                    txtLibero2.Text = ValoreRitorno
                End If

            Else

                Dim strVociLibere As String
                Dim comando = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                strVociLibere = cl.sqlScalar_str(comando)
                txtLibero2.Text = Trim(strVociLibere)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, using type 3 and txtLibero3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            intElementoSel = Nothing
            Dim ValoreRitorno = Trim(txtLibero3.Text)
            ApriVociLibere(3)

            If intElementoSel = 0 _
                Or intElementoSel = Nothing Then

                If Len2(ValoreRitorno) = 0 Then
                    txtLibero3.Text = Nothing
                Else
                    txtLibero3.Text = ValoreRitorno
                End If

            Else

                Dim strVociLibere As String
                Dim comando = "SELECT Descrizione FROM TabVociLibere WHERE id = '" & intElementoSel & "'"
                strVociLibere = cl.sqlScalar_str(comando)
                txtLibero3.Text = Trim(strVociLibere)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the modal free-entry list owned by this form; tipoVoce (1, 2 or 3) tells the dialog
    ''' which of the three entries it is serving.
    ''' </summary>
    Private Sub ApriVociLibere(ByVal tipoVoce As Integer)

        Dim dlg As New DlgVociLibere With {.Owner = Me, ._TipoVoce = tipoVoce}

        dlg.ShowDialog()
    End Sub
#End Region

#Region "Inserimento Riferimento e Stato intervento"
    'txtInterventoEseguito
    Private Sub txtInterventoEseguito_GotFocus(sender As Object, e As EventArgs) Handles txtInterventoEseguito.GotFocus
        ' Same yellow/white focus highlight as the free-entry fields.
        YellowColor(txtInterventoEseguito)
    End Sub
    Private Sub txtInterventoEseguito_LostFocus(sender As Object, e As EventArgs) Handles txtInterventoEseguito.LostFocus
        WhiteColor(txtInterventoEseguito)
    End Sub

    'cmbResponsabile
    Private Sub cmbResponsabile_GotFocus(sender As Object, e As EventArgs) Handles cmbResponsabile.GotFocus
        YellowColor(cmbResponsabile)
    End Sub

    Private Sub cmbResponsabile_LostFocus(sender As Object, e As EventArgs) Handles cmbResponsabile.LostFocus
        WhiteColor(cmbResponsabile)
    End Sub

    'cmbStato Lavoro
    Private Sub cmbStatoLavoro_GotFocus(sender As Object, e As EventArgs) Handles cmbStatoLavoro.GotFocus
        YellowColor(cmbStatoLavoro)
    End Sub

    Private Sub cmbStatoLavoro_LostFocus(sender As Object, e As EventArgs) Handles cmbStatoLavoro.LostFocus
        WhiteColor(cmbStatoLavoro)
    End Sub

#End Region

#Region "Utilizzo Tastiera"

    ''' <summary>
    ''' Takes over row deletion from the grid: the built-in delete is always cancelled, and the row
    ''' is removed here only after confirmation, so totals and instalments are recalculated in a
    ''' fixed order.
    ''' </summary>
    Private Sub dgDettagli_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles dgDettagli.UserDeletingRow
        Try

            If dgDettagli.RowCount = 0 Then Exit Sub

            ' Because of this cancel, answering No, or failing either selection check, leaves the
            ' row in the grid.
            e.Cancel = True

            If dgDettagli.CurrentCell Is Nothing Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            Dim IndexRowCorrente = dgDettagli.CurrentCell.RowIndex

            ' A focused cell is not enough; the whole current row must be selected before deletion
            ' is offered.
            If Not dgDettagli.CurrentRow.Selected Then
                MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
                Exit Sub
            End If

            If MessageBox.Show("Vuoi eliminare la riga selezionata?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                dgDettagli.Rows.RemoveAt(IndexRowCorrente)

                ' An empty document keeps no instalments, so the instalment grid is emptied before
                ' the totals are recalculated.
                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                ' With instalments present, the totals come first, because the instalments are
                ' then rebuilt or rebalanced from them; without instalments, the totals and
                ' balance are recomputed directly.
                If dgRatePagamenti.RowCount <> 0 Then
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

#End Region

#Region "Sottoscorta"

    ''' <summary>
    ''' The button passes True, so no confirmation question is asked, and a message appears when no
    ''' row is under stock.
    ''' </summary>
    Private Sub btnGeneraOrdineSottoscorta_Click(sender As Object, e As EventArgs) Handles btnGeneraOrdineSottoscorta.Click

        ' Runs before the rows are collected and the order dialog is opened.
        Update_nPos_inRow()
        GeneraOrdineDaArtSottoscorta(True)

    End Sub

    ''' <summary>
    ''' Returns the zero-based grid row indexes whose article would sit at or below its minimum
    ''' stock once this document's quantity is taken out. The result is empty for other document
    ''' types or an empty grid, and Nothing is never returned.
    ''' </summary>
    Public Function CollectionArtSottoScorta() As Collection

        CollectionArtSottoScorta = Nothing

        Dim CollectionArtInSottoscorta As New Collection

        'Variabili per verifica sottoscorta articoli
        Dim intIdArt As Integer
        Dim TipologiaArt As Integer
        Dim ScaricoMagCheck As Boolean
        Dim IDMagazzino As Integer
        Dim dblQtaScorta As Decimal
        Dim dblQtacorrente As Decimal
        Dim dblGiacenzaCorrente As Decimal
        Dim dblOrd As Decimal
        ' Nothing here is 0, so the scan starts from the first row and stops at RowCount.
        Dim IndexRow As Integer = Nothing


        If intTipoDocumento <> 2 And intTipoDocumento <> 8 And intTipoDocumento <> 16 Then
            Return CollectionArtInSottoscorta
        End If

        If dgDettagli.RowCount = 0 Then
            Return CollectionArtInSottoscorta
        End If

        CollectionArtInSottoscorta.Clear()

        ' Refreshes the stored year from the date shown, so the order dialog gets the current
        ' document year.
        intAnnoDocumento = Convert.ToInt32(CDate(DataDoc.Text).Year)

        While IndexRow <> dgDettagli.RowCount
            intIdArt = dgDettagli("IDarticolo", IndexRow).Value
            TipologiaArt = dgDettagli("IDTipologiaArt", IndexRow).Value
            ScaricoMagCheck = dgDettagli(nCol_ScaricaMagazzino, IndexRow).Value

            ' Only rows that have an article, whose type is neither 99 nor 5, and that have the
            ' warehouse-unload box ticked are checked.
            If intIdArt <> 0 And TipologiaArt <> 99 And TipologiaArt <> 5 And ScaricoMagCheck = True Then
                IDMagazzino = dgDettagli("colIDMagazzino", IndexRow).Value

                dblQtacorrente = dgDettagli(nCol_Quantità, IndexRow).Value

                'Ricava giacenza attuale articolo
                dblGiacenzaCorrente = SQL_RicavaGiacenzaArticolo(intIdArt, IDMagazzino)

                'Ricava quantità scorta articolo
                dblQtaScorta = cl._sqlScalar_dbl("SELECT QtàMinima FROM ARTICOLI WHERE IDArticolo ='" & intIdArt & "'")
                ' Quantity already on order for the same article and warehouse; it counts as
                ' incoming stock in the test below.
                dblOrd = SQL_RicavaQtàimpegnata_ordinata(intIdArt, IDMagazzino, 4)

                ' Example: stock 10, on order 2, row quantity 9 gives 3. With a minimum of 5 the
                ' row is flagged; with a minimum of 2 it is not. A minimum of 0 never flags a row.
                If dblQtaScorta <> 0 AndAlso ((dblGiacenzaCorrente + dblOrd) - dblQtacorrente) <= dblQtaScorta Then
                    CollectionArtInSottoscorta.Add(IndexRow)
                End If

            End If

            IndexRow += 1
        End While

        Return CollectionArtInSottoscorta

    End Function

    ''' <summary>
    ''' bitClickPulsante True (the button) skips the Yes/No question and reports an empty result.
    ''' False asks before opening the dialog and stays silent when nothing is under stock.
    ''' </summary>
    Public Sub GeneraOrdineDaArtSottoscorta(bitClickPulsante As Boolean)
        Dim CollectionArtInSottoscorta As New Collection

        CollectionArtInSottoscorta = CollectionArtSottoScorta()

        If CollectionArtInSottoscorta.Count > 0 Then

            If bitClickPulsante = False Then
                If MessageBox.Show("Nel documento sono presenti articoli in sottoscorta" & vbCrLf &
                               "Si desidera generare un ordine per i seguenti articoli?", "Generazione Ordine da articoli in sottoscorta", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.No Then
                    Exit Sub
                End If
            End If

            ' The dialog receives the row index collection along with the document id, year, type
            ' and this form's name.
            Dim dlg As New frmArtSottoscortaPerOrdine With {
                .Owner = Me,
                .intIDDoc_Fattura_Vbanco_Origine = intIDDocumento,
                .intAnnoDocumento = intAnnoDocumento,
                .intIDTipoDoc_Fattura_Vbanco = intTipoDocumento,
                .collectionArtInSottoscorta = CollectionArtInSottoscorta, .FormPadre = Me.Name
            }
            dlg.ShowDialog()

            ' After the dialog closes, the blink state of the button is refreshed, since rows may
            ' have been removed.
            VerificaSottoscorta()

        Else
            If bitClickPulsante = True Then
                MessageBoxAutoClose.Show("Nel documento non sono presenti articoli in sottoscorta.", "attenzione")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips on every tick to alternate the button image.
    ''' </summary>
    Dim dy As Boolean
    Private Sub TimerSottoscorta_Tick(sender As Object, e As EventArgs) Handles TimerSottoscorta.Tick

        ' From the first tick on, the interval is half a second, so the button alternates red and
        ' black while under-stock rows exist.
        TimerSottoscorta.Interval = 500
        TimerSottoscorta.Enabled = True
        TimerSottoscorta.Start()

        dy = Not dy

        If dy = True Then
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_red
        Else
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. It starts blinking when any row is under stock; otherwise it stops
    ''' the timer and resets the image to black, so the button never stays red.
    ''' </summary>
    Public Sub _VerificaSottoscorta()
        Dim CollectionArtInSottoscorta As New Collection

        CollectionArtInSottoscorta = CollectionArtSottoScorta()

        If CollectionArtInSottoscorta.Count > 0 Then
            TimerSottoscorta.Start()
        Else
            TimerSottoscorta.Stop()
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black
        End If
    End Sub
    ''' <summary>
    ''' The check is deferred to a new thread, which returns to the UI thread after a short pause;
    ''' the caller continues immediately.
    ''' </summary>
    Public Sub VerificaSottoscorta()

        thSottoScorta = New Threading.Thread(AddressOf WorkVerificaSottoScorta)
        thSottoScorta.Start()

    End Sub
    Public Sub WorkVerificaSottoScorta()

        ' Wraps _VerificaSottoscorta so it can be marshalled onto the form's thread, where the
        ' grid and timer can be touched.
        Dim delegato As New _VerSottoScorta(AddressOf _VerificaSottoscorta)
        Threading.Thread.Sleep(500)

        ' Invoke runs only when the form reports a different owning thread. If the form is closed
        ' in the meantime, the exception is swallowed and no check happens.
        If Me.InvokeRequired = True Then
            Try
                Me.Invoke(delegato)
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Called with the items chosen for the order. When bitEliminaArtSottoscortaDalDoc is True,
    ''' every row whose Col_nPos equals a chosen item is removed, and then the totals and
    ''' instalments are recalculated. When it is False, the document is left unchanged.
    ''' </summary>
    Public Sub ConfermaCreazioneOrdine(bitEliminaArtSottoscortaDalDoc As Boolean, collectionArtInSottoscortaSelezionati As Collection)

        Try

            Dim indexrowArtInSottoscorta As Integer
            Dim indexRowFattura As Integer

            If bitEliminaArtSottoscortaDalDoc = True Then

                Dim RowCount As Integer = dgDettagli.RowCount

                For Each articolo In collectionArtInSottoscortaSelezionati
                    While indexRowFattura <> dgDettagli.RowCount
                        indexrowArtInSottoscorta = dgDettagli("Col_nPos", indexRowFattura).Value
                        If articolo = indexrowArtInSottoscorta Then
                            dgDettagli.Rows.RemoveAt(indexRowFattura)
                        Else
                            indexRowFattura += 1
                        End If
                    End While
                    ' Resets to row 0, so the next chosen item is searched through the whole grid.
                    indexRowFattura = Nothing
                Next

                If dgDettagli.RowCount = 0 Then
                    dgRatePagamenti.Rows.Clear()
                End If

                If dgRatePagamenti.RowCount <> 0 Then
                    CalcoloTotali()
                    ' The totals are recalculated before the instalments are rebuilt, and again
                    ' afterwards.
                    If Registra Then InserisciRateInCollection(False, False)
                End If

                CalcoloTotali()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Shown only for non-blank text. The point (0, Height) converted to screen coordinates puts
    ''' the popup's top-left corner at the bottom-left corner of the text box.
    ''' </summary>
    Private Sub txtTipoNSec_MouseHover(sender As Object, e As EventArgs) Handles txtTipoNSec.MouseHover
        If Not String.IsNullOrEmpty(txtTipoNSec.Text.Trim()) Then
            popup = New PopupForm()
            popup.SetTesto(txtTipoNSec.Text)

            ' Mostra il popup sotto la casella di testo
            Dim popupLocation = txtTipoNSec.PointToScreen(New Point(0, txtTipoNSec.Height))
            popup.Location = popupLocation
            popup.Show()
        End If
    End Sub
    Private Sub txtTipoNSec_MouseLeave(sender As Object, e As EventArgs) Handles txtTipoNSec.MouseLeave
        ' Each hover creates a new popup, and leaving closes and disposes the last one created.
        If popup IsNot Nothing Then
            popup.Close()
            popup.Dispose()
        End If
    End Sub

#End Region

#Region ""
    ''' <summary>
    ''' Opens the pick-list dialog with this form's own grid instance; nothing happens when the
    ''' document has no rows.
    ''' </summary>
    Private Sub btnCreaListaMagazzino_Click(sender As Object, e As EventArgs) Handles btnCreaListaMagazzino.Click
        If dgDettagli.RowCount = 0 Then Exit Sub

        Dim dlg As New frmListaPrelievo With {.dgDettagli = Me.dgDettagli}
        dlg.ShowDialog()
    End Sub
#End Region

#Region "Colonne"
    ''' <summary>
    ''' Makes sure Colonne.xml exists with a ColonneDg root. It then adds one dgDettagli element per
    ''' grid column, keyed by IDTipoDoc and Col, holding Name, Index, HeaderText, Width and Visible,
    ''' and finally opens the column settings dialog.
    ''' </summary>
    Private Sub btnColonne_Click(sender As Object, e As EventArgs) Handles MnuImpostaColonne.Click, btnColonne.Click

        Dim strNomeDatagrid = "dgDettagli"
        ' Column names handed to the settings dialog through PopolaDg.
        Dim astrRow = {"IDRiga", "Col_nPos", "IDDocumento", "NumDoc",
                   "colIDDicIntento", "Listino", "PrzUnit4dec",
                   "IDarticolo", "IDCodIva", "Anno", "IDCategorie", "IDTipoConto",
                   "IDCentroDiCosto", "IDTaglia", "IDColore", "IDDocIncluso",
                   "IDTipoDocIncluso", "IDTipologiaArt", "IdFornRiferimento", "colIDMagazzino"}

        Call VerificaEsistDirectoryConfigurazione()

        ' The file is created with only an empty root, so the per-column check below always has a
        ' document to load.
        If Not (System.IO.File.Exists(pathCartellaConfig() & "\Colonne.xml")) Then
            Dim writer As New System.Xml.XmlTextWriter(pathCartellaConfig() & "\Colonne.xml", System.Text.Encoding.UTF8)
            writer.WriteStartDocument(True)
            writer.Formatting = System.Xml.Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("ColonneDg")
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
        End If

        Dim intColonna As Integer
        Dim strColName As String
        Dim strHeaderText As String
        Dim intDisplayIndex As Integer
        Dim bitVisible As Boolean
        Dim intWidth As Integer

        For intColonna = 0 To dgDettagli.ColumnCount - 1
            strColName = dgDettagli.Columns(intColonna).Name
            intDisplayIndex = dgDettagli.Columns(intColonna).DisplayIndex
            strHeaderText = dgDettagli.Columns(intColonna).HeaderText
            intWidth = dgDettagli.Columns(intColonna).Width
            bitVisible = dgDettagli.Columns(intColonna).Visible

            ' The file is reloaded for every column, so the check sees elements saved in earlier
            ' iterations.
            Dim doc = New Xml.XmlDocument
            doc.Load(pathCartellaConfig() & "\Colonne.xml")

            ' A match needs both attributes. Example: IDTipoDoc='8' and Col='Descrizione' find the
            ' entry for that column under document type 8 only.
            Dim node = doc.SelectNodes("/ColonneDg/" & strNomeDatagrid & "[@IDTipoDoc='" & intTipoDocumento & "' and @Col='" & strColName & "']")

            ' Existing entries are never overwritten; only columns not yet recorded for this
            ' document type are added with their current layout.
            If node.Count = 0 Then

                Dim docWrite = New Xml.XmlDocument
                docWrite.Load(pathCartellaConfig() & "\Colonne.xml")

                Dim nodeCol = docWrite.CreateNode(Xml.XmlNodeType.Element, strNomeDatagrid, Nothing)

                Dim nodeTipoDoc As Xml.XmlAttribute
                nodeTipoDoc = docWrite.CreateAttribute("IDTipoDoc")
                nodeTipoDoc.Value = intTipoDocumento
                nodeCol.Attributes.Append(nodeTipoDoc)

                Dim nodeIdColonna As Xml.XmlAttribute
                nodeIdColonna = docWrite.CreateAttribute("Col")
                nodeIdColonna.Value = strColName
                nodeCol.Attributes.Append(nodeIdColonna)

                docWrite.DocumentElement.AppendChild(nodeCol)

                Dim NomeColonna = docWrite.CreateElement("Name")
                NomeColonna.InnerText = strColName

                Dim IndiceColonna = docWrite.CreateElement("Index")
                IndiceColonna.InnerText = intDisplayIndex

                Dim NomeHeaderText = docWrite.CreateElement("HeaderText")
                NomeHeaderText.InnerText = strHeaderText

                Dim intWidthText = docWrite.CreateElement("Width")
                intWidthText.InnerText = intWidth

                Dim ColonnaVisibile = docWrite.CreateElement("Visible")
                ColonnaVisibile.InnerText = bitVisible

                nodeCol.AppendChild(NomeColonna)
                nodeCol.AppendChild(IndiceColonna)
                nodeCol.AppendChild(NomeHeaderText)
                nodeCol.AppendChild(intWidthText)
                nodeCol.AppendChild(ColonnaVisibile)

                docWrite.DocumentElement.AppendChild(nodeCol)

                ' Saved after each column, so the next iteration's reload includes this entry.
                docWrite.Save(pathCartellaConfig() & "\Colonne.xml")

            End If

        Next

        ' With no document type (0), the entries are still written under IDTipoDoc 0, but the
        ' settings dialog is not opened.
        If intTipoDocumento = Nothing Then Exit Sub

        Dim dlg As New ColonneDg With {.IdTipoDocumento = intTipoDocumento, .strNomeDatagrid = strNomeDatagrid}
        dlg.PopolaDg(astrRow)
        dlg.Owner = Me
        dlg.ShowDialog()

    End Sub


#End Region

End Class
