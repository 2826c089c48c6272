Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Zen.Barcode
Imports System.Windows.Forms.DataVisualization.Charting
Imports Saraff.Twain
Imports System.Text


Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the ARTICOLI row whose IDArticolo equals the given id and copies every column into the
    ''' form's controls. It shows or hides tabs according to the article type, starts the background
    ''' loads, and switches the captions to edit mode. When AttivaFiltroInCmb is 0 it returns at
    ''' once and leaves all fields as they are.
    ''' </summary>
    Public Sub PopolaTextBox(ByVal intIDArticolo As Int32)

        If AttivaFiltroInCmb = 0 Then Exit Sub

        ' The id is embedded as a quoted literal. If no row matches, the loop body never runs and
        ' only the two error labels at the end are hidden, so the controls keep the previous
        ' article's values.
        Dim strSQL As String = "SELECT * FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"

        Dim dbMyDataReader As SqlClient.SqlDataReader

        ' CloseConnection ties the connection to the reader, so closing the reader also releases
        ' the connection.
        dbMyDataReader = cl._command_for_SqlDataReader(strSQL).ExecuteReader(CommandBehavior.CloseConnection)

        ' These locals outlive the single field branches. The type is read again after the tab
        ' setup to skip the stock load for services, and the VAT code feeds the rate lookup.
        Dim intIDTipoArt As Int32
        Dim intIDcategoria As Integer
        Dim intIDCodiceIVA As Int32
        Dim intIDTaglia As Int32
        Dim strNomeFileImmagine As String

        ' The whole fill runs once per row read. If several rows came back, each would overwrite
        ' the controls and the last one would be what the user sees.
        While dbMyDataReader.Read

            'ID ARTICOLO 
            If dbMyDataReader.Item("IDArticolo") Is DBNull.Value Then
                ' A null id shows as "0" instead of an empty box.
                txtIDArticolo.Text = "0"
            Else
                txtIDArticolo.Text = Trim(dbMyDataReader.Item("IDArticolo"))
            End If

            'STOCK MINIMO
            ImpostazioniInizialiMagazzino(intIDArticolo)

            '' MOSTRA FOTO PRODOTTO ''
            ' Nome File Immagine
            If dbMyDataReader.Item("NomeFileImmagine") Is DBNull.Value Then
                ' A null file name becomes an empty string, which is passed to GetImageProduct and
                ' also shown in the cover box.
                strNomeFileImmagine = String.Empty
            Else
                strNomeFileImmagine = Trim((dbMyDataReader.Item("NomeFileImmagine")))
            End If

            ' Path File Immagine
            If dbMyDataReader.Item("PathFileImmagine") Is DBNull.Value Then
                ' str_PathFileAllegato is form-level state. It is set here, before GetImageProduct
                ' runs, so it always holds this article's path and never the one left by a
                ' previously loaded article.
                str_PathFileAllegato = Nothing
            Else
                str_PathFileAllegato = dbMyDataReader.Item("PathFileImmagine")
            End If

            GetImageProduct(strNomeFileImmagine)

            txtNomeFileImmagine_Cover.Text = strNomeFileImmagine
            ' '' fine Mostra Foto prodotto

            'ID TIPOLOGIA ARTICOLO
            If dbMyDataReader.Item("IDTipologiaArticolo") Is DBNull.Value Then
                ' A null type is treated like type 0, the plain article without lots, serials or
                ' sizes.
                intIDTipoArt = 0
            Else
                intIDTipoArt = dbMyDataReader.Item("IDTipologiaArticolo")
            End If

            ' The size combo is cleared before branching. Only type 4 selects a size again, so
            ' every other type ends with it empty.
            cmbTipoDiTaglia.Text = Nothing
            'TAG PANNELLO CARICO INIZIALE
            panCaricoIniziale.Enabled = True
            txtQtaCaricoIniziale.Enabled = True
            cmbFornitoreXPrimoCarico.Enabled = True
            btnSelFornitorePrCarico.Enabled = True
            ' These are the defaults for every type: initial-load panel on and size panel off.
            ' Only the type 4 branch reverses them.
            panTipoTaglie.Enabled = False

            'se è un semplice articolo senza lotti serial e taglie e colori
            If intIDTipoArt = 0 Then
                ' Type 0: all three optional tabs are removed and every lot, serial, expiry and
                ' production-date control is disabled.
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                TabPanello.TabPages.Remove(TabTaglieEColori)
                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                cmbTipoDiTaglia.Text = Nothing
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False

              ElseIf intIDTipoArt = 1 Then

                ' Type 1 keeps only the production tab. The lot and size tabs are removed, and the
                ' lot/serial/date inputs are disabled.
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabTaglieEColori)
                ' Contains is checked before Add because the same form is reloaded for other
                ' articles. A page left in place by an earlier load would otherwise be added
                ' twice.
                If TabPanello.TabPages.Contains(TabProduzione) = False Then
                    TabPanello.TabPages.Add(TabProduzione)
                End If

                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False

            ElseIf intIDTipoArt = 2 Then 'se è un lotto

                ' Lot articles show both the production and lot tabs. They enable the lot code,
                ' expiry and production dates, title the grid column "Lotto" and show the expiry
                ' column.
                If TabPanello.TabPages.Contains(TabProduzione) = False Then
                    TabPanello.TabPages.Add(TabProduzione)
                End If

                If TabPanello.TabPages.Contains(TabSerialiLotti) = False Then
                    TabPanello.TabPages.Add(TabSerialiLotti)
                End If

                TabPanello.TabPages.Remove(TabTaglieEColori)
                txtLottoSeriale.Enabled = True
                btnApriElencoSerialiLotti.Enabled = True
                txtDataScadenza.Enabled = True
                dteDataScad.Enabled = True
                txtDataProdLotto.Enabled = True
                dteDataProd.Enabled = True

                dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Lotto"
                dgElencoSerialiLotti.Columns("Scadenza").Visible = True

            ElseIf intIDTipoArt = 3 Then 'se è un serial number

                ' Serial-number articles use the same tabs as lots but enable only the serial code
                ' and its list. The dates stay disabled, the column is titled "Num. Seriale" and
                ' expiry is hidden, since a serial has no expiry here.
                If TabPanello.TabPages.Contains(TabProduzione) = False Then
                    TabPanello.TabPages.Add(TabProduzione)
                End If

                If TabPanello.TabPages.Contains(TabSerialiLotti) = False Then
                    TabPanello.TabPages.Add(TabSerialiLotti)
                End If
                TabPanello.TabPages.Remove(TabTaglieEColori)
                txtLottoSeriale.Enabled = True
                btnApriElencoSerialiLotti.Enabled = True
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False
                dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Num. Seriale"
                dgElencoSerialiLotti.Columns("Scadenza").Visible = False

            ElseIf intIDTipoArt = 4 Then 'se c'è il tag per la gestione per taglie

                ' Size-managed articles show only the sizes-and-colours tab. They swap the enabled
                ' panels, so the initial load is done through the size panel instead.
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                If TabPanello.TabPages.Contains(TabTaglieEColori) = False Then
                    TabPanello.TabPages.Add(TabTaglieEColori)
                End If
                panCaricoIniziale.Enabled = False
                panTipoTaglie.Enabled = True

                If dbMyDataReader.Item("IDTaglia") IsNot DBNull.Value Then
                    intIDTaglia = dbMyDataReader.Item("IDTaglia")
                    ' The combo is positioned by value, so the stored IDTaglia must match one of the
                    ' combo's bound values for a size to appear selected.
                    cmbTipoDiTaglia.SelectedValue = intIDTaglia
                End If
            Else
                ' Any other type lands here, including 5, which is checked again below as a
                ' service. Besides hiding the optional tabs, it disables the initial-load quantity
                ' and supplier selection.
                TabPanello.TabPages.Remove(TabSerialiLotti)
                TabPanello.TabPages.Remove(TabProduzione)
                TabPanello.TabPages.Remove(TabTaglieEColori)
                txtLottoSeriale.Enabled = False
                btnApriElencoSerialiLotti.Enabled = False
                txtQtaCaricoIniziale.Enabled = False
                cmbFornitoreXPrimoCarico.Enabled = False
                btnSelFornitorePrCarico.Enabled = False
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False

                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False
            End If

            cmbTipologiaArticolo.Text = _RicavaNomeTipologiaArt(intIDTipoArt)
            'fine tipologia articolo

            'ID_CONTO ACQUISTI
            If dbMyDataReader.Item("IDContoAcquisti") Is DBNull.Value Then
                ' With no stored purchase account the default counter-entry is applied. Otherwise
                ' the stored id is kept in _intIDContoAcq for later use.
                ImpostaControPartitaAcqPredef()
            Else
                _intIDContoAcq = Trim(dbMyDataReader.Item("IDContoAcquisti"))
            End If

            'ID_CONTO VENDITE
            If dbMyDataReader.Item("IDContoVendita") Is DBNull.Value Then
                ' Same rule for the sales account: the default is used when null, else the stored
                ' id goes into _intIDContoVend.
                ImpostaControPartitaVenditaPredef()
            Else
                _intIDContoVend = Trim(dbMyDataReader.Item("IDContoVendita"))
            End If

            'PRODOTTO SFUSO
            If dbMyDataReader.Item("ProdottoSfuso") Is DBNull.Value Then
                opzProdottoSfuso.Checked = False
            Else
                ' The stored bit is assigned straight to Checked through VB's implicit Boolean
                ' conversion.
                opzProdottoSfuso.Checked = dbMyDataReader.Item("ProdottoSfuso")
            End If

            ' CODICE ARTICOLO
            If dbMyDataReader.Item("CodiceArticolo") Is DBNull.Value Then
                txtCodArticolo.Text = ""
            Else
                txtCodArticolo.Text = Trim(dbMyDataReader.Item("CodiceArticolo"))
            End If

            ' CODICE MULTIPLO
            If dbMyDataReader.Item("CodiceMultiplo") Is DBNull.Value Then
                txtCodMultiplo.Text = ""
            Else
                txtCodMultiplo.Text = Trim(dbMyDataReader.Item("CodiceMultiplo"))
            End If

            'Codice art. sostituito
            If dbMyDataReader.Item("CodiceArtSostituito") Is DBNull.Value Then
                ' The replaced-code box is coloured light yellow only when the article replaces
                ' another code. It goes back to white otherwise, so a colour left over from the
                ' previous article never sticks.
                txtCodArtSostituito.Text = Nothing
                txtCodArtSostituito.BackColor = Color.White
            Else
                txtCodArtSostituito.Text = dbMyDataReader.Item("CodiceArtSostituito")
                txtCodArtSostituito.BackColor = Color.LightYellow
            End If

            ' CODICE FORNITORE
            If dbMyDataReader.Item("CodiceFornitore") Is DBNull.Value Then
                txtCodFornitore.Text = ""
            Else
                txtCodFornitore.Text = dbMyDataReader.Item("CodiceFornitore")
            End If

            ' CODICE CATEGORIA
            If dbMyDataReader.Item("IDcategorie") Is DBNull.Value Then
                ' Without a category the id is 0 and the combo text is cleared. With one, the
                ' combo is positioned by value.
                intIDcategoria = 0
                cmbCat.Text = Nothing
            Else
                intIDcategoria = Convert.ToInt32(dbMyDataReader.Item("IDcategorie"))
                cmbCat.SelectedValue = intIDcategoria
            End If

            ' DESCRIZIONE
            If dbMyDataReader.Item("Descrizione") Is DBNull.Value Then
                txtDescrizione.Text = ""
            Else
                txtDescrizione.Text = dbMyDataReader.Item("Descrizione")
                lblArticolo.Text = dbMyDataReader.Item("Descrizione")
            End If

            ' UNITA DI MISURA
            If dbMyDataReader.Item("UM") Is DBNull.Value Then
                cmbUM.Text = Convert.ToString("")
            Else
                cmbUM.Text = dbMyDataReader.Item("UM")
            End If

            'UNITA DI MISURA PESO
            If dbMyDataReader.Item("UMPeso") Is DBNull.Value Then
                cmbUmPeso.Text = Convert.ToString("")
            Else
                cmbUmPeso.Text = dbMyDataReader.Item("UMPeso").ToString
            End If

            'PESO
            Dim decPeso As Decimal
            ' Weight is shown with two decimals in the current culture, e.g. 1234.5 becomes
            ' "1,234.50" under en-US or "1.234,50" under it-IT. A null weight leaves the box
            ' empty.
            If (Not IsDBNull(dbMyDataReader.Item("Peso"))) Then
                decPeso = Convert.ToDecimal(dbMyDataReader.Item("Peso"))
                txtPeso.Text = decPeso.ToString("N2")
            Else
                txtPeso.Text = String.Empty
            End If

            ' MODELLO
            If dbMyDataReader.Item("Modello") Is DBNull.Value Then
                txtModello.Text = Nothing
            Else
                txtModello.Text = dbMyDataReader.Item("Modello")
            End If

            'MARCA VEICOLO
            If dbMyDataReader.Item("Marca") Is DBNull.Value Then
                cmbMarcaVeicolo.Text = Nothing
            Else
                cmbMarcaVeicolo.Text = dbMyDataReader.Item("Marca")
            End If

            'MARCA ARTICOLO
            If dbMyDataReader.Item("MarcaArticolo") Is DBNull.Value Then
                cmbMarcaArticolo.Text = Nothing
            Else
                cmbMarcaArticolo.Text = dbMyDataReader.Item("MarcaArticolo")
            End If

            ' TIPO
            If dbMyDataReader.Item("Tipo") Is DBNull.Value Then
                txtTipo.Text = Nothing
            Else
                txtTipo.Text = dbMyDataReader.Item("Tipo")
            End If

            ' Serie
            If dbMyDataReader.Item("Serie") Is DBNull.Value Then
                txtSerie.Text = Nothing
            Else
                txtSerie.Text = dbMyDataReader.Item("Serie")
            End If

            'PRODOTTO SFUSO
            If dbMyDataReader.Item("ProdottoSfuso") Is DBNull.Value Then
                opzProdottoSfuso.Checked = False
            Else
                opzProdottoSfuso.Checked = dbMyDataReader.Item("ProdottoSfuso")
            End If

            'COD_IVA 
            Dim aliquotaIVA As String
            ' A null code and a zero code are treated the same: 0 is pushed to the combo and used
            ' for the rate lookup.
            If dbMyDataReader.Item("IDCodiceIva") Is DBNull.Value OrElse dbMyDataReader.Item("IDCodiceIva") = 0 Then
                intIDCodiceIVA = 0
            Else
                intIDCodiceIVA = dbMyDataReader.Item("IDCodiceIva")
            End If
            cmbCodiceIVA.SelectedValue = intIDCodiceIVA

            ' The VAT rate is looked up from the resolved code id, which is 0 when the article has
            ' none.
            aliquotaIVA = SQL_RicavaAliqIva(intIDCodiceIVA)
            'fine cod iva

            If dbMyDataReader.Item("Barcode") Is DBNull.Value Then
                txtBarcode.Text = ""
            Else
                txtBarcode.Text = Trim(dbMyDataReader.Item("Barcode"))
                Dim strVarBarcode As String = Trim(dbMyDataReader.Item("Barcode"))
            End If
            ' The auto-generation check runs after the barcode box is filled, so it fires only for
            ' articles whose stored barcode is empty or missing.
            If Len2(txtBarcode.Text) = 0 Then

                'GENERA BARCODE
                Dim genera_barcode As Boolean = cl.sqlScalar_bit("SELECT GeneraBarcode FROM TAB_PARAMETRI ")

                ' Generation runs only when the GeneraBarcode parameter is set. The IsBusy check
                ' is needed because RunWorkerAsync throws InvalidOperationException if the worker
                ' is still running from an earlier load.
                If genera_barcode = True Then
                    If BckWorker_AutoGeneraBarcode.IsBusy <> True Then
                        BckWorker_AutoGeneraBarcode.RunWorkerAsync()
                    End If
                End If

            End If

            ' SCONTO 1 articolo
            If dbMyDataReader.Item("Sc1Art") Is DBNull.Value Then
                ' Article and supplier discounts are copied as stored. A null value leaves the box
                ' empty rather than showing 0.
                txtSc1.Text = Nothing
            Else
                 txtSc1.Text = dbMyDataReader.Item("Sc1Art")
            End If

            ' SCONTO 2 articolo
            If dbMyDataReader.Item("Sc2Art") Is DBNull.Value Then
                txtSc2.Text = Nothing
            Else
                txtSc2.Text = dbMyDataReader.Item("Sc2Art")
            End If

            ' SCONTO 3 articolo
            If dbMyDataReader.Item("Sc3Art") Is DBNull.Value Then
                txtSc3.Text = Nothing
            Else
                txtSc3.Text = dbMyDataReader.Item("Sc3Art")
            End If

            ' SCONTO 1 fornitore
            If dbMyDataReader.Item("Sc1Forn") Is DBNull.Value Then
                txtScForn1.Text = Nothing
            Else
                txtScForn1.Text = dbMyDataReader.Item("Sc1Forn")
            End If

            ' SCONTO 2 fornitore
            If dbMyDataReader.Item("Sc2Forn") Is DBNull.Value Then
                txtScForn2.Text = Nothing
            Else
                txtScForn2.Text = dbMyDataReader.Item("Sc2Forn")
            End If

            ' SCONTO 3 fornitore
            If dbMyDataReader.Item("Sc3Forn") Is DBNull.Value Then
                txtScForn3.Text = Nothing
            Else
                txtScForn3.Text = dbMyDataReader.Item("Sc3Forn")
            End If

            ' PRZ.ACQUISTO SCONTATO
            If dbMyDataReader.Item("PrzAcqScontato") Is DBNull.Value Then
                ' Each purchase price is shown twice: once with four decimals and once with the
                ' configured price decimals. For example, 12.34567 with 2 decimals appears as
                ' 12.3457 and 12.35. A null price shows zeros in the same formats.
                txtPrzSc4Dec.Text = FormatNumber(0, 4)
                txtPrzAcqSc.Text = FormatNumber(0, SQL_intNumDecPrz())
                txtPrzAcqScIvato.Text = FormatNumber(0, SQL_intNumDecPrz())
            Else
                txtPrzSc4Dec.Text = FormatNumber(dbMyDataReader.Item("PrzAcqScontato"), 4)
                txtPrzAcqSc.Text = FormatNumber(dbMyDataReader.Item("PrzAcqScontato"), SQL_intNumDecPrz())
                If dbMyDataReader.Item("PrzAcqScontatoIvato") Is DBNull.Value Then
                    txtPrzAcqScIvato.Text = FormatNumber(0, SQL_intNumDecPrz())
                Else
                    txtPrzAcqScIvato.Text = FormatNumber(dbMyDataReader.Item("PrzAcqScontatoIvato"), SQL_intNumDecPrz())
                End If
            End If

            ' Note
            If dbMyDataReader.Item("NoteArticolo") Is DBNull.Value Then
                txtNoteArticolo.Text = ""
            Else
                txtNoteArticolo.Text = Trim(dbMyDataReader.Item("NoteArticolo"))
            End If

            ' Campo libero
            If dbMyDataReader.Item("CampoLibero1") Is DBNull.Value Then
                txtCampoLibero1.Text = ""
            Else
                txtCampoLibero1.Text = Trim(dbMyDataReader.Item("CampoLibero1"))
            End If

            ' Secondo Campo libero
            If dbMyDataReader.Item("CampoLibero2") Is DBNull.Value Then
                txtCampoLibero2.Text = ""
            Else
                txtCampoLibero2.Text = Trim(dbMyDataReader.Item("CampoLibero2"))
            End If

            ' Qta minima
            If dbMyDataReader.Item("QtàMinima") Is DBNull.Value Then
                ' Minimum and reorder quantities default to 0 instead of an empty box.
                txtQtàMinima.Text = 0
            Else
                txtQtàMinima.Text = dbMyDataReader.Item("QtàMinima")
            End If

            ' Qta riordino
            If dbMyDataReader.Item("QtàRiordino") Is DBNull.Value Then
                txtQtàRiordino.Text = 0
            Else
                txtQtàRiordino.Text = dbMyDataReader.Item("QtàRiordino")
            End If

            ' PRZ ACQUISTO FORNITORE
            If dbMyDataReader.Item("PrezzoFornitore") Is DBNull.Value Then
                ' The supplier list price follows the same two-format pattern: four decimals in
                ' txtPrzAcq4Dec and the configured decimals in txtPrzListinoCostr.
                txtPrzAcq4Dec.Text = FormatNumber(0, 4)
                txtPrzListinoCostr.Text = FormatNumber(0, SQL_intNumDecPrz())
            Else
                txtPrzAcq4Dec.Text = FormatNumber(dbMyDataReader.Item("PrezzoFornitore"), 4)
                txtPrzListinoCostr.Text = FormatNumber(dbMyDataReader.Item("PrezzoFornitore"), SQL_intNumDecPrz())
            End If


            'IVATO LISTINO
            If dbMyDataReader.Item("PrezzoFornitoreIvato") Is DBNull.Value Then
                txtPrzListinoCostruttoreIvato.Text = FormatNumber(0, SQL_intNumDecPrz())
            Else
                txtPrzListinoCostruttoreIvato.Text = FormatNumber(dbMyDataReader.Item("PrezzoFornitoreIvato"), SQL_intNumDecPrz())
            End If


            ' These fields are parsed back from the formatted text, so they hold the rounded
            ' values, e.g. 12.35 rather than 12.34567. They must be set after the price boxes
            ' above are filled. CDec reads the text in the same culture FormatNumber wrote it in.
            txtPrzUnitAggiornato = CDec(txtPrzListinoCostr.Text)
            txtPrzAcquistoUnitAggiornato = CDec(txtPrzAcqSc.Text)

            ' MISURE
            If dbMyDataReader.Item("Misure") Is DBNull.Value Then
                txtMisure.Text = ""
            Else
                txtMisure.Text = Trim(dbMyDataReader.Item("Misure"))
            End If

            ' PROVVIGIONE
            If dbMyDataReader.Item("Provvigione") Is DBNull.Value Then
                txtProvvigione.Text = Nothing
            Else
                ' The commission is converted to Single before being written as text. A null
                ' commission clears the box.
                txtProvvigione.Text = Convert.ToSingle(dbMyDataReader.Item("Provvigione"))
            End If

            'ID FORNITORE QUANDO INSERISCO UN NUOVO ARTICOLO
            Dim intIDfornitore As Integer
            ' The stored supplier selects the first-load supplier combo by value. Without one the
            ' id is 0 and the combo is cleared.
            If dbMyDataReader.Item("IDAnagraficaFornitore") Is DBNull.Value Then
                intIDfornitore = 0
                cmbFornitoreXPrimoCarico.Text = Nothing
            Else
                intIDfornitore = dbMyDataReader.Item("IDAnagraficaFornitore")
                cmbFornitoreXPrimoCarico.SelectedValue = intIDfornitore
            End If

            ' ALIQ IVA
            Dim decAliqIVA As Decimal
            ' decAliqIVA takes the decimal value of the four-decimal supplier price box when that
            ' box has text; otherwise it stays 0.
            If Len2(txtPrzAcq4Dec.Text) <> 0 Then
                decAliqIVA = Convert.ToDecimal(txtPrzAcq4Dec.Text)
            End If

            Dim intIDMagazzino As Integer
            ' Convert.ToInt32 returns 0 when the combo has no selected value.
            intIDMagazzino = Convert.ToInt32(cmbMagazzino.SelectedValue)

            Call VisualizzaSconti(intIDArticolo)

            ' The warehouse id is refreshed from the combo text just before the location filter
            ' runs.
            _intIDMagazzino = SQL_RicavaIDMagazzino(Trim(cmbMagazzino.Text))
            Call FiltraUbicazione(intIDArticolo)

            Call PopoladgListiniPrezzi(intIDArticolo)

            ' The button to regenerate price lists appears only when the article has no price-list
            ' rows.
            If dgListiniPrezzi.RowCount = 0 Then
                btnRigeneraListini.Visible = True
            Else
                btnRigeneraListini.Visible = False
            End If

            Call CaricaDatiDatiSk_TabProduzione()

            ' Registra is cleared only after every field and grid has been loaded, so a freshly
            ' loaded article always ends with it False, whatever the assignments above did.
            Registra = False

            'fai caricare la grid.giacenza solo se necessario
            If intIDTipoArt = 5 Then 'servizio
                ' Services (type 5) carry no stock, so the stock load is skipped and the
                ' quick-load button hidden. For all other types the IsBusy check keeps a reload
                ' from starting the worker a second time.
                btnCaricoRapido.Visible = False
            Else
                If BackgroundWorker_CaricoMag.IsBusy <> True Then
                    BackgroundWorker_CaricoMag.RunWorkerAsync()
                End If
                panMovimentiArticolo.Enabled = True
                btnCaricoRapido.Visible = True
            End If

            ' Once an existing article is shown, the save button reads "Modifica" and the menu
            ' entry offers duplication instead of insertion.
            btnRegArt.Text = "Modifica"
            MnuInseriscieDuplica.Text = "Duplica"
            lblFornitore.Text = " Ultimo Fornitore"

            Call filldatasetandview(intIDArticolo)

        End While

        dbMyDataReader.Close()

        ' These run after the loop whether or not a row was found, so error marks from a previous
        ' article or edit are always hidden.
        lblErrCodArt.Visible = False
        lblErrBarcode.Visible = False

    End Sub

    ''' <summary>
    ''' A key passes only if IsNumeric accepts it or it is backspace (8) or comma (44). Anything
    ''' else, such as a letter, is swallowed by setting Handled, so decimals are entered with a
    ''' comma.
    ''' </summary>
    Private Sub txtPesoXUM_KeyPress(sender As Object, e As KeyPressEventArgs)

        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 And Asc(e.KeyChar) <> 44 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same key rule as the weight box: digits, backspace and comma only.
    ''' </summary>
    Private Sub txtPrzVendUM_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 And Asc(e.KeyChar) <> 44 Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Focus highlighting: the search box turns yellow on focus and white again on leave.
    ''' </summary>
    Private Sub txtRicerca_GotFocus(sender As Object, e As EventArgs) Handles txtRicerca.GotFocus
        YellowColor(txtRicerca)
    End Sub

    Private Sub txtRicerca_LostFocus(sender As Object, e As EventArgs) Handles txtRicerca.LostFocus
        WhiteColor(txtRicerca)
    End Sub

    ''' <summary>
    ''' The same yellow/white focus pair is applied to the suppliers button.
    ''' </summary>
    Private Sub btnFornitori_GotFocus(sender As Object, e As EventArgs)
        YellowColor(btnFornitori)
    End Sub

    Private Sub btnFornitori_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(btnFornitori)
    End Sub

    ''' <summary>
    ''' The same highlight pair is applied to the commission box.
    ''' </summary>
    Private Sub txtProvvigione_GotFocus(sender As Object, e As EventArgs) Handles txtProvvigione.GotFocus
        YellowColor(txtProvvigione)
    End Sub

    Private Sub txtProvvigione_LostFocus(sender As Object, e As EventArgs) Handles txtProvvigione.LostFocus
        WhiteColor(txtProvvigione)
    End Sub

    ''' <summary>
    ''' Binds the grid to the BARCODE_VARIANTI rows of the given article whose Tipologia is
    ''' 'StockArticoli'. Columns are not generated, so only the designer's columns appear.
    ''' DataMember must match the table name passed to _DataSet.
    ''' </summary>
    Public Sub FiltraBarcodeAssociatiPerArticolo(ByVal intIDArt As Integer)

        Dim dsBarcodeAssociati As DataSet = cl._DataSet("SELECT * FROM BARCODE_VARIANTI WHERE IDArticolo = '" & intIDArt _
                                                                         & "' AND Tipologia ='StockArticoli' ", "BARCODE_VARIANTI")
        dgBarcodeAssociati.AutoGenerateColumns = False
        dgBarcodeAssociati.DataSource = dsBarcodeAssociati
        dgBarcodeAssociati.DataMember = "BARCODE_VARIANTI"

    End Sub

    ''' <summary>
    ''' Lists the purchase movements (CARICO, returns excluded) of the article whose id is in
    ''' txtIDArticolo. They can be narrowed by supplier name and by current month or a date range,
    ''' newest id first.
    ''' </summary>
    Public Sub FiltraIn_dgCostiFornitori()
        'FORMATTAZIONE

        Dim intIDFornitore As Int32
        Dim intIDArticolo As Int32
        ' The supplier id is 0 when the combo is empty. It is only shown in txtIDFornitore; the
        ' SQL filter below matches the supplier by name text instead.
        If Len2(cmbFornitore.Text) = 0 Then
            intIDFornitore = 0
        Else
            intIDFornitore = Convert.ToInt32(cmbFornitore.SelectedValue)
        End If

        ' An empty id box gives 0, which is used in the filter.
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = Convert.ToInt32(txtIDArticolo.Text)
        End If

        txtIDFornitore.Text = intIDFornitore

        ' The current-date fields are joined as year/month/day and then parsed. Convert.ToDateTime
        ' throws FormatException if they do not form a valid date.
        strData = Convert.ToString(intAnnoCorr & "/" & intMeseCorr & "/" & giornoCorr)

        strData = Convert.ToDateTime(strData)
        ''''''''''''''''''''''''''''''


        Dim strClausolaGenerica As New System.Text.StringBuilder
        Dim strFiltro As String
        Dim strTipoMovimento As String = "CARICO"

        ' The supplier text is matched as a prefix, e.g. "Ros" matches every name starting with
        ' "Ros".
        If Trim(cmbFornitore.Text) <> String.Empty Then
            strClausolaGenerica.Append(" AND (RagSociale_DescNominativo LIKE '" & Trim(Apici(cmbFornitore.Text)) & "%')")
        End If


        ' Current month keeps movements whose month and year both equal the form's current month
        ' and year.
        If opzMeseCorrente.Checked = True Then

            strClausolaGenerica.Append(" AND DATEPART(month, DataOperazione) = '" & intMeseCorr _
                                  & "' AND DATEPART(YEAR, DataOperazione) = '" & intAnnoCorr & "'")

        End If

        ' The date range is inclusive at both ends. If both period options are checked, both
        ' clauses are appended and must hold together.
        If opzDate.Checked = True Then

            strClausolaGenerica.Append(" AND (DataOperazione >= '" & FormattaDataISO(DataInizio) & "') AND (DataOperazione <= '" & FormattaDataISO(DataFine) & "')")

        End If

        ' The filter starts with AND, the form in which it is passed to
        ' SQL_DSMovimentazioneArticoli. Reso <> 'True' leaves out returned goods.
        strFiltro = "AND (IDArticolo = '" & intIDArticolo _
                  & "') AND (TipoMovimento = '" & strTipoMovimento & "') AND (Reso <> 'True')" & strClausolaGenerica.ToString.Substring(0)

        ' The purchase-price column shows the configured number of decimals, e.g. "N3" renders 5.5
        ' as 5.500. An empty cell shows "0".
        Dim CellStyle As New DataGridViewCellStyle
        CellStyle.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular,
                                GraphicsUnit.Point, CType(0, Byte))

        CellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
        CellStyle.NullValue = "0"

        col_PrzAcquistoScontato.DefaultCellStyle = CellStyle

        '******************************************************************


        dgCostiFornitori.AutoGenerateColumns = False
        ' Rows come with the highest IDMovArticoli first. DataMember must match the table name the
        ' dataset uses.
        dgCostiFornitori.DataSource = SQL_DSMovimentazioneArticoli(strFiltro, "Order By IDMovArticoli DESC")
        dgCostiFornitori.DataMember = "MovimentazioneArticoli"


    End Sub


End Class
