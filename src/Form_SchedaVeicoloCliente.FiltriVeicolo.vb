Imports System.Data

Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

#Region "EVENTI MODULO"

#Region "FORM"

#Region "FILTRO AUTO"


    ''' <summary>
    ''' Fills the vehicle form from a single TabVeicoli_SchedaCliente row chosen by ID. The fields
    ''' are cleared first and then set one control per column. dgElencoVeicoli_CellClick calls this
    ''' before it loads interventions, documents and deadlines, because those loads read the IDs
    ''' this method writes.
    ''' </summary>
    Public Sub FiltraVeicoloCliente(ByVal intIDVeicolo As Integer)
        Try
            ' A zero or negative ID returns before PulisciCampi, so whatever the form already
            ' shows stays untouched.
            If intIDVeicolo <= 0 Then Exit Sub

            ' Clearing first means an empty result cannot leave another vehicle's data on screen.
            ' The requested ID is then written back so the box still shows which vehicle was asked
            ' for.
            PulisciCampi()
            txtIDVeicolo.Text = intIDVeicolo.ToString()

            Dim strSQL As String =
        "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = " & intIDVeicolo

            Dim dsTmp As System.Data.DataSet = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")

            ' With no DataSet, no table or no row, the method stops here with the fields cleared
            ' and only txtIDVeicolo filled. In that case registra and the btnSalva caption keep
            ' their previous values.
            If dsTmp Is Nothing OrElse dsTmp.Tables.Count = 0 OrElse dsTmp.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If

            ' Only the first row is read, since filtering on IDVeicoloCliente is expected to match
            ' at most one record.
            Dim dr As DataRow = dsTmp.Tables(0).Rows(0)

            ' --- ID e dati principali ---------------------------------------
            txtIDVeicolo.Text = DbInteger(dr("IDVeicoloCliente")).ToString()
            ' The owner ID is reloaded from the record. FiltraIntervento checks this box later, so
            ' it must hold the record's client after this method runs.
            txtIDAnagrafica.Text = DbInteger(dr("IDCliente")).ToString()

            ' Every text column goes through SafeText and then Trim, so leading and trailing
            ' spaces in the stored values never reach the controls.
            cmbMarca.Text = SafeText(dr("Marca")).Trim()
            cmbTipoVeicolo.Text = SafeText(dr("TipoVeicolo")).Trim()
            txtAlimentazione.Text = SafeText(dr("Alimentazione")).Trim()
            txtKmLitro.Text = SafeText(dr("KmLitro")).Trim()
            txtPneumatici.Text = SafeText(dr("Pneumatici")).Trim()
            txtModelloAuto.Text = SafeText(dr("ModelloAutomezzo")).Trim()

            txtTipomotore.Text = SafeText(dr("Tipomotore")).Trim()
            txtCilindrata.Text = SafeText(dr("Cilindrata")).Trim()
            txtKilowatt.Text = SafeText(dr("Kilowatt")).Trim()
            txtCavalli.Text = SafeText(dr("Cavalli")).Trim()
            txtValvole.Text = SafeText(dr("Valvole")).Trim()

            txtTarga.Text = SafeText(dr("Targa")).Trim()
            txtTelaio.Text = SafeText(dr("Telaio")).Trim()

            ' --- Date ----------------------------
            txtImmatricolazione.Text = DataPerDescrizione(dr("Immatricolazione"))
            ' Both dates go through DataPerDescrizione rather than SafeText, so they appear as
            ' formatted date text and not as the raw column value.
            txtDataAcquisto.Text = DataPerDescrizione(dr("DataAcquisto"))

            txtColore.Text = SafeText(dr("Colore")).Trim()
            txtNumLibrettoCircolazione.Text = SafeText(dr("NumLIbrettoCircolazione")).Trim()
            txtNumCertificatoDiProprietà.Text = SafeText(dr("NumCertificatoProprietà")).Trim()
            txtKMPercorsi.Text = SafeText(dr("KmPercorsi")).Trim()

            txtProprietario.Text = SafeText(dr("NominativoProprietario")).Trim()

            ' --- Pesi / dimensioni / omologazioni ---------------------------
            txtMassaRimorchiabile.Text = FormatNumber(DbDecimal(dr("MassaRimorchiabile")), 2)
            ' Masses always show exactly two decimals with grouping from the current culture. For
            ' example, 1250 shows as 1.250,00 under an Italian culture.
            txtTara.Text = FormatNumber(DbDecimal(dr("MassaTara")), 2)
            txtMassaComplessiva.Text = FormatNumber(DbDecimal(dr("MassaComplPienoCarico")), 2)

            txtOmologazioneGancioTraino.Text = SafeText(dr("OmologGancioTraino")).Trim()
            txtOmologazioneGas.Text = SafeText(dr("OmologGas")).Trim()
            txtAssi.Text = SafeText(dr("Assi")).Trim()

            ' --- Valori economici -------------------------------------------
            txtPrezzoAcquisto.Text = FormatNumber(DbDecimal(dr("PrezzoAcquisto")), SQL_intNumDecPrz())
            ' Prices take their decimal count from SQL_intNumDecPrz instead of a fixed 2. If it
            ' returns 3, a price of 12.5 shows as 12,500 under an Italian culture.
            txtPrezzoVendita.Text = FormatNumber(DbDecimal(dr("PrezzoVendita")), SQL_intNumDecPrz())

            ' --- Note ------------------------------------------------------------
            txtNote.Text = SafeText(dr("Note")).Trim()

            ' --- Condizioni ------------------------------------------------------------
            txtAvanti_1.Text = SafeText(dr("CFront1")).Trim()
            ' The condition fields come in groups: five front (CFront), five back (CBack), six
            ' driver side (CLeft) and six passenger side (CRight). Each control is bound by its
            ' index to the column with the same number.
            txtAvanti_2.Text = SafeText(dr("CFront2")).Trim()
            txtAvanti_3.Text = SafeText(dr("CFront3")).Trim()
            txtAvanti_4.Text = SafeText(dr("CFront4")).Trim()
            txtAvanti_5.Text = SafeText(dr("CFront5")).Trim()
            txtIndietro_1.Text = SafeText(dr("CBack1")).Trim()
            txtIndietro_2.Text = SafeText(dr("CBack2")).Trim()
            txtIndietro_3.Text = SafeText(dr("CBack3")).Trim()
            txtIndietro_4.Text = SafeText(dr("CBack4")).Trim()
            txtIndietro_5.Text = SafeText(dr("CBack5")).Trim()
            txtLatoGuida_1.Text = SafeText(dr("CLeft1")).Trim()
            txtLatoGuida_2.Text = SafeText(dr("CLeft2")).Trim()
            txtLatoGuida_3.Text = SafeText(dr("CLeft3")).Trim()
            txtLatoGuida_4.Text = SafeText(dr("CLeft4")).Trim()
            txtLatoGuida_5.Text = SafeText(dr("CLeft5")).Trim()
            txtLatoGuida_6.Text = SafeText(dr("CLeft6")).Trim()
            txtLatoPasseggero_1.Text = SafeText(dr("CRight1")).Trim()
            txtLatoPasseggero_2.Text = SafeText(dr("CRight2")).Trim()
            txtLatoPasseggero_3.Text = SafeText(dr("CRight3")).Trim()
            txtLatoPasseggero_4.Text = SafeText(dr("CRight4")).Trim()
            txtLatoPasseggero_5.Text = SafeText(dr("CRight5")).Trim()
            txtLatoPasseggero_6.Text = SafeText(dr("CRight6")).Trim()

            ' --- Stato vendita / impegnato ---------------------------
            chkInVendita.Checked = DbBoolean(dr("InVendita"))
            ' The three sale and commitment flags are independent checkboxes, and each is set
            ' straight from its own column.
            chkVenduto.Checked = DbBoolean(dr("Venduto"))
            chkImpegnato.Checked = DbBoolean(dr("Impegnato"))
            cmbCodTariffa.Text = SafeText(dr("CodTariffa")).Trim()
            txtCodModello.Text = SafeText(dr("CodModello")).Trim()
            txtCodTrasmissione.Text = SafeText(dr("CodTrasmissione")).Trim()
            txtAnno.Text = SafeText(dr("Anno")).Trim()
            txtColoreTetto.Text = SafeText(dr("ColoreTetto")).Trim()

            ' --- Immagini --------------------------------------------------------------
            CaricaImgDalDB()

            ' --- Stato form: non deve registrare nulla -----------------------
            registra = False
            ' These are set only after a complete load, so the save button edits the existing
            ' vehicle instead of registering a new one. An exception or an empty result skips this
            ' step.
            btnSalva.Text = "Modifica"

        Catch ex As Exception
            ' Any failure partway through, such as a missing column, leaves the fields filled so
            ' far on screen and shows the error detail.
            MessageBox.Show(
                "Errore durante la visualizzazione della scheda veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message,
                "Errore scheda veicolo",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try
    End Sub


#End Region

#Region "MODULI INTERNI"

#Region "FILTRO INTERVENTO"

    ''' <summary>
    ''' Loads the vehicle's work history into dgInterventi through DSArchivioDocAutomezzi, using
    ''' search mode 16. The filters passed are the vehicle code, plate, chassis and model. The
    ''' txtNumInterventi counter is then updated from the grid.
    ''' </summary>
    Sub FiltraIntervento(ByVal intIDCl As Integer, ByVal intIDVeicolo As Integer, ByVal strTarga As String, ByVal strTelaio As String, ByVal strModello As String)
        Try
            Dim strCodVei As String

            ' Nothing is loaded when the client box is empty, and the grid keeps whatever it
            ' showed before.
            If Len2(txtIDAnagrafica.Text) = 0 Then Exit Sub

            'memorizza per limitazio e scansione in fase di calcolo costing
            intIDCliente = DbInteger(txtIDAnagrafica.Text)

            ' A vehicle ID of 0 is passed as Nothing rather than the string "0".
            If intIDVeicolo <> 0 Then
                strCodVei = intIDVeicolo.ToString
            Else
                strCodVei = Nothing
            End If

            Dim strSQL As New Text.StringBuilder
            Dim intDay As Integer = Convert.ToInt32(DataNow.Day)
            Dim intMonth As Integer = DataNow.Month
            Dim intYear As Integer = DataNow.Year

            Dim ds As DataSet
            ' This is today's date as an eight-digit year-month-day string, passed to the archive
            ' query together with DataInizio and DataFine.
            Dim strDate As String = DataNow.ToString("yyyyMMdd")

            Dim strProtocollo, strDallaData, strAllaData, strNumDocumentoDa, strNumDocumentoA As String
            Dim intTipoRicerca, intNumRecord, intNumRecordA As Integer
            ' The search mode is the first argument to DSArchivioDocAutomezzi.
            ' FiltraElencoDocPerAuto passes 0 for the per-vehicle document list.
            intTipoRicerca = 16
            strProtocollo = Nothing
            strDallaData = Nothing
            strAllaData = Nothing
            strNumDocumentoDa = Nothing
            intNumRecord = 0
            intNumRecordA = 0
            strNumDocumentoA = Nothing

            ' The protocol, date-range and record-range criteria are left empty or zero. The
            ' vehicle code, plate, chassis and model sit in the last four argument positions.
            ds = DSArchivioDocAutomezzi(intTipoRicerca, strProtocollo, strDallaData, strAllaData, strDate, DataInizio, DataFine, intNumRecord, intNumRecordA, Nothing, strNumDocumentoA, strNumDocumentoDa, Nothing, Nothing, strCodVei, strTarga, strTelaio, strModello)

            ' With AutoGenerateColumns off, only the columns defined in the designer appear.
            ' DataMember selects the TabDocumenti table, so the returned DataSet must contain a
            ' table with that name.
            dgInterventi.AutoGenerateColumns = False
            dgInterventi.DataSource = ds
            dgInterventi.DataMember = "TabDocumenti"

            ' RowCount counts grid rows, including the new-row placeholder when the grid allows
            ' adding rows. The Integer is converted implicitly to text.
            txtNumInterventi.Text = dgInterventi.RowCount
        Catch ex As Exception
            dgInterventi.DataSource = Nothing
            txtNumInterventi.Clear()
            MessageBox.Show(
                "Errore durante il caricamento degli interventi." & vbCrLf & "Dettaglio errore: " & ex.Message,
                "Errore interventi veicolo",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try
    End Sub

#End Region

#Region "DOCUMENTI"

    ''' <summary>
    ''' Fills the vehicle's document list. It uses the same archive query as FiltraIntervento but
    ''' with search mode 0, passes the client ID as a string in the eleventh argument, and passes no
    ''' plate, chassis or model.
    ''' </summary>
    Public Sub FiltraElencoDocPerAuto(ByVal intIDCl As Integer, ByVal intIDVeicolo As Integer)
        Try
            Dim strCodVei As String

            ' A zero vehicle ID becomes Nothing, the same as in FiltraIntervento.
            If intIDVeicolo <> 0 Then
                strCodVei = intIDVeicolo.ToString
            Else
                strCodVei = Nothing
            End If

            Dim strSQL As New Text.StringBuilder
            Dim intDay As Integer = Convert.ToInt32(DataNow.Day)
            Dim intMonth As Integer = DataNow.Month
            Dim intYear As Integer = DataNow.Year

            Dim ds As DataSet
            Dim strDate As String = DataNow.ToString("yyyyMMdd")

            Dim strProtocollo, strDallaData, strAllaData, strNumDocumentoDa, strNumDocumentoA, strIDEstensore As String
            Dim intTipoRicerca, intNumRecord, intNumRecordA As Integer
            strProtocollo = Nothing
            strDallaData = Nothing
            strAllaData = Nothing
            strIDEstensore = Nothing
            strNumDocumentoDa = Nothing
            intNumRecord = 0
            intNumRecordA = 0
            strNumDocumentoA = Nothing
            strNumDocumentoDa = Nothing
            ' The client ID is converted to text because the archive function takes it in a String
            ' slot. For example, 42 becomes "42".
            strIDEstensore = Convert.ToString(intIDCl)
            intTipoRicerca = 0

            ' The eleventh argument carries the client ID here, while FiltraIntervento passes
            ' strNumDocumentoA in that slot. The vehicle code is the fifteenth argument in both
            ' calls.
            ds = DSArchivioDocAutomezzi(intTipoRicerca, strProtocollo, strDallaData, strAllaData, strDate, DataInizio, DataFine, intNumRecord, intNumRecordA, Nothing, strIDEstensore, strNumDocumentoDa, Nothing, Nothing, strCodVei, Nothing, Nothing, Nothing)
            dgElencoDoc_PerAuto.AutoGenerateColumns = False
            dgElencoDoc_PerAuto.DataSource = ds
            ' The binding relies on the returned DataSet containing a TabDocumenti table, just as
            ' dgInterventi does.
            dgElencoDoc_PerAuto.DataMember = "TabDocumenti"

            ' The counter mirrors the grid's RowCount right after binding.
            txtNumDoc.Text = dgElencoDoc_PerAuto.RowCount

        Catch ex As Exception
            dgElencoDoc_PerAuto.DataSource = Nothing
            txtNumDoc.Clear()
            MessageBox.Show(
                "Errore durante il caricamento dei documenti veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message,
                "Errore documenti veicolo",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try
    End Sub

#End Region

#End Region

#Region "SCADENZE"


    ''' <summary>
    ''' Binds the vehicle's deadlines in ascending DataScadenza order, then colors the due ones.
    ''' </summary>
    Public Sub FiltraDgScadenzeAuto(ByVal intIDVeicolo As Integer)
        Try
            Dim strSQL As String =
            "SELECT * FROM TabVeicoli_ScadenzeAuto WHERE IDVeicolo = " & intIDVeicolo & " ORDER BY DataScadenza"

            ' The table name given here must match the DataMember set below, or the grid binds to
            ' nothing.
            Dim dsTmp As System.Data.DataSet = cl._DataSet(strSQL, "TabVeicoli_ScadenzeAuto")

            dgScadenzeVeicoli.AutoGenerateColumns = False
            dgScadenzeVeicoli.DataSource = dsTmp
            dgScadenzeVeicoli.DataMember = "TabVeicoli_ScadenzeAuto"

            ' Binding recreates the grid rows and drops any per-cell styles, so the coloring has
            ' to run after every bind and not before it.
            ColoraDateScadenzeAuto()

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante il caricamento delle scadenze veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message,
            "Errore scadenze veicolo",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
            )
        End Try
    End Sub

    ''' <summary>
    ''' Colora la cella DataScadenza per le righe con data <= oggi.
    ''' </summary>
    Public Sub ColoraDateScadenzeAuto()
        ' Both branches set the colors explicitly. A cell styled red by an earlier pass therefore
        ' returns to black on white when its date no longer qualifies.
        Try
            ' An empty or missing grid returns without doing anything.
            If dgScadenzeVeicoli Is Nothing OrElse dgScadenzeVeicoli.RowCount = 0 Then Exit Sub

            For r As Integer = 0 To dgScadenzeVeicoli.RowCount - 1
                ' The placeholder row for new entries has no date, so it is skipped.
                If dgScadenzeVeicoli.Rows(r).IsNewRow Then Continue For

                ' The cell is looked up by the designer column name COl_DataScadenza_, so the name
                ' must match exactly.
                Dim dt = ToNullableDate(dgScadenzeVeicoli.Item("COl_DataScadenza_", r).Value)
                ' Only the date part is compared. A deadline of today at 18:00 is already due: it
                ' shows red on light yellow, while tomorrow's deadline shows black on white. Empty
                ' or unconvertible values also get black on white.
                If dt IsNot Nothing AndAlso dt.Value.Date <= Date.Today Then
                    dgScadenzeVeicoli.Rows(r).Cells("COl_DataScadenza_").Style.ForeColor = Color.Red
                    dgScadenzeVeicoli.Rows(r).Cells("COl_DataScadenza_").Style.BackColor = Color.LightYellow
                Else
                    ' A cell style persists on the cell object, so colors from an earlier pass
                    ' must be overwritten here.
                    dgScadenzeVeicoli.Rows(r).Cells("COl_DataScadenza_").Style.ForeColor = Color.Black
                    dgScadenzeVeicoli.Rows(r).Cells("COl_DataScadenza_").Style.BackColor = Color.White
                End If
            Next

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante la colorazione delle scadenze veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message,
            "Errore scadenze veicolo",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#End Region

#End Region

#Region "EVENTI CONTROLLI"

    ' ------------------------------------------------------------------
    ' Codice servizi
    ' ------------------------------------------------------------------

    Private Sub cmbCodTariffa_GotFocus(sender As Object, e As EventArgs) Handles cmbCodTariffa.GotFocus
        ' Each editable field follows the same pair: YellowColor on GotFocus marks the active
        ' field, and WhiteColor on LostFocus restores it.
        YellowColor(cmbCodTariffa)
    End Sub

    Private Sub cmbCodTariffa_LostFocus(sender As Object, e As EventArgs) Handles cmbCodTariffa.LostFocus
        WhiteColor(cmbCodTariffa)
    End Sub

    ' ------------------------------------------------------------------
    ' Altri nuovi campi scheda veicolo
    ' ------------------------------------------------------------------

    Private Sub txtCodModello_GotFocus(sender As Object, e As EventArgs) Handles txtCodModello.GotFocus
        YellowColor(txtCodModello)
    End Sub

    Private Sub txtCodModello_LostFocus(sender As Object, e As EventArgs) Handles txtCodModello.LostFocus
        WhiteColor(txtCodModello)
    End Sub

    Private Sub txtCodTrasmissione_GotFocus(sender As Object, e As EventArgs) Handles txtCodTrasmissione.GotFocus
        YellowColor(txtCodTrasmissione)
    End Sub

    Private Sub txtCodTrasmissione_LostFocus(sender As Object, e As EventArgs) Handles txtCodTrasmissione.LostFocus
        WhiteColor(txtCodTrasmissione)
    End Sub

    Private Sub txtAnno_GotFocus(sender As Object, e As EventArgs) Handles txtAnno.GotFocus
        YellowColor(txtAnno)
    End Sub

    Private Sub txtAnno_LostFocus(sender As Object, e As EventArgs) Handles txtAnno.LostFocus
        WhiteColor(txtAnno)
    End Sub

    Private Sub txtColoreTetto_GotFocus(sender As Object, e As EventArgs) Handles txtColoreTetto.GotFocus
        YellowColor(txtColoreTetto)
    End Sub

    Private Sub txtColoreTetto_LostFocus(sender As Object, e As EventArgs) Handles txtColoreTetto.LostFocus
        WhiteColor(txtColoreTetto)
    End Sub


    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
        ' Every time the brand loses focus, the model suggestions are rebuilt from the brand text,
        ' even when the brand did not change.
        PopolaTxtModelloVeicolo(cmbMarca.Text)
    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub cmbTipoVeicolo_GotFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.GotFocus
        YellowColor(cmbTipoVeicolo)
    End Sub

    Private Sub cmbTipoVeicolo_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.LostFocus
        WhiteColor(cmbTipoVeicolo)
    End Sub

    ''' <summary>
    ''' These two handlers have no Handles clause, so they run only if attached to txtAlimentazione
    ''' with AddHandler.
    ''' </summary>
    Private Sub txtAlimentazione_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtAlimentazione)
    End Sub

    Private Sub txtAlimentazione_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtAlimentazione)
    End Sub
    Private Sub txtKMPercorsi_GotFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.GotFocus
        YellowColor(txtKMPercorsi)
    End Sub

    Private Sub txtKMPercorsi_LostFocus(sender As Object, e As EventArgs) Handles txtKMPercorsi.LostFocus
        WhiteColor(txtKMPercorsi)
    End Sub

    Private Sub txtKmLitro_GotFocus(sender As Object, e As EventArgs) Handles txtKmLitro.GotFocus
        YellowColor(txtKmLitro)
    End Sub

    Private Sub txtKmLitro_LostFocus(sender As Object, e As EventArgs) Handles txtKmLitro.LostFocus
        WhiteColor(txtKmLitro)
    End Sub

    Private Sub txtColore_GotFocus(sender As Object, e As EventArgs) Handles txtColore.GotFocus
        YellowColor(txtColore)
    End Sub
    Private Sub txtColore_LostFocus(sender As Object, e As EventArgs) Handles txtColore.LostFocus
        WhiteColor(txtColore)
    End Sub

    Private Sub txtCilindrata_GotFocus(sender As Object, e As EventArgs) Handles txtCilindrata.GotFocus
        YellowColor(txtCilindrata)
    End Sub

    Private Sub txtCilindrata_LostFocus(sender As Object, e As EventArgs) Handles txtCilindrata.LostFocus
        WhiteColor(txtCilindrata)
    End Sub

    Private Sub txtImmatricolazione_GotFocus(sender As Object, e As EventArgs) Handles txtImmatricolazione.GotFocus
        YellowColor(txtImmatricolazione)
    End Sub

    Private Sub txtImmatricolazione_LostFocus(sender As Object, e As EventArgs) Handles txtImmatricolazione.LostFocus
        WhiteColor(txtImmatricolazione)
    End Sub

    Private Sub txtDataAcquisto_GotFocus(sender As Object, e As EventArgs) Handles txtDataAcquisto.GotFocus
        YellowColor(txtDataAcquisto)
    End Sub

    Private Sub txtDataAcquisto_LostFocus(sender As Object, e As EventArgs) Handles txtDataAcquisto.LostFocus
        WhiteColor(txtDataAcquisto)
    End Sub

    Private Sub txtPrezzoAcquisto_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoAcquisto.GotFocus
        YellowColor(txtPrezzoAcquisto)
    End Sub

    ''' <summary>
    ''' An empty field becomes 0. Other text is converted with CSng under the current culture and
    ''' shown again with "{0:N}". For example, "1234,5" becomes 1.234,50 under an Italian culture.
    ''' </summary>
    Private Sub txtPrezzoAcquisto_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoAcquisto.LostFocus
        Dim dblPrezzo As Single
        WhiteColor(txtPrezzoAcquisto)
        If Len2(txtPrezzoAcquisto.Text) = 0 Then
            dblPrezzo = 0
        Else
            ' Text that is not a number makes CSng throw; the text is then left as typed.
            ' Single holds about seven significant digits, so 12345678,9 comes back as
            ' 12.345.679,00.
            Try
                dblPrezzo = CSng(txtPrezzoAcquisto.Text)
            Catch ex As Exception
                MessageBox.Show("Prezzo di acquisto non valido." & vbCrLf & "Dettaglio errore: " & ex.Message,
                                "Errore scheda veicolo", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
        End If
        ' Leaving the field always gives two decimals, whatever precision SQL_intNumDecPrz used
        ' when the record was loaded.
        txtPrezzoAcquisto.Text = String.Format("{0:N}", dblPrezzo)
    End Sub

#End Region

#Region "PULSANTI AZIONE"

    ' ------------------------------------------------------------------
    ' Exit
    ' ------------------------------------------------------------------

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        ' The fields are cleared before the form closes.
        PulisciCampi()
        Close()
    End Sub

    ' ------------------------------------------------------------------
    ' Pulsante ELIMINA
    ' ------------------------------------------------------------------
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        Try
            ' An empty ID box means no vehicle is loaded, so the button does nothing.
            If Len2(txtIDVeicolo.Text) = 0 Then Exit Sub
            EliminaRecordCorrente()
        Catch ex As Exception
            MessageBox.Show("Errore in: Sub btnElimina_Click" & vbCrLf &
                            ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded vehicle after a Yes/No confirmation. It then resets the form state,
    ''' reloads the owner's vehicle list and prepares a blank vehicle.
    ''' </summary>
    Public Sub EliminaRecordCorrente()
        Try
            ' The method is public, so it repeats the empty-ID check for callers other than
            ' btnDel.
            If Len2(txtIDVeicolo.Text) = 0 Then Exit Sub

            Dim intIdVeicolo As Integer = DbInteger(txtIDVeicolo.Text)

            ' Text that converts to 0 is treated as no vehicle, and nothing is asked or deleted.
            If intIdVeicolo = 0 Then Exit Sub

            Dim result = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Only Yes deletes. No closes the dialog and leaves everything as it was.
            Select Case result
                Case DialogResult.Yes
                    Dim strSQL As String = "DELETE FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = " & intIdVeicolo
                    ' The same DELETE text goes either to the local connection or to the web
                    ' service, depending on bitModalitàWeb.
                    If bitModalitàWeb = False Then
                        cl._sql_comando(strSQL)
                    Else
                        myServiceEvraLix._sql_comando(strSQL)
                    End If

                    'form aperto
                    txtIDVeicolo.Clear()
                    ' The ID box and the stored vehicle ID are cleared together, so a later delete
                    ' or save cannot act on the removed vehicle.
                    intIDVeicoloCliente = 0
                    ' The list is reloaded for the owner still shown in txtIDAnagrafica, so the
                    ' deleted vehicle disappears while that owner's other vehicles remain.
                    FiltraElencoAutoXCliente(DbInteger(txtIDAnagrafica.Text))
                    ' NuovoVeicolo runs after the refresh, so the form ends ready for a new entry.
                    NuovoVeicolo()

                Case DialogResult.No
            End Select

        Catch ex As Exception
            MessageBox.Show(
                "Errore durante l'eliminazione del veicolo." & vbCrLf & "Dettaglio errore: " & ex.Message,
                "Errore scheda veicolo",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        End Try
    End Sub

#End Region

#Region "CLICK SULLA DATAGRID"

    ''' <summary>
    ''' Clears every search filter and reloads the list. The client filter box is cleared only when
    ''' FrmAnagrafiche is not open, so a list opened from the client register stays limited to that
    ''' client.
    ''' </summary>
    Private Sub lblMostraTutto_Click(sender As Object, e As EventArgs) Handles lblMostraTutto.Click
        txtCercaXTarga.Text = Nothing
        txtCercaXTelaio.Text = Nothing
        txtFiltraxModello.Text = Nothing
        txtFiltraPerConducente.Text = Nothing
        cmbFiltraPerMarca.Text = Nothing
        txtFiltraCodMotore.Text = Nothing
        If Not VerificaFormAperto("FrmAnagrafiche") Then
            txtAnagraficaXFiltroScheda.Text = Nothing
        End If
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Loads the clicked vehicle: it reads the vehicle and client IDs from the current row and
    ''' shows the owner's name. It then fills the record, interventions, documents, deadlines and
    ''' invoice details, in that order.
    ''' </summary>
    Private Sub dgElencoVeicoli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoVeicoli.CellClick
        Try
            Dim intRow As Integer
            Dim strTarga As String
            Dim intIDAuto, intColIDCliente As Integer

            ' A grid with no rows leaves the form unchanged.
            If dgElencoVeicoli.Rows.Count = 0 Then Exit Sub

            ' The row comes from CurrentRow, not from e.RowIndex. A click on a header therefore
            ' still acts on the selected row.
            intRow = dgElencoVeicoli.CurrentRow.Index
            ' The column indexes are resolved by name through FnumCol, so reordering the grid
            ' columns does not break the reads.
            intIDAuto = FnumCol(dgElencoVeicoli, "col_IDVeicoloCliente")
            intColIDCliente = FnumCol(dgElencoVeicoli, "col_IDCliente")
            ' An empty cell makes the Integer conversion throw. The empty handler below then ends
            ' the click with nothing loaded.
            intIDVeicoloCliente = CType(dgElencoVeicoli.Item(intIDAuto, intRow).Value, Integer)
            intIDCliente = CType(dgElencoVeicoli.Item(intColIDCliente, intRow).Value, Integer)
            strTarga = dgElencoVeicoli.Item("col_Targa", intRow).Value.ToString()
            txtIDVeicolo.Text = intIDVeicoloCliente

            Dim strDescrNominativo As String
            ' The owner's display name is read from ANAGRAFICA using the client ID taken from the
            ' row.
            strDescrNominativo = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica =" & intIDCliente)
            strDescrNominativo = Trim(strDescrNominativo)
            txtIDAnagrafica.Text = intIDCliente
            txtNomInModifica.Text = Trim(strDescrNominativo)
            ' registra is also reset inside FiltraVeicoloCliente, but only when a row is found.
            ' Setting it here covers the case where no row comes back.
            registra = False

            ' The vehicle record must load first. It rewrites txtIDAnagrafica from the record, and
            ' FiltraIntervento checks that box before loading anything.
            FiltraVeicoloCliente(intIDVeicoloCliente)
            ' Only the plate is passed alongside the vehicle ID. Chassis and model stay Nothing.
            FiltraIntervento(intIDCliente, intIDVeicoloCliente, strTarga, Nothing, Nothing)
            FiltraElencoDocPerAuto(intIDCliente, intIDVeicoloCliente)
            FiltraDgScadenzeAuto(intIDVeicoloCliente)
            ' The deadlines are bound and colored before the invoice details load.
            FiltraDettagliFatture()

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
