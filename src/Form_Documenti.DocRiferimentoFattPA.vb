Imports System.Xml
Imports System.Threading

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the thread started by the most recent VerificaSottoscorta call. Each call replaces it
    ''' with a new thread, so earlier threads are not tracked.
    ''' </summary>
    Dim thSottoScorta As Thread

    ''' <summary>
    ''' Returns the grid row indexes, not the article IDs, of detail lines that would leave stock at
    ''' or below the article minimum. Only document types 2 and 8 are checked. Any other type, or an
    ''' empty grid, gives an empty collection.
    ''' </summary>
    Public Function CollectionArtSottoScorta() As Collection
        Dim collectionArtInSottoscorta As New Collection
        Dim nRiga As Integer

        If intTipoDocumento <> 2 And intTipoDocumento <> 8 Then
            Return collectionArtInSottoscorta

        ElseIf dgDettagli.RowCount = 0 Then
            Return collectionArtInSottoscorta

        Else

            collectionArtInSottoscorta.Clear()

            Dim intIDArticolo, intIDTipoArt, intIDMagazzino As Integer
            Dim bitScaricoMag As Boolean
            Dim dblQtàMinima, dblQtàOrdinata, dblQtàGiacente, dblQta As Decimal

            ' The document year comes from the date control's text and is stored in the field,
            ' because the purchase-order form needs it later.
            Dim dtDoc As Date = DataDoc.Text
            intAnnoDocumento = Convert.ToInt32(dtDoc.Year)

            While nRiga <> dgDettagli.RowCount

                intIDArticolo = dgDettagli("IDarticolo", nRiga).Value
                intIDTipoArt = dgDettagli("IDTipologiaArt", nRiga).Value
                bitScaricoMag = dgDettagli(nCol_ScaricaMagazzino, nRiga).Value

                ' A line is checked only if it has an article, its article type is not 99 or 5,
                ' and it is marked to unload the warehouse. All other lines are skipped without
                ' any query.
                If intIDArticolo <> 0 And intIDTipoArt <> 99 And intIDTipoArt <> 5 And
                        bitScaricoMag = True Then

                    intIDMagazzino = dgDettagli("colIDMagazzino", nRiga).Value
                    dblQta = dgDettagli(nCol_Quantità, nRiga).Value
                    ' Each checked line runs three separate database lookups: on-hand stock for
                    ' the line's warehouse, the article minimum, and the quantity returned by
                    ' SQL_RicavaQtàimpegnata_ordinata with argument 4.
                    dblQtàGiacente = SQL_RicavaGiacenzaArticolo(intIDArticolo, intIDMagazzino)
                    dblQtàMinima = cl._sqlScalar_dbl("SELECT QtàMinima FROM ARTICOLI WHERE IDArticolo ='" & intIDArticolo & "'") 'rapporto forzato 1/1 per integrità
                    dblQtàOrdinata = SQL_RicavaQtàimpegnata_ordinata(intIDArticolo, intIDMagazzino, 4)

                    ' A minimum of zero disables the check for that article, so it is never
                    ' reported however low the stock gets.
                    If dblQtàMinima <> 0 Then

                        If dblQtàGiacente + dblQtàOrdinata - dblQta <= dblQtàMinima Then
                            collectionArtInSottoscorta.Add(nRiga)
                        End If

                    End If

                End If

                nRiga += 1

            End While

            Return collectionArtInSottoscorta

        End If

    End Function

    ''' <summary>
    ''' bitClickPulsante separates the explicit button press from an automatic check. The button
    ''' press skips the confirmation question and reports when nothing is under stock. The automatic
    ''' call stays silent in that case.
    ''' </summary>
    Public Sub GeneraOrdineDaArtSottoscorta(bitClickPulsante As Boolean)
        Dim collectionArtInSottoscorta As New Collection
        collectionArtInSottoscorta = CollectionArtSottoScorta()

        If collectionArtInSottoscorta.Count > 0 Then

            ' OrElse means the question is shown only for automatic calls. Any answer other than
            ' No opens the order form.
            If bitClickPulsante = True OrElse MessageBox.Show("Nel documento sono presenti articoli in sottoscorta" & vbNewLine &
               "Si desidera generare un ordine per i seguenti articoli?",
               "Generazione Ordine da articoli in sottoscorta",
               MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> vbNo Then

                ' The order form receives this document's ID, year and type along with the row
                ' indexes found above. Those indexes are only meaningful while dgDettagli keeps
                ' its current row order.
                Dim frm As New frmArtSottoscortaPerOrdine With {
                    .Owner = Me,
                    .intIDDoc_Fattura_Vbanco_Origine = intIDDocumento,
                    .intAnnoDocumento = intAnnoDocumento,
                    .intIDTipoDoc_Fattura_Vbanco = intTipoDocumento,
                    .collectionArtInSottoscorta = collectionArtInSottoscorta,
                    .FormPadre = Name
                }
                frm.ShowDialog()
                ' After the order dialog closes, stock is checked again so the button's blinking
                ' reflects the newly ordered quantities.
                VerificaSottoscorta()

            End If

        ElseIf bitClickPulsante = True Then
            MessageBoxAutoClose.Show("Nel documento non sono presenti articoli in sottoscorta.", "attenzione")
        End If

    End Sub

    ''' <summary>
    ''' Each tick toggles the static flag, so the button image alternates between red and black. The
    ''' timer is reset to 500 ms on every tick, so the blink rate after the first tick does not
    ''' depend on its designer interval.
    ''' </summary>
    Private Sub TimerSottoscorta_Tick(sender As Object, e As EventArgs) Handles TimerSottoscorta.Tick
        Static eb As Boolean

        TimerSottoscorta.Interval = 500
        TimerSottoscorta.Enabled = True
        TimerSottoscorta.Start()

        eb = Not eb
        If eb = True Then
            btnGeneraOrdineSottoscorta.Image = My.Resources.Resources.w10_decrease_32_red
        Else
            btnGeneraOrdineSottoscorta.Image = My.Resources.Resources.w10_decrease_32_black
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread because it reads dgDettagli and changes the timer and button. When
    ''' items are under stock it starts the blinking. Otherwise it stops the timer and leaves the
    ''' button black, so blinking never stops on the red image.
    ''' </summary>
    Public Sub _VerificaSottoscorta()
        Dim esitoTrovaArtSottoscorta As New Collection

        esitoTrovaArtSottoscorta = CollectionArtSottoScorta()

        If esitoTrovaArtSottoscorta.Count > 0 Then
            TimerSottoscorta.Start()

        Else
            TimerSottoscorta.Stop()
            btnGeneraOrdineSottoscorta.Image = My.Resources.Resources.w10_decrease_32_black
        End If
    End Sub

    ''' <summary>
    ''' Each call starts a new thread that only waits and then hands the real check back to the UI
    ''' thread. Calling it twice quickly therefore runs the check twice.
    ''' </summary>
    Public Sub VerificaSottoscorta()
        thSottoScorta = New Thread(AddressOf WorkVerificaSottoScorta)
        thSottoScorta.Start()
    End Sub

    ''' <summary>
    ''' Waits 500 ms off the UI thread, then uses Invoke to run _VerificaSottoscorta synchronously
    ''' on the form's thread. Any exception raised by the marshalled call, for example because the
    ''' form closed during the wait, is discarded.
    ''' </summary>
    Public Sub WorkVerificaSottoScorta()
        Dim vs As _VerSottoScorta = New _VerSottoScorta(AddressOf _VerificaSottoscorta)
        Thread.Sleep(500)

        ' From the worker thread InvokeRequired is normally true. If it is false, the check is
        ' skipped entirely rather than run on the worker.
        If Me.InvokeRequired Then
            Try
                Me.Invoke(vs)
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Always refreshes the label with the customer's total open balance. When VisMexFido is True
    ''' it also compares that total with the credit limit and shows an auto-closing warning.
    ''' </summary>
    Public Sub FiltraPartiteAperte(IdCliente As Integer, VisMexFido As Boolean)
        Dim TotImportoResiduoCliente As Decimal
        TotImportoResiduoCliente = SQL_SommaTotDocResiduoPerIDAnagrafica(IdCliente)

        LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: " & Format(TotImportoResiduoCliente,
                                           RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta))

        If VisMexFido = True Then
            ' Eseguo controllo Fido Cliente 

            Dim dblFido As Decimal
            ' The limit is read only where bitAttivaFido is True. A customer with the limit turned
            ' off is treated the same as a limit of zero, and no warning is shown.
            dblFido = cl._sqlScalar_dec("SELECT Fido FROM ANAGRAFICA WHERE IDAnagrafica ='" & IdCliente & "' AND bitAttivaFido = 'True' ")

            If dblFido <> 0 Then

                ' The warning needs the balance to be strictly above the limit. With a limit of
                ' 1000, an open total of 1000 passes silently and 1000.01 warns.
                If TotImportoResiduoCliente > dblFido Then
                    MessageBoxAutoClose.Show("Attenzione il cliente ha superato il valore di Fido impostato!" & vbNewLine & vbNewLine &
                                             "Fido: " & Format(dblFido, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)) & vbNewLine &
                                             "Partite Aperte: " & Format(TotImportoResiduoCliente, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc, _TipoValuta)),
                            "attenzione")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the receipts/payments summary only if verificaPrivilegi(30, ...) allows it for the
    ''' connected user. Without that privilege, the cursor is simply restored.
    ''' </summary>
    Private Sub btnIncassi_Click(sender As Object, e As EventArgs) Handles btnIncassi.Click
        Me.Cursor = Cursors.WaitCursor

        If verificaPrivilegi(30, intIDUtenteConnesso) = False Then
            Me.Cursor = Cursors.Default
        Else
            Dim frm As New Form_RiepilogoSaldo
            With frm
                .intIDTipoContatto = 1
                .Text = My.Application.Info.Title & " - Elenco Documenti Entrate / Uscite"
                .OwnerName = Me.Name
                ' The summary form is pre-filtered on the same customer ID and name shown in this
                ' form.
                .txtIDAnagr.Text = txtIDAnagrafica.Text
                .txtCercaXNominativo.Text = txtNomInModifica.Text
            End With

            frm.ShowDialog()
            ' After the dialog, the open-items total is recalculated, since payments may have
            ' changed it. The credit-limit warning is deliberately suppressed here. The ID is
            ' taken from the text box and is used only when it parses as an Integer.
            Dim intIDCliente As Integer
            If Integer.TryParse(txtIDAnagrafica.Text, intIDCliente) Then FiltraPartiteAperte(intIDCliente, False)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Adds a manually typed reference document to the e-invoice references grid. The checks run in
    ''' order: document kind, then date, then number. The first check that fails returns focus to
    ''' the offending field.
    ''' </summary>
    Private Sub btnInsDocRifFattPA_Click(sender As Object, e As EventArgs) Handles btnInsDocRifFattPA.Click
        If Len2(cmbDocRiferimento.Text) = 0 Then Exit Sub

        If Not (VerificaInserimentoData(dteDataScadDocRIf.Text)) Then
            MessageBoxAutoClose.Show("Data di riferimento non corretta o non inserita!", "Errore")
            dteDataScadDocRIf.Focus()
            Exit Sub
        End If

        Dim strNumDoc As String = Trim(txtIDNumDoc_Riferimento.Text)

        If Len2(strNumDoc) = 0 Then
            MessageBoxAutoClose.Show("Numero Documento di riferimento non inserito!", "Errore")
            txtIDNumDoc_Riferimento.Focus()
            Exit Sub
        End If

        Dim intIDTipoDoc As Integer
        Dim descrDoc As String = cmbDocRiferimento.Text

        ' Maps the combo text to the internal document type used in the grid: purchase order 5,
        ' transport document 1, linked invoice 2. Every other text, including Contratto,
        ' Convenzione and Ricezione, becomes 0 and is then dropped by InsIn_dgDocInclusiFattPA.
        Select Case descrDoc
            Case "Ordine di acquisto"
                intIDTipoDoc = 5
            Case "Doc. di trasporto"
                intIDTipoDoc = 1
            Case "Fattura collegata"
                intIDTipoDoc = 2
            Case Else
                intIDTipoDoc = 0
        End Select
        Dim dataDocRIf = dteDataScadDocRIf.Text

        Dim CodCommessa = Trim(txtCommessa_DocRiferimento.Text)
        Dim codiceCup = Trim(txtCUP_DocRiferimento.Text)
        Dim codiceCig = Trim(txtCIG_DocRiferimento.Text)

        Dim PosizRigaInDettDoc = Trim(txtPosizInDettDoc_DocRiferimento.Text)

        ' Both IDs stay 0 for a hand-entered reference. A PA_ID of 0 later stops the delete
        ' handler from touching the database for this row.
        Dim intID, intIDDocIncluso As Integer
        intID = 0
        intIDDocIncluso = 0

        If Registra = True Then

        End If

        InsIn_dgDocInclusiFattPA(intID, intIDDocIncluso, intIDTipoDoc, descrDoc, strNumDoc, dataDocRIf,
                                 PosizRigaInDettDoc, CodCommessa, codiceCup, codiceCig)

    End Sub

    ''' <summary>
    ''' Appends one row to dgDocInclusiFattPA and clears the reference input controls. Types other
    ''' than 5, 1 and 2 are ignored without any message. The row is taken from the count before
    ''' Rows.Add, and the current document's ID is stamped on every row.
    ''' </summary>
    Private Sub InsIn_dgDocInclusiFattPA(intID As Integer, intIDDocIncluso As Integer, intIDTipoDocIncluso As Integer, descrDoc As String,
                                         strNumDoc As String, dataDocRIf As String, PosizRigaInDettDoc As String,
                                         CodCommessa As String, codiceCup As String, codiceCig As String)

        If intIDTipoDocIncluso <> 5 And intIDTipoDocIncluso <> 1 And intIDTipoDocIncluso <> 2 Then Exit Sub

        Dim rig As Integer = dgDocInclusiFattPA.RowCount
        dgDocInclusiFattPA.Rows.Add()
        dgDocInclusiFattPA("PA_ID", rig).Value = intID
        dgDocInclusiFattPA("PA_IDDocumento", rig).Value = intIDDocumento
        dgDocInclusiFattPA("PA_IDDocIncluso", rig).Value = intIDDocIncluso
        dgDocInclusiFattPA("PA_IDTipoDoc", rig).Value = intIDTipoDocIncluso
        dgDocInclusiFattPA("PA_DescrizioneDoc", rig).Value = descrDoc
        dgDocInclusiFattPA("PA_NumDoc", rig).Value = strNumDoc
        dgDocInclusiFattPA("PA_DataDoc", rig).Value = dataDocRIf
        dgDocInclusiFattPA("PA_NumItem", rig).Value = PosizRigaInDettDoc
        dgDocInclusiFattPA("PA_CodCommessa", rig).Value = CodCommessa
        dgDocInclusiFattPA("PA_CodiceCup", rig).Value = codiceCup
        dgDocInclusiFattPA("PA_CodiceCIG", rig).Value = codiceCig

        ' For transport documents (type 1), item position, job code, CUP and CIG are greyed and
        ' locked. This matches AbilitaDIsabilitaCaselleRIferimento, which disables the same inputs
        ' when that kind is chosen.
        If intIDTipoDocIncluso = 1 Then
            dgDocInclusiFattPA.Rows(rig).Cells("PA_NumItem").Style.BackColor = Color.LightGray
            dgDocInclusiFattPA.Rows(rig).Cells("PA_NumItem").ReadOnly = True
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodCommessa").Style.BackColor = Color.LightGray
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodCommessa").ReadOnly = True
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodiceCup").Style.BackColor = Color.LightGray
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodiceCup").ReadOnly = True
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodiceCIG").Style.BackColor = Color.LightGray
            dgDocInclusiFattPA.Rows(rig).Cells("PA_CodiceCIG").ReadOnly = True
        End If

        'svuoto campi di riferimento
        cmbDocRiferimento.Text = ""
        ' The inputs are cleared even when the row comes from RecuperoDocInterniDocIncluso, so any
        ' half-typed manual reference is lost.
        txtIDNumDoc_Riferimento.Text = ""
        dteDataScadDocRIf.Value = Date.Today
        txtCIG_DocRiferimento.Text = ""
        txtCUP_DocRiferimento.Text = ""
        txtCommessa_DocRiferimento.Text = ""
        txtPosizInDettDoc_DocRiferimento.Text = ""

    End Sub

    ''' <summary>
    ''' Reacts only to clicks in the colElimina column of the current row. After confirmation the
    ''' grid row is removed first. The stored TabDocInclusiFatturePA record is then deleted only
    ''' when the row had a nonzero PA_ID.
    ''' </summary>
    Private Sub dgDocInclusiFattPA_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDocInclusiFattPA.CellContentClick
        If dgDocInclusiFattPA.Rows.Count = 0 Then Exit Sub

        Dim rig As Integer = dgDocInclusiFattPA.CurrentRow.Index
        Dim col As Integer = dgDocInclusiFattPA.CurrentCell.ColumnIndex
        ' The ID is read before RemoveAt, because the row's cells are no longer available once it
        ' is removed.
        Dim intID As Integer = dgDocInclusiFattPA("PA_ID", rig).Value

        If dgDocInclusiFattPA.Rows(rig).Cells("colElimina").ColumnIndex = col Then
            Dim scelta As MsgBoxResult
            scelta = MessageBox.Show("Vuoi eliminare il documento incluso selezionato?", My.Application.Info.Title,
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If scelta = MsgBoxResult.Yes Then
                dgDocInclusiFattPA.Rows.RemoveAt(rig)

                If intID <> 0 Then
                    Dim totTrovati As Integer = cl._sqlScalar_int("SELECT COUNT(*) FROM TabDocInclusiFatturePA WHERE ID = '" & intID & "'", Nothing)
                    cl._sql_comando("DELETE FROM TabDocInclusiFatturePA WHERE ID = '" & intID & "'")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' This and the following focus handlers highlight the active reference field with YellowColor
    ''' and restore it with WhiteColor on exit.
    ''' </summary>
    Private Sub txtCommessa_DocRiferimento_GotFocus(sender As Object, e As EventArgs) Handles txtCommessa_DocRiferimento.GotFocus
        YellowColor(txtCommessa_DocRiferimento)
    End Sub

    Private Sub txtCommessa_DocRiferimento_LostFocus(sender As Object, e As EventArgs) Handles txtCommessa_DocRiferimento.LostFocus
        WhiteColor(txtCommessa_DocRiferimento)
    End Sub

    Private Sub txtPosizInDettDoc_DocRiferimento_GotFocus(sender As Object, e As EventArgs) Handles txtPosizInDettDoc_DocRiferimento.GotFocus
        YellowColor(txtPosizInDettDoc_DocRiferimento)
    End Sub

    Private Sub txtPosizInDettDoc_DocRiferimento_LostFocus(sender As Object, e As EventArgs) Handles txtPosizInDettDoc_DocRiferimento.LostFocus
        WhiteColor(txtPosizInDettDoc_DocRiferimento)
    End Sub

    Private Sub cmbDocRiferimento_GotFocus(sender As Object, e As EventArgs) Handles cmbDocRiferimento.GotFocus
        YellowColor(cmbDocRiferimento)
    End Sub

    Private Sub cmbDocRiferimento_LostFocus(sender As Object, e As EventArgs) Handles cmbDocRiferimento.LostFocus
        WhiteColor(cmbDocRiferimento)
    End Sub

    Private Sub cmbDocRiferimento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbDocRiferimento.SelectionChangeCommitted
        AbilitaDIsabilitaCaselleRIferimento()
    End Sub

    ''' <summary>
    ''' Enables the reference inputs according to the chosen document kind. The five
    ''' related-document kinds unlock all fields. A transport document unlocks only number and date.
    ''' Any other text locks everything and resets number and date.
    ''' </summary>
    Public Sub AbilitaDIsabilitaCaselleRIferimento()

        Select Case Trim(cmbDocRiferimento.Text)

            Case "Ordine di acquisto", "Contratto", "Convenzione", "Ricezione", "Fattura collegata"
                ' Documenti che possono richiedere dati da inserire in XML del campo DatiDocumentiCorrelati
                txtIDNumDoc_Riferimento.Enabled = True
                dteDataScadDocRIf.Enabled = True
                dteDataScadDocRIf.Enabled = True
                txtCIG_DocRiferimento.Enabled = True
                txtCUP_DocRiferimento.Enabled = True
                txtCommessa_DocRiferimento.Enabled = True
                txtPosizInDettDoc_DocRiferimento.Enabled = True

            Case "Doc. di trasporto"
                ' Documenti che può richiedere dati da inserire in XML del campo DatiDdT
                txtIDNumDoc_Riferimento.Enabled = True
                dteDataScadDocRIf.Enabled = True
                dteDataScadDocRIf.Enabled = True
                txtCIG_DocRiferimento.Enabled = False
                txtCUP_DocRiferimento.Enabled = False
                txtCommessa_DocRiferimento.Enabled = False
                txtPosizInDettDoc_DocRiferimento.Enabled = False

            Case Else
                txtIDNumDoc_Riferimento.Enabled = False
                dteDataScadDocRIf.Enabled = False
                dteDataScadDocRIf.Enabled = False
                txtCIG_DocRiferimento.Enabled = False
                txtCUP_DocRiferimento.Enabled = False
                txtCommessa_DocRiferimento.Enabled = False
                txtPosizInDettDoc_DocRiferimento.Enabled = False

                txtIDNumDoc_Riferimento.Text = Nothing
                ' Resetting to today means a later lock-and-unlock never shows a stale reference
                ' date.
                dteDataScadDocRIf.Value = Date.Today

        End Select
    End Sub

    Private Sub txtIDDoc_Riferimento_GotFocus(sender As Object, e As EventArgs) Handles txtIDNumDoc_Riferimento.GotFocus
        YellowColor(txtIDNumDoc_Riferimento)
    End Sub

    Private Sub txtIDDoc_Riferimento_LostFocus(sender As Object, e As EventArgs) Handles txtIDNumDoc_Riferimento.LostFocus
        WhiteColor(txtIDNumDoc_Riferimento)
    End Sub

    Private Sub dteDataScad_GotFocus(sender As Object, e As EventArgs) Handles dteDataScadDocRIf.GotFocus
        YellowColor(dteDataScadDocRIf)
    End Sub

    Private Sub dteDataScad_LostFocus(sender As Object, e As EventArgs) Handles dteDataScadDocRIf.LostFocus
        WhiteColor(dteDataScadDocRIf)
    End Sub

    Private Sub txtCIG_DocRiferimento_GotFocus(sender As Object, e As EventArgs) Handles txtCIG_DocRiferimento.GotFocus
        YellowColor(txtCIG_DocRiferimento)
    End Sub

    Private Sub txtCIG_DocRiferimento_LostFocus(sender As Object, e As EventArgs) Handles txtCIG_DocRiferimento.LostFocus
        WhiteColor(txtCIG_DocRiferimento)
    End Sub

    Private Sub txtCUP_DocRiferimento_GotFocus(sender As Object, e As EventArgs) Handles txtCUP_DocRiferimento.GotFocus
        YellowColor(txtCUP_DocRiferimento)
    End Sub

    Private Sub txtCUP_DocRiferimento_LostFocus(sender As Object, e As EventArgs) Handles txtCUP_DocRiferimento.LostFocus
        WhiteColor(txtCUP_DocRiferimento)
    End Sub

    ''' <summary>
    ''' When an internal document is included, this adds it as a reference row. It also adds every
    ''' document that document itself included, found as the distinct IDDocIncluso values in its
    ''' detail lines. All optional e-invoice fields are left empty.
    ''' </summary>
    Private Sub RecuperoDocInterniDocIncluso(intIDDocIncluso As Integer)

        Dim Query As String
        Query = "SELECT IDDocIncluso FROM TabDocumenti_Dettaglio WHERE (IDDocumento = '" & intIDDocIncluso & "') GROUP BY IDDocIncluso"

        Dim sqlDr As SqlClient.SqlDataReader
        ' CommandBehavior.CloseConnection ties the connection's lifetime to the reader, so the
        ' connection closes when the reader is closed.
        sqlDr = cl._command_for_SqlDataReader(Query).ExecuteReader(CommandBehavior.CloseConnection)

        Dim IDDocIncluso As Integer
        Dim strNumDoc As String
        Dim intIDTipoDoc As Integer
        Dim dataDocRiferimento As DateTime

        Dim PosizRigaInDettDoc, CodCommessa As String
        Dim codiceCup, codiceCig As String

        PosizRigaInDettDoc = ""
        CodCommessa = ""
        codiceCup = ""
        codiceCig = ""

        Dim descrTipoDoc As String

        While sqlDr.Read()

            If sqlDr.Item("IDDocIncluso") Is DBNull.Value Then
                IDDocIncluso = 0
            Else
                IDDocIncluso = sqlDr.Item("IDDocIncluso")
            End If

            ' Detail lines with no linked document, whether NULL or 0, are skipped.
            If IDDocIncluso = 0 Then Continue While

            ' Number, type and date come from three separate scalar queries on the same
            ' TabDocumenti record.
            strNumDoc = cl.sqlScalar_str("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento ='" & IDDocIncluso & "'")
            intIDTipoDoc = cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE IDDocumento ='" & IDDocIncluso & "'", Nothing)
            dataDocRiferimento = cl.sqlScalar_date("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento ='" & IDDocIncluso & "'")

            ' A type other than 5, 1 or 2 keeps the previous description. Such a row is still
            ' rejected inside InsIn_dgDocInclusiFattPA, so the stale text is never shown.
            If intIDTipoDoc = 5 Then
                descrTipoDoc = "Ordine di acquisto"
            ElseIf intIDTipoDoc = 1 Then
                descrTipoDoc = "Doc. di trasporto"
            ElseIf intIDTipoDoc = 2 Then
                descrTipoDoc = "Fattura collegata"
            End If

            ' PA_ID is 0 because the row is not yet stored, while PA_IDDocIncluso carries the
            ' internal document ID that EliminaDocInterniDocIncluso later matches on. The date is
            ' converted implicitly to the String parameter.
            InsIn_dgDocInclusiFattPA(0, IDDocIncluso, intIDTipoDoc, descrTipoDoc, strNumDoc, dataDocRiferimento,
                                 PosizRigaInDettDoc, CodCommessa, codiceCup, codiceCig)

        End While
        sqlDr.Close()

        ' The included document itself is added after its nested documents, with the same three
        ' lookups.
        strNumDoc = cl.sqlScalar_str("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento ='" & intIDDocIncluso & "'")
        intIDTipoDoc = cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE IDDocumento ='" & intIDDocIncluso & "'", Nothing)
        dataDocRiferimento = cl.sqlScalar_date("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento ='" & intIDDocIncluso & "'")

        If intIDTipoDoc = 5 Then
            descrTipoDoc = "Ordine di acquisto"
        ElseIf intIDTipoDoc = 1 Then
            descrTipoDoc = "Doc. di trasporto"
        ElseIf intIDTipoDoc = 2 Then
            descrTipoDoc = "Fattura collegata"
        End If

        InsIn_dgDocInclusiFattPA(0, intIDDocIncluso, intIDTipoDoc, descrTipoDoc, strNumDoc, dataDocRiferimento,
                                 PosizRigaInDettDoc, CodCommessa, codiceCup, codiceCig)

    End Sub

    ''' <summary>
    ''' Mirror of RecuperoDocInterniDocIncluso. It walks the same distinct IDDocIncluso values of
    ''' the document's detail lines, removes each nested document's reference, and then removes the
    ''' document itself.
    ''' </summary>
    Private Sub EliminaDocInterniDocIncluso(intIDDocIncluso As Integer)

        Dim Query As String
        Query = "SELECT IDDocIncluso FROM TabDocumenti_Dettaglio WHERE (IDDocumento = '" & intIDDocIncluso & "') GROUP BY IDDocIncluso"

        Dim sqlDr As SqlClient.SqlDataReader
        sqlDr = cl._command_for_SqlDataReader(Query).ExecuteReader(CommandBehavior.CloseConnection)

        While sqlDr.Read()

            Dim IDDocIncluso As Integer
            If sqlDr.Item("IDDocIncluso") Is DBNull.Value Then
                IDDocIncluso = 0
            Else
                IDDocIncluso = sqlDr.Item("IDDocIncluso")
            End If

            If IDDocIncluso <> 0 Then

                EliminaInRiga_dgDocInclusiFattPA(IDDocIncluso)
            End If

        End While
        sqlDr.Close()

        EliminaInRiga_dgDocInclusiFattPA(intIDDocIncluso)

    End Sub

    ''' <summary>
    ''' For each grid row whose PA_IDDocIncluso matches, this deletes every TabDocInclusiFatturePA
    ''' record with that IDDocIncluso and removes the row. The delete is keyed on the included
    ''' document, not on PA_ID, so it also affects records whose grid row was already gone.
    ''' </summary>
    Private Sub EliminaInRiga_dgDocInclusiFattPA(intIDDocIncluso As Integer)

        Dim i As Integer
        For i = dgDocInclusiFattPA.Rows.Count - 1 To 0 Step -1
            Dim riga As DataGridViewRow = dgDocInclusiFattPA.Rows(i)
            If riga.Cells("PA_IDDocIncluso").Value = intIDDocIncluso Then

                cl._sql_comando("DELETE FROM TabDocInclusiFatturePA WHERE IDDocIncluso = '" & intIDDocIncluso & "'")
                dgDocInclusiFattPA.Rows.RemoveAt(i)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Drops the extra-fields menu below the button. X comes from the button's location, while Y is
    ''' the options panel's top plus the button height, both in form coordinates.
    ''' </summary>
    Private Sub btnCampiFattElttr_Click(sender As Object, e As EventArgs) Handles btnCampiFattElttr.Click

        Dim buttonHeight As Integer = btnCampiFattElttr.Height
        Dim buttonXPosition As Integer = btnCampiFattElttr.Location.X

        Dim buttonYPosition As Integer = PanDettagliOpzioni.Location.Y
        buttonYPosition += buttonHeight

        MnuAltriCampiInFattPA.Show(Me, buttonXPosition, buttonYPosition)

    End Sub

    ''' <summary>
    ''' Opens the extra-fields dialog for the current detail line, passing the tag name as the field
    ''' type.
    ''' </summary>
    Private Sub NodoCodArt_Click(sender As Object, e As EventArgs) Handles NodoCodArt.Click

        InsCampiInFattPA("<CodiceArticolo>")

    End Sub

    Private Sub NodoAltriDatiGestionali_Click(sender As Object, e As EventArgs) Handles NodoAltriDatiGestionali.Click

        InsCampiInFattPA("<AltriDatiGestionali>")

    End Sub

    Private Sub btnInfoSoggettoEstero_Click(sender As Object, e As EventArgs) Handles btnInfoSoggettoEstero.Click
        Dim FrmEstero As New InfoFattPAEstero With {
            .Owner = Me
        }
        FrmEstero.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a description for the selected withholding code. Codes RT01 to RT06 have fixed texts.
    ''' An empty selection clears the label, and any other code leaves the previous text in place.
    ''' </summary>
    Private Sub cmbTipoRItenuta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoRItenuta.SelectedIndexChanged

        If Len2(cmbTipoRItenuta.Text) = 0 Then
            lblTipoRitenuta.Text = ""
            Exit Sub
        End If

        Select Case cmbTipoRItenuta.Text
            Case "RT01"
                lblTipoRitenuta.Text = "ritenuta persone fisiche"

            Case "RT02"
                lblTipoRitenuta.Text = "ritenuta persone giuridiche"

            Case "RT03"
                lblTipoRitenuta.Text = "contributo INPS"

            Case "RT04"
                lblTipoRitenuta.Text = "contributo ENASARCO"

            Case "RT05"
                lblTipoRitenuta.Text = "contributo ENPAM"

            Case "RT06"
                lblTipoRitenuta.Text = "altro contributo previdenziale"

        End Select

    End Sub

    ''' <summary>
    ''' The picking-list form receives the same dgDettagli instance, not a copy, so it works
    ''' directly on this form's grid.
    ''' </summary>
    Private Sub btnCreaListaMagazzino_Click(sender As Object, e As EventArgs) Handles btnCreaListaMagazzino.Click
        If dgDettagli.RowCount = 0 Then Exit Sub

        Dim FrmListaPrelievo As New frmListaPrelievo With {
            .dgDettagli = dgDettagli
        }
        FrmListaPrelievo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmAddCampi for the selected detail line, with strTipo naming the e-invoice node to
    ''' add. It is available only while Registra is False and the current line has a nonzero IDRiga.
    ''' </summary>
    Private Sub InsCampiInFattPA(strTipo As String)

        If Registra = True Then
            MessageBoxAutoClose.Show("Funzione disponibile solo dopo la registrazione del documento", "Attenzione")
            Exit Sub
        End If

        If dgDettagli.Rows.Count = 0 Then Exit Sub

        Dim VerificaZoomRiga As DataGridViewCell = dgDettagli.CurrentCell

        If VerificaZoomRiga Is Nothing Then
            MessageBoxAutoClose.Show("Riga non selezionata", "Attenzione")
            Exit Sub
        End If

        Dim indColonna As Integer = VerificaZoomRiga.ColumnIndex
        Dim rig As Integer = dgDettagli.CurrentRow.Index
        Dim intIDRita As Integer = dgDettagli("IDRiga", rig).Value

        ' Comparing an Integer with Nothing tests for 0. A line without a stored IDRiga is
        ' therefore rejected, because the dialog is keyed on that ID.
        If intIDRita = Nothing Then
            MessageBoxAutoClose.Show("Riga non selezionata!", "Attenzione")
            Exit Sub
        End If

        ' The dialog receives both the stored row ID and its grid index, along with this
        ' document's ID.
        Dim frm As New frmAddCampi With {
            .Owner = Me,
            .intIDRiga = intIDRita,
            .intIndex = rig,
            ._TipoDettaglio = strTipo,
            .intIDDocumento = intIDDocumento
        }
        frm.ShowDialog()
    End Sub

End Class
