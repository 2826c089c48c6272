Imports System.IO

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ' intercettazione celle datagrid


    ''' <summary>
    ''' Puts a serial or lot item into dgDettagli. It looks for a row with the same article, store
    ''' and serial/lot code, then either inserts a new row or, for typology 3, adds the quantity to
    ''' the existing row after the user confirms. Each completed path ends with selezionaDisplay,
    ''' except a refused typology-3 merge, which exits before it.
    ''' </summary>
    Public Sub VerificaArticoloSerialeLottoInDatagrid(intIDArt As Integer,
                                                  qtaDaInserire As Decimal,
                                                  intIDMag As Integer,
                                                  strNumSerialeLotto As String,
                                                  dataScadenzaLotto As Date?,
                                                  intIDTipologiaArt As Integer,
                                                  ByVal intIDTipo_Doc As Integer, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String,
                                                  dataProduzioneLotto As Date?)

        Try
            ' The lookup returns 0 both when nothing matches and when the first row matches. The
            ' index alone therefore cannot be trusted, so the bounds check and the field
            ' comparison below decide whether a real match exists.
            Dim Riga As Integer = RilevaNumRigaArtSerialeLottoIns(intIDArt,
                                                                intIDMag,
                                                                SafeText(strNumSerialeLotto).Trim)

            ' With an empty grid the lookup returns 0 and RowCount is 0. Since 0 >= 0, the item
            ' goes straight to a new row.
            If Riga < 0 OrElse Riga >= dgDettagli.RowCount Then

                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, False, 0,
                                    strNumSerialeLotto,
                                    dataScadenzaLotto, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, dataProduzioneLotto)

                selezionaDisplay()
                Exit Sub
            End If

            Dim IDArtRiga As Integer = DbInteger(dgDettagli(nCol_IDarticolo, Riga).Value)
            Dim IDMagRiga As Integer = DbInteger(dgDettagli("colIDMagazzino", Riga).Value)
            Dim strNumSerialeLottoRiga As String = SafeText(dgDettagli(ncol_SerialeLotto, Riga).Value).Trim

            ' The article, store and trimmed code are compared again against the chosen row,
            ' because row 0 also comes back when nothing matched. On a mismatch the Else branch
            ' inserts a new row.
            If intIDArt = IDArtRiga AndAlso intIDMag = IDMagRiga AndAlso SafeText(strNumSerialeLotto).Trim = strNumSerialeLottoRiga Then

                Dim intQta As Decimal = DbDecimal(dgDettagli(nCol_Quantità, Riga).Value)

                ' Typology 2 always gets its own row even when a matching row exists. Typology 3
                ' merges into the existing row. Any other typology changes nothing in the grid
                ' here, and only selezionaDisplay runs.
                If intIDTipologiaArt = 2 Then

                    InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, False, 0,
                                        strNumSerialeLotto,
                                       dataScadenzaLotto, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, dataProduzioneLotto)

                ElseIf intIDTipologiaArt = 3 Then
                    If MessageBox.Show("Seriali caricati più di una volta! " & vbCrLf &
                                            "Vuoi procedere comunque?",
                                            My.Application.Info.Title,
                                            MessageBoxButtons.YesNo,
                                            MessageBoxIcon.Question) = DialogResult.Yes Then

                        ' Example: an existing row with quantity 1 and qtaDaInserire 1 becomes
                        ' quantity 2 on the same row.
                        intQta += qtaDaInserire
                    Else
                        ' Declining leaves the grid unchanged and also skips the final
                        ' selezionaDisplay call.
                        Exit Sub
                    End If

                    'assegnazione valori
                    dgDettagli(nCol_Quantità, Riga).Value = intQta
                    dgDettagli(nCol_ScaricaMagazzino, Riga).Value = True
                    'assegna i valori calcolati
                    CalcoliInDettagli(Riga)

                    ' CalcoliInDettagli has already recalculated the row, so the selection and
                    ' InserisciRateInCollection both work with the new quantity and totals.
                    SelezionaRigaInserita(Riga)
                    'inserimento dati nelle rate 
                    InserisciRateInCollection()
                End If
            Else
                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, False, 0, strNumSerialeLotto,
                                       dataScadenzaLotto, 0, 0, Nothing, Nothing, ValintIDFornRif, ValstrFornRif, dataProduzioneLotto)
            End If

            selezionaDisplay()

        Catch ex As Exception
            ' Any exception from the lookup or the insertion is shown to the user, and the grid
            ' stays as far as the work had got.
            MessageBox.Show("Errore durante la verifica dell'articolo seriale/lotto nel dettaglio." & vbCrLf &
                        "Dettaglio errore: " & ex.Message,
                        "Errore seriale/lotto",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Scans every row and keeps the last one whose article, store and serial/lot code all match,
    ''' so with duplicate rows the highest index wins. When nothing matches it returns 0. The code
    ''' comparison is exact, and the grid value is not trimmed here, although callers pass a trimmed
    ''' code.
    ''' </summary>
    Public Function RilevaNumRigaArtSerialeLottoIns(ByVal intArt As Integer, ByVal intIDMag As Integer, ByVal strnumSerialeLotto As String)

        Dim RigaArt As Integer = 0

        For intXX As Integer = 0 To dgDettagli.RowCount - 1

            Dim IntValIDart As Integer = Convert.ToInt32(dgDettagli(nCol_IDarticolo, intXX).Value)
            Dim IntValIDMag As Integer = Convert.ToInt32(dgDettagli("colIDMagazzino", intXX).Value)
            Dim strValNumSerialeLotto As String = CStr(dgDettagli(ncol_SerialeLotto, intXX).Value)

            If intArt = IntValIDart And intIDMag = IntValIDMag And strnumSerialeLotto = strValNumSerialeLotto Then
                RigaArt = intXX
            End If
        Next

        Return RigaArt
    End Function

#Region "inserimento nazione e comuni"

    ''' <summary>
    ''' Chooses between two town pickers. When verEsistenzaDB returns False for dbComuni, the
    ''' Elenco_ComuniRegistrati dialog is used; otherwise the work goes to Procedura_su_dbComuni.
    ''' Both depend on the picker setting the shared intElementoSel, where 0 means nothing was
    ''' chosen.
    ''' </summary>
    Private Sub btnComuneD1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnComuneD1.Click
        If verEsistenzaDB("dbComuni") = False Then
            Try
                ' Reset before the dialog opens, so a selection left over from an earlier pick
                ' cannot be read as a new choice.
                intElementoSel = 0
                Dim strComune1 As String = Trim(txtCittà_D.Text)

                Elenco_ComuniRegistrati.ShowDialog()
                If intElementoSel = 0 _
                            Or intElementoSel = 0 Then
                    ' With no selection, the town text is put back as it was before the dialog.
                    txtCittà_D.Text = strComune1
                    Exit Sub
                Else
                    Dim dsComRes As DataSet
                    dsComRes = DSFiltraDatiComune("", intElementoSel)
                    'carico i dati scelti
                    For xx As Integer = 0 To dsComRes.Tables(0).Rows.Count - 1
                        txtCittà_D.Text = dsComRes.Tables(0).Rows(xx)("Comune")
                        txtCap_D.Text = dsComRes.Tables(0).Rows(xx)("CAP")
                        txtProvincia_D.Text = dsComRes.Tables(0).Rows(xx)("Sigla")
                    Next

                    ' On this path the country is always filled from ISO code IT.
                    cmbNazione_D.Text = SQL_RicavaStatoDaCodISO("IT")
                End If

            Catch ex As Exception
            End Try
        Else
            Procedura_su_dbComuni()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a town through FiltraElencoComuni2, then reads its CAP and province from
    ''' the table that belongs to the country in cmbNazione_D. Any exception is swallowed silently
    ''' and the fields keep whatever was written so far.
    ''' </summary>
    Public Sub Procedura_su_dbComuni()

        Dim CitExe As New Class_DbComuni

        Try
            intElementoSel = 0
            Dim strComune1 As String = Trim(txtCittà_D.Text)

            FiltraElencoComuni2(Me, strComune1, True)

            If intElementoSel = 0 _
                        Or intElementoSel = 0 Then
                txtCittà_D.Text = strComune1
                Exit Sub
            Else

                Dim strNomeTabellaCitta As String
                ' Len2 is used as a Boolean here, so any non-zero length counts as true. An empty
                ' country falls back to the table GEO_ITALIA. A country with no table gives an
                ' empty name, which stops the procedure with a message.
                If Len2(Trim(cmbNazione_D.Text)) Then
                    strNomeTabellaCitta = CitExe._ClNomeTabella(Trim(cmbNazione_D.Text))
                Else
                    strNomeTabellaCitta = "GEO_ITALIA"
                End If

                If strNomeTabellaCitta = "" Then
                    MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "Attenzione")
                    Exit Sub
                End If

                'cerco i dati relativi al comune
                Dim dsComRes As DataSet
                ' intElementoSel is read as the record id that the picker set.
                dsComRes = CitExe.DSFiltraDatiComune("", intElementoSel, strNomeTabellaCitta)
                'carico i dati scelti
                For xx As Integer = 0 To dsComRes.Tables(0).Rows.Count - 1
                    txtCittà_D.Text = dsComRes.Tables(0).Rows(xx)("Comune").ToString
                    txtCap_D.Text = dsComRes.Tables(0).Rows(xx)("CAP").ToString
                    txtProvincia_D.Text = dsComRes.Tables(0).Rows(xx)("SiglaProvincia").ToString
                Next

                ' After a pick from GEO_ITALIA for an empty country, the country field gets the
                ' description for ISO code IT; a country already chosen stays.
                Dim strNazione As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                If Len2(Trim(cmbNazione_D.Text)) = 0 Then cmbNazione_D.Text = strNazione
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens Elenco_ComuniRegistrati2 modally, owned by frm, preset with the typed town and the
    ''' table name for the country in cmbNazione_D. The choice comes back through the shared
    ''' intElementoSel, not through a return value. An empty country is passed to _ClNomeTabella as
    ''' it is, without the GEO_ITALIA fallback used by Procedura_su_dbComuni.
    ''' </summary>
    Public Sub FiltraElencoComuni2(frm As Form, strCOmune As String, _bitSkDestinatario As Boolean)


        Dim ccop As New Class_DbComuni

        'recupero il nome della Nazione dalla combo della Nazione
        Dim strValNazione As String = Trim(cmbNazione_D.Text)

        'ricerco il nome tabella corrispondente alla nazione scelta
        Dim strNomeTabella As String = ccop._ClNomeTabella(strValNazione)

        Dim frmElencoComuni As New Elenco_ComuniRegistrati2

        frmElencoComuni.Owner = frm
        frmElencoComuni._bitSkDestinatario = _bitSkDestinatario
        frmElencoComuni.Text = My.Application.Info.Title & " - " & "Elenco Comuni Registrati"

        'se ho passato in ingresso il nome del comune lo inserisco nel controllso txtCercaComune
        If Len2(strCOmune) Then
            frmElencoComuni.strCOmune = strCOmune
        End If
        frmElencoComuni._NomeTab = strNomeTabella
        ' ShowDialog blocks, so the Focus call below runs only after the dialog has closed.
        frmElencoComuni.ShowDialog()
        'posizionamento automatico nella casella di ricerca
        frmElencoComuni.txtCercaComune.Focus()
        frmElencoComuni.Dispose()
    End Sub

    ''' <summary>
    ''' AperturaForm.visStati shows the country list. A non-zero intElementoSel counts as a choice,
    ''' and the field is then filled with that country's description. Zero restores the text that
    ''' was there before.
    ''' </summary>
    Private Sub btnNazioneD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNazioneD.Click
        Try
            intElementoSel = 0
            Dim strNazion As String = Trim(cmbNazione_D.Text)

            AperturaForm.visStati()

            If intElementoSel = 0 _
                        Or intElementoSel = 0 Then
                cmbNazione_D.Text = strNazion
                Exit Sub
            Else
                Using connection As New System.Data.SqlClient.SqlConnection(strConnServer)
                    Dim command As New SqlClient.SqlCommand("SELECT Descrizione FROM Tab_CodiciISOStati WHERE IDStato = @IDStato", connection)
                    command.Parameters.AddWithValue("@IDStato", intElementoSel)
                    connection.Open()
                    cmbNazione_D.Text = Trim(Convert.ToString(command.ExecuteScalar()))
                End Using
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' GeneraCodFiscale reports its result through the shared Risposta. A result fills an empty
    ''' fiscal-code box directly, but replaces an existing code only after the user confirms.
    ''' </summary>
    Private Sub LinkRicavaCF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkRicavaCF.LinkClicked
        'completa partiva iva e cod fisc.
        GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)
        If Risposta <> Nothing Then
            If Len2(txtCF_D.Text) = 0 Then
                txtCF_D.Text = Risposta
            Else
                If MessageBox.Show("Aggiornare il codice fiscale presente?", "",
                                     MessageBoxButtons.YesNo,
                                     MessageBoxIcon.Warning) = vbYes Then
                    txtCF_D.Text = Risposta
                End If
            End If
        End If
    End Sub

