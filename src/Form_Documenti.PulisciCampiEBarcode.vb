Imports ClosedXML.Excel
Imports Microsoft.Reporting.WinForms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO.Compression
Imports System.Net.Mail
Imports System.Net.WebRequestMethods
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text.Encoding
Imports Zen

Partial Public Class Form_Documenti
    Inherits Form

    ''' <summary>
    ''' Puts the screen back into a blank new-document state. The filter flag is held False for the
    ''' whole reset and set back to True only at the end, so any code that checks bitAvviaFiltro
    ''' sees False while the fields are being cleared.
    ''' </summary>
    Public Sub PulisciCampi()
        'pulisco i campi per azzeare lo stato
        cmbSelSconto.SelectedIndex = 0
        LblPartiteAperteCliente.Text = "Tot. Partite Aperte Cliente: "

        bitAvviaFiltro = False
        ' Every total is rewritten as a formatted zero with SQL_intNumDecTotDoc decimals rather
        ' than left blank, so later code that reads these boxes as numbers finds a value; the
        ' separator follows the regional settings (for example 0,00 with two decimals).
        txtTotImportoRate.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        lblNotaRate.Text = Nothing

        txtFocusSu.Text = Nothing
        cmbCentriDiCosto.Text = Nothing
        lblMsgBarcode.Visible = False
        'stato documento
        intIDDocumento = Nothing
        txtIDDoc.Text = intIDDocumento
        txtIDAnagrafica.Text = 0
        txtNomInModifica.Text = Nothing
        ' The price list is chosen by document type. For type 2 (issued invoice) the configured
        ' default list is used when that option is on, otherwise list 1. For type 8 (counter sale)
        ' list 1 is used when a customer is set, otherwise the cash-desk default. Every other type
        ' gets list 1. SelectedValue matches against IDListino, so PopolaCmbListino must have
        ' bound the list first.
        If intTipoDocumento = 2 Then 'Fatt. Emessa
            'aggiunta creazione listino predefinito in fattura
            If _AttivaListinoPrefefInFattura() = True Then
                Dim nIDListinoPredefinito As Integer = _IDListinoPredefInFatt()
                cmbListino.SelectedValue = nIDListinoPredefinito

            Else
                cmbListino.SelectedValue = 1
            End If
        ElseIf intTipoDocumento = 8 Then 'VENDI BANCO
            If intIDCliente <> 0 Then
                'ripristino listino cliente se è stato selezionato un cliente da anagrafica
                cmbListino.SelectedValue = 1
            Else
                'ripristino listino FISSI in vendi banco
                Dim nIDListinoPredef As Integer = _ListinoPredefCasseVBanco()
                cmbListino.SelectedValue = nIDListinoPredef
            End If
        Else
            cmbListino.SelectedValue = 1
        End If
        txtNumDoc.Text = Nothing
        cmbNr2.Text = Nothing
        txtRifOrdineCliente.Text = Nothing

        'articoli da inserire
        txtCodArticolo.Text = Nothing
        txtCodMultiplo.Text = Nothing
        txtBarcode.Text = Nothing
        txtDescrArticolo.Text = Nothing
        ' Quantity starts at 1, so a scan with an empty quantity box still adds one piece.
        txtQta.Text = 1
        txtPrezzo.Text = Nothing
        ' Removes every document row; the totals below are zeroed to match the empty grid.
        dgDettagli.Rows.Clear()

        'campi Totalizzatori
        txtTotImponibile.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIVA.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotIvato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotCosto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotVenduto.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotRicavo.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        ' Margin percentage always has two decimals, whatever the document precision is.
        txtTotPercRIcavo.Text = FormatNumber(0, 2) & "%"
        txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtNettoAPagare.Text = FormatNumber(0, SQL_intNumDecTotDoc)

        opzIvaSospesa.Checked = False
        lblSplitPayment.Visible = False

        cmbCentriDiCosto.Text = Nothing
        txtSpesa.Text = Nothing
        txtAliqIvaSpesa.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtImportoSpese.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtScontoTot.Text = FormatNumber(0, SQL_intNumDecTotDoc)

        'pulitura ritenute d'acconto
        txtPercRitAcconto.Enabled = False
        txtPercRitAccSuImp.Enabled = False
        lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
        txtPercRitAcconto.Text = Nothing
        lblRitAccontoSuImpon.Enabled = False
        txtRitAccontoSuImp.Enabled = False
        lblNettoAPagare.Enabled = False
        txtNettoAPagare.Enabled = False
        CalcolaRitAcconto(txtTotImponibile.Text, txtTotIvato.Text)

        opzRitenutaAcconto.Checked = False
        ' Hides the markup-percentage column of the rows grid.
        dgDettagli.Columns(nCol_percentRic).Visible = False

        'pulitura selettore tipo documento
        txtIDTipologiaSoggetto.Text = Nothing
        txtTipoContatto.Text = Nothing

        'pulitura Destinatario (pan_DatiDestinataro)
        txtRagSoc_D.Text = Nothing
        txtIndirizzo_D.Text = Nothing
        txtCittà_D.Text = Nothing
        txtProvincia_D.Text = Nothing
        txtCap_D.Text = Nothing
        txtPIVA_D.Text = Nothing
        txtCF_D.Text = Nothing

        'pulitura Destinatario 2 (pan_DatiDestinataro2)
        txtRagSociale_D2.Text = Nothing
        txtIndirizzo_D2.Text = Nothing
        txtCittà_D2.Text = Nothing
        txtProvincia_D2.Text = Nothing
        txtCap_D2.Text = Nothing
        txtCodNazione_Committente.Text = Nothing
        txtCodiceDestinatario.Text = Nothing
        txtPEC.Text = Nothing

        cmbNazione_D.Text = Nothing

        'pulizia dati trasportatore
        cmbAMezzo.Text = Nothing
        cmbCausale.Text = Nothing
        cmbPorto.Text = Nothing
        cmbAspetto.Text = Nothing
        txtNumColli.Text = Nothing
        txtPeso.Text = Nothing
        txtOraTrasporto.Text = Nothing
        cmbCausale.Text = Nothing

        'pulizia pagamenti
        cmbPagamento.Text = Nothing
        txtAcconto.Text = Nothing
        txtSaldato.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtDaSaldare.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        txtTotImportoPagamento.Text = FormatNumber(0, SQL_intNumDecTotDoc)
        ' Clear, not Text = Nothing: Mono's MaskedTextBox throws on a Nothing text.
        txtDataSaldoDoc.Clear()
        opzDocSaldato.Checked = False
        ' Salmon marks the payment panel as not settled, matching opzDocSaldato being unchecked
        ' just above.
        panInfoPagDoc.BackColor = Color.Salmon
        linkModDataSaldoDoc.Visible = False

        ' Instalment rows are removed along with the instalment total and note reset earlier.
        dgRatePagamenti.Rows.Clear()

        'pulizia agente
        txtIDAgente.Text = 0
        txtAgenteInModifica.Text = Nothing
        txtPercProvvAgente.Text = Nothing
        txtTotProvvPercAgente.Text = Nothing
        txtTotImpDocumento.Text = Nothing
        opzLiquidata.Checked = False
        txtDataLiquidazione.Text = Nothing
        txtTotProvvPercArticoli.Text = Nothing

        ' Both grids of included documents are emptied, so a new document starts with no linked
        ' sources.
        dgDocInclusi.Rows.Clear()
        dgDocInclusiFattPA.Rows.Clear()

        'dati veicolo del cliente
        txtIDVeicoloCliente.Text = Nothing
        cmbMarca.Text = Nothing
        txtModelloAuto.Text = Nothing
        txtTarga.Text = Nothing
        txtTelaio.Text = Nothing
        txtKMPercorsi.Text = Nothing

        ' The quantity total uses SQL_intNumDecQta decimals, not the document-total precision.
        lblTotQta.Text = "Tot. Qtà: " & FormatNumber(0, SQL_intNumDecQta)
        dgFileAllegati.Rows.Clear()
        PictureBox1.Visible = False

        WebBrowser1.Visible = True
        ' Navigating to an empty string leaves the browser control visible but with nothing
        ' loaded.
        WebBrowser1.Navigate("")

        BtnFatturaEmessa.BackgroundImage = My.Resources.img_SelectFalse
        chkFattEmessa.Checked = False
        opzStampaPagPrimaRegistrazione.Checked = True

        ' The issued-invoice selector and the two print options are hidden; the print option for
        ' payments at first registration is left checked, so it is the active choice when they
        ' show again.
        lblFatturaEmessa.Visible = False
        BtnFatturaEmessa.Visible = False
        opzStampaPagamentiAggiornati.Visible = False
        opzStampaPagPrimaRegistrazione.Visible = False
        ' Reloads the company's default bank after the payment fields have been cleared.
        BancaPredefinitaAzienda()

        'dati fattura ditta
        pan_AggiornaDatiAnagrafici.Visible = False

        ' Both timers are stopped here and the reorder button gets its normal icon back, so
        ' nothing left over from the previous document keeps running.
        Timer1.Stop()

        txtIDNumDoc_Riferimento.Enabled = False
        dteDataScadDocRIf.Enabled = False
        txtCIG_DocRiferimento.Enabled = False
        txtCUP_DocRiferimento.Enabled = False

        ' Reference-document and electronic-invoice fields are cleared; the reference-document
        ' inputs were disabled just above.
        txtIDNumDoc_Riferimento.Text = Nothing
        cmbDocRiferimento.Text = Nothing
        txtCausaleDocumento.Text = Nothing
        cmbEsigibilitàIVA.Text = Nothing
        txtCondizioniPagamento.Text = Nothing
        lblCondizioniPagamento.Text = "---"
        cmbTipoPagamento.Text = Nothing
        lblDescrModPag.Text = "---"
        cmbCodiceRit.Text = Nothing
        cmbTipoRItenuta.Text = Nothing
        txtTipoCassa.Text = Nothing
        txtAliqCassaAppart.Text = Nothing
        txtImportoCOntrCassa.Text = Nothing
        txtAliqContribCassa.Text = Nothing
        chkRitenutaCassa.Checked = False
        txtRitenutaCassa.Text = Nothing
        txtRifAmmininstraz.Text = Nothing
        txtImponibileCassa.Text = Nothing
        txtLibero1.Text = Nothing
        txtLibero2.Text = Nothing
        txtLibero3.Text = Nothing

        'ripristine controllo del filtro per il reload dell'anagrafica
        bitAvviaFiltro = True
        lblUtente.Text = "Documento salvato da:"
        TimerSottoscorta.Stop()
        btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black

    End Sub

    ''' <summary>
    ''' Binds the warehouse list to TabMagazzini ordered by ID; the barcode handler reads the chosen
    ''' IDMagazzino from this combo and refuses to insert while it is 0.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim cmd As String
        Dim DS1 As New DataSet

        Dim NomTab As String
        NomTab = "TabMagazzini"
        cmd = "SELECT Magazzino, IDMagazzino" _
              & " FROM TabMagazzini" _
              & " ORDER BY IDMagazzino"
        ' The table name given to _DataSet is the same one read back on the next line, so the two
        ' must stay equal.
        DS1 = cl._DataSet(cmd, NomTab)
        cmbMagazzino.DataSource = DS1.Tables(NomTab)
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"

    End Sub

    ''' <summary>
    ''' Fills the price-list combo with enabled lists only, ordered by company and then list ID; the
    ''' displayed text is Descrizione and the value is IDListino.
    ''' </summary>
    Public Sub PopolaCmbListino()
        'popola la tendina dei listini
        Dim cmd As String
        Dim DS1 As New DataSet
        Dim bitAbilitato As Boolean
        Dim NomTab As String

        NomTab = "TabListiniDescrizione"

        ' The Boolean is concatenated into the SQL text between quotes.
        bitAbilitato = "1"
        cmd = "SELECT Descrizione, IDListino " _
        & "FROM TabListiniDescrizione " _
        & "WHERE ID > '0' " _
        & " AND abilitato = '" & bitAbilitato & "' " _
        & "ORDER BY IDAzienda, IDListino"

        DS1 = cl._DataSet(cmd, NomTab)

        cmbListino.DataSource = DS1.Tables(NomTab)
        cmbListino.DisplayMember = "Descrizione"
        cmbListino.ValueMember = "IDListino"

    End Sub

    ''' <summary>
    ''' Binds payment methods ordered by description, so the display order is alphabetical while the
    ''' value stays IDModPagamento.
    ''' </summary>
    Public Sub PopolaModPagamenti()
        'popola la tendina delle modalita' di pagamento
        Dim cmd As String
        Dim DS1 As New DataSet
        Dim NomTab As String

        NomTab = "TabModalitaPagamento"
        cmd = "SELECT Descrizione, IDModPagamento FROM TabModalitaPagamento ORDER BY Descrizione"
        DS1 = cl._DataSet(cmd, NomTab)

        cmbPagamento.DataSource = DS1.Tables(NomTab)
        cmbPagamento.DisplayMember = "Descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"

    End Sub


    ''' <summary>
    ''' The four transport lists below come from helper DataSets; each Tables lookup must use the
    ''' exact name that its helper gives the table, and Nothing is passed as the helper argument.
    ''' </summary>
    Public Sub PopolaCmbAMezzo()

        Dim DS1 As DataSet = SQL_DSTabAMezzo(Nothing)

        cmbAMezzo.DataSource = DS1.Tables("TabeAmezzo")
        cmbAMezzo.DisplayMember = "Descrizione"
        cmbAMezzo.ValueMember = "IDAmezzo"

    End Sub
    Public Sub PopolaCmbCausale()

        Dim DS1 As DataSet = SQL_DSTabCausaleTrasporto(Nothing)

        cmbCausale.DataSource = DS1.Tables("TabCausaleTrasporto")
        cmbCausale.DisplayMember = "CausaleTrasporto"
        cmbCausale.ValueMember = "IDCausale"

    End Sub
    Public Sub PopolaCmbPorto()

        Dim DS1 As DataSet = SQL_DSTAbePorto(Nothing)

        cmbPorto.DataSource = DS1.Tables("TAbePorto")
        cmbPorto.DisplayMember = "Descrizione"
        cmbPorto.ValueMember = "IDporto"

    End Sub
    Public Sub PopolaCmbAspetto()

        Dim DS1 As DataSet = SQL_DSTabAspettoBeni(Nothing)

        cmbAspetto.DataSource = DS1.Tables("TabAspettoBeni")
        cmbAspetto.DisplayMember = "AspettoBeni"
        cmbAspetto.ValueMember = "IDAspettoBeni"

    End Sub

    ''' <summary>
    ''' Handles a scan when Enter arrives. A known barcode adds the article either straight to the
    ''' rows or through the quick-entry fields; an unknown one longer than 20 characters is tried as
    ''' a lot/serial code. On every failure the whole text stays selected so the next scan
    ''' overwrites it.
    ''' </summary>
    Private Sub txtBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyDown
        If e.KeyCode <> Keys.Enter Then Return

        ' Marking the key handled and suppressing it keeps Enter from reaching the text box or the
        ' form.
        e.Handled = True
        e.SuppressKeyPress = True

        Try
            ' Nothing is read until VerificaInserimentoNominativo returns True.
            If Not VerificaInserimentoNominativo() Then Return
            If Len2(txtBarcode.Text) = 0 Then Exit Sub

            Dim barcodeLetto As String = Trim(txtBarcode.Text)
            If barcodeLetto = "" Then Exit Sub

            ' The typed quantity is used only when it is above zero; 0 or a negative value stops
            ' with a warning instead of falling back to 1.
            Dim quantitaDaUsare As Single = 1
            If Len2(txtQta.Text) > 0 Then
                Dim qtaDecimal As Decimal = DbDecimal(txtQta.Text)
                If qtaDecimal <= 0 Then
                    MessageBox.Show("La quantità indicata non è valida.", "Quantità non valida", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    txtQta.Focus()
                    Exit Sub
                End If
                quantitaDaUsare = CSng(qtaDecimal)
            End If

            Dim idColoreLetto As Integer = 0
            Dim idTagliaLetta As Integer = 0
            Dim idArticoloLetto As Integer = 0
            Dim coloreLetto As String = ""
            Dim tagliaLetta As String = ""

            ' The lookup can return several rows. Each row overwrites the values read so far, so
            ' the last row's values prevail.
            Dim dsBarcode As DataSet = DsQueryUnioneBarcode(barcodeLetto, Nothing)
            If dsBarcode IsNot Nothing AndAlso dsBarcode.Tables.Count > 0 AndAlso dsBarcode.Tables(0).Rows.Count > 0 Then

                Dim dtBarcode As DataTable = dsBarcode.Tables(0)

                For Each riga As DataRow In dtBarcode.Rows

                    If dtBarcode.Columns.Contains("IDArticolo") Then
                        idArticoloLetto = DbInteger(riga("IDArticolo"))
                    End If

                    If dtBarcode.Columns.Contains("IDColore") Then
                        idColoreLetto = DbInteger(riga("IDColore"))
                    End If

                    ' Size and the colour and size names are read only when the row carries a
                    ' colour ID other than 0, because only a colour variant goes to the variant
                    ' insert below.
                    If idColoreLetto <> 0 Then
                        If dtBarcode.Columns.Contains("IDTaglia") Then
                            idTagliaLetta = DbInteger(riga("IDTaglia"))
                        End If
                        If dtBarcode.Columns.Contains("Colore") Then
                            coloreLetto = SafeText(riga("Colore")).Trim()
                        End If
                        If dtBarcode.Columns.Contains("Taglia") Then
                            tagliaLetta = SafeText(riga("Taglia")).Trim()
                        End If
                    End If

                    ' A positive NPezzi overrides the typed quantity. For example, quantity box 2
                    ' and NPezzi 6 gives 6; NPezzi 0 keeps 2.
                    If dtBarcode.Columns.Contains("NPezzi") Then
                        Dim npezzi As Decimal = DbDecimal(riga("NPezzi"))
                        If npezzi > 0 Then
                            quantitaDaUsare = CSng(npezzi)
                        End If
                    End If

                Next

            End If

            If idArticoloLetto <> 0 Then

                ' With quick insertion on, the article goes into the rows at once; otherwise its
                ' description and quick-entry fields are filled and the user confirms from the
                ' quantity box.
                If _InsRapidoBarcodeInDoc() = True Then

                    'INSERIMENTO RAPIDO

                    lblMsgBarcode.Visible = False

                    Dim idMagazzinoSelezionato As Integer = DbInteger(cmbMagazzino.SelectedValue)

                    If idMagazzinoSelezionato = 0 Then
                        MessageBox.Show("Selezionare un magazzino valido prima di inserire l'articolo.", "Magazzino non valido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        cmbMagazzino.Focus()
                        Exit Sub
                    End If

                    ' A colour variant goes straight to InserisciArticoloInRiga with its size and
                    ' colour IDs and names; any other article goes through VerificaTipologiaArt,
                    ' which receives only the article, warehouse and quantity.
                    If idColoreLetto <> 0 Then

                        InserisciArticoloInRiga(quantitaDaUsare, idMagazzinoSelezionato, idArticoloLetto,
                                                Nothing, Nothing, idTagliaLetta, idColoreLetto,
                                                coloreLetto, tagliaLetta, 0, "", Nothing)

                    Else

                        VerificaTipologiaArt(idArticoloLetto, idMagazzinoSelezionato, quantitaDaUsare)

                    End If

                    ' The barcode box is emptied and refocused so the next scan starts clean.
                    txtBarcode.Text = ""
                    barcodeLetto = ""
                    txtBarcode.Focus()

                Else

                    'INSERIMENTO (SEMPRE VISIBILI e cliccando sulla quantità viene effettuato l'inserimento)

                    txtDescrArticolo.Text = SafeText(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = " & idArticoloLetto)).Trim()
                    txtInserimentorapido(idArticoloLetto)

                    txtQta.Focus()
                    ' Records "txtBarcode" in txtFocusSu after focus moves to the quantity box,
                    ' naming the barcode field as where the scan began.
                    txtFocusSu.Text = "txtBarcode"

                End If

            Else

                ' With lot/serial quick loading off, any barcode not found as an article is
                ' reported as unknown.
                If Not _CaricoScaricoRapidoArtSeriale() Then
                    lblMsgBarcode.Visible = True
                    txtBarcode.SelectionStart = 0
                    txtBarcode.SelectionLength = txtBarcode.Text.Length
                    Exit Sub
                End If

                ' Only codes longer than 20 characters are treated as lot/serial barcodes; a
                ' shorter unknown code is reported as not found.
                If barcodeLetto.Length > 20 Then
                    'è un articolo con lotto/seriale

                    Dim serialeLotto As String = SafeText(RIcavaSerialeDaBarcode(barcodeLetto)).Trim()
                    If serialeLotto = "" Then
                        lblMsgBarcode.Visible = True
                        txtBarcode.SelectionStart = 0
                        txtBarcode.SelectionLength = txtBarcode.Text.Length
                        Exit Sub
                    End If

                    ' The extracted code must already be counted by ContaNumLottiSeriali, called
                    ' with 3 and 0, before its movement history is read.
                    If ContaNumLottiSeriali(serialeLotto, 3, 0, Nothing) > 0 Then

                        Dim NUMART As Integer = 0
                        Dim NUMFORNITORE As Integer = 0
                        Dim NOMEFORNITORE As String = ""
                        Dim SCADENZA As Nullable(Of Date) = Nothing
                        Dim DATAPROD As Nullable(Of Date) = Nothing

                        Dim myPOS2 As New DataSet
                        Dim CmdPOS2 As String

                        ' TOP 1 with IDMovArticoli descending takes the most recent movement of
                        ' that lot/serial, so the article, supplier, expiry and production date
                        ' come from the latest record. The code is passed through Apici before it
                        ' is placed between quotes in the SQL.
                        CmdPOS2 = " SELECT TOP 1 " _
                        & " IDArticolo, " _
                        & " IdFornitoreRiferimento, " _
                        & " NomeFornitoreRiferimento, " _
                        & " Scadenza, " _
                        & " DataProduzioneLotto " _
                        & " FROM MovimentazioneArticoli " _
                        & " WHERE SerialeLotto = '" & Trim(Apici(serialeLotto)) & "' " _
                        & " ORDER BY IDMovArticoli DESC "

                        myPOS2 = cl._DataSet(CmdPOS2, "MovimentazioneArticoli")

                        If myPOS2 Is Nothing OrElse myPOS2.Tables.Count = 0 OrElse myPOS2.Tables(0).Rows.Count = 0 Then
                            lblMsgBarcode.Visible = True
                            txtBarcode.SelectionStart = 0
                            txtBarcode.SelectionLength = txtBarcode.Text.Length
                            Exit Sub
                        End If

                        ' Each column is read only if present, and the values stay 0, empty or
                        ' Nothing otherwise; an article ID of 0 is then treated as not found.
                        With myPOS2.Tables(0).Rows(0)

                            If myPOS2.Tables(0).Columns.Contains("IDArticolo") Then
                                NUMART = DbInteger(.Item("IDArticolo"))
                            End If

                            If myPOS2.Tables(0).Columns.Contains("IdFornitoreRiferimento") Then
                                NUMFORNITORE = DbInteger(.Item("IdFornitoreRiferimento"))
                            End If

                            If myPOS2.Tables(0).Columns.Contains("NomeFornitoreRiferimento") Then
                                NOMEFORNITORE = SafeText(.Item("NomeFornitoreRiferimento")).Trim()
                            End If

                            If myPOS2.Tables(0).Columns.Contains("Scadenza") Then
                                SCADENZA = ToNullableDate(.Item("Scadenza"))
                            End If

                            If myPOS2.Tables(0).Columns.Contains("DataProduzioneLotto") Then
                                DATAPROD = ToNullableDate(.Item("DataProduzioneLotto"))
                            End If

                        End With

                        If NUMART = 0 Then
                            lblMsgBarcode.Visible = True
                            txtBarcode.SelectionStart = 0
                            txtBarcode.SelectionLength = txtBarcode.Text.Length
                            Exit Sub
                        End If

                        Dim idMagazzinoSelezionato As Integer = DbInteger(cmbMagazzino.SelectedValue)
                        If idMagazzinoSelezionato = 0 Then
                            MessageBox.Show("Selezionare un magazzino valido prima di inserire l'articolo con seriale.", "Magazzino non valido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            cmbMagazzino.Focus()
                            Exit Sub
                        End If

                        ' A lot/serial scan always adds one piece, overriding both the quantity
                        ' box and any NPezzi read earlier.
                        quantitaDaUsare = 1
                        lblMsgBarcode.Visible = False

                        ' An empty grid takes the row directly. Otherwise
                        ' VerificaArticoloSerialeLottoInDatagrid gets the same data plus 3 and the
                        ' document type, and decides on the existing rows.
                        If dgDettagli.RowCount = 0 Then
                            InserisciArticoloInRiga(quantitaDaUsare, idMagazzinoSelezionato, NUMART, serialeLotto, SCADENZA, 0, 0, Nothing, Nothing, NUMFORNITORE, NOMEFORNITORE, DATAPROD)
                        Else
                            VerificaArticoloSerialeLottoInDatagrid(NUMART, quantitaDaUsare, idMagazzinoSelezionato, serialeLotto, SCADENZA, 3, intTipoDocumento, NUMFORNITORE, NOMEFORNITORE, DATAPROD)
                        End If

                        txtBarcode.Text = ""
                        txtBarcode.Focus()

                    Else

                        lblMsgBarcode.Visible = True
                        txtBarcode.SelectionStart = 0
                        txtBarcode.SelectionLength = txtBarcode.Text.Length

                    End If

                Else
                    lblMsgBarcode.Visible = True
                    txtBarcode.SelectionStart = 0
                    txtBarcode.SelectionLength = txtBarcode.Text.Length
                End If

            End If

        Catch ex As Exception
            ' Any exception in the scan ends in this message box, so a failed lookup or insert
            ' leaves the barcode text in place.
            MessageBox.Show("Errore durante la lettura del barcode." & vbCrLf & "Dettaglio errore: " & ex.Message, "Errore barcode", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyUp
        'se lo cancello tutto nascondo il link articolo NON censito
        If Len2(txtBarcode.Text) = 0 Then
            lblMsgBarcode.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Lets only numeric input into the quantity box. Digits (codes 48 to 57), backspace (8), code
    ''' 24, comma (44), minus (45) and period (46) pass; every other key becomes character 0 instead
    ''' of the typed one.
    ''' </summary>
    Private Sub txtQta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQta.KeyPress
        Dim bytValore As Short
        bytValore = Asc(e.KeyChar)
        If bytValore < 48 And bytValore <> 24 And bytValore <> 8 And bytValore <> 44 And bytValore <> 45 And bytValore <> 46 Then
            bytValore = 0
        Else
            If bytValore > 57 Then
                bytValore = 0
            End If
        End If

        ' A period is turned into a comma, so typing "." after "12" gives "12,".
        If e.KeyChar = "." Then
            bytValore = 44
        End If

        ' A second comma is rejected anywhere in the text, so "12,5" cannot take another one.
        If bytValore = 44 And txtQta.Text.IndexOf(",") >= 0 Then
            bytValore = 0
        End If

        ' Only one minus sign is accepted, and the check looks for it anywhere in the text, not
        ' just at the start.
        If bytValore = 45 And txtQta.Text.IndexOf("-") >= 0 Then
            bytValore = 0
        End If

        e.KeyChar = Chr(bytValore)

    End Sub

    ''' <summary>
    ''' The highlight set here is switched back to white when the field loses focus.
    ''' </summary>
    Private Sub txtPrezzoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.GotFocus
        YellowColor(txtPrezzoIvato)
    End Sub

    ''' <summary>
    ''' Reads the VAT-inclusive price, shows it again with SQL_intNumDecPrz decimals and writes the
    ''' matching net price into txtPrezzo and txtPrz4Dec.
    ''' </summary>
    Private Sub txtPrezzoIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.LostFocus
        Dim PRZIVA As Decimal
        Dim PRZNETTO As Decimal

        WhiteColor(txtPrezzoIvato)

        If InStr(txtPrezzoIvato.Text, ",") = 0 And Len(txtPrezzoIvato.Text) - InStrRev(txtPrezzoIvato.Text, ".") <> 3 Then txtPrezzoIvato.Text = txtPrezzoIvato.Text.Replace(".", ",")

        If Len2(txtPrezzoIvato.Text) <> 0 Then
            ' A lone comma or minus left by the key filter is not a number, so it counts as 0
            ' rather than being converted.
            If txtPrezzoIvato.Text = "," Then
                PRZIVA = 0
            ElseIf txtPrezzoIvato.Text = "-" Then
                PRZIVA = 0
            Else
                ' Any other text is converted using the current regional settings. Text that is
                ' not a number, such as "-,", counts as 0.
                If Not Decimal.TryParse(txtPrezzoIvato.Text, System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.CurrentCulture, PRZIVA) Then
                    PRZIVA = 0
                End If
            End If
        Else
            PRZIVA = 0
        End If

        Dim nIDArticolo As Integer
        Dim nIDCodiviva As Integer


        ' Without an article, ID 0 is passed when the VAT code is looked up.
        If Len2(txtIDArticolo.Text) = 0 Then
            nIDArticolo = 0
        Else
            nIDArticolo = txtIDArticolo.Text
        End If
        nIDCodiviva = SQL_RecuperaIDCodIvaArt(nIDArticolo)

        txtPrezzoIvato.Text = FormatNumber(PRZIVA, SQL_intNumDecPrz)
        ' scorporoIVA derives the net price from the VAT-inclusive price and the article's VAT
        ' code. The net value goes to txtPrezzo at price precision and to txtPrz4Dec always at
        ' four decimals.
        PRZNETTO = scorporoIVA(PRZIVA, nIDCodiviva)
        txtPrezzo.Text = FormatNumber(PRZNETTO, SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(PRZNETTO, 4)

    End Sub

    ''' <summary>
    ''' Same key filter as the quantity box: digits, backspace, code 24, one comma (a period becomes
    ''' a comma) and one minus sign.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoIvato.KeyPress
        Dim bytValore As Short
        bytValore = Asc(e.KeyChar)
        If bytValore < 48 And bytValore <> 24 And bytValore <> 8 And bytValore <> 44 And bytValore <> 45 And bytValore <> 46 Then
            bytValore = 0
        Else
            If bytValore > 57 Then
                bytValore = 0
            End If
        End If

        If e.KeyChar = "." Then
            bytValore = 44
        End If

        If bytValore = 44 And txtPrezzoIvato.Text.IndexOf(",") >= 0 Then
            bytValore = 0
        End If

        If bytValore = 45 And txtPrezzoIvato.Text.IndexOf("-") >= 0 Then
            bytValore = 0
        End If

        e.KeyChar = Chr(bytValore)

    End Sub

    ''' <summary>
    ''' Highlights the net-price box while it has focus.
    ''' </summary>
    Private Sub txtPrezzo_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzo.GotFocus
        YellowColor(txtPrezzo)
    End Sub


End Class
