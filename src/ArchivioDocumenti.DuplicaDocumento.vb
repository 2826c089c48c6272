Imports ObveVik.VariabiliGlobali
Imports ObveVik.ModSQL_TabDocumentoDettaglio

Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds PDFs for every selected grid row in one call to AperturaForm.visRegDocPDF_Multiplo.
    ''' The document type is taken from cmbTipoDoc, not from the rows. Each type decides whether
    ''' prices are shown with VAT (baritvm) and which extra arguments are passed. When
    ''' bitInviaEmailDOpoPDF is True, the callee is also told to mail the result using
    ''' _DSElencoDocInvioMultiplo.
    ''' </summary>
    Private Sub Crea_PDF_Multipli(bitInviaEmailDOpoPDF As Boolean, _DSElencoDocInvioMultiplo As DataSet)
        ' Cleared first because Collection.Add appends; without this, IDs from an earlier run
        ' would be exported again.
        CollectionDocSelect.Clear()
        ' An empty grid is rejected here, before CurrentRow is read on the next lines, since
        ' CurrentRow would be Nothing.
        If dgElenco.RowCount = 0 Then
            MessageBox.Show("Nessun Documento selezionato! " & vbCrLf &
                            "Impossibile creare il file pdf!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim baritvm As Boolean
        Dim intindexRiga As Integer = dgElenco.CurrentRow.Index
        ' The current row's ID goes to the callee as the single document ID, alongside the whole
        ' selection.
        intIDDoc = dgElenco("IDDocumento", intindexRiga).Value

        ' With no document type chosen the method stops silently, and the collection stays empty.
        If Len2(cmbTipoDoc.Text) = 0 Then
            Exit Sub
        End If

        ' SelectedValue is converted implicitly to Integer. It picks the branch below, for example
        ' 6 for the quote branch.
        Dim intTipoDoc As Integer = cmbTipoDoc.SelectedValue
        Dim Py, Px As Integer

        Px = btnReportPdf.Location.X
        Py = panelPulsanti.Location.Y + btnReportPdf.Height
        Dim intIDDocMultipli As Integer

        ' Every selected row contributes its IDDocumento. A DBNull ID makes CInt throw, and no
        ' handler in this method catches it.
        For Each row As DataGridViewRow In dgElenco.SelectedRows
            intIDDocMultipli = CInt(row.Cells("IDDocumento").Value)
            CollectionDocSelect.Add(intIDDocMultipli)
        Next

        ' Holds the same Collection object, not a copy, so later changes to CollectionDocSelect
        ' are visible through it.
        Dim CollDoc_DaInviare As Object = CollectionDocSelect

        ' The Boolean setting is passed on as 1 or 0 because the callee takes an Integer.
        Dim bitDataProdLottoUgualeADataDoc As Integer = If(_DataProdLottoUgualeADataDoc() = True, 1, 0)


        Dim bitPresenzaMail As Boolean

        ' The mail flag only tests whether a customer ID is filled in; it never checks for an
        ' address. The ID box is filled by the customer lookup and emptied by Backspace in the
        ' name box.
        If Len2(txtIDAnagr.Text) = 0 Then
            bitPresenzaMail = False
        Else
            bitPresenzaMail = True
        End If

        ' For types 1 and 14, baritvm keeps its default False because nothing assigns it. Types 4
        ' and 5 set False explicitly, and the other handled types read their own price setting.
        ' Type codes with an empty branch, and codes not listed, produce no PDF and no message.
        Select Case intTipoDoc
            Case 1, 14 '1: Fatture Accompagnatorie - 14 Scontrino fiscale
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
            Case 2 '"Fatture Riepilogative " rem utilizzata per visulizzare doc, ma non si salda ora è da saldare una prox fattura
                baritvm = _MostraPrzIvatiInFattureV()
                Dim strCodDoc As String
                ' Only type 2 passes a document code, taken from the current row. A DBNull code
                ' becomes an empty string through ToString.
                strCodDoc = dgElenco("CodDocumento", intindexRiga).Value.ToString
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, strCodDoc, "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
            Case 3 '"Fatture Accompagnatorie di Acquisto"

            Case 7 '"Fatture proforma"
                baritvm = _MostraPrzIvatiInFattProforma()
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
            Case 8 '"DOC. VENDITA AL BANCO"

            Case 10

            Case 12 '"Note di credito a cliente"
                baritvm = _MostraPrzIvatiInNC()
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
            Case 11 'resa 

            Case 15 'Fatture Accompagnatorie 

            Case 4
                baritvm = False
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
            Case 5
                baritvm = False
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)

            Case 6 'preventivo
                baritvm = _MostraPrzIvatiInPREV()
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)

            Case 9 'Ricevuta fiscale
                baritvm = _MostraPrzIvatiInRicFisc()
                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)

            Case 13

            Case 16 ' buono di lavoro sk o rapportino di intervento
                baritvm = _MostraPrzIvatiInSkInterv()

                AperturaForm.visRegDocPDF_Multiplo(Me, intTipoDoc, intIDDoc, "", "", "", baritvm, CollDoc_DaInviare, bitDataProdLottoUgualeADataDoc, bitInviaEmailDOpoPDF, _DSElencoDocInvioMultiplo, bitPresenzaMail)
        End Select

    End Sub

    Private Sub opzSaldateENonSaldate_Click(sender As Object, e As EventArgs) Handles opzSaldateENonSaldate.Click
        ' The three payment-state handlers mirror each other: the clicked option gets the
        ' highlight colours and the other two are reset. A new option has to be added to all
        ' three, or two could stay highlighted at once.
        opzSaldateENonSaldate.BackColor = Color.FromArgb(44, 149, 207)
        opzSaldateENonSaldate.ForeColor = Color.White

        opzSaldate.BackColor = Color.Transparent
        opzSaldate.ForeColor = Color.Black

        opzDaSaldare.BackColor = Color.Transparent
        opzDaSaldare.ForeColor = Color.Black
        ' Every option click re-runs the filter, even if that option was already chosen.
        FiltraRecord()
    End Sub

    Private Sub opzSaldate_Click(sender As Object, e As EventArgs) Handles opzSaldate.Click
        opzSaldateENonSaldate.BackColor = Color.Transparent
        opzSaldateENonSaldate.ForeColor = Color.Black

        opzSaldate.BackColor = Color.FromArgb(44, 149, 207)
        opzSaldate.ForeColor = Color.White

        opzDaSaldare.BackColor = Color.Transparent
        opzDaSaldare.ForeColor = Color.Black
        FiltraRecord()
    End Sub

    Private Sub opzDaSaldare_Click(sender As Object, e As EventArgs) Handles opzDaSaldare.Click
        opzSaldateENonSaldate.BackColor = Color.Transparent
        opzSaldateENonSaldate.ForeColor = Color.Black

        opzSaldate.BackColor = Color.Transparent
        opzSaldate.ForeColor = Color.Black

        opzDaSaldare.BackColor = Color.FromArgb(44, 149, 207)
        opzDaSaldare.ForeColor = Color.White
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Opens the cost-centre editor, reloads the list, then restores either the previous choice or
    ''' the item picked in the dialog.
    ''' </summary>
    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click
        Try
            ' Reset before the dialog so that a value left over from an earlier dialog is not
            ' taken as this dialog's pick. After the dialog, 0 means nothing was chosen.
            intElementoSel = 0
            Dim frm As New DlgCentriDiCosto
            frm.Owner = Me
            frm.ShowDialog()

            ' The displayed text is saved before PopolaCentroDiCosto rebinds the DataSource,
            ' because rebinding can change what the combo shows.
            Dim strCacheIDCentriCosto As String = cmbCentriDiCosto.Text
            PopolaCentroDiCosto()
            ' For an Integer, Nothing equals 0, so both tests check the same thing.
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strCacheIDCentriCosto) = 0 Then
                    cmbCentriDiCosto.Text = Nothing
                Else
                    cmbCentriDiCosto.Text = strCacheIDCentriCosto
                End If
            Else
                ' Setting SelectedValue selects the row whose ID matches. A change of selection
                ' raises SelectedIndexChanged, which re-filters the grid.
                cmbCentriDiCosto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads only TabRifCodici rows whose Oggetto is 'CentriCosto'. Descrizione is shown, and ID is
    ''' the value that the dialog result is matched against.
    ''' </summary>
    Public Sub PopolaCentroDiCosto()
        Dim strSQL As String = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"
        Dim DSDati As DataSet = cl._DataSet(strSQL, "TabRifCodici")
        cmbCentriDiCosto.DataSource = DSDati.Tables("TabRifCodici")
        cmbCentriDiCosto.DisplayMember = "Descrizione"
        cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        cmbCentriDiCosto.Text = Nothing
    End Sub

    ''' <summary>
    ''' Any change of index re-filters the grid, including changes made by code rather than by the
    ''' user.
    ''' </summary>
    Private Sub cmbCentriDiCosto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCentriDiCosto.SelectedIndexChanged
        FiltraRecord()
    End Sub

    Private Sub lblTotImponibile_MouseHover(sender As Object, e As EventArgs)
        ' One ToolTip1 serves all three total labels, and ToolTipTitle belongs to the ToolTip
        ' rather than to each control. The title must therefore be set on every hover, before
        ' SetToolTip.
        ToolTip1.ToolTipTitle = "Totale Imponibile"
        ToolTip1.SetToolTip(lblTotImponibile, lblTotImponibile.Text)
    End Sub

    Private Sub lblTotIVA_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.ToolTipTitle = "Totale Iva"
        ToolTip1.SetToolTip(lblTotIVA, lblTotIVA.Text)
    End Sub

    Private Sub lblTotaleFatt_MouseHover(sender As Object, e As EventArgs)
        ToolTip1.ToolTipTitle = "Totale Ivato"
        ToolTip1.SetToolTip(lblTotaleFatt, lblTotaleFatt.Text)
    End Sub

    ''' <summary>
    ''' Lets the user pick a sales station for the filter. The station text is saved first, so
    ''' cancelling the dialog leaves the box unchanged.
    ''' </summary>
    Private Sub btnApriElCasse_Click(sender As Object, e As EventArgs) Handles btnApriElCasse.Click
        Try
            intElementoSel = 0

            Dim _postazione As String = Trim(txtPostazioneVendita.Text)

            Dim frm As New frmElencoCASSE
            frm.Owner = Me
            frm.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                txtPostazioneVendita.Text = _postazione
            Else
                ' The station is loaded by the ID chosen in the dialog. If several rows come back,
                ' the last row's Postazione wins; if none come back, the box keeps its current
                ' text.
                Dim DSDati As DataSet = SQL_DSTabElencoCasse(intElementoSel)

                For i As Integer = 0 To DSDati.Tables(0).Rows.Count - 1
                    txtPostazioneVendita.Text = DSDati.Tables(0).Rows(i).Item("Postazione")
                Next
                DSDati = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filtering is called directly here because SelectionChangeCommitted only fires for user
    ''' choices, not when code clears the text.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelCausale.LinkClicked
        cmbCausale.Text = Nothing
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is used instead of SelectedIndexChanged, so binding the list in
    ''' PopolaCmbCausale does not start a filter run.
    ''' </summary>
    Private Sub cmbCausale_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbCausale.SelectionChangeCommitted
        FiltraRecord()
    End Sub

    Public Sub PopolaCmbCausale()
        Dim dstCausaliT As DataSet = SQL_DSTabCausaleTrasporto(Nothing)
        ' The table is looked up by the name "TabCausaleTrasporto", so the DataSet returned must
        ' contain a table with exactly that name.
        cmbCausale.DataSource = dstCausaliT.Tables("TabCausaleTrasporto")
        cmbCausale.DisplayMember = "CausaleTrasporto"
        cmbCausale.ValueMember = "IDCausale"
    End Sub

    ''' <summary>
    ''' Duplicates the document in the current row. Only CodDocumento is checked for DBNull; a
    ''' DBNull ID, customer or type throws, and the handler only resets the cursor and closes the
    ''' wait window.
    ''' </summary>
    Private Sub btnDuplica_Click(sender As Object, e As EventArgs) Handles btnDuplica.Click
        Try
            If dgElenco.RowCount = 0 Then Exit Sub

            Dim intIndColonna As Integer = dgElenco.CurrentCell.ColumnIndex
            Dim intIndRiga As Integer = dgElenco.CurrentRow.Index
            intIDDoc = dgElenco("IDDocumento", intIndRiga).Value

            Dim intIDanag As Integer = dgElenco("IDAnagrafica", intIndRiga).Value
            Dim intTipoDoc As Integer = dgElenco("TipoDocumento", intIndRiga).Value
            Dim strCodDoc As String

            If Not IsDBNull(dgElenco("CodDocumento", intIndRiga).Value) Then
                strCodDoc = dgElenco("CodDocumento", intIndRiga).Value
            Else
                strCodDoc = ""
            End If

            ' This form is passed as owner of the editor that will hold the copy.
            DuplicaDocumentoDiVendita(Me, intIDDoc, intIDanag, intTipoDoc, strCodDoc)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Attendere.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new document pre-filled from an existing one. The privilege check runs first,
    ''' using the source type. Most branches follow the same order: choose the type, start a new
    ''' document, load the customer or supplier, copy transport data, insert the source's detail
    ''' rows, copy shipping data, and only then call ShowDialog. ShowDialog blocks until the copy is
    ''' closed, so everything must be loaded before it. Types 3, 13 and the touch path instead load
    ''' the whole source and then turn it into a new document.
    ''' </summary>
    Public Sub DuplicaDocumentoDiVendita(frm As Form, intIDDoc As Integer, intIDAnagrafica As Integer, intIDTipoDoc As Integer, strCodiceDoc As String)
        If AperturaForm.VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = False Then Exit Sub
        Select Case intIDTipoDoc
            ' These types call SelezionaTipoDoc with Nothing as the code. Types 2, 6 and 7 below
            ' pass strCodiceDoc instead.
            Case 1, 4, 5, 12, 14 '1:Fatture Accompagnatorie 4:Nota di Credito 5: ordini cliente
                Dim frmNew As New Form_Documenti
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.SelezionaTipoDoc(intIDTipoDoc, Nothing)
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiCliente(intIDAnagrafica)
                frmNew.CaricaDatiInskTrasporto(intIDDoc)

                ' Detail rows are read by the source document's ID and then inserted into the new
                ' form. The alignment flag is True on every duplicate path.
                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                frmNew.DuplicaDatiSpedizione(intIDDoc)

                frmNew.ShowDialog()
            Case 2, 6, 7 '2  Fatture Riepilogative 6: preventivo 7: proforma
                Dim frmNew As New Form_Documenti
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiCliente(intIDAnagrafica)
                frmNew.CaricaDatiInskTrasporto(intIDDoc)
                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                frmNew.DuplicaDatiSpedizione(intIDDoc)

                frmNew.ShowDialog()

            Case 8  'documento al banco
                ' The setting "chkModalitàTouch" decides whether a counter sale is copied in the
                ' touch screen or in the standard document form.
                Dim ViaVeloce As Boolean = _VisStatoCheckBox("chkModalitàTouch", "")

                If ViaVeloce = True Then '
                    Dim frmNew As New VBTouch_Screen()
                    frmNew.Owner = frm
                    frmNew.Registra = True
                    frmNew.ValorizzaNumCol()
                    frmNew.Inizializza(intIDTipoDoc)

                    frmNew.PulisciCampi()
                    ' The source document is loaded first, and NuovoDocumentoDuplicato then makes
                    ' it a new document. Reversing the two calls would leave nothing to copy.
                    frmNew.SQLVIsualizzaDocumento(intIDDoc)
                    frmNew.NuovoDocumentoDuplicato()
                    frmNew.Text = My.Application.Info.Title() &
                                            " - Documento di Vendita al Banco" &
                                            " - Anno:" & Convert.ToInt32(DataNow.Year)
                    frmNew.ShowDialog()
                Else
                    Dim frmNew As New Form_Documenti
                    frmNew.Owner = frm
                    frmNew.Registra = True
                    frmNew.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
                    frmNew.NuovoDocumento()
                    frmNew.txtIDDoc.Text = intIDDoc
                    frmNew.FiltraDatiCliente(intIDAnagrafica)
                    frmNew.CaricaDatiInskTrasporto(intIDDoc)
                    Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                    Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                    frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                    frmNew.DuplicaDatiSpedizione(intIDDoc)
                    frmNew.ShowDialog()
                End If
            ' Types 10 and 15 use the warehouse-load form. The type is set as a property before
            ' the parameterless SelezionaTipoDoc, a supplier is loaded instead of a customer, and
            ' no shipping data is copied.
            Case 10
                Dim frmNew As New Form_FattCaricoMagazzino
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.intTipoDocumento = intIDTipoDoc
                frmNew.SelezionaTipoDoc()
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiFornitore(intIDAnagrafica)
                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)

                frmNew.ShowDialog()
            Case 15 'Fatture Accompagnatorie di Acquisto 
                Dim frmNew As New Form_FattCaricoMagazzino
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.intTipoDocumento = intIDTipoDoc
                frmNew.SelezionaTipoDoc()
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiFornitore(intIDAnagrafica)
                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)

                frmNew.ShowDialog()
            Case 11 ' DDT Fornitore
                Dim frmNew As New Form_DDTFornitori
                ' This writes the shared field, so the value 11 remains after the dialog closes.
                ' The privilege check is then repeated with that value.
                intTipoDocumento = 11
                If AperturaForm.VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = False Then Exit Sub
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.TipoDoc(intTipoDocumento)
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiFornitore(intIDAnagrafica)
                frmNew.Text = My.Application.Info.Title() &
                                         " - Registraz. D.D.T. di acquisto da Fornitore" &
                                         " - Anno:" & Convert.ToInt32(DataNow.Year)

                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                frmNew.DuplicaDatiSpedizione(intIDDoc)

                frmNew.ShowDialog()

            Case 3 'Fatture acquisto 
                Dim frmNew As New Form_RegFatture
                ' Purchase invoices and supplier credit notes (13) are loaded whole with the True
                ' flag, then converted into a new document. The supplier is loaded after that.
                intTipoDocumento = 3
                If AperturaForm.VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = False Then Exit Sub
                frmNew.Owner = frm
                frmNew.TipoDoc(intTipoDocumento)
                frmNew.PopolaComboBox()
                frmNew.PulisciCampi()
                frmNew.SQLVIsualizzaDocumento(intIDDoc, True)
                frmNew.NuovoDocumentoDuplicato()
                frmNew.FiltraDatiFornitore(intIDAnagrafica)
                frmNew.ShowDialog()
            Case 13
                intTipoDocumento = 13
                If AperturaForm.VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = False Then Exit Sub
                Dim frm2 As New Form_RegNCreditoForn
                frm2.Owner = frm
                frm2.TipoDoc(intTipoDocumento)
                frm2.PopolaComboBox()
                frm2.PulisciCampi()
                frm2.VIsualizzaDocumento(intIDDoc, True)
                frm2.NuovoDocumentoDuplicato()
                frm2.FiltraDatiFornitore(intIDAnagrafica)
                frm2.ShowDialog()
            Case 17
                ' Type 17 opens the same form as type 11 and checks the privilege as 11. The
                ' detail insert still receives the original 17.
                intTipoDocumento = 11 'Document reso da cliente / ddt ricevuto segue stesso form ddt fornitore
                If AperturaForm.VerificaPrivilegiAperturaDocVendita(intTipoDocumento) = False Then Exit Sub
                Dim frmNew As New Form_DDTFornitori
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.TipoDoc(intTipoDocumento)
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiFornitore(intIDAnagrafica)
                frmNew.Text = My.Application.Info.Title() &
                                      " - Registraz. Doc. Reso da Cliente / D.D.T. Ricevuto" &
                                      " - Anno:" & Convert.ToInt32(DataNow.Year)

                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                frmNew.ShowDialog()
            Case 16 'buono di lavoro sk o rapportino di intervento
                ' Type 16 uses the work-sheet form and only has the privilege check made at the
                ' top of the method.
                intTipoDocumento = 16
                Dim frmNew As New FormSkIntervento
                frmNew.Owner = frm
                frmNew.Registra = True
                frmNew.SelezionaTipoDoc(intTipoDocumento)
                frmNew.NuovoDocumento()
                frmNew.FiltraDatiCliente(intIDAnagrafica)
                frmNew.CaricaDatiInskTrasporto(intIDDoc)

                Dim dstDettagli As DataSet = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "IDRiga")
                Dim bittotalmenteAllineato As Boolean = True 'maggiormente in caso di duplicazione documento
                frmNew.SQL_InsDettagliDocIncluso(dstDettagli, intIDDoc, intIDTipoDoc, "", bittotalmenteAllineato)
                frmNew.DuplicaDatiSpedizione(intIDDoc)
                frmNew.ShowDialog()
            ' Type 9, like any code not listed, returns without opening a form.
            Case 9

        End Select

    End Sub


    ''' <summary>
    ''' Only works in web mode and with an Internet connection. Otherwise it shows a message or does
    ''' nothing, and no form opens.
    ''' </summary>
    Private Sub btnTabNumerazione_Click(sender As Object, e As EventArgs) Handles btnTabNumerazione.Click
        If bitModalitàWeb = False Then Exit Sub
        If Not ConnessioneInternet() Then
            MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim frm As New frmTabNumWeb
        frm.Owner = Me
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Marks the selected documents, and the articles in their rows, to be sent again between
    ''' branches.
    ''' </summary>
    Private Sub BntReimpostaPerSincronizzazione_Click(sender As Object, e As EventArgs) Handles BntReimpostaPerSincronizzazione.Click
        Dim strCodSedeUtilizzataDaUtente As String = Trim(_IdentificativoCASSA())

        ' Both values are trimmed before comparing. A workstation ID "CASSA1" matches a filter of
        ' " CASSA1 ", but an empty or different station box refuses the operation.
        If strCodSedeUtilizzataDaUtente <> Trim(txtPostazioneVendita.Text) Then
            MessageBox.Show("E' possibile risincronizzare sono i documenti effettuati nelle propria sede", "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If dgElenco.RowCount = 0 Then Exit Sub

        Try
            Dim intNumRighe As Integer = 0
            Dim intIDDoc, intIDArt As Integer
            Dim strMsg As String
            intNumRighe = dgElenco.SelectedRows.Count

            ' The number of selected rows only changes the wording of the confirmation.
            If intNumRighe = 1 Then
                strMsg = "Reimpostare il documento corrente in modo da renderlo disponibile per la sincronizzazione?"
            Else
                strMsg = "Reimpostare per la sincronizzazione tra sedi le " & intNumRighe & " voci selezionate?"
            End If

            If MessageBox.Show(strMsg, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
                                    Windows.Forms.DialogResult.Yes Then
                Dim intTotOperazioneSelez As Integer = 0
                Me.Cursor = Cursors.WaitCursor
                Attendere.Show()

                ' Each document is reset to not sent with operation MOD. Then every article in its
                ' rows with a non-null, non-zero IDarticolo gets the same reset, so the articles
                ' travel with the document. An article in several rows or documents is simply
                ' updated again with the same values.
                For Each row As DataGridViewRow In dgElenco.SelectedRows
                    intIDDoc = CInt(row.Cells("IDDocumento").Value)
                    cl.UpdateQuery("UPDATE TabDocumenti SET [StatoInvioSuWeb] = 'False', TipoOperazione = 'MOD' WHERE IDDocumento ='" & intIDDoc & "'")
                    Dim dstDocDettagli As DataSet = cl._DataSet("SELECT IDarticolo FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' And (IDarticolo IS NOT NULL) AND (IDarticolo <> 0)", "TabDocumenti")


                    For j As Integer = 0 To dstDocDettagli.Tables(0).Rows.Count - 1
                        intIDArt = dstDocDettagli.Tables(0).Rows(j).Item("IDarticolo")
                        cl.UpdateQuery("UPDATE ARTICOLI SET [StatoInvioSuWeb] = 'False', TipoOperazione = 'MOD' WHERE IDarticolo ='" & intIDArt & "'")
                    Next

                    intTotOperazioneSelez += 1
                Next

                ' The wait cursor and window are cleared here on success and in the Catch on
                ' failure; a failure shows the error message.
                Me.Cursor = Cursors.Default
                Attendere.Close()
                MessageBox.Show("Operazione conclusa!")
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the purchase-invoice menu just below the filter panel, offset by the panel width. The
    ''' DDT item is hidden when the shared intTipoDocumento is 11.
    ''' </summary>
    Private Sub btnGeneraFattAcq_Click(sender As Object, e As EventArgs) Handles btnGeneraFattAcq.Click
        Dim Px, Py As Integer
        Px = FlowPanelFiltri.Width + btnGeneraFattAcq.Location.X
        Py = FlowPanelFiltri.Location.Y + btnGeneraFattAcq.Height

        If intTipoDocumento = 11 Then
            ToolStripMenuFattDDtAcquisto.Visible = False
        Else
            ToolStripMenuFattDDtAcquisto.Visible = True
        End If
        ContextMenuTipoFattacquisto.Show(Me, Px, Py)
    End Sub

    Private Sub txtCercaXNominativo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativo.KeyDown
        Select Case e.KeyCode
            ' Backspace clears the whole customer filter, both name and ID, instead of deleting
            ' one character, and re-filters. This also empties the ID that the PDF code tests for
            ' mail.
            Case Keys.Back
                txtCercaXNominativo.Text = Nothing
                txtIDAnagr.Text = Nothing
                FiltraRecord()
        End Select
    End Sub

    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCercaXNominativo.KeyPress
        ' Any other character except Backspace (8) and Space (32) opens the customer search,
        ' seeded with that character.
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            ApriDLgRicerca(e.KeyChar)
        End If

    End Sub


    Private Sub txtCercaXNominativo_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXNominativo.GotFocus
        YellowColor(txtCercaXNominativo)
    End Sub

    Private Sub txtCercaXNominativo_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXNominativo.LostFocus
        WhiteColor(txtCercaXNominativo)
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    Public Sub ApriDLgRicerca(strCarattere As String)
        ' Stops a second search window from opening while one is already showing. intElementoSel
        ' is reset before a new search.
        If VerificaFormAperto("dlgAnagrafica") = True Then Exit Sub
        intElementoSel = 0
        VisualizzaFormDlgAnagrafica(strCarattere)
    End Sub

    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)
        Dim frm As New dlgAnagrafica()
        ' The typed character is put into the search box with the caret after it, so that further
        ' typing appends to it. From the button, Nothing gives an empty box.
        frm.txtCercaXRagSociale.Text = strCarattere
        frm.txtCercaXRagSociale.SelectionStart = frm.txtCercaXRagSociale.Text.Length

        Dim strPosX As String = Recuperacoordinate_Oggetto(txtCercaXNominativo, "X")
        Dim strPosY As String = Recuperacoordinate_Oggetto(txtCercaXNominativo, "Y")
        Dim intWidth As Integer = txtCercaXNominativo.Width
        ' The dialog is as wide as the name box and 300 high, placed at the box's coordinates.
        ' Those are strings and are converted implicitly to Integer by New Point.
        frm.ClientSize = New Size(intWidth, 300)
        frm.Owner = Me
        frm.Location = New Point(strPosX, strPosY)
        ' The shared intTipoDocumento is passed to the lookup. Show is modeless, so this method
        ' returns at once and does not wait for a choice.
        frm.Visualizza(Me, intTipoDocumento, 1, "Rag Sociale")
        frm.Show()
    End Sub

End Class