#Region "colora e scolora backcolor txtDestinazione"

    ''' <summary>
    ''' Keeps the customer name in step with the delivery company name. It goes into
    ''' txtClienteManuale when checkClienteLibero is ticked, and into the txtCliente label
    ''' otherwise.
    ''' </summary>
    Private Sub txtRagSoc_D_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRagSoc_D.TextChanged
        If checkClienteLibero.Checked = True Then
            txtClienteManuale.Text = txtRagSoc_D.Text
        Else
            txtCliente.Text = txtRagSoc_D.Text
        End If
    End Sub

    ''' <summary>
    ''' Each destination box turns yellow when it gains focus and white again when it loses it,
    ''' through YellowColor and WhiteColor.
    ''' </summary>
    Private Sub txtRagSoc_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtRagSoc_D.GotFocus
        YellowColor(txtRagSoc_D)
    End Sub

    Private Sub txtRagSoc_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtRagSoc_D.LostFocus
        WhiteColor(txtRagSoc_D)
    End Sub

    Private Sub txtIndirizzo_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIndirizzo_D.GotFocus
        YellowColor(txtIndirizzo_D)
    End Sub

    Private Sub txtIndirizzo_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtIndirizzo_D.LostFocus
        WhiteColor(txtIndirizzo_D)
    End Sub

    Private Sub txtCittà_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCittà_D.GotFocus
        YellowColor(txtCittà_D)
    End Sub

    Private Sub txtCittà_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCittà_D.LostFocus
        WhiteColor(txtCittà_D)
    End Sub

    Private Sub txtProvincia_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProvincia_D.GotFocus
        YellowColor(txtProvincia_D)
    End Sub

    Private Sub txtProvincia_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtProvincia_D.LostFocus
        WhiteColor(txtProvincia_D)
    End Sub

    Private Sub txtCap_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCap_D.GotFocus
        YellowColor(txtCap_D)
    End Sub

    Private Sub txtCap_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCap_D.LostFocus
        WhiteColor(txtCap_D)
    End Sub

    Private Sub txtPIVA_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPIVA_D.GotFocus
        YellowColor(txtPIVA_D)
    End Sub

    Private Sub txtPIVA_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtPIVA_D.LostFocus
        WhiteColor(txtPIVA_D)
    End Sub

    Private Sub txtCF_D_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCF_D.GotFocus
        YellowColor(txtCF_D)
    End Sub

    Private Sub txtCF_D_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCF_D.LostFocus
        WhiteColor(txtCF_D)
    End Sub

#End Region

    'procedura che chiama la form degli scontrini in sospeso
    Private Sub btnVenditeSospese_Click(sender As Object, e As EventArgs) Handles btnVenditeSospese.Click

        ' The form is created first because its DS_FiltraScontriniSospesi is used to count today's
        ' suspended receipts before deciding whether to show it.
        Dim frmScontriniSospesi As New scontrinisospesi

        Dim nGiorno As Integer = DataNow.Day
        Dim nMese As Integer = DataNow.Month
        Dim nAnno As Integer = DataNow.Year
        Dim strData1 As String
        ' Builds today's date as year/month/day text with no zero padding; for example, month 3
        ' and day 5 end in "/3/5". Convert.ToDateTime parses it, and the result is stored back
        ' into the String, so the filter receives the date as text in the current culture's
        ' format.
        strData1 = Convert.ToString(nAnno & "/" & nMese & "/" & nGiorno)
        strData1 = Convert.ToDateTime(strData1)

        Dim intNumRecord As Integer = frmScontriniSospesi.DS_FiltraScontriniSospesi(strData1).Tables("TabDocumenti").Rows.Count
        ' When TabDocumenti has no rows, the dialog never opens and focus is not moved to
        ' txtBarcode.
        If intNumRecord = 0 Then MsgBox("Non ci sono scontrini in sospeso.", MsgBoxStyle.Information, "Vendita Sospesa") : frmScontriniSospesi.Dispose() : Exit Sub

        frmScontriniSospesi.Owner = Me
        frmScontriniSospesi.ShowDialog()
        frmScontriniSospesi.Dispose()
        ' Focus returns to the barcode field so scanning can resume after the dialog.
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Saves the splitter position first. Then, when the grid has rows and Registra is True, it
    ''' offers to save: Yes records the document and reports its number, No starts a new document,
    ''' and Cancel keeps the form open.
    ''' </summary>
    Private Sub VBTouch_ScreenFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim intIDDFT As Integer
        'salvataggio dimensione contenitore
        _Agg_StatoCampoTesto("SplitContainerVB", "VBTouch_Screen", SplitContainerVB.SplitterDistance)

        ' Comparing with Nothing is comparing with 0 here, so the block runs only when the grid
        ' has at least one row.
        If dgDettagli.RowCount <> Nothing Then
            If Len2(txtIDFattura.Text) Then intIDDFT = Convert.ToInt32(txtIDFattura.Text)
            If Registra = True Then

                Dim rispostaChiudi As DialogResult
                rispostaChiudi = MessageBox.Show("Attenzione documento non salvato " & vbCrLf &
                                                                "Vuoi salvare il documento?",
                                                                My.Application.Info.Title,
                                                                MessageBoxButtons.YesNoCancel,
                                                                MessageBoxIcon.Question)

                If rispostaChiudi = DialogResult.Yes Then
                    'Registro -> salva e non chiedo
                    RegistraNuovoDoc(intTipoDocumento, 0)
                    ' The number shown is the document number, the year numbering and the suffix
                    ' text joined with no separators.
                    Dim strNumDoc As String = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
                    MessageBoxAutoClose.Show("Il documento è stato registrato con il numero: " & strNumDoc, "Attenzione")
                    Exit Sub

                ElseIf rispostaChiudi = DialogResult.No Then
                    'Chiudi
                    NuovoDocumento()
                    Exit Sub
                ElseIf rispostaChiudi = DialogResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Reached only when the grid has rows and Registra is False. Each answer to the save
            ' prompt exits earlier.
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the data file exchanged with the cash register. Its name is SR_DATI with an
    ''' extension built from the COM port value; for example, a port value of "1" gives
    ''' "\SR_DATI.001" inside the exchange path.
    ''' </summary>
    Public Sub eliminafiledata()
        Dim strNomeFileDati As String

        'ricerco l'estensione della porta alla quale è collegato il registratore di cassa
        Dim strEstPortaCOM As String = Trim(_PortaCOM_ECR())

        strNomeFileDati = "\SR_DATI.00" & strEstPortaCOM

        ' Without a configured exchange path, the user is sent to SelPathFileERC and nothing is
        ' deleted on this call, even if a path is set in that dialog.
        If _PathFileScambioECR() Is Nothing Or Len2(_PathFileScambioECR()) = 0 Then
            MessageBoxAutoClose.Show("impostare percorso salvataggio file scontrino", "Attenzione")
            SelPathFileERC.ShowDialog()
            Exit Sub
        End If

        Dim strPath As String = _PathFileScambioECR()

        ' The file is deleted only when it exists, so a missing file is not treated as an error.
        If File.Exists(strPath & strNomeFileDati) = True Then
            My.Computer.FileSystem.DeleteFile(strPath & strNomeFileDati)
        End If

    End Sub

    ''' <summary>
    ''' Hooks a key filter onto the grid's editing TextBox. Quantity and price columns get
    ''' TextBox_KeyPress and clear txtDgModifica; discount columns get TextBox_sconti_KeyPress. The
    ''' cast expects the editing control to be a TextBox.
    ''' </summary>
    Private Sub dgDettagli_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgDettagli.EditingControlShowing
        'cella attualmente in modifica
        Dim nColAtt As Integer = dgDettagli.CurrentCell.ColumnIndex
        Dim tbEdit As TextBox = TryCast(e.Control, TextBox)
        If tbEdit IsNot Nothing Then
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbEdit.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If

        If nColAtt = nCol_Quantità Or nColAtt = nCol_PrzIvaEscl Or nColAtt = ncol_PrzIvaIncl Then
            'riferimento al controllo di modifica
            Dim txtPr As TextBox
            txtPr = CType(e.Control, TextBox)

            AddHandler txtPr.KeyPress, AddressOf TextBox_KeyPress
            Me.txtDgModifica.Text = Nothing

        ElseIf nColAtt = nCol_Sconto1 Or nColAtt = nCol_Sconto2 Or nColAtt = nCol_Sconto3 Then
            'riferimento al controllo di modifica
            Dim txtPr As TextBox
            txtPr = CType(e.Control, TextBox)

            AddHandler txtPr.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Filters keystrokes for numeric cells. Digits, backspace (8), 24, comma (44), '-' (45) and
    ''' '.' (46) pass; every other key becomes Chr(0). A '.' is turned into a comma, and a second
    ''' comma or a second '-' anywhere in the text is refused. Example: typing '.' after "12" gives
    ''' "12,", but typing it again after "12,5" is refused.
    ''' </summary>
    Private Sub TextBox_sconti_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim nColAtt As Integer = dgDettagli.CurrentCell.ColumnIndex

        If nColAtt = nCol_Quantità Or
            nColAtt = nCol_PrzIvaEscl Or
            nColAtt = ncol_PrzIvaIncl Or
            nColAtt = nCol_Sconto1 Or
            nColAtt = nCol_Sconto2 Or
            nColAtt = nCol_Sconto3 Then

            Dim txt As TextBox = CType(sender, TextBox)
            AddHandler txt.KeyPress, AddressOf TextBox_sconti_KeyPress

            Dim key As Short = CShort(Asc(e.KeyChar))

            'permette di usare BACKSPACE e la VIRGOLA (Key = 44)
            If key < 48 And key <> 24 _
                       And key <> 8 And key <> 44 And key <> 45 And key <> 46 Then key = 0

            'se inserisco un carattere successivo a "9"
            If key > 57 Then key = 0

            If e.KeyChar = "." Then
                key = 44
            End If

            'permette l'inserimento di una sola VIRGOLA(44)
            If key = 44 And txt.Text.IndexOf(",") >= 0 Then key = 0

            'permette l'inserimento di un solo "-"
            If key = 45 And txt.Text.IndexOf("-") >= 0 Then key = 0

            e.KeyChar = CChar(Chr(key))

            RemoveHandler txt.KeyPress, AddressOf TextBox_sconti_KeyPress
        End If
    End Sub

    ''' <summary>
    ''' Reacts only to the VAT rate column. It reads the row from CurrentCell rather than from e,
    ''' takes the VAT code id from its column, recomputes the VAT-inclusive price from the 4-decimal
    ''' unit price with CalcoloIVA, and then recalculates the row. A FormatException leaves the row
    ''' as it was.
    ''' </summary>
    Private Sub dgDettagli_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellValidated

        If dgDettagli.Rows.Count <> 0 Then

            Dim dataGridCell As DataGridViewCell = dgDettagli.CurrentCell
            Dim nColAtt As Integer = dataGridCell.ColumnIndex ' prelevo la colonna attuale
            Dim i As Integer = dataGridCell.RowIndex
            Dim e_dec As Decimal

            If nColAtt = nCol_AliquotaIVA Then
                If e IsNot Nothing Then

                    If dataGridCell.Value IsNot Nothing Then


                        Try
                            'ricava l'id dell'iva che viene inserito manualmente
                            Dim IDAliquota As Integer = Convert.ToInt32(dgDettagli.Item(nCol_IDCodIva, i).Value)
                            ' Writing the id back stores it in the cell as an Integer.
                            dgDettagli.Item(nCol_IDCodIva, i).Value = IDAliquota

                            e_dec = CalcoloIVA(CDec(dgDettagli(nCol_PrzUnit4dec, i).Value), IDAliquota)
                            dgDettagli(ncol_PrzIvaIncl, i).Value = e_dec

                            'assegna i valori calcolati
                            CalcoliInDettagli(i)


                        Catch exce As System.FormatException

                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError, even with an empty body, stops the DataGridView from showing its default
    ''' error dialog for values that cannot convert.
    ''' </summary>
    Private Sub dgDettagli_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles dgDettagli.DataError
    End Sub

    ''' <summary>
    ''' Shows the value of the entered cell in txtValoreCella. Quantity and discounts are shown as
    ''' Single; prices are formatted with SQL_intNumDecPrz decimals. A value that cannot convert
    ''' raises an exception that is swallowed, so the box keeps its old text.
    ''' </summary>
    Private Sub dgDettagli_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEnter

        Try
            If dgDettagli.Rows.Count = 0 Then Exit Sub

            Me.txtDgModifica.Text = Nothing

            Dim datagridCell As DataGridViewCell = dgDettagli.CurrentCell
            Dim nColAtt As Integer = datagridCell.ColumnIndex ' prelevo la colonna attuale
            Dim i As Integer = datagridCell.RowIndex

            If nColAtt = nCol_Quantità Or nColAtt = nCol_Sconto1 Or nColAtt = nCol_Sconto2 Or nColAtt = nCol_Sconto3 Then
                Dim e_sing As Single = dgDettagli(nColAtt, i).Value
                Me.txtValoreCella.Text = e_sing &
                    Nothing
            ElseIf nColAtt = nCol_PrzIvaEscl Then
                Dim e_dec As Decimal = dgDettagli(nCol_PrzIvaEscl, i).Value
                Me.txtValoreCella.Text = FormatNumber(e_dec, ModSQL_TabParametri.SQL_intNumDecPrz) &
                    Nothing
            ElseIf nColAtt = ncol_PrzIvaIncl Then
                Dim e_dec As Decimal = dgDettagli(ncol_PrzIvaIncl, i).Value
                Me.txtValoreCella.Text = FormatNumber(e_dec, ModSQL_TabParametri.SQL_intNumDecPrz) &
                    Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Cleans up the edited cell and recalculates its row. In every editable numeric column, blank
    ''' text or a lone "," or "-" becomes 0, so a half-typed "-" is stored as 0 before
    ''' CalcoliInDettagli runs. The price branches keep the three price columns consistent with each
    ''' other.
    ''' </summary>
    Private Sub dgDettagli_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellEndEdit

        Dim dataGridCell As DataGridViewCell = dgDettagli.CurrentCell
        Dim nColAtt As Integer = dataGridCell.ColumnIndex ' prelevo la colonna attuale
        Dim i As Integer = dataGridCell.RowIndex

        Dim empPriceValDec4 As Decimal
        Dim empPriceVal As Decimal
        Dim intsconto1 As Decimal
        Dim intsconto2 As Decimal
        Dim intsconto3 As Decimal
        Dim dblQuantita As Decimal
        ' The VAT code, store, price list and account type values are read and written back as
        ' Integer before any branch runs, so the calculations below find whole-number values in
        ' those cells.
        Dim IDAliquota As Integer = dgDettagli.Item(nCol_IDCodIva, i).Value
        dgDettagli.Item(nCol_IDCodIva, i).Value = IDAliquota
        Dim IDMag As Integer = dgDettagli.Item("colIDMagazzino", i).Value
        dgDettagli.Item("colIDMagazzino", i).Value = IDMag
        Dim ListinoImposto As Integer = dgDettagli.Item(nCol_Listino, i).Value
        dgDettagli.Item(nCol_Listino, i).Value = ListinoImposto
        Dim IDTipoConto As Integer = dgDettagli.Item(nCol_IDTipoConto, i).Value
        dgDettagli.Item(nCol_IDTipoConto, i).Value = IDTipoConto


        If nColAtt = nCol_Quantità Then

            If Len2(CStr(dataGridCell.Value)) = 0 _
                                   Then
                dblQuantita = 0

            ElseIf dataGridCell.Value.ToString = "," _
                            Or dataGridCell.Value.ToString = "-" Then
                'quantita
                dblQuantita = 0
            Else
                dblQuantita = dgDettagli(nCol_Quantità, i).Value
            End If
            'quantita
            dgDettagli(nCol_Quantità, i).Value = dblQuantita

            CalcoliInDettagli(i)

        ElseIf nColAtt = nCol_PrzIvaEscl Then
            ' Editing the VAT-exclusive price copies it into the 4-decimal unit price and derives
            ' the VAT-inclusive price from that with CalcoloIVA.
            Dim empPriceValDec4Iva As Decimal
            If Len2(CStr(dataGridCell.Value)) = 0 _
                              Then
                empPriceVal = 0
            ElseIf dataGridCell.Value.ToString = "," _
                           Or dataGridCell.Value.ToString = "-" Then
                empPriceVal = 0
            Else
                empPriceVal = dgDettagli(nCol_PrzIvaEscl, i).Value
            End If

            'assegna i valori calcolati
            dgDettagli(nCol_PrzUnit4dec, i).Value = empPriceVal
            empPriceValDec4Iva = dgDettagli(nCol_PrzUnit4dec, i).Value

            dgDettagli(ncol_PrzIvaIncl, i).Value = CalcoloIVA(empPriceValDec4Iva, IDAliquota)
            dgDettagli(nCol_PrzIvaEscl, i).Value = empPriceVal
            CalcoliInDettagli(i)

        ElseIf nColAtt = ncol_PrzIvaIncl Then

            ' Editing the VAT-inclusive price derives both VAT-exclusive columns from the typed
            ' value with scorporoIVA. The typed value itself is kept as entered.
            If Len2(CStr(dataGridCell.Value)) = 0 _
                         Then
                empPriceValDec4 = 0
            ElseIf dataGridCell.Value.ToString = "," _
                          Or dataGridCell.Value.ToString = "-" Then
                empPriceValDec4 = 0
            Else
                empPriceValDec4 = dgDettagli(ncol_PrzIvaIncl, i).Value
            End If


            'assegna i valori calcolati
            dgDettagli(nCol_PrzUnit4dec, i).Value = scorporoIVA(empPriceValDec4, IDAliquota)
            dgDettagli(nCol_PrzIvaEscl, i).Value = scorporoIVA(empPriceValDec4, IDAliquota)
            dgDettagli(ncol_PrzIvaIncl, i).Value = empPriceValDec4

            CalcoliInDettagli(i)

        ElseIf nColAtt = nCol_Sconto1 Then

            ' Each discount column gets the same cleanup to 0, and then only CalcoliInDettagli
            ' runs. No price column is touched directly.
            If Len2(CStr(dataGridCell.Value)) = 0 _
                         Then
                intsconto1 = 0

            ElseIf dataGridCell.Value.ToString = "," _
                          Or dataGridCell.Value.ToString = "-" Then
                intsconto1 = 0
            Else
                intsconto1 = dgDettagli(nCol_Sconto1, i).Value
            End If

            dgDettagli(nCol_Sconto1, i).Value = intsconto1

            'assegna i valori calcolati
            CalcoliInDettagli(i)

        ElseIf nColAtt = nCol_Sconto2 Then

            If Len2(CStr(dataGridCell.Value)) = 0 _
                        Then
                intsconto2 = 0
            ElseIf dataGridCell.Value.ToString = "," _
                          Or dataGridCell.Value.ToString = "-" Then
                intsconto2 = 0
            Else
                intsconto2 = dgDettagli(nCol_Sconto2, i).Value
            End If

            dgDettagli(nCol_Sconto2, i).Value = intsconto2
            'assegna i valori calcolati
            CalcoliInDettagli(i)

        ElseIf nColAtt = nCol_Sconto3 Then

            If Len2(CStr(dataGridCell.Value)) = 0 _
                       Then
                intsconto3 = 0

            ElseIf dataGridCell.Value.ToString = "," _
                          Or dataGridCell.Value.ToString = "-" Then
                intsconto3 = 0
            Else
                intsconto3 = dgDettagli(nCol_Sconto3, i).Value
            End If

            dgDettagli(nCol_Sconto3, i).Value = intsconto3
            'assegna i valori calcolati
            CalcoliInDettagli(i)

        End If

        ' The lot-expiry column is checked separately from the numeric branches. When
        ' verificaInsDataScadenzaLottoSuRiga returns False, the expiry-date dialog opens for this
        ' row with its article, typology, document type, store and lot code.
        If nColAtt = ncol_DataScadLotto Then

            If verificaInsDataScadenzaLottoSuRiga(i) = False Then
                Dim intArt As Integer = dgDettagli(nCol_IDarticolo, i).Value
                Dim IDTipologiaArt As Integer
                Dim NumLotto As String = dgDettagli(ncol_SerialeLotto, i).Value
                IDTipologiaArt = dgDettagli(ncol_IDTipologiaArt, i).Value

                AperturaForm.visInsDataScadLotto(Me, intArt, IDTipologiaArt, intTipoDocumento, IDMag, NumLotto, i, "DataScadenza")
            End If

        End If

        ' Runs after an edit in any column, so the display description is refreshed every time a
        ' cell is edited.
        ScriviDescrizioneDisplay(i)

    End Sub
End Class
