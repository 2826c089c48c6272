Imports System.Math
Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits Form

    ''' <summary>
    ''' Resets the form for a new document. It sets insert mode (Registra = True, which
    ''' EliminaDocIncluso later checks), empties the article collection and fields, and dates the
    ''' document today. It then picks a numbering series and asks SQL_NuovoNumeroDoc for the next
    ''' number. That number is scoped by year, series and document type. Last, it may add the
    ''' default expense for this document type.
    ''' </summary>
    Public Sub NuovoDocumento()
        Registra = True
        btnRegistra.Text = "Registra"
        CollectionArtInDoc.Clear()
        PulisciCampi()
        DataDocumento = DataNow.Date
        DataDoc.Text = DataDocumento
        ' The year is taken from the document date and feeds both the number lookup and the
        ' "/year" suffix, so it must be set before either is built.
        intAnnoDocumento = Convert.ToInt32(DataDocumento.Year)
        opzStampaSchedaTrasporto.Checked = False
        AbilitaDisabilitaSkrasporti()

        panStatoDoc.Visible = False

        ' When DocFattElettronica is nonzero, the series comes from the current company's
        ' NumFattPA parameter. The combo and the numbering button are then locked so the user
        ' can't pick another series. Otherwise the default series for intTipoDocumento is proposed
        ' and stays editable.
        If DocFattElettronica = 0 Then
            cmbNr2.Text = SQL_NumerazionePredef(intTipoDocumento)
        Else
            Dim NumFatt As String = cl.sqlScalar_str("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda= '" & intIDAziendaCorrente & "'")
            cmbNr2.Text = NumFatt
            cmbNr2.Enabled = False
            btnNumerazione.Visible = False
        End If

        Dim strNumDoc As String
        ' A blank series is passed as an empty string, so numbering runs in the unnamed series;
        ' any other text is trimmed first so padded combo text can't create a separate sequence.
        If Len2(cmbNr2.Text) = 0 Then
            strNumDoc = ""
        Else
            strNumDoc = Trim(cmbNr2.Text)
        End If

        txtNumDoc.Text = Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, strNumDoc, intTipoDocumento)

        ' Only the year is shown after the number; for a document year Y the box reads "/Y".
        txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))
        txtNomInModifica.Focus()

        Dim strSpesaNuovoDoc As String
        Dim strTIPO As String

        ' The default expense is a saved text setting named after the document type, e.g. type 3
        ' reads "lblSpesapredefinita3" for this form. An empty setting becomes 0 and no expense is
        ' added. Any other value is compared numerically with 0 and passed to CalcInserisciSpesa.
        strTIPO = intTipoDocumento
        If Len2(_VisStatoCampoTesto("lblSpesapredefinita" & strTIPO, Me.Name)) <> 0 Then
            strSpesaNuovoDoc = _VisStatoCampoTesto("lblSpesapredefinita" & strTIPO, Me.Name)
        Else
            strSpesaNuovoDoc = 0
        End If

        If strSpesaNuovoDoc <> 0 Then
            CalcInserisciSpesa(strSpesaNuovoDoc)
        End If

    End Sub

    ''' <summary>
    ''' Fills the second delivery address from a destination stored for the customer. A customer ID
    ''' is required. ApriDestinazioneMerce is expected to leave the chosen destination ID in
    ''' intElementoSel.
    ''' </summary>
    Private Sub LinkAltriIndirizzi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAltriIndirizzi.LinkClicked
        Dim DSDestMerce2 As DataSet

        If txtIDAnagrafica.Text = String.Empty Then
            MessageBoxAutoClose.Show("Selezionare o Registrare prima il cliente!", "attenzione")
            Return
        End If
        intIDCliente = Convert.ToUInt32(txtIDAnagrafica.Text)

        ' Cleared before the dialog opens, so closing it without a choice leaves 0 and the handler
        ' stops before querying.
        intElementoSel = 0

        AperturaForm.ApriDestinazioneMerce(intIDCliente)

        If intElementoSel = 0 Or intElementoSel = 0 Then
            Exit Sub
        End If

        ' The query filters on one destination ID. The loop overwrites the same fields for every
        ' row, so if several rows came back, the last one would win.
        DSDestMerce2 = SQL_DSDestinazioneMerce("WHERE IDDestinazione    = '" & intElementoSel & "'", "Order by SocietàCL2")


        For I As Integer = 0 To DSDestMerce2.Tables(0).Rows.Count - 1 Step +1
            txtRagSociale_D2.Text = DSDestMerce2.Tables(0).Rows(I)("SocietàCL2").ToString
            txtIndirizzo_D2.Text = DSDestMerce2.Tables(0).Rows(I)("Indirizzo2").ToString
            txtCittà_D2.Text = DSDestMerce2.Tables(0).Rows(I)("Città2").ToString
            txtProvincia_D2.Text = DSDestMerce2.Tables(0).Rows(I)("Provincia2").ToString
            txtCap_D2.Text = DSDestMerce2.Tables(0).Rows(I)("CAP2").ToString
            cmbNazione_D2.Text = DSDestMerce2.Tables(0).Rows(I)("Nazione2").ToString
        Next
    End Sub

    ''' <summary>
    ''' Copies the main recipient address (_D fields) into the second address (_D2 fields), trimmed.
    ''' Nothing happens while no customer ID is present.
    ''' </summary>
    Private Sub LinkUgualeAlDestinatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkUgualeAlDestinatario.LinkClicked
        If txtIDAnagrafica.Text <> String.Empty Then
            txtRagSociale_D2.Text = Trim(txtRagSoc_D.Text)
            txtIndirizzo_D2.Text = Trim(txtIndirizzo_D.Text)
            txtCittà_D2.Text = Trim(txtCittà_D.Text)
            txtProvincia_D2.Text = Trim(txtProvincia_D.Text)
            txtCap_D2.Text = Trim(txtCap_D.Text)
            cmbNazione_D2.Text = Trim(cmbNazione_D.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only the row count of DSLOttiSerialiRaggr's result is used: True when at least one grouped
    ''' lot/serial row exists for the article under these fixed filter arguments, False when the
    ''' first table is empty.
    ''' </summary>
    Function VerifcaEsistenzaLottiDisponibili(intIDArt As Integer) As Boolean
        Dim DSLOttiSerialiRaggr1 As DataSet

        DSLOttiSerialiRaggr1 = Mod_FunzioniSQL.DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, 1)
        If DSLOttiSerialiRaggr1.Tables(0).Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Adds a quantity of an article from a given warehouse to the details grid.
    ''' RilevaNumRigaArtIns returns 0 both for "found at row 0" and for "not found". So the article
    ''' and warehouse IDs of that row are compared again below. On a match the existing row is
    ''' merged, e.g. a row with quantity 2 plus 3 gives 5. Otherwise a new row is inserted through
    ''' InserisciArticoloInRiga.
    ''' </summary>
    Sub VerificaArticoloInDatagrid(intIDArt As Integer, qtaDaInserire As Single, intIDMag As Integer, ValintIDFornRif As Integer, ValstrFornRif As String)
        Dim blnInsValoriInCella As Boolean
        Dim intNumRigaArtIns As Integer
        Dim decQtaInd As Decimal
        Dim intIDArt2 As Integer = 0
        Dim intIDMag2 As Integer = 0
        Dim decPrzNetto4dec As Decimal
        Dim decPrzLordoIvato As Decimal
        Dim decSconto1 As Decimal
        Dim decSconto2 As Decimal
        Dim decSconto3 As Decimal

        ' The saved state of the "chkInsValoriInCella" checkbox on the selezionaArt form decides
        ' whether the article's stored insert defaults override the row's values during a merge.
        blnInsValoriInCella = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")

        ' The row's current prices and discounts are read before the match test. They are the
        ' values kept whenever an article default is null or zero.
        intNumRigaArtIns = RilevaNumRigaArtIns(intIDArt, intIDMag)
        intIDArt2 = dgDettagli.Item(nCol_IDarticolo, intNumRigaArtIns).Value
        intIDMag2 = dgDettagli.Item("colIDMagazzino", intNumRigaArtIns).Value
        decPrzNetto4dec = dgDettagli.Item(nCol_PrzUnit4dec, intNumRigaArtIns).Value
        decPrzLordoIvato = dgDettagli.Item(ncol_PrzIvaIncl, intNumRigaArtIns).Value

        decSconto1 = dgDettagli.Item(nCol_Sconto1, intNumRigaArtIns).Value
        decSconto2 = dgDettagli.Item(nCol_Sconto2, intNumRigaArtIns).Value
        decSconto3 = dgDettagli.Item(nCol_Sconto3, intNumRigaArtIns).Value

        If intIDArt = intIDArt2 And intIDMag = intIDMag2 Then
            decQtaInd = dgDettagli.Item(nCol_Quantità, intNumRigaArtIns).Value
            ' The existing quantity and the added one are summed after the existing value is
            ' converted to Single.
            decQtaInd = Convert.ToSingle(decQtaInd) + qtaDaInserire
            dgDettagli.Item(nCol_Quantità, intNumRigaArtIns).Value = decQtaInd

            ' The warehouse-discharge flag of the merged row is reset on every merge to match the
            ' current state of opzMovimentaMagazzinoSK.
            If opzMovimentaMagazzinoSK.Checked = True Then
                dgDettagli.Item(nCol_ScaricaMagazzino, intNumRigaArtIns).Value = True
            Else
                dgDettagli.Item(nCol_ScaricaMagazzino, intNumRigaArtIns).Value = False
            End If

            Dim sqlSe1 As String

            'se art già esistente
            Dim myReader As SqlDataReader

            ' The Col_Ins* variables hold column names selected next to the fixed article fields.
            ' Only those columns are read below. The reader is opened with CloseConnection, so the
            ' connection closes when the reader does.
            sqlSe1 = "SELECT IDTipologiaArticolo, CodiceArticolo,  Descrizione, UM, IDcategorie, Provvigione, IDContoAcquisti, IDContoVendita, " _
             & "IDAnagraficaFornitore, UltimoFornitore, PrezzoFornitore, PrezzoFornitoreIvato ,Sc1Forn, Sc2Forn, Sc3Forn, PrzAcqScontato, PrzAcqScontatoIvato  , " _
             & Col_InsQtà & ", " _
             & Col_InsPrzImp & ", " _
             & Col_InsPrzIvato & ", " _
             & Col_InsSc1 & ", " _
             & Col_InsSc2 & ", " _
             & Col_InsSc3 _
             & " FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"
            myReader = cl._command_for_SqlDataReader(sqlSe1).ExecuteReader(CommandBehavior.CloseConnection)

            While myReader.Read()

                ' Each stored default is used only when it is non-null and nonzero. A stored
                ' quantity default is added in place of the quantity passed in, so a row of 3 with
                ' a default of 10 gives 13, while a stored 0 or NULL keeps the summed quantity. The
                ' net price, the VAT-inclusive price and the three discounts are replaced.
                If blnInsValoriInCella = True Then
                    Dim decTmp As Decimal

                    If myReader.Item(Col_InsQtà) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsQtà)
                    End If
                    If decTmp <> 0 Then
                        decQtaInd = decQtaInd - qtaDaInserire + decTmp
                    End If

                    If myReader.Item(Col_InsPrzImp) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsPrzImp)
                    End If
                    If decTmp <> 0 Then
                        decPrzNetto4dec = decTmp
                    End If


                    If myReader.Item(Col_InsPrzIvato) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsPrzIvato)
                    End If
                    If decTmp <> 0 Then
                        decPrzLordoIvato = decTmp
                    End If

                    If myReader.Item(Col_InsSc1) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsSc1)
                    End If
                    If decTmp <> 0 Then
                        decSconto1 = decTmp
                    End If

                    If myReader.Item(Col_InsSc2) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsSc2)
                    End If
                    If decTmp <> 0 Then
                        decSconto2 = decTmp
                    End If

                    If myReader.Item(Col_InsSc3) Is DBNull.Value Then
                        decTmp = 0
                    Else
                        decTmp = myReader.Item(Col_InsSc3)
                    End If
                    If decTmp <> 0 Then
                        decSconto3 = decTmp
                    End If

                End If

                ' The quantity is written back as text. The net price goes to both the 4-decimal
                ' column and the VAT-excluded column, so those two columns hold the same value
                ' after a merge.
                dgDettagli.Item(nCol_Quantità, intNumRigaArtIns).Value = Convert.ToString(decQtaInd)
                dgDettagli.Item(nCol_PrzUnit4dec, intNumRigaArtIns).Value = decPrzNetto4dec
                dgDettagli.Item(nCol_PrzIvaEscl, intNumRigaArtIns).Value = decPrzNetto4dec
                dgDettagli.Item(ncol_PrzIvaIncl, intNumRigaArtIns).Value = decPrzLordoIvato

                dgDettagli.Item(nCol_Sconto1, intNumRigaArtIns).Value = decSconto1
                dgDettagli.Item(nCol_Sconto2, intNumRigaArtIns).Value = decSconto2
                dgDettagli.Item(nCol_Sconto3, intNumRigaArtIns).Value = decSconto3

            End While
            myReader.Close()

            ' The row is selected and then recalculated only after all cells are written, so
            ' CalcoliInDettagli works on the final quantity, prices and discounts.
            SelezionaRigaInserita(intNumRigaArtIns)
            CalcoliInDettagli(intNumRigaArtIns)

        Else
            ' When no line matches, a new line is built from the quantity, warehouse, article and
            ' supplier reference. All other optional values are left at Nothing or 0.
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Scans every grid row and keeps the last index whose article and warehouse IDs both match. It
    ''' returns 0 when nothing matches. No return type is declared, so callers receive the Integer
    ''' as Object.
    ''' </summary>
    Function RilevaNumRigaArtIns(intArt As Integer, intIDMag As Integer)
        Dim i As Integer, intNumRigaArtInDettagli As Integer = 0
        Dim intIDArt2 As Integer
        Dim intIDMag2 As Integer

        Do Until i = dgDettagli.RowCount
            intIDArt2 = Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, i).Value)
            intIDMag2 = Convert.ToInt32(dgDettagli.Item("colIDMagazzino", i).Value)
            If intArt = intIDArt2 And intIDMag = intIDMag2 Then
                intNumRigaArtInDettagli = i
            End If
            i = i + 1
        Loop
        Return intNumRigaArtInDettagli
    End Function

    ''' <summary>
    ''' Same scan as RilevaNumRigaArtIns, but the lot/serial text must match too. VB string equality
    ''' treats Nothing and an empty string as equal, so a row without a lot matches an empty search
    ''' value.
    ''' </summary>
    Function RilevaNumRigaArtSerialeLottoIns(intArt As Integer, intIDMag As Integer, strnumSerialeLotto As String)
        Dim i As Integer, intNumRigaArtInDettagli As Integer = 0
        Dim intIDArt2 As Integer
        Dim intIDMag2 As Integer
        Dim strnumSerialeLotto2 As String

        Do Until i = dgDettagli.RowCount

            intIDArt2 = Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, i).Value)
            intIDMag2 = Convert.ToInt32(dgDettagli.Item("colIDMagazzino", i).Value)
            strnumSerialeLotto2 = dgDettagli.Item(ncol_SerialeLotto, i).Value

            If intArt = intIDArt2 And intIDMag = intIDMag2 And strnumSerialeLotto = strnumSerialeLotto2 Then
                intNumRigaArtInDettagli = i
            End If
            i = i + 1
        Loop
        Return intNumRigaArtInDettagli

    End Function

    Private Sub TabPageDocInclusi_Click(sender As Object, e As EventArgs) Handles TabPageDocInclusi.Click

    End Sub

    ''' <summary>
    ''' Opens a print preview only for a saved document (ID not 0). It refuses when the stored
    ''' TotaleImponibile differs from the on-screen total, e.g. 100.00 stored against 120.00 shown.
    ''' Any exception during that check, such as non-numeric total text, is swallowed and the
    ''' preview goes ahead.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        Dim StampaDatiDoc1 As StampaDoc
        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        Dim intStampaArtPerDataProd As Integer
        Dim blnMostraPrzIVA As Boolean

        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Return
        End If

        Dim decTotDocOrig As Decimal = 0
        Dim decTotDocMod As Decimal = 0
        Dim strSQL As String

        Try
            strSQL = "Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
            decTotDocOrig = cl._sqlScalar_dec(strSQL)
            decTotDocMod = Convert.ToDecimal(txtTotImponibile.Text)
            If decTotDocOrig <> decTotDocMod Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Return
            End If
        Catch ex As Exception
        End Try

        Dim blnColCategoriaVisibile As Boolean = dgDettagli.Columns.Item("categoria").Visible

        ' The "by lot production date" option is passed to the printer as 1 or 0, and
        ' opzInsPrzIvato decides whether prices are shown VAT-inclusive.
        If opzDataProduzLotto.Checked = True Then
            intStampaArtPerDataProd = 1
        Else
            intStampaArtPerDataProd = 0
        End If

        blnMostraPrzIVA = opzInsPrzIvato.Checked

        StampaDatiDoc1 = New StampaDoc()
        StampaDatiDoc1.StampaDocumento(intIDDoc, "", blnMostraPrzIVA, intStampaArtPerDataProd, intTipoDocumento, Nothing, True, 0)
        StampaDatiDoc1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets the transport start to now. The time text is built as hour:minute:second without zero
    ''' padding, e.g. 9:5:7. It is then parsed into the DateTime strOra and converted back to text.
    ''' The box therefore shows the time in the current culture's time format.
    ''' </summary>
    Private Sub btnOraAttuale_Click(sender As Object, e As EventArgs) Handles btnOraAttuale.Click
        Dim strOra As DateTime
        dteInizioTrasporto.Value = Now
        strOra = CStr(Hour(CDate(TimeOfDay.ToString))) & ":" & CStr(Minute(CDate(TimeOfDay.ToString))) & ":" & CStr(Second(CDate(TimeOfDay.ToString)))
        txtOraTrasporto.Text = strOra
    End Sub

    ''' <summary>
    ''' Prints through the printer-choice dialog after the same saved-document and unchanged-total
    ''' checks as the preview. The document ID is also stored in the form-level intIDDocumento.
    ''' ApriSceltaStampante takes a Collection of document IDs; here it holds only this one.
    ''' </summary>
    Private Sub btnStampa_Click(sender As Object, e As EventArgs) Handles btnStampa.Click
        Dim NrDecNell As Integer
        Dim intStampaArtPerDataProd As Integer
        Dim blnMostraPrzIVA As Boolean

        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)

        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Return
        End If

        Dim decTotDocOrig As Decimal = 0
        Dim decTotDocMod As Decimal = 0
        Dim strSQL As String

        Try
            strSQL = "Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'"
            decTotDocOrig = cl._sqlScalar_dec(strSQL)
            decTotDocMod = Convert.ToDecimal(txtTotImponibile.Text)
            If decTotDocOrig <> decTotDocMod Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Return
            End If
        Catch ex As Exception
        End Try

        If opzDataProduzLotto.Checked = True Then
            intStampaArtPerDataProd = 1
        Else
            intStampaArtPerDataProd = 0
        End If

        intIDDocumento = intIDDoc
        blnMostraPrzIVA = opzInsPrzIvato.Checked


        'usando la collection
        Dim coll As New Collection
        coll.Add(intIDDocumento)

        AperturaForm.ApriSceltaStampante(Me, intTipoDocumento, coll, intStampaArtPerDataProd, "")

    End Sub

    ''' <summary>
    ''' GeneraCodFiscale leaves its result in Risposta. An empty fiscal-code box is filled directly.
    ''' An existing code is replaced only when the user answers Yes, and no result leaves the box
    ''' untouched.
    ''' </summary>
    Private Sub LinkRicavaCF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkRicavaCF.LinkClicked
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)

        If Risposta <> Nothing Then
            If Len2(txtCF_D.Text) = 0 Then
                txtCF_D.Text = Risposta
            Else
                If MessageBox.Show("Aggiornare il codice fiscale presente?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                    txtCF_D.Text = Risposta
                Else
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does nothing until a customer ID is present. It then lists that customer's documents that
    ''' can be included, with list type code 2.
    ''' </summary>
    Private Sub btnRifFattura_Click(sender As Object, e As EventArgs) Handles btnRifFattura.Click
        If Len2(txtIDAnagrafica.Text) = 0 Then
        Else
            AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 2)
        End If
    End Sub

    ''' <summary>
    ''' Deletion runs only when the clicked cell is in column 11 and that row's "Elimina" cell is
    ''' selected. Any error is shown to the user instead of propagating.
    ''' </summary>
    Private Sub dgDocInclusi_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDocInclusi.CellClick
        Dim rowIndex As Integer
        Dim colIndex As Integer
        Dim cell As DataGridViewCell

        Try
            If dgDocInclusi.Rows.Count = 0 Then
                Exit Sub
            End If

            cell = dgDocInclusi.CurrentCell
            colIndex = cell.ColumnIndex
            rowIndex = cell.RowIndex

            If colIndex = 11 AndAlso dgDocInclusi.Rows(rowIndex).Cells("Elimina").Selected = True Then
                EliminaDocIncluso()
            Else
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnEscludiSelezionato_Click(sender As Object, e As EventArgs) Handles btnEscludiSelezionato.Click
        EliminaDocIncluso()
    End Sub

    ''' <summary>
    ''' Excludes the current included document. Its row is removed from dgDocInclusi, and every
    ''' detail row carrying the same included-document ID and type is deleted. Totals and payments
    ''' are then recalculated. Both ID and type must match, because documents of different types can
    ''' share an ID.
    ''' </summary>
    Sub EliminaDocIncluso()
        Dim intRowSel As Integer
        Dim intRowEliminata As Integer

        Dim strIDDocIncl As Integer
        Dim i As Integer
        Dim intIDDocIncl As Integer
        Dim IntTipoDocIncl As Integer
        Dim intTipoDocInclRiga As Integer
        Dim intRowIndex As Integer
        Dim intRow2 As Integer

        Dim cell As DataGridViewCell
        If dgDocInclusi.Rows.Count = 0 Then
            Exit Sub
        End If

        cell = dgDocInclusi.CurrentCell
        intRowSel = cell.RowIndex

        ' Multi-select full-row mode lets the loop mark every matching line at once, so
        ' SelectedRows collects them all for removal. Row-header selection is restored afterwards.
        dgDettagli.MultiSelect = True
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Columns 1 and 2 are the included-document ID and type, the same columns FiltraDocInclusi
        ' fills.
        intIDDocIncl = dgDocInclusi.Item(1, intRowSel).Value
        IntTipoDocIncl = dgDocInclusi.Item(2, intRowSel).Value

        dgDocInclusi.Rows.RemoveAt(intRowSel)

        Do While i < dgDettagli.RowCount
            ' Despite its prefix, strIDDocIncl is an Integer and is compared numerically with the
            ' included-document ID.
            strIDDocIncl = dgDettagli.Item(nCol_IDDocIncluso, i).Value
            intTipoDocInclRiga = dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value
            If strIDDocIncl = intIDDocIncl And intTipoDocInclRiga = IntTipoDocIncl Then
                intRowIndex = dgDettagli.Item(nCol_IDRiga, i).RowIndex
                dgDettagli.Rows.Item(intRowIndex).Selected = True
            Else
                intRowIndex = dgDettagli.Item(nCol_IDRiga, i).RowIndex
                dgDettagli.Rows.Item(intRowIndex).Selected = False
            End If

            i = i + 1
        Loop

        For Each row As DataGridViewRow In dgDettagli.SelectedRows
            intRow2 = row.Index
            dgDettagli.Rows.RemoveAt(intRow2)
        Next

        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        ' Once no lines remain, the payment installments are cleared too, so the branch below only
        ' recalculates totals and balance.
        If dgDettagli.RowCount = 0 Then
            dgRatePagamenti.Rows.Clear()
        End If

        'i calcoli vengono fatti in base al subtotale di ogni articolo (calcolato in riga)
        If dgRatePagamenti.RowCount = 0 Then
            CalcoloTotali() 'qua lavora solo su  imponibile e totale
            RicalcolaSaldoPagamenti()
        Else
            ' With installments present, insert mode (Registra True) rebuilds them from the new
            ' total through InserisciRateInCollection. When editing an existing document, only the
            ' payment balance is recalculated.
            CalcoloTotali()
            If Registra = True Then
                InserisciRateInCollection(False, False)
            Else
                RicalcolaSaldoPagamenti()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each include menu first requires a selected customer through VerificaInserimentoNominativo.
    ''' It then opens the list of that customer's documents with its own list type code: 2 here, 7,
    ''' 6, 5 and 1 in the handlers below.
    ''' </summary>
    Private Sub MnuIncludiFattura_Click(sender As Object, e As EventArgs) Handles MnuIncludiFattura.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If

        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 2)
    End Sub

    Private Sub MnuIncludiFatturaProforma_Click(sender As Object, e As EventArgs) Handles MnuIncludiFatturaProforma.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If
        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 7)

    End Sub

    Private Sub MnuIncludiPrev_Click(sender As Object, e As EventArgs) Handles MnuIncludiPrev.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If
        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 6)

    End Sub

    Private Sub MnuIncludiOrdine_Click(sender As Object, e As EventArgs) Handles MnuIncludiOrdine.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If
        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 5)
    End Sub

    Private Sub MnuIncludiDDT_Click(sender As Object, e As EventArgs) Handles MnuIncludiDDT.Click
        If VerificaInserimentoNominativo() = False Then
            Exit Sub
        End If
        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 1)
    End Sub

    ''' <summary>
    ''' Unlike the other include handlers, no customer check is made here. The list opens with type
    ''' code 4 and whatever text the customer ID box holds.
    ''' </summary>
    Private Sub OrdiniAlFornitoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuIncludiOrdineAlFornitore.Click
        AperturaForm.ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 4)
    End Sub


    ''' <summary>
    ''' Rebuilds the included-documents grid from DSTabDocGenerati for the given host document.
    ''' Columns are laid out as: 1–2 included ID and type, 3 name, 4 description, 5 number, 6 date,
    ''' 7 customer ID, 8–9 host ID and type, 10 net amount to pay. Other methods read columns 1 and
    ''' 2 back by index, so this order must be kept.
    ''' </summary>
    Sub FiltraDocInclusi(intIDDoc As Integer, intTipoDoc As Integer)

        dgDocInclusi.Rows.Clear()

        Dim intIDDocIncl As Integer
        Dim intIDTipoDocIncl As Integer
        Dim intIDAnagrafica As Integer

        Dim strCausSoc As String
        Dim strDesDoc As String
        Dim strNrDoc As String

        Dim decTotNettoAPagare As Decimal

        Dim StrDataDoc As String

        Dim DSTabDocInclusi1 As DataSet


        DSTabDocInclusi1 = Mod_FunzioniSQL.DSTabDocGenerati(intIDDoc, intTipoDoc)

        For I As Integer = 0 To DSTabDocInclusi1.Tables(0).Rows.Count - 1 Step +1

            ' Column 0 is written as 0 for every row.
            Dim intColNumRow = 0
            strDesDoc = DSTabDocInclusi1.Tables(0).Rows(I).Item("DescrizioneDoc")
            strNrDoc = DSTabDocInclusi1.Tables(0).Rows(I).Item("Numerazione")
            StrDataDoc = DSTabDocInclusi1.Tables(0).Rows(I).Item("DataDocumento")

            ' These values are assigned straight from the DataRow, so each of these columns must
            ' be non-null for the conversion to succeed.
            intIDDocIncl = DSTabDocInclusi1.Tables(0).Rows(I).Item("IDDocIncluso")
            intIDTipoDocIncl = DSTabDocInclusi1.Tables(0).Rows(I).Item("IDTipoDocIncluso")
            strCausSoc = DSTabDocInclusi1.Tables(0).Rows(I).Item("RagSociale_Nominativo")
            intIDAnagrafica = DSTabDocInclusi1.Tables(0).Rows(I).Item("IDAnagrafica")
            decTotNettoAPagare = DSTabDocInclusi1.Tables(0).Rows(I).Item("NettoAPagare")

            Dim intNumAddRow As Integer
            intNumAddRow = 0

            intNumAddRow = dgDocInclusi.RowCount

            dgDocInclusi.Rows.Add()
            dgDocInclusi.Item(0, intNumAddRow).Value = intColNumRow
            dgDocInclusi.Item(1, intNumAddRow).Value = intIDDocIncl
            dgDocInclusi.Item(2, intNumAddRow).Value = intIDTipoDocIncl
            dgDocInclusi.Item(3, intNumAddRow).Value = strCausSoc
            dgDocInclusi.Item(4, intNumAddRow).Value = strDesDoc
            dgDocInclusi.Item(5, intNumAddRow).Value = strNrDoc
            dgDocInclusi.Item(6, intNumAddRow).Value = StrDataDoc
            dgDocInclusi.Item(7, intNumAddRow).Value = intIDAnagrafica
            dgDocInclusi.Item(8, intNumAddRow).Value = intIDDoc
            dgDocInclusi.Item(9, intNumAddRow).Value = intTipoDoc
            dgDocInclusi.Item(10, intNumAddRow).Value = decTotNettoAPagare

            intNumAddRow = intNumAddRow + 1
        Next I

    End Sub

    ''' <summary>
    ''' Runs two passes. The first reads this document's saved detail lines that have an article and
    ''' an included document. For included types 4 or 5, it calls AggiornaDettagliQtaInDocInclusi
    ''' with each line's quantity. The second pass goes over every included document listed in the
    ''' grid and writes its billing state. For types 4 or 5 it marks the document as fulfilled once
    ''' nothing remains to deliver.
    ''' </summary>
    Sub ScriviRifDocIncluso(intIDDoc As Integer, intIDTipoDoc As Integer)
        ' SI DIVIDONO DUE PROCEDURE
        'LA PRIMA E' UTILIZZATA PER LA AGGIORNAMENTO DELLACOLLECTION CONTENTENTE LE QTA DA CONSEGNARE
        'LA SECONDA E' UTILIZZATA PER LA CREAZIONE DEL VINCOLO DTRA DOCUMENTI INCLUSI e DOC GENERATO IN ORDINI (indicate con 4) E BF
        ' infne AGGIORNO STATO FATTURAZIONE

        Dim intIDDocIncluso As Integer
        Dim IntTipoDocIncluso As Integer
        Dim intIDDocumento As Integer = intIDDoc
        Dim intIDTipoDocumento As Integer = intIDTipoDoc
        Dim strDescrizioneDoc As String
        Dim intRow As Integer = 0
        Dim intIDDoc_RiferitoA As Integer
        Dim intTipoDoc_RiferitoA As Integer
        Dim intIDArt As Integer
        Dim qtaDaInseire As Single

        ' AGGIORNO colXNuoveQtaDaConsegnare PER TUTTI I DOCUMENTI SELEZIONATI PER LOAD FROM
        If dgDocInclusi.RowCount = 0 Then
            Exit Sub
        End If

        Dim DSTabDocInclID6 As DataSet
        Dim strFiltro As String
        ' The filter keeps only article lines that came from an included document. Free-text lines
        ' and lines entered directly are never passed to the quantity update.
        strFiltro = " WHERE IDDocumento = '" & intIDDoc & "'" & " AND IDArticolo <> 0 AND IDDocIncluso <> 0"

        DSTabDocInclID6 = SQL_DSTabDocumentoDettaglio(strFiltro, Nothing)

        For I As Integer = 0 To DSTabDocInclID6.Tables(0).Rows.Count - 1 Step +1

            intIDDocIncluso = DSTabDocInclID6.Tables(0).Rows(I)("IDDocIncluso")
            intIDArt = DSTabDocInclID6.Tables(0).Rows(I)("IDArticolo")
            qtaDaInseire = DSTabDocInclID6.Tables(0).Rows(I)("Quantità")

            IntTipoDocIncluso = DSTabDocInclID6.Tables(0).Rows(I)("IDTipoDocIncluso")
            If IntTipoDocIncluso = 4 Or IntTipoDocIncluso = 5 Then ' QUESTO ULITMO E' IL CASO DI QUO PER GLI ORDINI
                AggiornaDettagliQtaInDocInclusi(intIDDocIncluso, intIDArt, qtaDaInseire)
            End If

        Next

        Do Until intRow = dgDocInclusi.RowCount ' SECONDO GIRO, CI PIAZZO IL VINCOLO NEL DB
            intIDDocIncluso = dgDocInclusi.Item(1, intRow).Value
            IntTipoDocIncluso = dgDocInclusi.Item(2, intRow).Value
            ' The description written as billing state depends on how many host documents
            ' reference this included document (see ScriviStatoDocINcluso).
            strDescrizioneDoc = ScriviStatoDocINcluso(intIDDocIncluso, IntTipoDocIncluso)

            SQL_ReimpostaStatoEmissioneFattura(intIDDocIncluso, IntTipoDocIncluso, strDescrizioneDoc, intIDDocumento, intIDTipoDocumento)

            If IntTipoDocIncluso = 4 Or IntTipoDocIncluso = 5 Then
                ' The check is ≤ 0, so over-delivery also closes the document. For example, 10
                ' ordered with 10 delivered in total gives 0, and Evaso is set to True. This
                ' method only sets the flag and never clears it.
                If SQL_SommaQtaDaConsegnare(intIDDocIncluso) <= 0 Then
                    Dim strSQL As String
                    Dim cnQuery As SqlConnection
                    ' Each fulfilled document gets its own connection with a parameterised UPDATE,
                    ' opened and closed around that single statement.
                    cnQuery = New SqlConnection(strConnServer)
                    cnQuery.Open()
                    strSQL = "UPDATE TabDocumenti SET [Evaso] = 'True' WHERE IDDocumento = @IDDocumento"
                    Dim cmdQuery As SqlCommand = New SqlCommand(strSQL, cnQuery)
                    cmdQuery.Parameters.AddWithValue("@IDDocumento", intIDDocIncluso)
                    cmdQuery.ExecuteNonQuery()
                    cnQuery.Close()
                End If

            End If

            intRow = intRow + 1
        Loop

    End Sub


    ''' <summary>
    ''' Groups detail lines by host document and included document. The resulting row count is the
    ''' number of distinct host documents (ID and type) that include the given document. For
    ''' example, an order pulled into two work orders gives two rows and "più Documenti". One row or
    ''' none returns the current form-level strDescrizioneDocumento.
    ''' </summary>
    Function ScriviStatoDocINcluso(intIDDocIncluso As Integer, intIDTipoDocIncluso As Integer) As String
        Dim cnQuery As SqlConnection
        Dim strSQLQuery As String
        Dim cmdRead As SqlDataAdapter
        Dim dsRead As DataSet
        Dim strDescrizione_Doc As String

        cnQuery = New SqlConnection(strConnServer)
        strSQLQuery = "SELECT IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso" _
  & " FROM  TabDocumenti_Dettaglio GROUP BY IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso" _
       & " HAVING (IDDocIncluso = @IDDocIncluso) AND (IDTipoDocIncluso = @IDTipoDocIncluso)"

        cmdRead = New SqlDataAdapter(strSQLQuery, cnQuery)
        cmdRead.SelectCommand.Parameters.AddWithValue("@IDDocIncluso", intIDDocIncluso)
        cmdRead.SelectCommand.Parameters.AddWithValue("@IDTipoDocIncluso", intIDTipoDocIncluso)
        dsRead = New DataSet
        cnQuery.Open()
        cmdRead.Fill(dsRead, "TabDocumenti_Dettaglio")
        cnQuery.Close()

        If dsRead.Tables("TabDocumenti_Dettaglio").Rows.Count > 1 Then
            strDescrizione_Doc = "più Documenti"
        Else
            strDescrizione_Doc = strDescrizioneDocumento
        End If

        Return strDescrizione_Doc

    End Function


End Class
