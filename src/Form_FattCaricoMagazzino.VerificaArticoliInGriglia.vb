Imports System.Data
Imports System.Data.SqlClient
Imports ObveVik.ClsArticoli
Imports ObveVik.ModSQL_TabDocumentoDettaglio
Imports ObveVik.ClsElabFatture
Imports ObveVik.VariabiliGlobali
Imports ObveVik.ModSelezioneArticolo
Imports ObveVik.ModSQL_Varianti
Imports ObveVik.ModMagazzino
Imports ObveVik.ClsModSQL_Docum_Dettaglio
Imports ObveVik.ClsDocumenti
Imports ObveVik.ModSQL_AggDocumenti
Imports ObveVik.ModDataGRid
Imports ObveVik.ClsCliFor
Imports ObveVik.Class_DbComuni
Imports ObveVik.ClsCalcoli
Imports ObveVik.Mod_SqlDataHelper
Imports ObveVik.Mod_AggiungiArticolo
Imports ObveVik.ClsElabFatture.ClsElabFatture

Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a quantity to the detail grid for an article in a given warehouse. If a row with the
    ''' same article and warehouse already exists, the quantity is summed into it and its prices and
    ''' discounts are rewritten. Otherwise a new row is inserted. Rows are matched on article and
    ''' warehouse only, so serial or lot articles go through VerificaArticoloSerialeLottoInDatagrid
    ''' instead.
    ''' </summary>
    Sub VerificaArticoloInDatagrid(ByVal intIDArt As Integer,
                                   ByVal qtaDaInserire As Single,
                                   ByVal intIDMag As Integer)
        '' VERIFICA SE E' IMPOSTATO L'USO DEI VALORI IN CELLA
        Dim bitUsaValoriInCella As Boolean
        ' When the "chkInsValoriInCella" option is set, the article's stored insertion values take
        ' over the row's quantity, prices and discounts. Each value is used only when it is
        ' nonzero.
        bitUsaValoriInCella = _VisStatoCheckBox("chkInsValoriInCella", "selezionaArt")
        Dim intQtaPresente As Decimal = 0
        Dim intRowIndex As Integer = 0
        Dim intIDArtPresente As Integer = 0

        Dim intIDtipologiaArt As Integer = SQL_RicavaIDTipologiaArticolo(intIDArt)
        '' con il parametro che definisce se l'articolo è un seriale o un lotto 
        '' gestito con una nuova funzione dedicata xche nel caso di articoli con seriali/lotti 
        '' è necessario visualizzare due articoli diversi e non sommarli nella stessa riga contando le QTA
        '' si determina la riga di inserimento con la funzione RilevaNumRigaArtSerialeLottoIns

        intRowIndex = RilevaNumRigaArtIns(intIDArt, intIDMag)
        '' ora ricaviamo il prodotto e il magazzino sulla riga
        intIDArtPresente = dgDettagli(nCol_IDarticolo, intRowIndex).Value
        ' The current values of the matched row are read first. A stored insertion value of zero
        ' then leaves the value already in the row unchanged.
        Dim intIDMagPresente As Integer = dgDettagli("colIDMagazzino", intRowIndex).Value
        Dim decPrezzoPresente As Decimal = dgDettagli(nCol_PrzUnit4dec, intRowIndex).Value
        Dim decPrezzoIVAPresente As Decimal = dgDettagli(ncol_PrzIvaIncl, intRowIndex).Value
        Dim sngSc1Presente As Decimal = dgDettagli(nCol_Sconto1, intRowIndex).Value
        Dim sngSc2Presente As Decimal = dgDettagli(nCol_Sconto2, intRowIndex).Value
        Dim sngSc3Presente As Decimal = dgDettagli(nCol_Sconto3, intRowIndex).Value


        ' ora verifichiamo se è già presente in dgdettagli 
        If intIDArt = intIDArtPresente And intIDMag = intIDMagPresente Then

            '' qta
            intQtaPresente = dgDettagli(nCol_Quantità, intRowIndex).Value
            ' Summing quantities: a row holding 2 with qtaDaInserire 1 becomes 3.
            intQtaPresente = intQtaPresente + qtaDaInserire
            dgDettagli(nCol_Quantità, intRowIndex).Value = intQtaPresente
            ' The row's warehouse-load flag is refreshed from the form option on every merge, not
            ' only when the row is created.
            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_CaricaMagazzino, intRowIndex).Value = True
            Else
                dgDettagli(nCol_CaricaMagazzino, intRowIndex).Value = False
            End If

            '' verifichiamo se dati in tab ARTICOLI sono diversi da 0 e li inseriamo in dgdettagli
            Dim sSQL As String = "SELECT " & Col_InsQtà & ", " & Col_InsPrzImp & ", " & Col_InsPrzIvato & ", " & Col_InsSc1 & ", " & Col_InsSc2 & ", " & Col_InsSc3 & " FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'"


            ' The reader is opened with CloseConnection, so closing the reader also closes its
            ' connection.
            Dim rd_sql As SqlClient.SqlDataReader = cl._command_for_SqlDataReader(sSQL).ExecuteReader(System.Data.CommandBehavior.CloseConnection)
            Dim decQtaDaInserire As Decimal
            Dim decPrezzoDaInserire As Decimal
            Dim decPrezzoIVADaInserire As Decimal
            Dim sngSc1DaInserire As Decimal
            Dim sngSc2DaInserire As Decimal
            Dim sngSc3DaInserire As Decimal

            ' The cells are rewritten once per record returned. If the article has no record here,
            ' the summed quantity set above stays and the prices are not touched.
            Do While rd_sql.Read
                If bitUsaValoriInCella = True Then
                    If rd_sql.Item(Col_InsQtà) Is DBNull.Value Then
                        decQtaDaInserire = 0
                    Else
                        decQtaDaInserire = rd_sql.Item(Col_InsQtà)
                    End If
                    ' A nonzero default quantity replaces the summed quantity instead of adding to
                    ' it. Example: the row held 2 and 1 is added, giving 3. With a default of 5
                    ' and the cell option on, the row ends at 5.
                    If decQtaDaInserire <> 0 Then
                        intQtaPresente = decQtaDaInserire
                    End If
                    ''
                    If rd_sql.Item(Col_InsPrzImp) Is DBNull.Value Then
                        decPrezzoDaInserire = 0
                    Else
                        decPrezzoDaInserire = rd_sql.Item(Col_InsPrzImp)
                    End If
                    If decPrezzoDaInserire <> 0 Then
                        decPrezzoPresente = decPrezzoDaInserire
                    End If
                    ''
                    If rd_sql.Item(Col_InsPrzIvato) Is DBNull.Value Then
                        decPrezzoIVADaInserire = 0
                    Else
                        decPrezzoIVADaInserire = rd_sql.Item(Col_InsPrzIvato)
                    End If
                    If decPrezzoIVADaInserire <> 0 Then
                        decPrezzoIVAPresente = decPrezzoIVADaInserire
                    End If
                    ''
                    If rd_sql.Item(Col_InsSc1) Is DBNull.Value Then
                        sngSc1DaInserire = 0
                    Else
                        sngSc1DaInserire = rd_sql.Item(Col_InsSc1)
                    End If
                    If sngSc1DaInserire <> 0 Then
                        sngSc1Presente = sngSc1DaInserire
                    End If
                    ''
                    If rd_sql.Item(Col_InsSc2) Is DBNull.Value Then
                        sngSc2DaInserire = 0
                    Else
                        sngSc2DaInserire = rd_sql.Item(Col_InsSc2)
                    End If
                    If sngSc2DaInserire <> 0 Then
                        sngSc2Presente = sngSc2DaInserire
                    End If
                    ''
                    If rd_sql.Item(Col_InsSc3) Is DBNull.Value Then
                        sngSc3DaInserire = 0
                    Else
                        sngSc3DaInserire = rd_sql.Item(Col_InsSc3)
                    End If
                    If sngSc3DaInserire <> 0 Then
                        sngSc3Presente = sngSc3DaInserire
                    End If
                End If ' fine IF bitUsaValoriInCella
                ''
                dgDettagli(nCol_Quantità, intRowIndex).Value = Convert.ToString(intQtaPresente)
                ' The same taxable price goes into both the four-decimal unit-price column and the
                ' VAT-excluded price column.
                dgDettagli(nCol_PrzUnit4dec, intRowIndex).Value = decPrezzoPresente
                dgDettagli(ncol_PrzIvaEscl, intRowIndex).Value = decPrezzoPresente
                dgDettagli(ncol_PrzIvaIncl, intRowIndex).Value = decPrezzoIVAPresente
                dgDettagli(nCol_Sconto1, intRowIndex).Value = sngSc1Presente
                dgDettagli(nCol_Sconto2, intRowIndex).Value = sngSc2Presente
                dgDettagli(nCol_Sconto3, intRowIndex).Value = sngSc3Presente
            Loop
            rd_sql.Close()


            '' ripetiamo la chiamata alla procedura di inserimento delle quantità e prezzi 
            ''
            CalcoliInDettagli(intRowIndex)

            ' posizioniamo il focus sulla cella descrizione   
            SelezionaRigaInserita(intRowIndex)
            '' se articolo non è già inserito lo aggiungiamo
        Else
            ' No row matched, so only quantity, warehouse and article are passed. Serial, lot and
            ' date arguments are left empty.
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, Nothing, Nothing, 0, 0, Nothing, Nothing, 0, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Scans every grid row and returns the index of the last row whose article and warehouse both
    ''' match. It returns 0 when no row matches or the grid is empty, which the caller cannot tell
    ''' apart from a real match on row 0.
    ''' </summary>
    Function RilevaNumRigaArtIns(ByVal intArt As Integer, ByVal intIDMag As Integer)
        Dim intRowIndex As Integer = 0

        For i As Integer = 0 To dgDettagli.RowCount - 1
            ' carica idarticolo e idMagazzino dalla datagrid
            Dim intIdArticolo As Integer = Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, i).Value)
            ' The warehouse column is addressed by name while the article column uses an index
            ' variable. Both values are converted to integers before comparing.
            Dim intIDMagazzino As Integer = Convert.ToInt32(dgDettagli.Item("colIDMagazzino", i).Value)
            If intArt = intIdArticolo And intIDMag = intIDMagazzino Then
                ' la funzione RilevaNumRigaArtIns assumera' il valore di i
                intRowIndex = i
            End If
        Next
        Return intRowIndex
    End Function

    ''' <summary>
    ''' Like VerificaArticoloInDatagrid, but a row must also match the serial or lot string.
    ''' Different serials of the same article therefore stay on separate rows. What happens on a
    ''' match depends on intIDTipologiaArt. The expiry and production dates arrive as strings and
    ''' are converted with CDate, using the current culture.
    ''' </summary>
    Sub VerificaArticoloSerialeLottoInDatagrid(ByVal intIDArt As Integer,
                                               ByVal qtaDaInserire As Decimal,
                                               ByVal intIDMag As Integer,
                                               ByVal strNumSerialeLotto As String,
                                               ByVal strDataScad As String,
                                               ByVal intIDTipologiaArt As Integer,
                                               ByVal intIDTipo_Doc As Integer,
                                               ByVal strDataProdLotto As String)
        Dim sngQtaPresente As Single
        Dim intRowIndex As Integer = 0
        Dim intIDArtPresente As Integer = 0

        ' Returns 0 on no match, so the three values on that row are checked again before merging.
        intRowIndex = RilevaNumRigaArtSerialeLottoIns(intIDArt, intIDMag, strNumSerialeLotto)
        '' ora ricaviamo il prodotto, il magazzino e il seriale/lotto sulla riga
        intIDArtPresente = dgDettagli(nCol_IDarticolo, intRowIndex).Value
        Dim intIDMagPresente As Integer = dgDettagli("colIDMagazzino", intRowIndex).Value
        Dim decPrezzoPresente As Decimal = dgDettagli(nCol_PrzUnit4dec, intRowIndex).Value
        Dim strSerialeLottoPresente As String = dgDettagli(nCol_SerialeLotto, intRowIndex).Value

        ' ora verifichiamo se è già presente in dgdettagli 
        If intIDArt = intIDArtPresente And intIDMag = intIDMagPresente And strNumSerialeLotto = strSerialeLottoPresente Then
            sngQtaPresente = dgDettagli(nCol_Quantità, intRowIndex).Value
            ' For type 2, a match does not add to the existing row. A new row is inserted with the
            ' same serial/lot and dates, and the old row keeps its quantity.
            If intIDTipologiaArt = 2 Then
                InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, CDate(strDataScad), 0, 0, Nothing, Nothing, 0, Nothing, CDate(strDataProdLotto))
            ElseIf intIDTipologiaArt = 3 Then
                If MessageBox.Show("Seriali caricati più di una volta! " & vbCrLf & "Vuoi procedere comunque?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                    Exit Sub
                End If
                sngQtaPresente = sngQtaPresente + qtaDaInserire
            End If
            ' For types other than 2 and 3, the existing quantity is written back unchanged. Only
            ' the load flag and the totals are refreshed.
            dgDettagli(nCol_Quantità, intRowIndex).Value = sngQtaPresente
            If opzMovimentaMagazzino.Checked = True Then
                dgDettagli(nCol_CaricaMagazzino, intRowIndex).Value = True
            Else
                dgDettagli(nCol_CaricaMagazzino, intRowIndex).Value = False
            End If
            CalcoliInDettagli(intRowIndex)
            SelezionaRigaInserita(intRowIndex)
        Else
            InserisciArticoloInRiga(qtaDaInserire, intIDMag, intIDArt, strNumSerialeLotto, CDate(strDataScad), 0, 0, Nothing, Nothing, 0, Nothing, CDate(strDataProdLotto))
        End If
    End Sub

    ''' <summary>
    ''' Same scan as RilevaNumRigaArtIns, with the serial/lot cell as a third key. The last match
    ''' wins and 0 is returned when nothing matches.
    ''' </summary>
    Function RilevaNumRigaArtSerialeLottoIns(ByVal intArt As Integer, ByVal intIDMag As Integer, ByVal strnumSerialeLotto As String)
        Dim intRowIndex As Integer = 0

        For i As Integer = 0 To dgDettagli.RowCount - 1
            ' carica idarticolo, idMagazzino e seriale/lotto dalla datagrid
            Dim intIdArticolo As Integer = Convert.ToInt32(dgDettagli.Item(nCol_IDarticolo, i).Value)
            Dim intIDMagazzino As Integer = Convert.ToInt32(dgDettagli.Item("colIDMagazzino", i).Value)
            Dim strSerialeLotto As String = dgDettagli.Item(nCol_SerialeLotto, i).Value
            If intArt = intIdArticolo And intIDMag = intIDMagazzino And strnumSerialeLotto = strSerialeLotto Then
                intRowIndex = i
            End If
        Next
        Return intRowIndex
    End Function

    ''' <summary>
    ''' Each destination text box turns yellow while it has focus and white again when it loses
    ''' focus, through the shared YellowColor and WhiteColor helpers.
    ''' </summary>
    Private Sub txtRagSoc_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.GotFocus
        YellowColor(txtRagSoc_D)
    End Sub

    Private Sub txtRagSoc_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.LostFocus
        WhiteColor(txtRagSoc_D)
    End Sub

    Private Sub txtIndirizzo_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.GotFocus
        YellowColor(txtIndirizzo_D)
    End Sub

    Private Sub txtIndirizzo_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.LostFocus
        WhiteColor(txtIndirizzo_D)
    End Sub

    Private Sub txtCittà_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.GotFocus
        YellowColor(txtCittà_D)
    End Sub

    Private Sub txtCittà_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.LostFocus
        WhiteColor(txtCittà_D)
    End Sub

    Private Sub txtProvincia_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.GotFocus
        YellowColor(txtProvincia_D)
    End Sub

    Private Sub txtProvincia_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.LostFocus
        WhiteColor(txtProvincia_D)
    End Sub

    Private Sub txtCap_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.GotFocus
        YellowColor(txtCap_D)
    End Sub

    Private Sub txtCap_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.LostFocus
        WhiteColor(txtCap_D)
    End Sub

    Private Sub txtPIVA_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.GotFocus
        YellowColor(txtPIVA_D)
    End Sub

    Private Sub txtPIVA_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.LostFocus
        WhiteColor(txtPIVA_D)
    End Sub

    Private Sub txtCF_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.GotFocus
        YellowColor(txtCF_D)
    End Sub

    Private Sub txtCF_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.LostFocus
        WhiteColor(txtCF_D)
    End Sub

    Private Sub btnComuneD1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnComuneD1.Click
        ' When verEsistenzaDB reports 0 for "dbComuni", the registered-towns dialog is used.
        ' Otherwise the lookup goes through the table chosen by nation in Procedura_su_dbComuni.
        If Mod_AggiornamentiTabella.verEsistenzaDB("dbComuni") = 0 Then
            Try
                ' intElementoSel is shared with the picker dialog. It is reset first, so a 0 after
                ' the dialog closes means nothing was chosen, and the typed town is put back.
                intElementoSel = 0
                Dim strComune As String = Trim(txtCittà_D.Text)
                My.Forms.Elenco_ComuniRegistrati.ShowDialog()
                If intElementoSel = 0 Or intElementoSel = 0 Then
                    txtCittà_D.Text = strComune
                    Exit Sub
                End If
                Dim dsComune As DataSet = Mod_FunzioniSQL.DSFiltraDatiComune("", intElementoSel)
                Dim strNazione As String
                ' Every returned row overwrites town, CAP and province, so the last row wins.
                For i As Integer = 0 To dsComune.Tables(0).Rows.Count - 1
                    txtCittà_D.Text = dsComune.Tables(0).Rows(i)("Comune")
                    txtCap_D.Text = dsComune.Tables(0).Rows(i)("CAP")
                    txtProvincia_D.Text = dsComune.Tables(0).Rows(i)("Sigla")
                Next
                ' After any successful pick, the nation is set to the description stored for
                ' CodISO 'IT'. Any exception in the lookup is reported in a message.
                strNazione = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D.Text = strNazione
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Procedura_su_dbComuni()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a town from the table that belongs to the selected nation, then fills
    ''' town, CAP and province. The picker runs before the table name is checked here.
    ''' </summary>
    Sub Procedura_su_dbComuni()
        Dim clsComuni As New Class_DbComuni
        Try
            intElementoSel = 0
            Dim strComune As String = Trim(txtCittà_D.Text)
            FiltraElencoComuni2(Me, strComune, True)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtCittà_D.Text = strComune
                Exit Sub
            End If
            Dim strNomeTabella As String
            ' An empty nation falls back to the "GEO_ITALIA" table. A nation with no table gives
            ' an empty name and stops with an auto-closing message.
            If VerificaLunghezzaNulla.Len2(Trim(cmbNazione_D.Text)) <> 0 Then
                strNomeTabella = clsComuni._ClNomeTabella(Trim(cmbNazione_D.Text))
            Else
                strNomeTabella = "GEO_ITALIA"
            End If
            If strNomeTabella = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If
            ' The town is fetched by the id returned from the picker in intElementoSel. ToString
            ' keeps DBNull cells from failing the assignment.
            Dim dsComune As DataSet = clsComuni.DSFiltraDatiComune("", intElementoSel, strNomeTabella)
            Dim strNazione As String
            For i As Integer = 0 To dsComune.Tables(0).Rows.Count - 1
                txtCittà_D.Text = dsComune.Tables(0).Rows(i)("Comune").ToString
                txtCap_D.Text = dsComune.Tables(0).Rows(i)("CAP").ToString
                txtProvincia_D.Text = dsComune.Tables(0).Rows(i)("SiglaProvincia").ToString
            Next
            ' Only a blank nation, searched in "GEO_ITALIA", is then set to the CodISO 'IT'
            ' description.
            strNazione = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
            If VerificaLunghezzaNulla.Len2(Trim(cmbNazione_D.Text)) = 0 Then cmbNazione_D.Text = strNazione
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the nation-specific town list modally, owned by frm. It passes the table name for the
    ''' current nation, the destination flag and, when not empty, the typed town as the search text.
    ''' The dialog reports its choice through intElementoSel.
    ''' </summary>
    Sub FiltraElencoComuni2(ByVal frm As Form, ByVal strCOmune As String, ByVal _bitSkDestinatario As Boolean)
        Dim clsComuni As New Class_DbComuni
        Dim strNazione As String = Trim(cmbNazione_D.Text)
        Dim strNomeTab As String = clsComuni._ClNomeTabella(strNazione)
        Dim frmElenco As New Elenco_ComuniRegistrati2
        frmElenco.Owner = frm
        frmElenco._bitSkDestinatario = _bitSkDestinatario
        frmElenco.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        If VerificaLunghezzaNulla.Len2(strCOmune) <> 0 Then
            frmElenco.strCOmune = strCOmune
        End If
        frmElenco._NomeTab = strNomeTab
        frmElenco.ShowDialog()
        ' This focus call runs only after ShowDialog has returned, that is, after the list form
        ' has closed.
        frmElenco.txtCercaComune.Focus()
    End Sub

    ''' <summary>
    ''' The state picker returns an IDStato in intElementoSel, and its description is written into
    ''' the nation box. Cancelling restores the previous text.
    ''' </summary>
    Private Sub btnNazioneD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNazioneD.Click
        Try
            intElementoSel = 0
            Dim strNazione As String = Trim(cmbNazione_D.Text)
            AperturaForm.visStati()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                cmbNazione_D.Text = strNazione
                Exit Sub
            End If
            Dim strDescrizione As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & intElementoSel & "'"))
            cmbNazione_D.Text = strDescrizione
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' GeneraCodFiscale reports its result through Risposta. An empty tax-code box is filled
    ''' directly. A filled one is overwritten only after the user confirms.
    ''' </summary>
    Private Sub LinkRicavaCF_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkRicavaCF.LinkClicked
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, Nothing, Nothing)
        If Risposta <> Nothing Then
            If VerificaLunghezzaNulla.Len2(txtCF_D.Text) = 0 Then
                txtCF_D.Text = Risposta
            ElseIf MessageBox.Show("Aggiornare il codice fiscale presente?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                txtCF_D.Text = Risposta
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dgDocInclusi from the documents linked to intIDDoc/intTipoDoc. Each linked document
    ''' gets one row, whose columns are used by index elsewhere: 0 selection, 1–2 included document
    ''' id and type, 3 name, 4 description, 5 number, 6 date, 7 registry id, 8–9 this document's id
    ''' and type, 10 net to pay.
    ''' </summary>
    Sub FiltraDocInclusi(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)
        dgDocInclusi.Rows.Clear()
        Dim intSel, intIDDocIncluso, intIDTipoDocIncluso, intIDAnagrafica As Integer
        Dim strRagSoc, strDescrizioneDoc, strNumerazione, strDataDoc As String
        Dim decNettoAPagare As Decimal
        Dim dsDocGenerati As DataSet = Mod_FunzioniSQL.DSTabDocGenerati(intIDDoc, intTipoDoc)
        For i As Integer = 0 To dsDocGenerati.Tables(0).Rows.Count - 1
            intSel = 0
            strDescrizioneDoc = dsDocGenerati.Tables(0).Rows(i)("DescrizioneDoc")
            strNumerazione = dsDocGenerati.Tables(0).Rows(i)("Numerazione")
            strDataDoc = dsDocGenerati.Tables(0).Rows(i)("DataDocumento")
            intIDDocIncluso = dsDocGenerati.Tables(0).Rows(i)("IDDocIncluso")
            intIDTipoDocIncluso = dsDocGenerati.Tables(0).Rows(i)("IDTipoDocIncluso")
            strRagSoc = dsDocGenerati.Tables(0).Rows(i)("RagSociale_Nominativo")
            intIDAnagrafica = dsDocGenerati.Tables(0).Rows(i)("IDAnagrafica")
            decNettoAPagare = dsDocGenerati.Tables(0).Rows(i)("NettoAPagare")
            Dim intRiga As Integer = 0
            ' RowCount is read before Rows.Add, so intRiga is the index of the row about to be
            ' added.
            intRiga = dgDocInclusi.RowCount
            dgDocInclusi.Rows.Add()
            dgDocInclusi(0, intRiga).Value = intSel
            dgDocInclusi(1, intRiga).Value = intIDDocIncluso
            dgDocInclusi(2, intRiga).Value = intIDTipoDocIncluso
            dgDocInclusi(3, intRiga).Value = strRagSoc
            dgDocInclusi(4, intRiga).Value = strDescrizioneDoc
            dgDocInclusi(5, intRiga).Value = strNumerazione
            dgDocInclusi(6, intRiga).Value = strDataDoc
            dgDocInclusi(7, intRiga).Value = intIDAnagrafica
            dgDocInclusi(8, intRiga).Value = intIDDoc
            dgDocInclusi(9, intRiga).Value = intTipoDoc
            dgDocInclusi(10, intRiga).Value = decNettoAPagare
            intRiga = intRiga + 1
        Next
    End Sub

    ''' <summary>
    ''' Groups the detail lines that reference the included document by owning document. The number
    ''' of groups is therefore the number of distinct documents that include it. More than one gives
    ''' "più Documenti". Zero or one returns the form's strDescrizioneDocumento. Example: lines from
    ''' two different invoices pointing at one delivery note give 2 groups.
    ''' </summary>
    Function ScriviStatoDocINcluso(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer) As String
        Dim strStato, sSQL As String
        Dim conn As New SqlConnection(DB_connessione.strConnServer())
        sSQL = "SELECT IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso FROM  TabDocumenti_Dettaglio GROUP BY IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso HAVING (IDDocIncluso = '" & intIDDocIncluso & "') AND (IDTipoDocIncluso = '" & intIDTipoDocIncluso & "')"
        Dim da As New SqlDataAdapter(sSQL, conn)
        Dim ds As New DataSet
        conn.Open()
        da.Fill(ds, "TabDocumenti_Dettaglio")
        conn.Close()
        If ds.Tables("TabDocumenti_Dettaglio").Rows.Count > 1 Then
            strStato = "più Documenti"
        Else
            strStato = strDescrizioneDocumento
        End If
        Return strStato
    End Function

    ''' <summary>
    ''' Adds the invoiced quantity to the delivered quantity of the included document's lines for
    ''' one article and recomputes what is left to deliver. Example: Quantità 10, QtaConsegnata 3,
    ''' invoiced 4 gives QtaConsegnata 7 and QtaDaConsegnare 3. With several lines for the article,
    ''' each in turn takes what it still has to receive and the last one takes the rest.
    ''' </summary>
    Sub AggiornaDettagliQtaInDocInclusi(ByVal intIDDocIncluso As Integer, ByVal inIDArt As Integer, ByVal valQtaInFattura As Single)
        Dim sngQtaConsegnata, sngQuantità As Single
        Dim strWhere As String = " WHERE IDDocumento = '" & intIDDocIncluso & "' AND IDArticolo = '" & inIDArt & "'"
        Dim dsDettaglio As DataSet = SQL_DSTabDocumentoDettaglio(strWhere, "nPos, IDRiga")
        Dim sngNuovaQtaConsegnata, sngQtaDaConsegnare As Single
        Dim sSQL As String
        ' Each line is written with its own values. With no lines, nothing changes.
        For i As Integer = 0 To dsDettaglio.Tables(0).Rows.Count - 1
            sngQtaConsegnata = dsDettaglio.Tables(0).Rows(i)("QtaConsegnata")
            sngQuantità = dsDettaglio.Tables(0).Rows(i)("Quantità")
            sngNuovaQtaConsegnata = sngQtaConsegnata + If(i = dsDettaglio.Tables(0).Rows.Count - 1, valQtaInFattura, Math.Min(valQtaInFattura, Math.Max(sngQuantità - sngQtaConsegnata, 0)))
            valQtaInFattura -= sngNuovaQtaConsegnata - sngQtaConsegnata
            ' Nothing limits the result, so over-delivery goes negative: 10 ordered and 12
            ' delivered gives -2.
            sngQtaDaConsegnare = sngQuantità - sngNuovaQtaConsegnata
            sSQL = "UPDATE TabDocumenti_Dettaglio SET [QtaConsegnata] = @QtaConsegnata ,[QtaDaConsegnare] = @QtaDaConsegnare WHERE IDRiga = @IDRiga"
            Using conn As New SqlConnection(DB_connessione.strConnServer())
                Dim cmd As New SqlCommand(sSQL, conn)
                cmd.Parameters.AddWithValue("@QtaConsegnata", sngNuovaQtaConsegnata)
                cmd.Parameters.AddWithValue("@QtaDaConsegnare", sngQtaDaConsegnare)
                cmd.Parameters.AddWithValue("@IDRiga", dsDettaglio.Tables(0).Rows(i)("IDRiga"))
                conn.Open()
                cmd.ExecuteNonQuery()
                conn.Close()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' For every row in dgDocInclusi, SQL_ReimpostaStatoEmissioneFattura is called with the
    ''' included document's id and type from columns 1 and 2, the form's document description and
    ''' the current document. An empty grid returns at once.
    ''' </summary>
    Sub ScriviRifDocIncluso_old(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Dim intIDDocumento As Integer = intIDDoc
        Dim intIDTipoDocumento As Integer = intIDTipoDoc
        Dim intIDTipoDocIncluso As Integer
        Dim i As Integer = 0
        If dgDocInclusi.RowCount = 0 Then
            Exit Sub
        End If
        Do While i <> dgDocInclusi.RowCount
            Dim intIDDocIncluso As Integer = dgDocInclusi(1, i).Value
            intIDTipoDocIncluso = dgDocInclusi(2, i).Value
            SQL_ReimpostaStatoEmissioneFattura(intIDDocIncluso, intIDTipoDocIncluso, strDescrizioneDocumento, intIDDocumento, intIDTipoDocumento)
            i = i + 1
        Loop
    End Sub

    Private Sub txtNumDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumDoc.KeyPress
        ' Only digit keys and backspace (character code 8) are accepted. Text set in code, such as
        ' the "/year" suffix from btnNumerazione_Click, is not affected.
        If Not IsNumeric(e.KeyChar) And Not (Asc(e.KeyChar) = 8) Then
            e.Handled = True
        End If
    End Sub

    Private Sub MnuRegDDTDaFornitore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuRegDDTDaFornitore.Click
        ' The list of documents to include opens only when VerificaInserimentoFornitore passes,
        ' for the supplier id in txtIDFornitore. The last argument is the document type code
        ' specific to this menu entry.
        If VerificaInserimentoFornitore() Then
            AperturaForm.ApriElencoDocDaIncludere(Me, CInt(txtIDFornitore.Text), intTipoDocumento, 11)
        End If
    End Sub

    Private Sub MnuOrdineAlFornitore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuOrdineAlFornitore.Click
        ' Same as the menu above, with a different document type code passed to the list.
        If VerificaInserimentoFornitore() Then
            AperturaForm.ApriElencoDocDaIncludere(Me, CInt(txtIDFornitore.Text), intTipoDocumento, 4)
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose a secondary numbering series, then computes the next document number
    ''' for the registration year and that series.
    ''' </summary>
    Private Sub btnNumerazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNumerazione.Click
        Try
            intElementoSel = 0
            Dim strNumSecondaria As String = cmbNr2.Text
            AperturaForm.visNumSec()
            ' The series combo is reloaded before the choice is checked, so series added in the
            ' dialog become selectable.
            PopolaNumSecondaria()
            ' On cancel, the previous series text is restored, or the box is cleared if it was
            ' empty.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strNumSecondaria) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = strNumSecondaria
                End If
            Else
                cmbNr2.SelectedValue = intElementoSel
                intAnnoDocumento = dteDataRegDoc.Value.Year
                Dim strSerie As String
                If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                    strSerie = ""
                Else
                    strSerie = Trim(cmbNr2.Text)
                End If
                ' The number here carries a "/year" suffix. Example: a new number of 15 is shown
                ' as "15/" followed by the year of dteDataRegDoc. The two Validated handlers below
                ' write the bare number.
                txtNumDoc.Text = Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, strSerie, intTipoDocumento) & "/" & Convert.ToString(intAnnoDocumento)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only while Registra is true, leaving the series box renumbers the document for the year and
    ''' series. Otherwise the existing number is kept.
    ''' </summary>
    Private Sub cmbNr2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNr2.Validated
        intAnnoDocumento = DbInteger(dteDataRegDoc.Value.Year)
        If Registra Then
            Dim strSerie As String
            If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
                strSerie = ""
            Else
                strSerie = Trim(cmbNr2.Text)
            End If
            txtNumDoc.Text = Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, strSerie, intTipoDocumento)
        End If
    End Sub

    ''' <summary>
    ''' Changing the registration date can move the document into another year's sequence. While
    ''' Registra is true, both the number and the rates are recomputed. InserisciRateInCollection
    ''' runs after the number is set.
    ''' </summary>
    Private Sub dteDataRegDoc_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteDataRegDoc.Validated
        intAnnoDocumento = DbInteger(dteDataRegDoc.Value.Year)
        Dim strSerie As String
        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            strSerie = ""
        Else
            strSerie = Trim(cmbNr2.Text)
        End If
        If Registra Then
            txtNumDoc.Text = Mod_FunzioniSQL.SQL_NuovoNumeroDoc(intAnnoDocumento, strSerie, intTipoDocumento)
        End If
        If Registra Then
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Opens quick registration of a new name, passing 1 when intTipoDocumento is 21 and 2
    ''' otherwise. The new id comes back through intElementoSel.
    ''' </summary>
    Private Sub lblRegNuovo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblRegNuovo.LinkClicked
        Try
            intElementoSel = 0
            If intTipoDocumento = 21 Then
                AperturaForm.ApriRegRapidaNOminativo(Me, intTipoDocumento, 1, True, 0)
            Else
                AperturaForm.ApriRegRapidaNOminativo(Me, intTipoDocumento, 2, True, 0)
            End If
            ' The name text is read after the dialog has closed. A cancel therefore keeps whatever
            ' the box holds at that point, or clears it if it is empty.
            Dim strNominativo As String = Trim(txtNomInModifica.Text)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strNominativo) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = strNominativo
                End If
            Else
                ' The supplier id is stored in both the field and the text box before the supplier
                ' data is loaded. Default payments are applied after that load.
                intIDFornitore = intElementoSel
                txtIDFornitore.Text = intIDFornitore
                FiltraDatiFornitore(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
