Imports ObveVik.VariabiliGlobali

Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Document type code. It is passed to selezionaArt, RegistraEInserisciArticoloInDocumento and
    ''' ClassUltimoPrezzo so they know which kind of document the form is filling.
    ''' </summary>
    Public intTipoDocumento As Integer
    ''' <summary>
    ''' Article ID resolved in txtCodArticolo_KeyDown when exactly one article has the typed code.
    ''' The price handlers declare their own local intIDArticolo from txtIDArticolo, which hides
    ''' this field inside them.
    ''' </summary>
    Dim intIDArticolo As Integer
    ''' <summary>
    ''' Net price at four decimals, written only by ValorizzaVariabiliPrzManuali from txtPrz4Dec; it
    ''' is 0 when that box is empty.
    ''' </summary>
    Dim valPrz4decManuale_textBox As Decimal
    ''' <summary>
    ''' VAT-inclusive price, written only by ValorizzaVariabiliPrzManuali from txtPrezzoIvato; it is
    ''' 0 when that box is empty.
    ''' </summary>
    Dim valPrzManualeIvato As Decimal
    ''' <summary>
    ''' Price-list table whose four typed columns (article, price list, net price, gross price) are
    ''' defined in the Load handler.
    ''' </summary>
    Dim DTListini As New DataTable

    ''' <summary>
    ''' Returns True with dataSaldoDoc set when the box holds a date or is blank. When text is
    ''' present but not convertible it shows an error, refocuses the box and returns False, and
    ''' dataSaldoDoc is then left without a value.
    ''' </summary>
    Private Function TryLeggiDataSaldoDocumento(ByRef dataSaldoDoc As Nullable(Of Date)) As Boolean
        dataSaldoDoc = Mod_SqlDataHelper.ToNullableDate(Me.txtDataSaldoDoc.Text)
        ' The trimmed text is compared with the renderings of an empty mask: plain empty,
        ' separators only, or the underscore prompt. Any of these counts as no date rather than an
        ' invalid one.
        Dim testoDataSaldoDoc As String = Me.txtDataSaldoDoc.Text.Trim()

        If Not dataSaldoDoc.HasValue AndAlso testoDataSaldoDoc <> "" AndAlso testoDataSaldoDoc <> "/  /" AndAlso testoDataSaldoDoc <> "__/__/____" AndAlso testoDataSaldoDoc <> "  /  /" Then
            MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.txtDataSaldoDoc.Focus()
            Return False
        End If

        Return True
    End Function
#Region "Form Load"
    Private Sub Form_FattCaricoMagazzino_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        ' The grid layout comes first, then the price-list schema, then the document-folder links
        ' and the default warehouse.
        SetUpDataGridView()
        ' Clearing first leaves the table with exactly these four typed columns, whatever it held
        ' before.
        DTListini.Columns.Clear()
        DTListini.Columns.Add(New DataColumn("IDArticolo", GetType(Integer)))
        DTListini.Columns.Add(New DataColumn("IDListino", GetType(Integer)))
        DTListini.Columns.Add(New DataColumn("Prezzo", GetType(Decimal)))
        DTListini.Columns.Add(New DataColumn("PrezzoIvato", GetType(Decimal)))

        ' The folder mode decides the links. "NoCopia" hides both, "Locale" shows the open-folder
        ' link and relabels the path link, and "Personalizzato" only shows the open-folder link;
        ' any other value leaves them as designed.
        If _tipologiaPathDocumenti() = "NoCopia" Then
            lnk_ApriCartellaPredef.Visible = False
            lnk_visPathPredefinito.Visible = False
        ElseIf _tipologiaPathDocumenti() = "Locale" Then
            Me.lnk_visPathPredefinito.Text = "Visualizza percorso locale"
            lnk_ApriCartellaPredef.Visible = True
        ElseIf _tipologiaPathDocumenti() = "Personalizzato" Then
            lnk_ApriCartellaPredef.Visible = True
        End If

        ' The default warehouse comes from the parameters table, where 0 means none is set and the
        ' form falls back to warehouse ID 1. SelectedValue is matched against the IDMagazzino
        ' values bound by PopolaCmbMagazzino, so that combo must be filled before the form loads.
        Dim IdMagazzinoPredef As Integer
        IdMagazzinoPredef = cl._sqlScalar_int("SELECT IDMagazzinoPredef FROM TAB_PARAMETRI", Nothing)
        If Not IdMagazzinoPredef = 0 Then
            cmbMagazzino.SelectedValue = IdMagazzinoPredef
        Else
            cmbMagazzino.SelectedValue = 1
        End If
    End Sub

