' Records a transfer of stock between two warehouses. The user picks a source and a destination
' warehouse, then adds grid rows one at a time from the article panel. On confirmation, the grid
' becomes a document header, its detail rows, and one pair of stock movements for each row. The
' form works in one of two modes, held in intIDDocumento and Registra: editing a new document, or
' viewing a saved one read-only. Saving reloads the stored document through CaricaDocumento, and
' deleting returns to NuovoDocumento, so both paths end in one of those two modes. The article
' currently in the row panel is shared between search, lot lookup and add-row through two fields
' that PulisciRiga resets.
Imports System.Data.SqlClient

''' <summary>
''' Documento di spostamento merce tra magazzini (TabDocumenti, tipo 20). Ogni riga sposta una
''' quantità di un articolo (e, per gli articoli a lotti o seriali, di un lotto) dal magazzino di
''' partenza a quello di arrivo: alla registrazione diventa uno scarico dal primo e un carico nel
''' secondo, con tipologia "Spostamento Merce" e riferiti al documento e alla sua riga.
''' Con intIDDocumento diverso da 0 (e Registra False) mostra un documento registrato, che si può
''' solo eliminare; altrimenti prepara un nuovo documento.
''' </summary>
Public Class FormSpostaTraMagazzini

    ''' <summary>
    ''' Document type code used for numbering, header, detail rows, movements, lot list and
    ''' deletion. CaricaDocumento finds the warehouses only through movements tagged with this same
    ''' value.
    ''' </summary>
    Const TIPO_DOC_SPOSTAMENTO As Integer = 20
    Const TIPOLOGIA_SPOSTAMENTO As String = "Spostamento Merce"

    ''' <summary>
    ''' The caller sets these before showing the form: a nonzero ID with Registra False opens that
    ''' saved document, and anything else starts a new one. Afterwards Registra is True while
    ''' editing and False once the document is stored or loaded.
    ''' </summary>
    Public intIDDocumento As Integer
    Public Registra As Boolean

    ''' <summary>
    ''' Article chosen in the row panel. Zero means none, which blocks adding a row and opening the
    ''' lot list.
    ''' </summary>
    Dim intIDArtSelezionato As Integer
    Dim intIDTipologiaArtSel As Integer

    Private Sub FormSpostaTraMagazzini_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        PopolaCmbMagazzini(cmbMagazzinoDa)
        PopolaCmbMagazzini(cmbMagazzinoA)
        ' Selection is cleared after filling the combos, so both warehouses must be chosen
        ' explicitly before btnRegistra accepts the document.
        cmbMagazzinoDa.SelectedIndex = -1
        cmbMagazzinoA.SelectedIndex = -1

        If intIDDocumento <> 0 AndAlso Registra = False Then
            CaricaDocumento(intIDDocumento)
        Else
            NuovoDocumento()
        End If
    End Sub

