' Collects the main form's menu and dashboard handlers, most of which show a wait cursor, open
' another form owned by this one (modal or not) and restore the default cursor. Document buttons
' pass a numeric document type, plus an optional invoice-kind string, to shared routines that
' start a new document. Several handlers first refuse when the target form is already open, or
' when the user lacks a privilege or an enabled module. Direct SQL Server work shrinks the current
' archive's file and copies article barcodes into BARCODE_ARTICOLI, and barcode generation retries
' until it finds an unused code. The license check reads a current-user registry flag when offline
' and a web service when online, and it closes the application when the license is cancelled or
' the running version is above the licensed one.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Imports Newtonsoft.Json

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shrinks the file named by _NomeArchivioCorrente with DBCC SHRINKFILE, target size 0 and
    ''' TRUNCATEONLY, which releases only the free space at the end of the file and moves no pages.
    ''' Any exception, from opening the connection to running the command, is shown as its message
    ''' rather than passed to the caller.
    ''' </summary>
    Public Sub _CompattaDatabase()
        Try
            Using MyConnectionDb As New SqlConnection(DB_connessione.strConnServer)
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            Dim sqlquery As String
            Dim myNomeDB As String

            MyConnectionDb.Open()

            myNomeDB = _NomeArchivioCorrente()
            ' Single quotes in the name are doubled because the name is concatenated into an
            ' N'...' literal. For example, a'b becomes N'a''b'.
            sqlquery = "DBCC SHRINKFILE (N'" & Replace(myNomeDB, "'", "''") & "' , 0, TRUNCATEONLY)"

            MyCommand = New SqlCommand(sqlquery, MyConnectionDb)
            MyReader = MyCommand.ExecuteReader()
            MyConnectionDb.Close()
            End Using
            ' The confirmation appears only after the Using block has disposed the connection, and
            ' it is skipped when an exception jumps to the Catch.
            MessageBox.Show("Compattazione eseguita!")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub ImportaDatiInEscelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaDatiInEscelToolStripMenuItem.Click
        Dim FrmImportaArticoli As New ImportaArticoli
        FrmImportaArticoli.ShowDialog()
    End Sub
    Private Sub AggiornaAliquoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaAliquoteToolStripMenuItem.Click
        Dim frm As New FormAggAliquote
        frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Fills the backup dialog's grid with one ticked row per AZIENDA record and adds every archive
    ''' name to cmbdatabase, then shows the dialog modally.
    ''' </summary>
    Private Sub MnuBackupDb_Click(sender As Object, e As EventArgs) Handles MnuBackupDb.Click
        Dim frm As New frmBackupERipristino
        Dim myDataSet As New DataSet
        Dim i As Integer
        Dim strNomeArchivio As String
        Dim strPathDB As String
        Dim strDenominazione As String
        frm.Owner = Me
        myDataSet = cl._DataSetAMDatabase("SELECT NomeArchivio,PathDB, Denominazione FROM  AZIENDA ", "AZIENDA")
        ' The index i addresses both the data table and the grid, so grid rows line up with data
        ' rows only while dgAziende starts empty. The columns seleziona, NomeArchivio, PathDB and
        ' Denominazione must exist in the grid.
        For i = 0 To myDataSet.Tables(0).Rows.Count - 1
            ' A DBNull in any of the three columns makes the conversion to String throw, and
            ' nothing in this handler catches it.
            strNomeArchivio = myDataSet.Tables(0).Rows(i)("NomeArchivio")
            strPathDB = myDataSet.Tables(0).Rows(i)("PathDB")
            strDenominazione = myDataSet.Tables(0).Rows(i)("Denominazione")
            frm.dgAziende.Rows.Add()
            frm.dgAziende.Item("seleziona", i).Value = True
            frm.dgAziende.Item("NomeArchivio", i).Value = strNomeArchivio
            frm.dgAziende.Item("PathDB", i).Value = strPathDB
            frm.dgAziende.Item("Denominazione", i).Value = strDenominazione
            frm.cmbdatabase.Items.Add(strNomeArchivio)
        Next
        frm.ShowDialog()
    End Sub

    Private Sub EsportazioneDatiPerDATEVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuEsportaPerDATEV.Click
        ' Opening is refused while a form with FrmEsportaDocXDatev's name is open, and the wait
        ' cursor lasts only until ApriFormExportDatev returns.
        If VerificaFormAperto(FrmEsportaDocXDatev.Name) Then
            MessageBox.Show("Form già aperta!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Cursor = Cursors.WaitCursor
        ApriFormExportDatev(Me, 0)
        Cursor = Cursors.Default
    End Sub
    Private Sub MnuLogAttività_Click(sender As Object, e As EventArgs) Handles MnuLogAttività.Click
        ' Same guard as the export menu: a second log window is refused while one with
        ' FrmLogAttività's name is open.
        If VerificaFormAperto(FrmLogAttività.Name) Then
            MessageBox.Show("Form già aperta!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Cursor = Cursors.WaitCursor
        ApriLogAttività(Me)
        Cursor = Cursors.Default
    End Sub


    Private Sub ApriLogAttività(frm As Form)
        Dim frmLogAttività As New FrmLogAttività
        frmLogAttività.Owner = frm
        frmLogAttività.ShowDialog()
    End Sub


    ''' <summary>
    ''' Reuses the archive selection dialog in a close-only mode: the OK button is relabelled, its
    ''' tooltip is set to the same text, and chiudiProgramma is reset to 0 before the modal show.
    ''' RiepilogoDocAperti runs after the dialog closes, whatever way it was closed.
    ''' </summary>
    Private Sub MnuGestioneMultiazienda_Click(sender As Object, e As EventArgs) Handles MnuGestioneMultiazienda.Click

        MnuGestioneMultiazienda.Enabled = True

        Dim frmSelezionaArchiviDB As New FrmSelezionaArchiviDB
        frmSelezionaArchiviDB.Owner = Me
        chiudiProgramma = 0
        frmSelezionaArchiviDB.btn_OK.Text = "Chiudi"

        frmSelezionaArchiviDB._tooltipBtntastoOK("Chiudi")
        frmSelezionaArchiviDB.ShowDialog()


        RiepilogoDocAperti()
    End Sub

    Private Sub MnuDocResoAFornitore_Click(sender As Object, e As EventArgs) Handles MnuDocResoAFornitore.Click
        Cursor = Cursors.WaitCursor
        ' Each document command passes NuovoDocumentoDiVendita a numeric type. Types 2 and 7 also
        ' take a string subtype; the three type-2 buttons differ only by FIMM, FACC or FNDA.
        NuovoDocumentoDiVendita(Me, 14, Nothing)
        Cursor = Cursors.Default
    End Sub
    Private Sub MnuTraceLottiSeriali_Click(sender As Object, e As EventArgs) Handles MnuTraceLottiSeriali.Click
        Dim frm As New Form_TraceLottiSeriali
        frm.Owner = Me
        frm.ShowDialog()
    End Sub

    Private Sub CategorieClienteFornitoriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CategorieClienteFornitoriToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        ApriCategoriaNominativo(Me)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Has no Handles clause and no body, so it runs only if it is wired up elsewhere.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Copies each ARTICOLI barcode into BARCODE_ARTICOLI with NPezzi '0' and skips any IDArticolo
    ''' and Barcode pair already present, so repeated calls add no duplicates. The INSERT is wrapped
    ''' in EXEC so that it is compiled only after the INFORMATION_SCHEMA check confirms that
    ''' ARTICOLI.Barcode exists; a missing column therefore means nothing runs, instead of an
    ''' invalid-column error. Unlike _CompattaDatabase, this method does not catch exceptions.
    ''' </summary>
    Public Sub CopiaBarcodeInTabARTICOLI_BARCODE()
        Using MyConnectionDb As New SqlConnection(DB_connessione.strConnServer)
        Dim MyCommand As SqlCommand
        Dim MyReader As SqlDataReader
        Dim sqlquery As String

        MyConnectionDb.Open()

        ' Quotes are doubled inside the EXEC string, so ''0'' reaches the inner statement as '0'.
        sqlquery = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'Barcode') " _
                & " EXEC('INSERT INTO [BARCODE_ARTICOLI] " _
                & " ([IDArticolo],[Barcode],[NPezzi]) " _
                & " (SELECT [ARTICOLI].IDArticolo,[ARTICOLI].Barcode, ''0'' " _
                & " FROM [ARTICOLI] WHERE NOT EXISTS (SELECT * FROM [BARCODE_ARTICOLI] B " _
                & " WHERE B.IDArticolo = [ARTICOLI].IDArticolo AND B.Barcode = [ARTICOLI].Barcode))') "

        MyCommand = New SqlCommand(sqlquery, MyConnectionDb)
        MyReader = MyCommand.ExecuteReader()
        MyConnectionDb.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Inserts one barcode row with NPezzi 0 through named parameters. It makes no existence check
    ''' of its own, so it will store a code that is already present.
    ''' </summary>
    Public Sub Sql_InsEan13InTabBarcodeArticoli(intIDArticolo As Integer, strBarcode As String)
        Dim strSQL As String

        strSQL = "INSERT INTO BARCODE_ARTICOLI ([IDArticolo], [Barcode],[NPezzi]) " _
                    & "VALUES (@IDArticolo, @Barcode, @NPezzi) "
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(strSQL, cn)

            With cmd
                .Parameters.AddWithValue("@IDArticolo", intIDArticolo)
                .Parameters.AddWithValue("@Barcode", strBarcode)
                .Parameters.AddWithValue("@NPezzi", 0)
            End With

            cn.Open()
            Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
            System.Console.WriteLine("RowsAffected: {0}", rowsAffected)
            cn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Asks GeneraBarcode_PerArticoli for an EAN 13 code built from intIDRiga. While
    ''' SQL_verEsistenzaBarcode reports that code as stored, it increments the seed and tries again,
    ''' and the loop ends only when an unused code appears. For example, if seeds 10 and 11 give
    ''' stored codes, the trimmed code from seed 12 is returned. The parameter is ByVal, so the
    ''' caller's value is not changed.
    ''' </summary>
    Public Function AutoGeneraBarcodeEan13_PerInsert(intIDRiga As Integer) As String
        Dim strBarcode As String
        Dim strSQL As String
        Dim intUltimoID As Integer
        Dim _BarcodeArt As String
        _BarcodeArt = "EAN 13"

        'è nuovo Articolo quindi genero il Barcode EAN13
        strSQL = "SELECT MAX(ID) AS UltimoID FROM BARCODE_ARTICOLI "
        intUltimoID = cl._sqlScalar_int(strSQL, Nothing) + 1
        strBarcode = GeneraBarcode_PerArticoli(intIDRiga, _BarcodeArt)

        Do While SQL_verEsistenzaBarcode(strBarcode, Nothing)
            intIDRiga = intIDRiga + 1
            strBarcode = GeneraBarcode_PerArticoli(intIDRiga, _BarcodeArt)
        Loop

        Return Trim(strBarcode)
    End Function

    ''' <summary>
    ''' Runs the same seed-and-retry search as AutoGeneraBarcodeEan13_PerInsert, step for step. The
    ''' two functions differ only in name.
    ''' </summary>
    Public Function AutoGeneraBarcodeEan13_PerUpdate(intIDRiga As Integer) As String
        Dim strBarcode As String
        Dim strSQL As String
        Dim intUltimoID As Integer
        Dim _BarcodeArt As String
        _BarcodeArt = "EAN 13"

        'è nuovo Articolo quindi genero il Barcode EAN13
        strSQL = "SELECT MAX(ID) AS UltimoID FROM BARCODE_ARTICOLI "
        intUltimoID = cl._sqlScalar_int(strSQL, Nothing) + 1
        strBarcode = GeneraBarcode_PerArticoli(intIDRiga, _BarcodeArt)

        Do While SQL_verEsistenzaBarcode(strBarcode, Nothing)
            intIDRiga = intIDRiga + 1
            strBarcode = GeneraBarcode_PerArticoli(intIDRiga, _BarcodeArt)
        Loop

        Return Trim(strBarcode)
    End Function

    ''' <summary>
    ''' Has no Handles clause. For every BARCODE_ARTICOLI row whose barcode ARTICOLI also holds, it
    ''' deletes that barcode from the side table, then reports completion.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Dim myDataSet As New DataSet
        Dim strBarcode As String
        Dim stresito As String

        Cursor = Cursors.WaitCursor

        myDataSet = cl._DataSet("SELECT  * FROM BARCODE_ARTICOLI", "BARCODE_ARTICOLI")
        For i = 0 To myDataSet.Tables(0).Rows.Count - 1
            strBarcode = myDataSet.Tables(0).Rows(i)("Barcode").ToString

            stresito = cl.sqlScalar_str("SELECT Barcode FROM ARTICOLI WHERE Barcode ='" & Replace(strBarcode, "'", "''") & "'")


            If strBarcode = stresito Then
                ' The DELETE matches on Barcode alone, so it removes every row with that value for
                ' any article, not only the current row.
                cl._sql_comando("DELETE FROM BARCODE_ARTICOLI WHERE Barcode ='" & Replace(strBarcode, "'", "''") & "'")
            End If


        Next

        Cursor = Cursors.Default

        MessageBox.Show("Procedura completata")


    End Sub

    Private Sub btnArticoli_Click(sender As Object, e As EventArgs) Handles btnArticoli.Click
        Cursor = Cursors.WaitCursor
        NuovoArticoloInAnagrafica(Me)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The planning form opens maximised and modal, so the main form waits until it is closed.
    ''' </summary>
    Private Sub btnPlanningApp_Click(sender As Object, e As EventArgs) Handles btnPlanning.Click


        Dim myform As New frmPlanning
        myform.Owner = Me
        myform.WindowState = FormWindowState.Maximized
        myform.ShowDialog()

    End Sub

    Private Sub btnImpostazioni_Click(sender As Object, e As EventArgs) Handles btnImpostazioni.Click
        Cursor = Cursors.WaitCursor
        visAzienda(Me)
        Cursor = Cursors.Default

    End Sub

    Private Sub btnDDT_Click(sender As Object, e As EventArgs) Handles btnDDT.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 1, Nothing)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnPrenventivoVendita_Click(sender As Object, e As EventArgs) Handles btnPrenventivoVendita.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 6, Nothing)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnOrdiniAcqAlFornitore_Click(sender As Object, e As EventArgs) Handles btnOrdiniAcqAlFornitore.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 4, Nothing)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnOrdiniCliente_Click(sender As Object, e As EventArgs) Handles btnOrdiniCliente.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 5, Nothing)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnVBancoDoc_Click(sender As Object, e As EventArgs) Handles btnVBancoDoc.Click
        Cursor = Cursors.WaitCursor
        ' The same routine serves both counter-sale modes, told apart only by the mode string; the
        ' touch variant is the menu at MnuVBancoModTouch.
        NuovaVenditaBanco(Me, "ModalitàDoc")
        Cursor = Cursors.Default
    End Sub

    Private Sub MnuVBancoModTouch_Click(sender As Object, e As EventArgs) Handles MnuVBancoModTouch.Click
        Cursor = Cursors.WaitCursor
        NuovaVenditaBanco(Me, "ModalitàTouch")
        Cursor = Cursors.Default
    End Sub

    Private Sub btnArchvioDoc_Click(sender As Object, e As EventArgs) Handles btnArchvioDoc.Click
        _ArchivioDoc()
    End Sub

    ''' <summary>
    ''' Public, so other code can open the document archive with the same already-open guard as the
    ''' button.
    ''' </summary>
    Public Sub _ArchivioDoc()
        If VerificaFormAperto(ArchivioDocumenti.Name) Then
            MessageBox.Show("Form già aperta!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Cursor = Cursors.WaitCursor
        ApriArchivioDoc(Me, 0)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnDDTAcqDaFornitore_Click(sender As Object, e As EventArgs) Handles btnDDTAcqDaFornitore.Click
        Cursor = Cursors.WaitCursor
        NuovoDDTDaFornitore(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnRegFattCaricoMag_Click(sender As Object, e As EventArgs) Handles btnRegFattCaricoMag.Click
        Cursor = Cursors.WaitCursor
        NuovoRegFattCarico(Me, 10)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnFattImmediata_Click(sender As Object, e As EventArgs) Handles btnFattImmediata.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 2, "FIMM")
        Cursor = Cursors.Default
    End Sub

    Private Sub btnFattAcca_Click(sender As Object, e As EventArgs) Handles btnFattAcc.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 2, "FACC")
        Cursor = Cursors.Default
    End Sub
    Private Sub btnFattProforma_Click(sender As Object, e As EventArgs) Handles btnFattProforma.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 7, "FPRO")
        Cursor = Cursors.Default

    End Sub

    Public Sub _FatturaElettronica()
        ' The electronic invoice entry is blocked while ModuloFatturaElettronica is 0; any other
        ' value lets the type selection dialog open.
        If ModuloFatturaElettronica = 0 Then
            MessageBox.Show("Modulo Fattura Elettronica non abilitato!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim frmSelTipoDocFattPA As New frmSelTipoDocFattPA
        frmSelTipoDocFattPA.Owner = Me
        frmSelTipoDocFattPA.ShowDialog()
    End Sub

    Private Sub btnFattNotaDiAddebito_Click(sender As Object, e As EventArgs) Handles btnFattNotaDiAddebito.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 2, "FNDA")
        Cursor = Cursors.Default
    End Sub

    Private Sub btnFattNotaDiAccredito_Click(sender As Object, e As EventArgs) Handles btnFattNotaDiAccredito.Click
        Cursor = Cursors.WaitCursor
        NuovoDocumentoDiVendita(Me, 12, Nothing)
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The module flag is checked first and the document-type privilege second, and the form is
    ''' built only when both pass. The type is selected before NuovoDocumento, and the
    ''' electronic-invoice flag and the numbering check follow it. Numbering is then locked by
    ''' hiding btnNumerazione and disabling cmbNr2.
    ''' </summary>
    Public Sub GeneraFatturaElettronica(ByVal intIDTipoDOc As Integer, ByVal strTipoFatt As String)
        If ModuloFatturaElettronica = 0 Then
            MessageBox.Show("Modulo non abilitato!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        If Not VerificaPrivilegiAperturaDocVendita(intIDTipoDOc) Then
            Return
        End If
        Dim frm As New Form_Documenti
        frm.Owner = Me
        frm.SelezionaTipoDoc(intIDTipoDOc, strTipoFatt)
        frm.btnCReaFatturaPA.Enabled = True
        frm.NuovoDocumento()
        frm.DocFattElettronica = 1
        frm.VerificaNumerazPerFattPA()
        frm.btnNumerazione.Visible = False
        frm.cmbNr2.Enabled = False
        ' The form is shown non-modally, so this method returns while the document is still open.
        ' Any exception from Show is discarded and gives no message.
        Try
            frm.Show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnElencoMovimenti_Click(sender As Object, e As EventArgs) Handles btnElencoMovimenti.Click
        Cursor = Cursors.WaitCursor
        visMovimenti()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnMovCaricoNonFiscale_Click(sender As Object, e As EventArgs) Handles btnMovCaricoNonFiscale.Click
        Cursor = Cursors.WaitCursor
        NuovoMovCaricoNonFiscale(Me, 15)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnCaricoArticoloNonFIscale_Click(sender As Object, e As EventArgs) Handles btnCaricoArticoloNonFIscale.Click
        visCarico(Me, 0, 0, 0, 1)
    End Sub

    Private Sub btnScaricoArticoloNonFIscale_Click(sender As Object, e As EventArgs) Handles btnScaricoArticoloNonFIscale.Click
        visSCarica(Me, 0, 0, 0, 0)
    End Sub

    Private Sub btnInventario_Click(sender As Object, e As EventArgs) Handles btnInventario.Click
        Cursor = Cursors.WaitCursor
        visInventario()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnScadPagamenti_Click(sender As Object, e As EventArgs) Handles btnScadPagamenti.Click
        Cursor = Cursors.WaitCursor
        visScadPagamenti()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnGestioneDocIncassiUscite_Click(sender As Object, e As EventArgs) Handles btnGestioneDocIncassiUscite.Click
        Cursor = Cursors.WaitCursor
        visRiepilogoDocEntrateUscite()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnElencoPagamentoAssegni_Click(sender As Object, e As EventArgs) Handles btnElencoPagamentoAssegni.Click
        Cursor = Cursors.WaitCursor
        ' Checks the same privilege code as the RIBA export below, against the connected user.
        If verificaPrivilegi(30, intIDUtenteConnesso) Then
            Dim frmSituazioneAssegni As New FrmSituazioneAssegni
            frmSituazioneAssegni.Owner = Me
            frmSituazioneAssegni.Text = My.Application.Info.Title & " - Gestione pagamenti con assegni"
            frmSituazioneAssegni.ShowDialog()
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub btnEmissioneRIBA_Click(sender As Object, e As EventArgs) Handles btnEmissioneRIBA.Click
        Cursor = Cursors.WaitCursor
        If verificaPrivilegi(30, intIDUtenteConnesso) Then
            Dim frmEsportaRIBA As New FrmEsportaRIBA
            frmEsportaRIBA.Owner = Me
            frmEsportaRIBA.ShowDialog()
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub btnPrimaNotaContabile_Click(sender As Object, e As EventArgs) Handles btnPrimaNotaContabile.Click
        visPrimaNotaContabile()
    End Sub

    Private Sub btnPrimaNotaIva_Click(sender As Object, e As EventArgs) Handles btnPrimaNotaIva.Click
        visPrimaNotaIva()
    End Sub

    Private Sub btnScadenzarioIva_Click(sender As Object, e As EventArgs) Handles btnScadenzarioIva.Click
        visScadenzarioIVA()
    End Sub

    Private Sub btnGiroconto_Click(sender As Object, e As EventArgs) Handles MnuGiroconto.Click
        visGiroconto(Me, 0, True)
    End Sub

    Private Sub btnCorrispettivi_Click(sender As Object, e As EventArgs) Handles MnuRegPrimaNotaCorrispettivi.Click
        visCorrispettivi(Me)
    End Sub

    Private Sub btnSituazionePatrimoniale_Click(sender As Object, e As EventArgs) Handles btnSituazionePatrimoniale.Click
        Cursor = Cursors.WaitCursor
        ' Attendere is shown before the modal form opens and closed after it returns, so the wait
        ' form stays up for as long as the patrimonial situation is open.
        Attendere.Show()

        Dim myform As New frmSituazionePatrimonio
        myform.Owner = Me
        myform.ShowDialog()

        Attendere.Close()
        Cursor = Cursors.Default
    End Sub

    Private Sub AggiornaCategorieToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaCategorieToolStripMenuItem.Click
        Dim frm As New FormAggCategorie
        frm.ShowDialog()
    End Sub

    Private Sub btnSkIntervento_Click(sender As Object, e As EventArgs) Handles btnSkIntervento.Click
        Cursor = Cursors.WaitCursor
        _NuovaskIntervento(Me)
        Cursor = Cursors.Default
    End Sub

    Private Sub btnSchedaVeicolo_Click(sender As Object, e As EventArgs) Handles btnSchedaVeicolo.Click
        ' Opens the vehicle sheet with both identifiers at 0, with no pre-selection passed.
        ApriSkVeicoliCliente(Me, 0, 0)
    End Sub

    Private Sub btnGestioneContratti_Click(sender As Object, e As EventArgs) Handles btnGestioneContratti.Click
        _GestioneContratti()
    End Sub

    Private Sub btnVeicoliInVendita_Click(sender As Object, e As EventArgs) Handles btnVeicoliInVendita.Click
        _VeicoliInVendita()
    End Sub

    ''' <summary>
    ''' Shown non-modally with no already-open guard, so each call opens another contract window;
    ''' the same holds for _VeicoliInVendita.
    ''' </summary>
    Public Sub _GestioneContratti()
        Dim myform As New ContrattiCompravendita
        myform.Owner = Me
        myform.Show()
    End Sub

    Public Sub _VeicoliInVendita()
        Dim myform As New ElencoVeicoliInVendita
        myform.Owner = Me
        myform.Show()
    End Sub

    ''' <summary>
    ''' A manual check runs only with an internet connection. Afterwards TimerAggiornamenti is
    ''' stopped, so the periodic check does not repeat while the timer stays stopped.
    ''' </summary>
    Private Sub MnuAggiornamentiDisponibili_Click(sender As Object, e As EventArgs) Handles MnuAggiornamentiDisponibili.Click
        If Not ConnessioneInternet() Then
            System.Windows.Forms.MessageBox.Show("Connessione a Internet assente." & vbCrLf,
                                               "Attenzione",
                                               System.Windows.Forms.MessageBoxButtons.OK,
                                               System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
        VerificaAggiornamenti()
        TimerAggiornamenti.Stop()
    End Sub

    ''' <summary>
    ''' When offline, the decision comes only from the IDLic value under a current-user registry
    ''' key. A missing value is created as 0, and a value of 1 resets the activation data, warns the
    ''' user and exits. When online, the web service is asked for the cancellation flag, the client
    ''' and that client's update right. Any exception, including a web-service timeout or a failed
    ''' conversion, is discarded, and the application keeps running.
    ''' </summary>
    Public Sub VerificaLicenzaAnnullata()
        Try
            Dim strKeyRegistro As String = "SOFTWARE\sysCodeLicWin"

            If Not ConnessioneInternet() Then

                'Lavoro sulla chiave di Registro   HKEY_CURRENT_USER\SOFTWARE\sysCodeLicWin

                If My.Computer.Registry.CurrentUser.OpenSubKey(strKeyRegistro, True) Is Nothing Then
                    My.Computer.Registry.CurrentUser.CreateSubKey(strKeyRegistro)
                End If

                Dim MyKey As Microsoft.Win32.RegistryKey
                MyKey = My.Computer.Registry.CurrentUser.OpenSubKey(strKeyRegistro, True)
                If MyKey.GetValue("IDLic") Is Nothing Then
                    MyKey.SetValue("IDLic", 0)
                Else
                    ' The value is read back through a string; any value other than 1 leaves the
                    ' program running.
                    Dim intIDLicenzaAnnullata As Integer = Convert.ToInt32(CStr(MyKey.GetValue("IDLic")))
                    If intIDLicenzaAnnullata = 1 Then
                        ' The lockout sequence closes the waiting form, clears the activation code
                        ' and the unlock node with empty strings, shows the message and exits; the
                        ' online branches below repeat it.
                        VerificaECHiudiFormAttesa()
                        _InsCodAttivDemo("")
                        _AggiornaNodoCodiceSblocco("")

                        MessageBox.Show("Licenza non più attiva o annullata." & vbCrLf &
                              "Contattare il supporto tecnico per informzioni",
                              "Attenzione",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Information)
                        Application.Exit()
                    End If
                End If
                Exit Sub
            End If
            'Imposto il time-out a 7 secondi
            myServiceWeb.Timeout = 7000
            Dim strCodAttivazLicenza As String = _LeggiCodAttivazLicenza()

            'Verifico se la durata dell'ultima attivazione è ancora attiva.
            Dim sqlquery As String
            Dim intIDCliente As Integer
            Dim intDirittoAdAggiornamento As Integer
            Dim dblLicenzaAnnullata As String

            sqlquery = "SELECT CodMacchinaAnnullato FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & Replace(strCodAttivazLicenza, "'", "''") & "'"

            ' The integer result is held in a String and compared with 1 further down through VB's
            ' implicit conversion.
            dblLicenzaAnnullata = myServiceWeb.SqlScalar_int(sqlquery)     'verifica se la licenza è stata disattivata

            intIDCliente = myServiceWeb.SqlScalar_int("SELECT IDCliente FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & Replace(strCodAttivazLicenza, "'", "''") & "'")

            ' This exit comes before the cancellation test. When the client ID comes back 0,
            ' nothing more is checked, even if the cancellation flag read above was 1.
            If intIDCliente = 0 Then Exit Sub

            intDirittoAdAggiornamento = myServiceWeb.SqlScalar_int("SELECT DirittoAdAggiornamento FROM TabClientiSoftware WHERE IDCliente = '" & intIDCliente & "'")

            If dblLicenzaAnnullata = 1 Then    'Se la licenza è annullata entra nel ciclo
                VerificaECHiudiFormAttesa()
                ' Unlike the offline branch, this branch also calls ScriviLicInRegAnnullata before
                ' the demo reset.
                ScriviLicInRegAnnullata()
                _InsCodAttivDemo("")
                _AggiornaNodoCodiceSblocco("")

                MessageBox.Show(CStr(myServiceWeb.SqlScalar_str("SELECT MsgLicenzaAnnullata FROM `TabSoftware` WHERE `Nome` = 'ObveVik' ")),
                     "Attenzione",
                     MessageBoxButtons.OK,
                     MessageBoxIcon.Information)
                Application.Exit()
                Exit Sub
            Else

                ' Only clients without the update right are tied to their licensed version; the
                ' Else branch handles clients that have it.
                If intDirittoAdAggiornamento = 0 Then
                    ' Both versions are converted to Single and compared numerically. For example,
                    ' if the running version converts to 2.5 and the licensed one to 2.4, the
                    ' program locks and closes; equal values pass.
                    Dim nSoftWareInUso As Single = Application.ProductVersion
                    sqlquery = "SELECT NumVersione FROM `TabLicenzeAttivate` WHERE IDCliente = '" & intIDCliente & "' AND CodAttivazLicenza = '" & Replace(strCodAttivazLicenza, "'", "''") & "' AND NomeProgramma = 'ObveVik'"

                    Dim nSoftWareAggiornato As Single = CStr(myServiceWeb.SqlScalar_str(sqlquery))

                    If nSoftWareInUso > nSoftWareAggiornato Then
                        VerificaECHiudiFormAttesa()
                        ScriviLicInRegAnnullata()
                        _InsCodAttivDemo("")
                        _AggiornaNodoCodiceSblocco("")


                        MessageBox.Show(CStr(myServiceWeb.SqlScalar_str("SELECT MsgLicenzaAnnullata FROM `TabSoftware` WHERE `Nome` = 'ObveVik' ")),
                             "Attenzione",
                             MessageBoxButtons.OK,
                             MessageBoxIcon.Information)
                        Application.Exit()
                        Exit Sub
                    End If
                Else
                    'Lavoro sulla chiave di Registro   HKEY_CURRENT_USER\SOFTWARE\sysCodeLicWin

                    If My.Computer.Registry.CurrentUser.OpenSubKey(strKeyRegistro, True) Is Nothing Then
                        My.Computer.Registry.CurrentUser.CreateSubKey(strKeyRegistro)
                    End If
                    ' For a client with the update right, IDLic is reset to 0, so a later offline
                    ' start is not blocked by a flag stored earlier.
                    My.Computer.Registry.CurrentUser.OpenSubKey(strKeyRegistro, True).SetValue("IDLic", 0)
                End If

            End If
        Catch ex As Exception
        End Try


    End Sub
End Class