#End Region

#Region "Inizializzazione controlli Form"

    ''' <summary>
    ''' Hides every payment-related control together: the instalment grid, its totals panel, the
    ''' credit-note grid and the residual labels. Nothing in this class shows them again.
    ''' </summary>
    Public Sub NascondiGrpPagamenti()
        dgRatePagamenti.Visible = False
        PanTotaliRate.Visible = False
        lblAccredito.Visible = False
        dbPagNotaAccredito.Visible = False
        lblResiduo.Visible = False
        lblREsiduoDare.Visible = False
    End Sub

    ''' <summary>
    ''' Styles the detail grid from colour settings and gives each numeric column the configured
    ''' number of decimals; for example, 3 configured price decimals becomes the format "N3".
    ''' </summary>
    Private Sub SetUpDataGridView()
        With dgDettagli
            .ColumnHeadersHeight = 30
            .MultiSelect = False

            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            .RowsDefaultCellStyle.BackColor = Color.FromArgb(_BackColorDgDettagli("ColRIgheDgDettagli"))
            .BackgroundColor = Color.FromArgb(_BackColorDgDettagli("ColSfondoDGDettagli"))
            ' The second column is painted with a system grey, overriding the configured row
            ' colour for that column.
            .Columns(1).DefaultCellStyle.BackColor = System.Drawing.SystemColors.InactiveBorder

            Quantità.DefaultCellStyle.Format = "N" & SQL_intNumDecQta()
            PrzIvaEscl.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            PrzIvaIncl.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            Importo.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ImportoIvato.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            TotaleImponibile.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ' Tax totals always show eight decimals, independent of the price-decimals setting.
            TotaleImposta.DefaultCellStyle.Format = "N" & 8
            Importo.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()
            ImportoIvato.DefaultCellStyle.Format = "N" & SQL_intNumDecPrz()

        End With

        dgDettagli.Columns("SerialeLotto").DefaultCellStyle.BackColor = System.Drawing.SystemColors.ControlLight     'colore grigino
        dgDettagli.Columns("DataScadLotto").DefaultCellStyle.BackColor = System.Drawing.SystemColors.ControlLight     'colore grigino

        'ridimensiona automaticamente l'altezza delle righe se il testo non ci sta in una riga
        If _ReadAutoSizeRows() Then
            ' When _ReadAutoSizeRows returns False, the grid keeps the row sizing and wrapping it
            ' already had.
            dgDettagli.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells    'questo vale per il DG inattivo
            dgDettagli.DefaultCellStyle.WrapMode = DataGridViewTriState.True        'questo vale per il DG attivo
        End If

        ' Column positions are applied last, after every column has its style and format.
        AggiornaPosizioneColonne("dgDettagli")
    End Sub

    ''' <summary>
    ''' Fills the cost-centre combo from the shared codes table, keeping only rows whose Oggetto is
    ''' 'CentriCosto'. The user sees Descrizione, and SelectedValue is the row ID.
    ''' </summary>
    Public Sub PopolaCentroDiCosto()
        Dim SqlQuery As String
        SqlQuery = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"
        Dim dataset As DataSet
        dataset = cl._DataSet(SqlQuery, "TabRifCodici")
        Me.cmbCentriDiCosto.DataSource = dataset.Tables("TabRifCodici")
        Me.cmbCentriDiCosto.DisplayMember = "Descrizione"
        Me.cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Binds the warehouses ordered by ID. This must run before the Load handler sets the default
    ''' SelectedValue.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim sqlQuery As String
        sqlQuery = "SELECT Magazzino, IDMagazzino FROM TabMagazzini ORDER BY IDMagazzino"

        Dim DSmagazzino As New DataSet
        DSmagazzino = cl._DataSet(sqlQuery, "TabMagazzini")

        cmbMagazzino.DataSource = DSmagazzino.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub

    ''' <summary>
    ''' Binds payment methods sorted by description; SelectedValue is IDModPagamento.
    ''' </summary>
    Public Sub PopolaModPagamenti()
        Dim sqlQuery As String
        sqlQuery = "SELECT Descrizione, IDModPagamento FROM TabModalitaPagamento ORDER BY Descrizione"

        Dim ModPagam As New DataSet
        ModPagam = cl._DataSet(sqlQuery, "TabModalitaPagamento")

        cmbPagamento.DataSource = ModPagam.Tables("TabModalitaPagamento")
        cmbPagamento.DisplayMember = "Descrizione"
        cmbPagamento.ValueMember = "IDModPagamento"
    End Sub

    ''' <summary>
    ''' Binds footer-note choices sorted by text. The value column name IDNotePieDiagina must match
    ''' the query exactly.
    ''' </summary>
    Public Sub PopolaNotePièDiPagina()
        Dim sqlQuery As String
        Dim DSmodpagamento As New DataSet

        sqlQuery = "SELECT VociNotePieDiPagina, IDNotePieDiagina FROM TabNotePieDiPagina ORDER BY VociNotePieDiPagina"

        DSmodpagamento = cl._DataSet(sqlQuery, "TabNotePieDiPagina")
        cmbNotePieDiPagina.DataSource = DSmodpagamento.Tables("TabNotePieDiPagina")
        cmbNotePieDiPagina.DisplayMember = "VociNotePieDiPagina"
        cmbNotePieDiPagina.ValueMember = "IDNotePieDiagina"
    End Sub

    ''' <summary>
    ''' Binds secondary numbering options sorted by description; SelectedValue is IDNumSec.
    ''' </summary>
    Public Sub PopolaNumSecondaria()
        Dim sqlQuery As String
        sqlQuery = "SELECT Descrizione, IDNumSec FROM TabNumerazioneSec ORDER BY Descrizione"

        Dim m_DataSet As New DataSet
        m_DataSet = cl._DataSet(sqlQuery, "TabNumerazioneSec")

        cmbNr2.DataSource = m_DataSet.Tables("TabNumerazioneSec")
        cmbNr2.DisplayMember = "Descrizione"
        cmbNr2.ValueMember = "IDNumSec"
    End Sub
#End Region

#Region "CodeProject Finestra in sola inserimento veloce"


    ''' <summary>
    ''' Keeps only digits, comma, minus, backspace and control code 24, and blocks anything else by
    ''' setting the key to Chr(0). Example: with text "12,5", typing "." passes the first test as
    ''' 46, becomes 44 and is then dropped because a comma is already there.
    ''' </summary>
    Private Sub txtQta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQta.KeyPress

        Dim key As Short
        key = Asc(e.KeyChar)
        ' Enter (13) is also blanked here, but it has already been handled by txtQta_KeyDown,
        ' which fires before KeyPress.
        If key < Asc("0") And key <> 24 And key <> Keys.Back And key <> 44 And key <> 45 And key <> 46 Then
            key = 0
        ElseIf key > Asc("9") Then
            key = 0
        End If
        ' A dot is remapped to a comma, the decimal separator these price and quantity boxes work
        ' with.
        If e.KeyChar = "." Then
            key = 44
        End If

        If key = 44 And txtQta.Text.IndexOf(",") >= 0 Then key = 0 ' consente solo una virgola
        If key = 45 And txtQta.Text.IndexOf("-") >= 0 Then key = 0 ' consente solo un segno -

        e.KeyChar = Chr(key)
    End Sub

    ''' <summary>
    ''' The box is yellow while focused and turns white again in LostFocus.
    ''' </summary>
    Private Sub txtPrezzoIvato_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.GotFocus
        YellowColor(txtPrezzoIvato)
    End Sub
    ''' <summary>
    ''' Rebuilds all three price boxes from the gross price when the user leaves it. It parses the
    ''' text, looks up the article's VAT code, reformats the gross price to the configured decimals
    ''' and writes the scorporoIVA result into txtPrezzo (rounded) and txtPrz4Dec (four decimals).
    ''' </summary>
    Private Sub txtPrezzoIvato_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoIvato.LostFocus
        WhiteColor(txtPrezzoIvato)
        If InStr(Me.txtPrezzoIvato.Text, ",") = 0 And Len(Me.txtPrezzoIvato.Text) - InStrRev(Me.txtPrezzoIvato.Text, ".") <> 3 Then Me.txtPrezzoIvato.Text = Me.txtPrezzoIvato.Text.Replace(".", ",")       'aggiunta il 4.7.22 per inserimento veloce senza virgola

        Dim prezzoIvato_textBox As Decimal
        Dim intIDArticolo As Integer
        Dim intIDCodIva As Integer

        If Not Len2(txtPrezzoIvato.Text) = 0 Then
            ' A lone comma or minus is all the key filter can leave without digits; it cannot be
            ' converted, so it counts as 0.
            If txtPrezzoIvato.Text = "," Then
                prezzoIvato_textBox = 0
            ElseIf txtPrezzoIvato.Text = "-" Then
                prezzoIvato_textBox = 0
            Else
                prezzoIvato_textBox = CDec(txtPrezzoIvato.Text)
            End If
        Else
            prezzoIvato_textBox = 0
        End If

        ' An empty article ID means no article is chosen, and 0 is passed to the VAT lookup.
        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If

        intIDCodIva = SQL_RecuperaIDCodIvaArt(intIDArticolo)
        txtPrezzoIvato.Text = FormatNumber(prezzoIvato_textBox, SQL_intNumDecPrz)
        txtPrezzo.Text = FormatNumber(scorporoIVA(prezzoIvato_textBox, intIDCodIva), SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(prezzoIvato_textBox, intIDCodIva), 4)
    End Sub
    ''' <summary>
    ''' Same filter as txtQta_KeyPress: digits, one comma and one minus, with a dot mapped to a
    ''' comma.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoIvato.KeyPress
        Dim key As Short

        key = Asc(e.KeyChar)
        If key < Asc("0") And key <> 24 And key <> Keys.Back And key <> 44 And key <> 45 And key <> 46 Then
            key = 0
        ElseIf key > Asc("9") Then
            key = 0
        End If
        If e.KeyChar = "." Then
            key = 44
        End If

        If key = 44 And txtPrezzoIvato.Text.IndexOf(",") >= 0 Then key = 0 ' consente solo una virgola
        If key = 45 And txtPrezzoIvato.Text.IndexOf("-") >= 0 Then key = 0 ' consente solo un segno -

        e.KeyChar = Chr(key)

    End Sub

    Private Sub txtPrezzo_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzo.GotFocus
        YellowColor(txtPrezzo)
    End Sub

    ''' <summary>
    ''' Rebuilds the gross price and the four-decimal net price when the user leaves the net price
    ''' box.
    ''' </summary>
    Private Sub txtPrezzo_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzo.LostFocus
        WhiteColor(txtPrezzo)
        If InStr(Me.txtPrezzo.Text, ",") = 0 And Len(Me.txtPrezzo.Text) - InStrRev(Me.txtPrezzo.Text, ".") <> 3 Then Me.txtPrezzo.Text = Me.txtPrezzo.Text.Replace(".", ",")         'aggiunta il 4.7.22 per inserimento veloce senza virgola

        Dim Prezzo_textBox As Decimal
        Dim intIDArticolo As Integer
        Dim intIDCodIva As Integer

        If Not Len2(txtPrezzo.Text) = 0 Then

            If txtPrezzo.Text = "," Then
                Prezzo_textBox = 0
            ElseIf txtPrezzo.Text = "-" Then
                Prezzo_textBox = 0
            Else
                Prezzo_textBox = CDec(txtPrezzo.Text)
            End If
        Else
            Prezzo_textBox = 0
        End If

        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If

        intIDCodIva = SQL_RecuperaIDCodIvaArt(intIDArticolo)

        ' If txtPrz4Dec still holds a value, the gross price comes from that finer value instead
        ' of the rounded net in txtPrezzo. In net-entry mode txtPrezzo_KeyPress empties it on each
        ' key, so a freshly typed net price wins.
        If Len2(txtPrz4Dec.Text) = 0 Then
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(Prezzo_textBox, intIDCodIva), SQL_intNumDecPrz)
        Else
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrz4Dec.Text), intIDCodIva), SQL_intNumDecPrz)
        End If

        txtPrezzo.Text = FormatNumber(Prezzo_textBox, SQL_intNumDecPrz)
        ' The four-decimal net is then derived back from the rounded gross just written, so it
        ' matches the gross price on display rather than the typed net.
        txtPrz4Dec.Text = FormatNumber(scorporoIVA(CDec(txtPrezzoIvato.Text), intIDCodIva), 4)
    End Sub

    ''' <summary>
    ''' Runs for any key but first requires a supplier (VerificaInserimentoFornitore) and a
    ''' non-empty code. Enter then branches on how many articles share the code: none offers to
    ''' create one, several open selezionaArt, and exactly one fills the quick-entry panel.
    ''' </summary>
    Private Sub txtCodArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodArticolo.KeyDown

        If Not VerificaInserimentoFornitore() Then Exit Sub

        If Len2(txtCodArticolo.Text) = 0 Then
            txtCodArticolo.Focus()
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then

            ' se non esiste il codice: --------------------------
            If SQL_VerEsistenzaCodArt(Trim(txtCodArticolo.Text), Nothing, Nothing) = False Then
                ' The auto-closing notice comes first, then the Yes/No question. Answering No
                ' leaves the code in the box and does nothing else.
                MessageBoxAutoClose.Show("codice inesistente!", "attenzione")
                Dim response As DialogResult
                Dim CodArticolo As String
                response = MessageBox.Show("Codice Articolo inesistente Si desidera Registrare un nuovo articolo ed inserirlo?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If response = DialogResult.Yes Then
                    CodArticolo = Trim(txtCodArticolo.Text)
                    RegistraEInserisciArticoloInDocumento(Me, intTipoDocumento, CodArticolo)
                    Exit Sub
                End If

            Else ' se esiste il codice: ------------------------------
                ' Apostrophes in the code are doubled so the SQL literal stays well formed. A
                ' count above 1 means the code is shared and the user must choose.
                If cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI WHERE CodiceArticolo = '" & Replace(Trim(txtCodArticolo.Text), "'", "''") & "'", Nothing) > 1 Then  'se  più di 1 allora apro selezionaArt
                    Dim newForm As New selezionaArt()   ' finestra di inserimento Articoli in ObveVik
                    newForm.Owner = Me
                    newForm.opzUgualeACodArt.Checked = True
                    ' The picker is modal and prefiltered to codes equal to the typed one. It
                    ' receives the document type and the VAT-inclusive mode.
                    newForm.DocAttivo(intTipoDocumento, opzInsPrzIvato.Checked, 0, Trim(txtCodArticolo.Text), Nothing)
                    newForm.Text = My.Application.Info.Title & " - " & "Elenco Articoli"
                    If Not Trim(txtCodArticolo.Text) = Nothing Then newForm.txtCodArticolo.Focus()
                    newForm.ShowDialog()
                Else 'altrimenti se è solo un caso, prendo l'IDArticolo e lo inserisco.
                    Dim strCodArt As String
                    strCodArt = Trim(txtCodArticolo.Text)
                    ' With one match, the article ID goes into the form field and its description
                    ' is read. txtInserimentorapido then fills the rest of the panel before focus
                    ' moves to quantity.
                    Me.intIDArticolo = SQL_RicavaIDDaCodArt(strCodArt)
                    txtDescrArticolo.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'"))
                    txtInserimentorapido(intIDArticolo)
                    txtQta.Focus()
                    txtQta.Focus()
                    ' Records that entry started from the code box, so Enter in the quantity or
                    ' price boxes returns focus here.
                    txtFocusSu.Text = "txtCodArticolo"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter on quantity confirms the row: prices are reconciled, the row is added, and focus
    ''' returns to the box named in txtFocusSu. An unknown name sends focus to the code box, and the
    ''' barcode box is cleared first so it is ready for the next scan.
    ''' </summary>
    Private Sub txtQta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtQta.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same confirmation as Enter on quantity, started from the net price box.
    ''' </summary>
    Private Sub txtPrezzo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzo.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            AggiungiDaPannelloInsRapido()
            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same confirmation, started from the gross price box.
    ''' </summary>
    Private Sub txtPrezzoIvato_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPrezzoIvato.KeyDown
        If e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If

        If e.KeyCode = Keys.Enter Then
            ValorizzaVariabiliPrzManuali()
            ' ValorizzaVariabiliPrzManuali runs before AggiungiDaPannelloInsRapido, so the price
            ' boxes and the two manual-price fields are already consistent when the row is added.
            AggiungiDaPannelloInsRapido()

            If txtFocusSu.Text = "txtCodArticolo" Then
                txtCodArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtDescrArticolo" Then
                txtDescrArticolo.Focus()
            ElseIf txtFocusSu.Text = "txtBarcode" Then
                txtBarcode.Text = Nothing
                txtBarcode.Focus()
            Else
                txtCodArticolo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reconciles net and gross from whichever price the mode says the user entered, then stores
    ''' both numbers in valPrz4decManuale_textBox and valPrzManualeIvato. Empty boxes give 0.
    ''' </summary>
    Public Sub ValorizzaVariabiliPrzManuali()
        Dim prezzoIvato_textBox As Decimal
        Dim prezzoSScrIvato_textBox As Decimal
        Dim intIDArticolo As Integer
        Dim intIDCodIva As Integer

        If Len2(txtIDArticolo.Text) = 0 Then
            intIDArticolo = 0
        Else
            intIDArticolo = txtIDArticolo.Text
        End If
        Dim iva_text As Integer
        'controlla se i privati hanno iva
        Dim IvaPredef As Boolean = cl.sqlScalar_bit("SELECT SelezionataIVA FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
        Dim intIDListino As Integer = 0
        If IvaPredef Then
            iva_text = SQL_IvaPredefinitaCliente(intIDCliente)    'se ho valorizzato intIDcliente
        Else
            Dim uprez As New ClassUltimoPrezzo
            With uprez
                .IntTipoDocumento = intTipoDocumento
                ' Both the client ID and the supplier ID come from txtIDFornitore, which must hold
                ' an integer here because Convert.ToInt32 throws on any other text.
                .IntIDCliente = Convert.ToInt32(txtIDFornitore.Text)
                .IntIDFornitore = Convert.ToInt32(txtIDFornitore.Text)
                .IntIDArticolo = intIDArticolo
                .BitIVAPredefinita = IvaPredef
                .IntIDLIstino = intIDListino
                .RecuperaValoreIdCodIvaDaOpzDocumenti(intTipoDocumento)
                iva_text = .IntIDCIva
            End With
        End If

        ' In VAT-inclusive mode, txtPrz4Dec gets the full-precision net from scorporoIVA and
        ' txtPrezzo gets the rounded copy. Otherwise the typed net is copied to txtPrz4Dec
        ' unrounded and the gross price is computed from it.
        If opzInsPrzIvato.Checked Then
            If Len2(txtPrezzoIvato.Text) = 0 Then
                prezzoIvato_textBox = 0
            Else
                prezzoIvato_textBox = Convert.ToDecimal(txtPrezzoIvato.Text)
            End If
            txtPrz4Dec.Text = CStr(scorporoIVA(prezzoIvato_textBox, iva_text))
            txtPrezzo.Text = FormatNumber(txtPrz4Dec.Text, SQL_intNumDecPrz)
        Else
            If Len2(txtPrezzo.Text) = 0 Then
                prezzoSScrIvato_textBox = 0
            Else
                prezzoSScrIvato_textBox = CDec(txtPrezzo.Text)
            End If
            txtPrz4Dec.Text = CStr(prezzoSScrIvato_textBox)
            txtPrezzoIvato.Text = FormatNumber(CalcoloIVA(CDec(txtPrz4Dec.Text), iva_text), SQL_intNumDecPrz)
        End If

        ' The final box values are read back, so the two fields hold exactly what is displayed.
        If Len2(txtPrz4Dec.Text) = 0 Then
            valPrz4decManuale_textBox = 0
        Else
            valPrz4decManuale_textBox = Convert.ToDecimal(txtPrz4Dec.Text)
        End If
        If Len2(txtPrezzoIvato.Text) = 0 Then
            valPrzManualeIvato = 0
        Else
            valPrzManualeIvato = Convert.ToDecimal(txtPrezzoIvato.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the other price boxes. In net-entry mode each key also empties txtPrz4Dec, so
    ''' the leave handler computes the gross price from the newly typed net, not a stale
    ''' four-decimal value.
    ''' </summary>
    Private Sub txtPrezzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzo.KeyPress
        Dim key As Short
        key = Asc(e.KeyChar)
        If key < Asc("0") And key <> 24 And key <> Keys.Back And key <> 44 And key <> 45 And key <> 46 Then
            key = 0
        ElseIf key > Asc("9") Then
            key = 0
        End If
        If e.KeyChar = "." Then
            key = 44
        End If

        If key = 44 And txtPrezzo.Text.IndexOf(",") >= 0 Then key = 0 ' consente solo una virgola
        If key = 45 And txtPrezzo.Text.IndexOf("-") >= 0 Then key = 0 ' consente solo un segno -

        e.KeyChar = Chr(key)
        If Not opzInsPrzIvato.Checked Then
            txtPrz4Dec.Text = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next control in tab order, the same as Tab.
    ''' </summary>
    Private Sub cmbMagazzino_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMagazzino.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region

End Class