#Region "Nuovo documento e righe"

    Sub NuovoDocumento()
        intIDDocumento = 0
        Registra = True
        dgDettagli.Rows.Clear()
        dteDataDoc.Value = Date.Today
        ' The number shown here is only a preview. RegistraDocumento asks for a fresh number at
        ' save time from the year of the document date, so the stored number can differ if the
        ' date changes or another transfer is saved first.
        txtNumDoc.Text = SQL_NuovoNumeroDoc(dteDataDoc.Value.Year, Nothing, TIPO_DOC_SPOSTAMENTO)
        txtNote.Text = Nothing
        PulisciRiga()
        AbilitaModifica(True)
        ContaRighe()
    End Sub

    Sub AbilitaModifica(ByVal bitModifica As Boolean)
        grpRiga.Enabled = bitModifica
        dteDataDoc.Enabled = bitModifica
        cmbMagazzinoDa.Enabled = bitModifica
        cmbMagazzinoA.Enabled = bitModifica
        txtNote.ReadOnly = Not bitModifica
        btnRegistra.Enabled = bitModifica
        btnRimuoviRiga.Enabled = bitModifica
        ' Delete is enabled exactly when editing is disabled, so a document is either editable or
        ' deletable, never both.
        btnElimina.Enabled = Not bitModifica
    End Sub

    Sub PulisciRiga()
        intIDArtSelezionato = 0
        intIDTipologiaArtSel = 0
        txtCercaArticolo.Text = Nothing
        lblArticolo.Text = Nothing
        txtSerialeLotto.Text = Nothing
        txtDataScadenza.Text = Nothing
        txtGiacenzaOrigine.Text = Nothing
        txtQta.Text = Nothing
        txtSerialeLotto.Enabled = False
        btnElencoLotti.Enabled = False
        txtDataScadenza.Enabled = False
    End Sub

    Sub ContaRighe()
        lblNumRighe.Text = "N.voci: " & dgDettagli.RowCount
    End Sub

    Function IDMagazzinoDa() As Integer
        Return DbInteger(cmbMagazzinoDa.SelectedValue)
    End Function

    Function IDMagazzinoA() As Integer
        Return DbInteger(cmbMagazzinoA.SelectedValue)
    End Function

    Private Sub btnCercaArticolo_Click(sender As Object, e As EventArgs) Handles btnCercaArticolo.Click
        Dim intID As Integer = CercaArticolo(Me, txtCercaArticolo.Text)
        If intID = 0 Then Exit Sub
        intIDArtSelezionato = intID
        ' The article's tipologia drives the rest of the panel. Values 2 and 3 enable the
        ' lot/serial fields, and 3 also presets quantity 1, matching the add-row check that
        ' rejects more than 1 for that type.
        intIDTipologiaArtSel = cl._sqlScalar_int("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE IDArticolo = '" & intID & "'", Nothing)
        txtCercaArticolo.Text = Trim(cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intID & "'"))
        lblArticolo.Text = Trim(SQL_RicavaDescrizArt(intID))
        Dim bitLotti As Boolean = (intIDTipologiaArtSel = 2 Or intIDTipologiaArtSel = 3)
        txtSerialeLotto.Text = Nothing
        txtDataScadenza.Text = Nothing
        txtSerialeLotto.Enabled = bitLotti
        btnElencoLotti.Enabled = bitLotti
        txtDataScadenza.Enabled = bitLotti
        If intIDTipologiaArtSel = 3 Then txtQta.Text = "1"
        AggiornaDisponibile()
        If bitLotti Then txtSerialeLotto.Focus() Else txtQta.Focus()
    End Sub

    Private Sub txtCercaArticolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaArticolo.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnCercaArticolo.PerformClick()
        End If
    End Sub

    ''' <summary>Quantità dell'articolo (o del lotto) presente nel magazzino di partenza.</summary>
    Sub AggiornaDisponibile()
        If intIDArtSelezionato = 0 Then
            txtGiacenzaOrigine.Text = Nothing
            Exit Sub
        End If
        ' The lot text is passed even when empty; for other articles the field is disabled and
        ' blank. The figure is refreshed on source warehouse change, on leaving the lot field and
        ' after the lot list, because each of these changes its inputs.
        txtGiacenzaOrigine.Text = FormatNumber(GiacenzaArticolo(intIDArtSelezionato, IDMagazzinoDa(), txtSerialeLotto.Text), SQL_intNumDecQta)
    End Sub

    Private Sub cmbMagazzinoDa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMagazzinoDa.SelectedIndexChanged
        AggiornaDisponibile()
    End Sub

    Private Sub txtSerialeLotto_Leave(sender As Object, e As EventArgs) Handles txtSerialeLotto.Leave
        ' The expiry is filled only when a lot was typed and the expiry is still empty, so a date
        ' the user entered is kept. It uses the latest expiry recorded in movements for that
        ' article and lot. MAX always returns one row, which holds a null when nothing matches.
        If Len2(txtSerialeLotto.Text) <> 0 AndAlso Len2(txtDataScadenza.Text) = 0 Then
            txtDataScadenza.Text = TestoData(cl._DataSet("SELECT MAX(Scadenza) AS Scadenza FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArtSelezionato &
                                                         "' AND SerialeLotto = '" & Apici(Trim(txtSerialeLotto.Text)) & "'", "MovimentazioneArticoli").Tables(0).Rows(0).Item("Scadenza"))
        End If
        AggiornaDisponibile()
    End Sub

    Private Sub btnElencoLotti_Click(sender As Object, e As EventArgs) Handles btnElencoLotti.Click
        If intIDArtSelezionato = 0 Then Exit Sub
        visElencoSerialiLotto(Me, intIDArtSelezionato, intIDTipologiaArtSel, TIPO_DOC_SPOSTAMENTO, lblArticolo.Text)
        ' visElencoSerialiLotto receives this form. Afterwards the expiry text is passed through
        ' TestoData again and availability is recomputed for whatever lot is now in the field.
        txtDataScadenza.Text = TestoData(txtDataScadenza.Text)
        AggiornaDisponibile()
    End Sub

    Private Sub btnAggiungiRiga_Click(sender As Object, e As EventArgs) Handles btnAggiungiRiga.Click
        If intIDArtSelezionato = 0 Then
            MessageBoxAutoClose.Show("Selezionare l'articolo", "Attenzione")
            txtCercaArticolo.Focus()
            Exit Sub
        End If
        ' OrElse stops at the first failing test, so CDec only runs on numeric text. For example,
        ' "abc" stops at IsNumeric, and "0" or "-1" fail the last test.
        If Len2(txtQta.Text) = 0 OrElse Not IsNumeric(txtQta.Text) OrElse CDec(txtQta.Text) <= 0 Then
            MessageBoxAutoClose.Show("Inserire la quantità da spostare", "Attenzione")
            txtQta.Focus()
            Exit Sub
        End If
        If (intIDTipologiaArtSel = 2 Or intIDTipologiaArtSel = 3) AndAlso Len2(txtSerialeLotto.Text) = 0 Then
            MessageBoxAutoClose.Show("Indicare il lotto o il seriale", "Attenzione")
            txtSerialeLotto.Focus()
            Exit Sub
        End If
        ' For tipologia 3 a quantity of 1 passes and 2 is rejected here, even though the field was
        ' preset to 1 and can be edited.
        If intIDTipologiaArtSel = 3 AndAlso CDec(txtQta.Text) > 1 Then
            MessageBoxAutoClose.Show("Per un numero seriale la quantità non può superare 1", "Attenzione")
            Exit Sub
        End If

        ' Cell order must follow the grid's columns: ID, tipologia, code, description, lot,
        ' expiry, quantity. CaricaDocumento adds rows in the same order, and registration reads
        ' them back by column name.
        dgDettagli.Rows.Add(intIDArtSelezionato, intIDTipologiaArtSel, Trim(txtCercaArticolo.Text), lblArticolo.Text,
                            Trim(txtSerialeLotto.Text), TestoData(txtDataScadenza.Text), CDec(txtQta.Text))
        ContaRighe()
        PulisciRiga()
        txtCercaArticolo.Focus()
    End Sub

    Private Sub btnRimuoviRiga_Click(sender As Object, e As EventArgs) Handles btnRimuoviRiga.Click
        If dgDettagli.CurrentRow Is Nothing Then Exit Sub
        dgDettagli.Rows.Remove(dgDettagli.CurrentRow)
        ContaRighe()
    End Sub

#End Region

#Region "Registrazione"

    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        If IDMagazzinoDa() = 0 Or IDMagazzinoA() = 0 Then
            MessageBoxAutoClose.Show("Selezionare il magazzino di partenza e quello di arrivo", "Attenzione")
            Exit Sub
        End If
        ' The same warehouse on both sides is rejected, because each row becomes a scarico and a
        ' carico on the two chosen warehouses.
        If IDMagazzinoDa() = IDMagazzinoA() Then
            MessageBoxAutoClose.Show("Il magazzino di arrivo deve essere diverso da quello di partenza", "Attenzione")
            Exit Sub
        End If
        If dgDettagli.RowCount = 0 Then
            MessageBoxAutoClose.Show("Nessun articolo da spostare", "Attenzione")
            Exit Sub
        End If

        ' Senza il permesso di movimentare sotto scorta ogni riga deve trovare la merce nel magazzino di partenza.
        If SQL_ConsentiMovSottoscorta() = False Then
            For Each riga As DataGridViewRow In dgDettagli.Rows
                ' Each row is compared with the stock of its article and lot in the source
                ' warehouse. For example, a row of 5 with 3 available stops the save before
                ' anything is written.
                Dim decDisp As Decimal = GiacenzaArticolo(DbInteger(riga.Cells("colIDArticolo").Value), IDMagazzinoDa(), SafeText(riga.Cells("colSerialeLotto").Value))
                If DbDecimal(riga.Cells("colQuantita").Value) > decDisp Then
                    MessageBox.Show("Quantità non disponibile nel magazzino " & cmbMagazzinoDa.Text & ":" & vbCrLf &
                                    SafeText(riga.Cells("colDescrizione").Value) & " " & SafeText(riga.Cells("colSerialeLotto").Value) & vbCrLf &
                                    "disponibile " & FormatNumber(decDisp, SQL_intNumDecQta), "Spostamento merce", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next
        End If

        If MessageBox.Show("Spostare " & dgDettagli.RowCount & " articoli da " & cmbMagazzinoDa.Text & " a " & cmbMagazzinoA.Text & "?",
                           "Spostamento merce", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' Finally restores the cursor even if RegistraDocumento throws. The exception then
        ' propagates, so the success message and the reload are skipped.
        Cursor = Cursors.WaitCursor
        Try
            RegistraDocumento()
        Finally
            Cursor = Cursors.Default
        End Try

        MessageBoxAutoClose.Show("Documento registrato", "Spostamento merce")
        ' Reloading from the database switches the form to read-only mode and shows what was
        ' actually stored.
        CaricaDocumento(intIDDocumento)
    End Sub

    ''' <summary>
    ''' Scrive testata e righe del documento, poi per ogni riga lo scarico dal magazzino di
    ''' partenza e il carico in quello di arrivo.
    ''' </summary>
    Sub RegistraDocumento()
        Dim dteData As Date = dteDataDoc.Value.Date
        Dim intAnno As Integer = dteData.Year
        Dim intNumDoc As Integer = SQL_NuovoNumeroDoc(intAnno, Nothing, TIPO_DOC_SPOSTAMENTO)
        Dim strDescrDoc As String = DSFiltraDescrDocumento(TIPO_DOC_SPOSTAMENTO)
        Dim strIDCassa As String = _IdentificativoCASSA()
        Dim strMagDa As String = Trim(cmbMagazzinoDa.Text)
        Dim strMagA As String = Trim(cmbMagazzinoA.Text)

        ' IDAnagrafica, TipoContatto, totals, Esportato and Pagato are written as fixed zeros in
        ' the SQL below. The name field carries the text "Da <origin> a <destination>", and the
        ' description combines the document type description, number and date.
        Dim testata As New Dictionary(Of String, Object) From {
            {"@IDAzienda", intIDAziendaCorrente}, {"@TipoDocumento", TIPO_DOC_SPOSTAMENTO}, {"@CodDocumento", "SPM"},
            {"@RagSociale_Nominativo", "Da " & strMagDa & " a " & strMagA}, {"@NumeroDocumento", intNumDoc},
            {"@Numerazione", intNumDoc & "/" & intAnno}, {"@AnnoDocumento", intAnno}, {"@DataDocumento", dteData},
            {"@NoteGeneriche", Trim(txtNote.Text)}, {"@IDUtente", intIDUtenteConnesso}, {"@DescrizioneDoc", strDescrDoc & " N. " & intNumDoc & " del " & dteData.ToString("dd/MM/yyyy")},
            {"@IDCassa", strIDCassa}, {"@Ora", Date.Now.ToString("HH:mm")}}
        cl._ExecuteNonQueryParam("INSERT INTO TabDocumenti ([IDAzienda], [TipoDocumento], [CodDocumento], [IDAnagrafica], [TipoContatto], [RagSociale_Nominativo], " &
                                 "[NumeroDocumento], [Numerazione], [AnnoDocumento], [DataDocumento], [NoteGeneriche], [IDUtente], [DescrizioneDoc], [StatoDocumento], " &
                                 "[TotaleImponibile], [TotaleIVA], [TotaleIvato], [NettoAPagare], [IDCassa], [Ora], [Esportato], [Pagato]) " &
                                 "VALUES (@IDAzienda, @TipoDocumento, @CodDocumento, 0, 0, @RagSociale_Nominativo, @NumeroDocumento, @Numerazione, @AnnoDocumento, " &
                                 "@DataDocumento, @NoteGeneriche, @IDUtente, @DescrizioneDoc, '', 0, 0, 0, 0, @IDCassa, @Ora, 0, 0)", testata)

        ' The new header ID is read back as the highest ID for this type and company, right after
        ' the insert. Every detail row and movement below is tied to it.
        intIDDocumento = cl._sqlScalar_int("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE TipoDocumento = '" & TIPO_DOC_SPOSTAMENTO & "' AND IDAzienda = '" & intIDAziendaCorrente & "'", Nothing)
        ' Registra is set to False right after the header insert, before the rows are written.
        Registra = False

        For Each riga As DataGridViewRow In dgDettagli.Rows
            Dim intIDArt As Integer = DbInteger(riga.Cells("colIDArticolo").Value)
            Dim decQta As Decimal = DbDecimal(riga.Cells("colQuantita").Value)
            Dim strLotto As String = Trim(SafeText(riga.Cells("colSerialeLotto").Value))
            Dim dteScadenza As Date? = DataDaTesto(SafeText(riga.Cells("colScadenza").Value))
            Dim dteProduzione As Date? = Nothing
            ' A production date is looked up only for rows with a lot, taking the latest one
            ' recorded for that article and lot. Otherwise it stays Nothing and DbDateOrNull turns
            ' it into a database null.
            If Len2(strLotto) <> 0 Then
                dteProduzione = DataDaTesto(TestoData(cl._DataSet("SELECT MAX(DataProduzioneLotto) AS D FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArt &
                                                                  "' AND SerialeLotto = '" & Apici(strLotto) & "'", "MovimentazioneArticoli").Tables(0).Rows(0).Item("D")))
            End If

            ' The article master row supplies code, description, unit, category and tipologia, and
            ' its CostoMedio is stored as PrezzoAcquisto.
            Dim dr As DataRow = SQL_DSArticoli("AND IDArticolo = '" & intIDArt & "' ").Tables(0).Rows(0)
            Dim dettaglio As New Dictionary(Of String, Object) From {
                {"@IDDocumento", intIDDocumento}, {"@TipoDocumento", TIPO_DOC_SPOSTAMENTO}, {"@NumeroDocumento", intNumDoc}, {"@AnnoDocumento", intAnno},
                {"@IDarticolo", intIDArt}, {"@CodiceArticolo", SafeText(dr("CodiceArticolo"))}, {"@Descrizione", SafeText(dr("Descrizione"))},
                {"@UnitaMisura", SafeText(dr("UM"))}, {"@IDcategorie", DbInteger(dr("IDcategorie"))}, {"@Quantita", decQta},
                {"@IDMagazzino", IDMagazzinoDa()}, {"@IDTipologiaArticolo", DbInteger(dr("IDTipologiaArticolo"))},
                {"@SerialeLotto", If(Len2(strLotto) = 0, CObj(DBNull.Value), strLotto)}, {"@Scadenza", DbDateOrNull(dteScadenza)},
                {"@DataProduzioneLotto", DbDateOrNull(dteProduzione)}, {"@PrezzoAcquisto", DbDecimal(dr("CostoMedio"))}}
            ' @TipoDocumento fills both IDTipoDocumento and TipoDocumento. The row is stored
            ' against the source warehouse, with PrezzoUnitario 0 and both Scarica and Carica set
            ' to 1.
            cl._ExecuteNonQueryParam("INSERT INTO TabDocumenti_Dettaglio ([IDDocumento], [IDTipoDocumento], [TipoDocumento], [NumeroDocumento], [AnnoDocumento], " &
                                     "[IDarticolo], [CodiceArticolo], [Descrizione], [UnitàMisura], [IDcategorie], [Quantità], [IDMagazzino], [IDTipologiaArticolo], " &
                                     "[SerialeLotto], [Scadenza], [DataProduzioneLotto], [PrezzoAcquisto], [PrezzoUnitario], [Scarica], [Carica]) " &
                                     "VALUES (@IDDocumento, @TipoDocumento, @TipoDocumento, @NumeroDocumento, @AnnoDocumento, @IDarticolo, @CodiceArticolo, @Descrizione, " &
                                     "@UnitaMisura, @IDcategorie, @Quantita, @IDMagazzino, @IDTipologiaArticolo, @SerialeLotto, @Scadenza, @DataProduzioneLotto, " &
                                     "@PrezzoAcquisto, 0, 1, 1)", dettaglio)
            ' The row ID is read back as the highest for this document, and both movements below
            ' reference it.
            Dim intIDRiga As Integer = cl._sqlScalar_int("SELECT MAX(IDRiga) FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDocumento & "'", Nothing)

            ' Each row yields two movements with the same date, quantity, lot, expiry, production
            ' date, document, row and notes. They differ only in warehouse, direction and a
            ' description naming the other warehouse. The quantity is converted to Single for
            ' RegistraMovimentoArticolo.
            RegistraMovimentoArticolo(dteData, intIDArt, IDMagazzinoDa(), CSng(decQta), "SCARICO", "Spostamento verso " & strMagA, TIPOLOGIA_SPOSTAMENTO,
                                      strLotto, dteScadenza, dteProduzione, intIDDocumento, TIPO_DOC_SPOSTAMENTO, intIDRiga, Trim(txtNote.Text))
            RegistraMovimentoArticolo(dteData, intIDArt, IDMagazzinoA(), CSng(decQta), "CARICO", "Spostamento da " & strMagDa, TIPOLOGIA_SPOSTAMENTO,
                                      strLotto, dteScadenza, dteProduzione, intIDDocumento, TIPO_DOC_SPOSTAMENTO, intIDRiga, Trim(txtNote.Text))
        Next

        ' One creation log entry is written for the whole document after all rows and movements.
        Dim objlog As New GestLogAttività
        With objlog
            .IDUtente = intIDUtenteConnesso
            .Cassa = strIDCassa
            .FormInteressata = strDescrDoc
            .Data = Date.Now
            .IDDocumento = intIDDocumento
            .IDTipoDoc = TIPO_DOC_SPOSTAMENTO
            .OperazioneEseguita = GestLogAttività.Operazione.Creazione.ToString
            .RegistraLog()
        End With
    End Sub

#End Region

#Region "Documento registrato"

    ''' <summary>Mostra il documento registrato: testata, righe e i due magazzini dei suoi movimenti.</summary>
    Sub CaricaDocumento(ByVal intIDDoc As Integer)
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'", "TabDocumenti")
        ' An unknown ID shows a message and falls back to an empty new document instead of a
        ' read-only view.
        If ds.Tables(0).Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Documento non trovato", "Attenzione")
            NuovoDocumento()
            Exit Sub
        End If
        intIDDocumento = intIDDoc
        Registra = False
        With ds.Tables(0).Rows(0)
            txtNumDoc.Text = SafeText(.Item("NumeroDocumento"))
            If Not IsDBNull(.Item("DataDocumento")) Then dteDataDoc.Value = CDate(.Item("DataDocumento"))
            txtNote.Text = SafeText(.Item("NoteGeneriche"))
        End With

        ' The warehouses are recovered from the movements, not from the header. Registration uses
        ' a single source and destination for every row, so the highest warehouse ID among SCARICO
        ' and CARICO movements gives each one.
        Dim intMagDa As Integer = cl._sqlScalar_int("SELECT MAX(IDMagazzino) FROM MovimentazioneArticoli WHERE IDDocumento = '" & intIDDoc & "' AND IDTipoDoc = '" & TIPO_DOC_SPOSTAMENTO & "' AND TipoMovimento = 'SCARICO'", Nothing)
        Dim intMagA As Integer = cl._sqlScalar_int("SELECT MAX(IDMagazzino) FROM MovimentazioneArticoli WHERE IDDocumento = '" & intIDDoc & "' AND IDTipoDoc = '" & TIPO_DOC_SPOSTAMENTO & "' AND TipoMovimento = 'CARICO'", Nothing)
        cmbMagazzinoDa.SelectedValue = intMagDa
        cmbMagazzinoA.SelectedValue = intMagA

        dgDettagli.Rows.Clear()
        ' Rows come back in IDRiga order, which is the order they were inserted from the grid.
        Dim dsRighe As DataSet = cl._DataSet("SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' ORDER BY IDRiga", "TabDocumenti_Dettaglio")
        For Each r As DataRow In dsRighe.Tables(0).Rows
            dgDettagli.Rows.Add(DbInteger(r("IDarticolo")), DbInteger(r("IDTipologiaArticolo")), SafeText(r("CodiceArticolo")), SafeText(r("Descrizione")),
                                SafeText(r("SerialeLotto")), TestoData(r("Scadenza")), DbDecimal(r("Quantità")))
        Next
        PulisciRiga()
        ' Clearing the row panel and disabling editing leaves only delete and close usable for the
        ' loaded document.
        AbilitaModifica(False)
        ContaRighe()
        ' The window title is built from the number and date just loaded, so it reflects the
        ' stored values.
        Text = My.Application.Info.Title & " - Spostamento Merce N. " & txtNumDoc.Text & " del " & dteDataDoc.Value.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>Elimina il documento con le sue righe e i suoi movimenti (SQL_ProcEliminazioneDocumento).</summary>
    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' Guards against deleting when no document is loaded. The button is only enabled in
        ' read-only mode anyway.
        If intIDDocumento = 0 Then Exit Sub
        If MessageBox.Show("Eliminare il documento di spostamento N. " & txtNumDoc.Text & " e i suoi movimenti di magazzino?", "Elimina documento",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        ' The ID and type are passed to SQL_ProcEliminazioneDocumento, then the form starts a
        ' fresh document so the deleted one is no longer shown.
        SQL_ProcEliminazioneDocumento(intIDDocumento, TIPO_DOC_SPOSTAMENTO)
        NuovoDocumento()
    End Sub

#End Region

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
