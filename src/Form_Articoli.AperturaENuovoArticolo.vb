Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports ClosedXML.Excel
Imports System.IO
Imports System.Diagnostics.SymbolStore
Imports Newtonsoft.Json
Imports System.Security.Cryptography


Partial Public Class Form_Articoli
    Inherits System.Windows.Forms.Form

    Dim _normalizzazioneDescrizioneArticoloInCorso As Boolean = False
    Dim bitCaricaSeriali As Boolean = False
    ''' <summary>
    ''' Field initializers run once when the form is created, so these keep the day, month and year
    ''' from that moment and are not refreshed while the form stays open.
    ''' </summary>
    Dim giornoCorr As Integer = DataNow.Day
    Dim intMeseCorr As Integer = DataNow.Month
    Dim intAnnoCorr As Integer = DataNow.Year

    ''' <summary>
    ''' InitializeComponent must run first so that the grid columns exist; the format strings below
    ''' look them up by name, and a misspelled name throws.
    ''' </summary>
    Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' "N" plus a digit count is the .NET numeric format with group separators. For example,
        ' "N4" shows 1234.5 as 1,234.5000 under an English culture. The 4-decimal price is fixed
        ' at 4, the markup percentage at 2 and the discounts at 1, while the price, VAT-inclusive
        ' price and fixed markup follow SQL_intNumDecPrz.
        dgListiniPrezzi.Columns("dgList_Prz4Dec").DefaultCellStyle.Format = "N" + Convert.ToString(4)
        dgListiniPrezzi.Columns("dgList_Prezzo").DefaultCellStyle.Format = "N" + Convert.ToString(SQL_intNumDecPrz)
        dgListiniPrezzi.Columns("dgList_PrezzoIvato").DefaultCellStyle.Format = "N" + Convert.ToString(SQL_intNumDecPrz)
        dgListiniPrezzi.Columns("dgList_percRic").DefaultCellStyle.Format = "N" + Convert.ToString(2)
        dgListiniPrezzi.Columns("dgList_RicFisso").DefaultCellStyle.Format = "N" + Convert.ToString(SQL_intNumDecPrz)
        dgListiniPrezzi.Columns("dgList_sc1").DefaultCellStyle.Format = "N" + Convert.ToString(1)
        dgListiniPrezzi.Columns("dgList_sc2").DefaultCellStyle.Format = "N" + Convert.ToString(1)
        dgListiniPrezzi.Columns("dgList_sc3").DefaultCellStyle.Format = "N" + Convert.ToString(1)

        ' The saved state of this check box, keyed by the control name and the form name, decides
        ' whether the VAT-inclusive price column is shown at all.
        opzInsPrzIvato.Checked = _VisStatoCheckBox("opzInsPrzIvato", Me.Name)
        If opzInsPrzIvato.Checked = True Then
            dgListiniPrezzi.Columns("dgList_PrezzoIvato").Visible = True
        Else
            dgListiniPrezzi.Columns("dgList_PrezzoIvato").Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Brings the schema up to what this form reads. It runs on every load, and each step checks
    ''' for existence first, so later runs leave an already-upgraded database unchanged.
    ''' </summary>
    Private Sub UpdateDb()
        Dim strSQL As String

        ' The PathFileImmagine column is widened to nvarchar(MAX) only when the existence check
        ' returns 1.
        If verificaEsistColonnaInDB("ARTICOLI", "PathFileImmagine") = 1 Then
            AumentaDimETipoColonna("ARTICOLI", "PathFileImmagine", "nvarchar (MAX) NULL")
        End If

        ' The image table is created only when the check returns 0. Id_image is an identity
        ' clustered primary key, and the other columns accept NULL.
        If verificaEsistTabellaInDB("TabImmaginiProdotto") = 0 Then
            ' The SET options travel in the same batch as CREATE TABLE, so they are in force when
            ' the table is created.
            strSQL = "SET ANSI_NULLS ON SET QUOTED_IDENTIFIER ON " _
                & "CREATE TABLE TabImmaginiProdotto " _
                & "( " _
                & "[Id_image] [int] IDENTITY(1,1) NOT NULL, " _
                & "[Id_Articolo] [int] NULL, " _
                & "[Id_Attributo] [int] NULL, " _
                & "[Barcode] [nvarchar](50) NULL, " _
                & "[cover] [bit] NULL, " _
                & "[path] [nvarchar](max) NULL, " _
                & "[name] [nvarchar](max) NULL, " _
                & "CONSTRAINT [PK_TabImmaginiProdotto] PRIMARY KEY CLUSTERED  " _
                & "( " _
                & "[Id_image] ASC " _
                & ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] " _
                & ") ON [PRIMARY]"

            Dim dtsProva As New DataSet
            dtsProva = cl._DataSet(strSQL, "Information_SCHEMA.tables")

        End If
        ' When MarcaArticolo is added, the UPDATE sets it to an empty string on every existing
        ' row, so old items hold '' rather than NULL.
        If verificaEsistColonnaInDB("ARTICOLI", "MarcaArticolo") = 0 Then
            CreaColonnaInDB("ARTICOLI", "MarcaArticolo", "nvarchar (300)")
            cl._sql_comando("UPDATE ARTICOLI SET MarcaArticolo = ''")
        End If

    End Sub

    ''' <summary>
    ''' Restricts the form to editing an item opened from a document. It sets bitMOdificaDaDoc,
    ''' disables Panel0, and hides the buttons for new, duplicate, delete, barcode creation and
    ''' copy.
    ''' </summary>
    Public Sub MOdalitaMOdificaInDocumento()

        Panel0.Enabled = False

        btnNuovoArt.Visible = False
        bitMOdificaDaDoc = True
        btnNuovoArt.Visible = False
        MnuInseriscieDuplica.Visible = False
        btnElimina.Visible = False
        btnCreaBarcode.Visible = False
        btnCopiaInArchivi.Visible = False

        ' The save button takes the coordinates of the now-hidden copy button, so it sits in that
        ' spot instead of its designer position.
        btnRegArt.Location = New System.Drawing.Point(btnCopiaInArchivi.Location.X, btnCopiaInArchivi.Location.Y)

    End Sub

    Private Sub Form_Articoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown


    End Sub

    ''' <summary>
    ''' This runs on every activation, including a return from another window, so typed or scanned
    ''' input goes to the barcode box.
    ''' </summary>
    Private Sub Articoli_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        txtBarcode.Focus()

    End Sub

    ''' <summary>
    ''' UpdateDb runs before any query, so the columns and tables it may add exist when the lists
    ''' and totals below read the database.
    ''' </summary>
    Private Sub Articoli_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Me.Icon = IconaProgramma()

        UpdateDb()

        Call desc()
        Call init_tooltip()

        ' In this reduced mode, the sizes-and-colours module flag is cleared for the whole program
        ' and four item types are removed by their displayed text. ComboBox item removal does
        ' nothing for a text that is not in the list, so the later removals of the same entries do
        ' no harm.
        If DisabilitaPerSmart() = True Then
            ModuloTaglieEColori = 0

            cmbTipologiaArticolo.Items.Remove("Articolo Assemblato")
            cmbTipologiaArticolo.Items.Remove("Articolo Con Lotti/Scadenze")
            cmbTipologiaArticolo.Items.Remove("Articolo con Numero Seriale")
            cmbTipologiaArticolo.Items.Remove("Articolo Taglie e Colori")
            cmbTipologiaArticolo.Text = "Articolo con Magazzino"
        End If

        ' The eco-contribution box is editable only when the EcoContributo parameter bit is set.
        ' NuovoArticolo repeats this check because PulisciCampi disables the box.
        If cl.sqlScalar_bit("SELECT EcoContributo FROM TAB_PARAMETRI") = True Then
            txtEcoContributo.Enabled = True
        Else
            txtEcoContributo.Enabled = False
        End If

        ' ModuloTaglieEColori may have been set to 0 just above, so the reduced mode also hides
        ' the sizes panel here.
        If ModuloTaglieEColori = 0 Then cmbTipologiaArticolo.Items.Remove("Articolo Taglie e Colori")
        If ModuloTaglieEColori = 1 Then
            panTipoTaglie.Visible = True
        Else
            panTipoTaglie.Visible = False
        End If

        ' Without lot/serial management, both item types that need it and their tab are removed,
        ' so ConsentiCaricoVeloce never meets those types from this list.
        If _GestLottiSeriali() = False Then
            cmbTipologiaArticolo.Items.Remove("Articolo Con Lotti/Scadenze")
            cmbTipologiaArticolo.Items.Remove("Articolo con Numero Seriale")
            TabPanello.TabPages.Remove(TabSerialiLotti)
        End If


        ' The second and third supplier discount columns follow the program settings,
        ' independently of each other.
        Dim vis_Sc2 As Boolean = _visColSc2FornitoriStorico()
        Dim vis_Sc3 As Boolean = _visColSc3FornitoriStorico()

        dgElencoSconti.Columns("Col_Sconto2").Visible = vis_Sc2
        dgElencoSconti.Columns("Col_Sconto3").Visible = vis_Sc3


        Call ConteggioTotArticoli()

        PopolaTxtDescrizione()
        PopolaTxtModelloArt()
        PopolaTxTipo()
        PopolaTxSerieArt()

    End Sub
    ''' <summary>
    ''' Text shows Marca and SelectedValue returns IDMarca. Each call binds a new DataSet, which
    ''' replaces the previous source.
    ''' </summary>
    Sub PopolaCmbMarcaAuto()
        Dim dtsMarca As DataSet

        dtsMarca = cl._DataSet("SELECT * FROM TabVeicoli_Marche", "TabVeicoli_Marche")
        cmbMarcaVeicolo.DataSource = dtsMarca.Tables("TabVeicoli_Marche")
        cmbMarcaVeicolo.DisplayMember = "Marca"
        cmbMarcaVeicolo.ValueMember = "IDMarca"
    End Sub
    ''' <summary>
    ''' Picks which warehouse name the three warehouse combos show. It uses the warehouse associated
    ''' with the item if there is one; otherwise it uses the default warehouse in TAB_PARAMETRI; and
    ''' if that is 0, it uses the first entry of each list.
    ''' </summary>
    Public Sub ImpostazioniInizialiMagazzino(ByVal intIDArt As Integer)
        Dim strMagDefault As String
        Dim str_DdescrMagAssociato As String
        Dim int_IDMagAssociato As Integer
        Dim int_IDMagDefault As Integer

        int_IDMagAssociato = cl._sqlScalar_int("SELECT IDMagazzinoAssociato FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", Nothing)

        If int_IDMagAssociato <> 0 Then

            ' The name is trimmed because the combos are set through Text, which selects an item
            ' only when the text matches its displayed value.
            str_DdescrMagAssociato = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = '" & int_IDMagAssociato & "'"))

            cmbMagazzino.Text = str_DdescrMagAssociato
            cmbMagArtComposti.Text = str_DdescrMagAssociato
            cmbMagAssociato.Text = str_DdescrMagAssociato

        Else
            ' The default warehouse name is looked up before the ID is tested. When the ID is 0,
            ' that name is never used.
            int_IDMagDefault = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)

            strMagDefault = Trim(cl.sqlScalar_str("SELECT Magazzino FROM TabMagazzini WHERE IDMagazzino = '" & int_IDMagDefault & "'"))
            If int_IDMagDefault <> 0 Then

                cmbMagazzino.Text = strMagDefault
                cmbMagArtComposti.Text = strMagDefault
                cmbMagAssociato.Text = strMagDefault
            Else
                ' Index 0 is "Tutti i Magazzini" in cmbMagazzino, "Non associato" in
                ' cmbMagAssociato, and the first warehouse row in cmbMagArtComposti. The combos
                ' must already be filled by PopolaComboBox, because setting index 0 on an empty
                ' list throws.
                cmbMagazzino.SelectedIndex = 0
                cmbMagArtComposti.SelectedIndex = 0
                cmbMagAssociato.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens a given item. PulisciCampi does not reset intIDArticolo, so the ID stored first
    ''' survives the clearing and PopolaTextBox reads it. Filtering is turned on before the fields
    ''' are filled.
    ''' </summary>
    Public Sub FIltraArticolo(ByVal intIDArt As Integer)
        intIDArticolo = intIDArt
        btnSelArticoli.Visible = False
        PulisciCampi()
        AttivaFiltroInCmb = 1
        PopolaTextBox(intIDArticolo)

    End Sub

    ''' <summary>
    ''' When the form holds a new item (Registra) with a typed description, the user is asked
    ''' whether to save it first. If they answer Yes, the item is saved and the form is neither
    ''' cleared nor reset to a new item in this handler. In every other case the form is cleared and
    ''' prepared for a new item.
    ''' </summary>
    Private Sub btnNuovoArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovoArt.Click
        Dim str As DialogResult


        If Registra = True Then
            If Len2(txtDescrizione.Text) > 0 Then
                str = MessageBox.Show("Vuoi memorizzare le informazion inserite " & vbNewLine & "Prima di inserire un nuovo Articolo?", "Conferma Operazione" & My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If str = DialogResult.Yes Then
                    InserisciModificaArticolo()
                Else
                    PulisciCampi()
                    NuovoArticolo()
                    Exit Sub
                End If
            Else
                PulisciCampi()
                NuovoArticolo()
                Exit Sub
            End If
        Else
            PulisciCampi()
            NuovoArticolo()
        End If

    End Sub

    ''' <summary>
    ''' Resets the shared state that identifies the current item: the barcode counters,
    ''' intIDArticolo (set to 0) and the attachment path. NuovoArticolo calls this so nothing still
    ''' points at the previously shown item.
    ''' </summary>
    Public Sub AzzeraVariabili()

        intLastCountBarcode = 0
        intLastCountBarcodeStockArticoli = 0

        intIDArticolo = 0


        str_PathFileAllegato = Nothing

    End Sub

    ''' <summary>
    ''' Empties every field and grid for the item. It deliberately leaves intIDArticolo unchanged,
    ''' which FIltraArticolo relies on.
    ''' </summary>
    Public Sub PulisciCampi()


        intLastCountBarcode = 0
        intLastCountBarcodeStockArticoli = 0

        intNUmApertureSkTabBarcode = 0
        intNUmApertureSkTabCosti = 0
        intNUmApertureSkTabStatistiche = 0
        intNUmApertureSkTabSerialiLotti = 0
        intNUmApertureSkTabProduzione = 0
        intNUmApertureSkTabTaglieEColori = 0
        intNumAperturaSkImmaginiProdotto = 0
        txtPosRec.Clear()
        txtModello.Text = Nothing
        cmbMarcaVeicolo.Text = Nothing
        cmbMarcaVeicolo.SelectedValue = 0
        txtTipo.Text = Nothing
        txtSerie.Text = Nothing
        txtTotQtaRichiesta.Text = "0"
        txtTotQtaDisp.Text = "0"
        txtTotQtaMancante.Text = "0"
        txtTotCostiArticoliProduzione.Text = "0"
        txtTotCostiAggiuntiviProduzione.Text = "0"
        txtTotImportoNC.Text = "0"


        txtPeso.Text = Nothing
        ' Goes back to the first item type in the list. After the removals in Articoli_Load, which
        ' entry that is depends on the enabled modules.
        cmbTipologiaArticolo.SelectedIndex = 0

        txtQtaCaricoIniziale.Text = Nothing
        cmbFornitoreXPrimoCarico.Text = Nothing
        cmbFornitore.Text = Nothing

        dgElementiArtAss.Rows.Clear()

        ' The DataSource is cleared before Rows.Clear, because a DataGridView refuses Rows.Clear
        ' while it is data-bound.
        dgListiniPrezzi.DataSource = Nothing
        dgListiniPrezzi.Rows.Clear()

        dgImmaginiProdotto.DataSource = Nothing
        dgImmaginiProdotto.Rows.Clear()
        lblElencoImmagini.Text = "ELENCO IMMAGINI PRODOTTO"

        dgCostiFornitori.DataSource = Nothing

        dgElencoSerialiLotti.DataSource = Nothing

        dgBarcodeAssociati.DataSource = Nothing
        dgElencoSconti.DataSource = Nothing
        txtInsNumPezziBarcode.Clear()
        txtInsBarcode.Clear()
        ' The columns of the sizes grid are removed as well, so its whole layout comes from the
        ' next fill.
        dgTaglieEColori.Columns.Clear()
        dgTaglieEColori.DataSource = Nothing
        txtIDFornitore.Text = Nothing

        txtIDTaglia.Text = Nothing

        lblArticolo.Text = Nothing

        txtIDArticolo.Text = Nothing

        opzProdottoSfuso.Checked = False
        txtCodArticolo.Clear()
        txtCodArtSostituito.Clear()
        txtCodFornitore.Clear()
        txtCodMultiplo.Clear()

        txtCodArtSostituito.BackColor = Color.White

        cmbMarcaArticolo.Text = Nothing
        txtDescrizione.Clear()
        txtNoteArticolo.Clear()
        cmbFornitore.SelectedValue = 0

        ' The minimum and reorder quantities restart at "0", while the ordered and committed
        ' quantities are left empty.
        txtQtàMinima.Clear()
        txtQtàMinima.Text = "0"
        txtQtàRiordino.Clear()
        txtQtàRiordino.Text = "0"
        txtQtàOrdinata.Clear()
        txtQtàImpegnata.Clear()

        ' FormatNumber(0, n) gives zero with n decimals in the current culture, for example "0.00"
        ' when SQL_intNumDecPrz is 2. The 4-decimal purchase fields always show four zeros.
        txtPrzListinoCostr.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzListinoCostruttoreIvato.Text = FormatNumber(0, SQL_intNumDecPrz)

        txtPrzAcq4Dec.Text = FormatNumber(0, 4)
        txtScForn1.Text = Nothing
        txtScForn2.Text = Nothing
        txtScForn3.Text = Nothing
        txtPrzAcqSc.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzAcqScIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrzSc4Dec.Text = FormatNumber(0, 4)

        txtBarcode.Clear()
        ' The box is disabled here. Articoli_Load and NuovoArticolo enable it again only when the
        ' EcoContributo parameter is set.
        txtEcoContributo.Enabled = False
        txtEcoContributo.Text = Nothing

        txtSc1.Text = Nothing
        txtSc2.Text = Nothing
        txtSc3.Text = Nothing
        txtNoteArticolo.Clear()

        lblDataPrimoCarico.Clear()
        lblDataUltimoCarico.Clear()
        lblDataUltimoScarico.Clear()
        lblCostoMedio.Clear()
        lblCostoUltimo.Clear()
        txtQtàDisponibile.Clear()
        lblQtaCaricataAcquistata_Art.Clear()
        lblQtaScaricataVenduta_Art.Clear()
        lblTotResoAlFornitore.Clear()
        lblTotResoDalCliente.Clear()

        lblInfoUPrezzo.Text = Nothing
        lblInfoPrezzoPiùAlto.Text = Nothing
        lblInfoPrezzoPiùBasso.Text = Nothing

        lblInfoUPrezzoF.Text = "---"
        lblInfoPrezzoPiùAltoF.Text = "---"
        lblInfoPrezzoPiùBassoF.Text = "---"

        pbFotoArt.Image = Nothing

        picImageProduct.ImageLocation = Nothing


        txtPathFIleImmagine_Cover.Text = Nothing
        txtNomeFileImmagine_Cover.Text = Nothing

        txtTotIVANC.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtTotImportoNC.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtTotIvatoNC.Text = FormatNumber(0, SQL_intNumDecPrz)

        cmbFornitore.Text = Nothing

        txtMisure.Clear()

        panAcquistato.BackColor = Color.Transparent
        panVenduto.BackColor = Color.Transparent

        txtIDUbicazioneArt.Text = Nothing
        txtUbicazione.Text = Nothing

        txtLottoSeriale.Text = Nothing


        ' The lot/serial and date inputs start disabled. "  /  /" is the empty masked-date text,
        ' and ConsentiCaricoVeloce also treats it as no date.
        txtLottoSeriale.Enabled = False
        btnApriElencoSerialiLotti.Enabled = False

        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataScadenza.Text = "  /  /"

        txtDataProdLotto.Enabled = False
        dteDataProd.Enabled = False
        txtDataProdLotto.Text = "  /  /"

        lblErrCodArt.Visible = False
        lblErrBarcode.Visible = False

        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.SuppressFinalize(Me)
        GC.Collect()


    End Sub

    ''' <summary>
    ''' Prepares the cleared form for a new item. It applies the default warehouse, VAT, category
    ''' and units from TAB_PARAMETRI and builds empty price lists. Registra = True marks the form as
    ''' holding an unsaved new item, which the new-item button checks.
    ''' </summary>
    Public Sub NuovoArticolo()

        ImpostazioniInizialiMagazzino(0)

        Registra = True

        lblErrCodArt.Visible = False
        lblErrBarcode.Visible = False

        cmbTipologiaArticolo.SelectedIndex = 0
        cmbFornitore.Text = Nothing
        cmbFornitoreXPrimoCarico.Text = Nothing
        btnCaricoRapido.Visible = False
        txtQtaCaricoIniziale.Enabled = True
        cmbFornitoreXPrimoCarico.Enabled = True
        btnSelFornitorePrCarico.Enabled = True


        AzzeraVariabili()


        ' An open dlgArticoli is closed, so it does not keep working on the previous item.
        If VerificaFormAperto("dlgArticoli") Then
            Call ChiusuraForm_dlgArticoli()
        End If

        ImpostaControPartitaVenditaPredef()
        ImpostaControPartitaAcqPredef()

        ' The first tab is selected, and the lot/serial, production and sizes tabs are removed for
        ' the new item.
        TabPanello.SelectedIndex = 0
        TabPanello.TabPages.Remove(TabSerialiLotti)

        TabPanello.TabPages.Remove(TabProduzione)
        TabPanello.TabPages.Remove(TabTaglieEColori)
        panTipoTaglie.Enabled = False
        cmbTipoDiTaglia.Text = Nothing

        btnRigeneraListini.Visible = False

        Dim int_IDIVAPredef As Integer

        int_IDIVAPredef = cl._sqlScalar_int("SELECT AliquotaPredef FROM TAB_PARAMETRI", Nothing)

        ' The default VAT code is selected through SelectedValue, which matches IDCodiceIva in the
        ' bound VAT table.
        cmbCodiceIVA.SelectedValue = int_IDIVAPredef

        If cl.sqlScalar_bit("SELECT EcoContributo FROM TAB_PARAMETRI") = True Then
            txtEcoContributo.Enabled = True
            txtEcoContributo.Text = FormatNumber(0, SQL_intNumDecPrz)
        Else
            txtEcoContributo.Enabled = False
            txtEcoContributo.Text = Nothing
        End If


        ' When automatic barcodes are enabled, they are produced on a background worker. The
        ' IsBusy test avoids starting it twice, which RunWorkerAsync would reject, and the Try
        ' ignores any exception from starting it.
        If cl.sqlScalar_bit("SELECT GeneraBarcode FROM TAB_PARAMETRI") = False Then
            txtBarcode.Text = Nothing
        Else
            Try
                If BckWorker_AutoGeneraBarcode.IsBusy <> True Then

                    BckWorker_AutoGeneraBarcode.RunWorkerAsync()

                End If

            Catch ex As Exception

            End Try
        End If


        ' A default category of 0 means none, so the category text is cleared. Otherwise the
        ' category is selected by IDcategorie.
        If cl._sqlScalar_int("SELECT IDCategoriaPredef FROM TAB_PARAMETRI", Nothing) = 0 Then
            cmbCat.Text = Nothing
        Else
            cmbCat.SelectedValue = cl._sqlScalar_int("SELECT IDCategoriaPredef FROM TAB_PARAMETRI", Nothing)
        End If


        If cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing) = 0 Then
            cmbMagazzino.Text = ""
        Else
            cmbMagazzino.SelectedValue = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        End If

        ' The associated warehouse is reset to "Non associato", the first entry that
        ' PopolaSceltaMagazzini adds.
        cmbMagAssociato.SelectedIndex = 0


        ' When no default unit of measure is configured, "PZ" is used.
        If cl._sqlScalar_int("SELECT IDUmPredef FROM TAB_PARAMETRI", Nothing) = 0 Then
            cmbUM.Text = "PZ"
        Else
            cmbUM.SelectedValue = cl._sqlScalar_int("SELECT IDUmPredef FROM TAB_PARAMETRI", Nothing)
        End If

        ' The weight unit defaults to "KG" both when the parameter returns an empty string and
        ' when Len2 finds the returned text empty.
        If cl.sqlScalar_str("SELECT UmPesoPredef FROM TAB_PARAMETRI") = "" Then

            cmbUmPeso.Text = "KG"
        Else
            Dim strUmPesoDefault As String = cl.sqlScalar_str("SELECT UmPesoPredef FROM TAB_PARAMETRI")

            If Len2(strUmPesoDefault) = 0 Then
                cmbUmPeso.Text = "KG"
            Else
                cmbUmPeso.Text = strUmPesoDefault
            End If

        End If


        ' Right after PulisciCampi this field holds FormatNumber(0, 4), so prz is normally 0. CDec
        ' parses it with the current culture.
        Dim prz As Decimal

        If Len2(txtPrzAcq4Dec.Text) = 0 Then
            prz = 0
        Else
            prz = CDec(txtPrzAcq4Dec.Text)
        End If

        ' The price-list grid starts from the purchase price computed above, with every other
        ' argument set to 0.
        Call InizializzaListiniInDatagrd(0, 0, prz, 0, 0, 0, 0, 0, 0)

        btnRegArt.Text = "Salva"

        lblFornitore.Text = "Fornitore"

        MnuInseriscieDuplica.Text = "Salva" & vbNewLine & "e Duplica"

        txtBarcode.Focus()

        panCaricoIniziale.Enabled = True

        ' Combo filtering is switched on only at the end, after all the defaults above have been
        ' applied.
        AttivaFiltroInCmb = 1


    End Sub

    ''' <summary>
    ''' AttivaFiltroInCmb is set to 0 while every list is rebound and is not restored here;
    ''' NuovoArticolo and FIltraArticolo set it back to 1.
    ''' </summary>
    Sub PopolaComboBox()

        AttivaFiltroInCmb = 0


        PopolaCmbIva()
        PopolaCategorie()
        PopolaSceltaMagazzini()
        PopolaCmbMagArtComposti()
        PopolacmbFornitoriXPrimoCarico()
        PopolacmbFornitore()
        PopolaCmbTipoTaglie()
        PopolacmbUM()
        PopolacmbUM2()
        PopolaCmbMarcaAuto()
        PopolaCmbMarcaArticolo()


    End Sub

    ''' <summary>
    ''' Text shows DescrizioneTaglia and SelectedValue returns IDTaglia.
    ''' </summary>
    Sub PopolaCmbTipoTaglie()

        Dim dtsTaglie As DataSet

        dtsTaglie = SQL_DSTabTaglie(Nothing, "DescrizioneTaglia")
        cmbTipoDiTaglia.DataSource = dtsTaglie.Tables("TabTaglie")
        cmbTipoDiTaglia.DisplayMember = "DescrizioneTaglia"
        cmbTipoDiTaglia.ValueMember = "IDTaglia"

    End Sub
    ''' <summary>
    ''' VAT codes are bound so that NuovoArticolo can select the default code by IDCodiceIva.
    ''' </summary>
    Sub PopolaCmbIva()
        Dim dtsIva As DataSet

        dtsIva = SQL_DSTabellaCodiciIva(Nothing)
        cmbCodiceIVA.DataSource = dtsIva.Tables("TabellaCodiciIva")
        cmbCodiceIVA.DisplayMember = "Descrizione"
        cmbCodiceIVA.ValueMember = "IDCodiceIva"

    End Sub

    ''' <summary>
    ''' Unlike the other lists, these two combos are filled with plain strings and get an extra
    ''' first entry. Each warehouse's index is therefore its row index plus one, and callers select
    ''' a warehouse by its name through Text.
    ''' </summary>
    Sub PopolaSceltaMagazzini()
        Dim str_DdescrMag As String
        Dim dtsMag As DataSet


        cmbMagazzino.Items.Clear()
        cmbMagazzino.Items.Add("Tutti i Magazzini")

        cmbMagAssociato.Items.Clear()
        cmbMagAssociato.Items.Add("Non associato")

        dtsMag = SQL_DSTabMagazzini(Nothing)

        For i = 0 To dtsMag.Tables(0).Rows.Count - 1
            ' The row value is converted to String implicitly, so a NULL warehouse name would
            ' throw here.
            str_DdescrMag = dtsMag.Tables(0).Rows(i)("Magazzino")

            cmbMagazzino.Items.Add(str_DdescrMag)
            cmbMagAssociato.Items.Add(str_DdescrMag)


        Next i


    End Sub
    ''' <summary>
    ''' This combo is bound to a warehouse table without an extra entry, so index 0 is the first
    ''' warehouse row and SelectedValue returns IDMagazzino.
    ''' </summary>
    Sub PopolaCmbMagArtComposti()

        Dim dtsMag As DataSet


        dtsMag = SQL_DSTabMagazzini(Nothing)
        cmbMagArtComposti.DataSource = dtsMag.Tables("TabMagazzini")
        cmbMagArtComposti.DisplayMember = "Magazzino"
        cmbMagArtComposti.ValueMember = "IDMagazzino"

    End Sub

    ''' <summary>
    ''' Bound so that NuovoArticolo can select the default category by IDcategorie.
    ''' </summary>
    Sub PopolaCategorie()

        Dim dtsCat As DataSet


        dtsCat = SQL_DSTabCATEGORIE(Nothing)
        cmbCat.DataSource = dtsCat.Tables("CATEGORIE")
        cmbCat.DisplayMember = "categoria"
        cmbCat.ValueMember = "IDcategorie"


    End Sub

    ''' <summary>
    ''' Each unit combo gets its own DataSet. Two combos bound to the same DataTable on one form
    ''' share a currency manager and would change selection together.
    ''' </summary>
    Sub PopolacmbUM()
        Dim dtsUM As DataSet

        dtsUM = SQL_DSTabellaUnitaMisura(Nothing)
        cmbUM.DataSource = dtsUM.Tables("TabellaUnitaMisura")
        cmbUM.DisplayMember = "UM"
        cmbUM.ValueMember = "IDUnitaMisura"


    End Sub
    ''' <summary>
    ''' This second, separate copy of the units table lets the weight unit be chosen independently
    ''' of the item's unit.
    ''' </summary>
    Sub PopolacmbUM2()
        Dim dtsUM As DataSet

        dtsUM = SQL_DSTabellaUnitaMisura(Nothing)
        cmbUmPeso.DataSource = dtsUM.Tables("TabellaUnitaMisura")
        cmbUmPeso.DisplayMember = "UM"
        cmbUmPeso.ValueMember = "IDUnitaMisura"

    End Sub

    ''' <summary>
    ''' Concatenating True writes 'True' into the SQL text, which SQL Server converts to bit 1. The
    ''' list therefore holds enabled suppliers only, sorted by name.
    ''' </summary>
    Sub PopolacmbFornitoriXPrimoCarico()
        Dim dtsAn As DataSet
        Dim bit1 As Boolean = True

        dtsAn = cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitFornitore = '" & bit1 & "' AND bitDisabilita = 'false' Order by DescrizioneNominativo", "ANAGRAFICA")
        cmbFornitoreXPrimoCarico.DataSource = dtsAn.Tables("ANAGRAFICA")
        cmbFornitoreXPrimoCarico.DisplayMember = "DescrizioneNominativo"
        cmbFornitoreXPrimoCarico.ValueMember = "IDAnagrafica"
    End Sub


    ''' <summary>
    ''' This is the same query as the first-load supplier list, bound to its own DataSet so the two
    ''' combos keep separate selections.
    ''' </summary>
    Sub PopolacmbFornitore()
        Dim dtsAn As DataSet
        Dim bit1 As Boolean = True

        dtsAn = cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitFornitore = '" & bit1 & "' AND bitDisabilita = 'false' Order by DescrizioneNominativo", "ANAGRAFICA")
        cmbFornitore.DataSource = dtsAn.Tables("ANAGRAFICA")
        cmbFornitore.DisplayMember = "DescrizioneNominativo"
        cmbFornitore.ValueMember = "IDAnagrafica"

    End Sub

    ''' <summary>
    ''' Checks whether a quick initial stock load may proceed. On the first failed rule it shows an
    ''' auto-closing message, focuses the field concerned and returns False; it returns True when no
    ''' rule fails.
    ''' </summary>
    Public Function ConsentiCaricoVeloce() As Boolean
        Dim int_IDTipologiart As Integer
        Dim strIDArt As Integer
        Dim strLotto As String
        Dim str_DataScad As String
        Dim fltQtàArtDaCaricare As Single

        If Len2(txtQtaCaricoIniziale.Text) = 0 Then
            fltQtàArtDaCaricare = 0
        Else
            ' Non-numeric quantity text is rejected before it is converted implicitly to Single.
            If Not IsNumeric(txtQtaCaricoIniziale.Text) Then
                MessageBoxAutoClose.Show("Quantità non valida", "errore")

                txtQtaCaricoIniziale.Focus()
                Return False
            End If
            fltQtàArtDaCaricare = txtQtaCaricoIniziale.Text
        End If

        If Len2(txtIDArticolo.Text) = 0 Then
            strIDArt = 0
        Else
            ' strIDArt holds the item ID as an Integer despite its name; it is 0 for an item not
            ' yet saved.
            strIDArt = txtIDArticolo.Text
        End If


        int_IDTipologiart = _RicavaIDTipologiart()

        ' A typed quantity requires a supplier. Only the combo's text is tested, not whether it
        ' matches an item in the list.
        If Len2(txtQtaCaricoIniziale.Text) <> 0 AndAlso Len2(cmbFornitoreXPrimoCarico.Text) = 0 Then
            MessageBoxAutoClose.Show("Selezionare un Fornitore presente in Archivio!", "attenzione")

            cmbFornitoreXPrimoCarico.Focus()
            Return False

        End If



        ' ''' se è un articolo inserito in lotto obbligatoria la scadenza
        If int_IDTipologiart = 2 Then
            ' This branch runs for type 2, where a lot item needs both a lot code and an expiry
            ' date.
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBoxAutoClose.Show("Lotto Mancante", "errore")

                txtLottoSeriale.Focus()
                ConsentiCaricoVeloce = False
                Exit Function
            End If


            ' A date that VerificaInserimentoData accepts but that is still the empty mask "  /
            ' /", or blank after Trim, is reported as missing rather than wrong.
            If VerificaInserimentoData(txtDataScadenza.Text) = True Then


                If txtDataScadenza.Text = "  /  /" Then
                    str_DataScad = Nothing
                Else
                    str_DataScad = Trim(txtDataScadenza.Text)
                End If

                If Len2(str_DataScad) = 0 Then
                    MessageBoxAutoClose.Show("Data Scadenza mancante", "errore")

                    txtDataScadenza.Focus()
                    ConsentiCaricoVeloce = False
                    Exit Function
                End If

            Else
                MessageBoxAutoClose.Show("Data Scadenza errata", "errore")

                txtDataScadenza.Focus()
                ConsentiCaricoVeloce = False
                Exit Function
            End If

        End If

        ' ''' se è un articolo inserito in serial obbligatorio il lotto
        If int_IDTipologiart = 3 Then
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBoxAutoClose.Show("Numero Seriale Mancante", "errore")

                txtLottoSeriale.Focus()
                ConsentiCaricoVeloce = False
                Exit Function
            End If

            strLotto = Trim(txtLottoSeriale.Text)

            ' The serial is checked against the serials already stored for this item ID. On a
            ' duplicate, Exit Function leaves the return value unset, so the function returns
            ' False.
            If verificaEsistSerialePerArticolo(strIDArt, strLotto) = True Then

                MessageBoxAutoClose.Show("Seriale già registrato per questo Articolo ", "errore")
                txtLottoSeriale.Focus()
                Exit Function

            Else
                ' A serial-numbered item cannot be loaded in a quantity above 1. For example, a
                ' quantity of 2 is rejected, while 1, or an empty field read as 0, passes.
                If fltQtàArtDaCaricare > 1 Then
                    MessageBoxAutoClose.Show("Seriali caricati più di una volta " & vbNewLine & "La qtà non può essere superiore a 1", "errore")
                    txtQtaCaricoIniziale.Focus()

                    Return False

                End If
            End If

        End If

        ' Types other than 2 and 3 only need the supplier check above.
        Return True

    End Function

End Class
