' Drives the document editor's helper windows end to end, the way a user reaches them. Each fact
' builds a document through the shared steps: open it, pick the test customer, add a line, save.
' It answers the helper window that opens through a QuandoSiApre callback, then reads back what
' the program wrote to the database or handed to a report viewer. The constructor seeds every row
' the facts rely on and stores their IDs in read-only fields. Pulisci runs before that seeding and
' again on Dispose, after every open form and the owner form have been disposed.
Imports System.Windows.Forms

''' <summary>
''' The document editors' helper windows: prints and summaries of the document archive,
''' the new-document chooser, expenses, instalment update on save, the line-change dialogs, the
''' e-invoice extra line data and the supplier credit-note offset. Each opens from its caller as
''' the program opens it. Customer, supplier, article and documents are this class's own
''' ('TEST STR ...') and are removed at the end.
''' </summary>
Public Class DocumentiStrumentiTests
    Implements IDisposable

    Private Const CLIENTE As String = "TEST STR CLIENTE"
    Private Const FORNITORE As String = "TEST STR FORNITORE"
    Private Const CODART As String = "TSTRART1"
    Private Const CODART2 As String = "TSTRART2"
    Private Const PAGAMENTO As String = "TEST STR 30"
    ''' <summary>
    ''' Filter on the documents' stored name. Both the test customer and the test supplier begin
    ''' with 'TEST STR', so documents of either match. Pulisci uses it inside its subqueries and
    ''' Documenti uses it to list this class's documents.
    ''' </summary>
    Private Const MIEI As String = "RagSociale_Nominativo LIKE 'TEST STR%'"
    ''' <summary>
    ''' Filled only in the constructor, each from a MAX(ID) lookup by the name just inserted. The
    ''' facts compare them with the IDs the program stored on document lines.
    ''' </summary>
    Private ReadOnly idCli, idForn, idArt, idMag, idCdc As Integer
    ''' <summary>
    ''' Owner form handed to every AperturaForm call. Dispose disposes it after the forms still open
    ''' and before the database cleanup.
    ''' </summary>
    Private ReadOnly _principale As New Form With {.Name = "TestPrincipale"}

    Public Sub New()
        Banco.Prepara()
        ' Every seeded row carries IDAzienda = 1, so the program's current company and user must
        ' be set to match before any window opens.
        ObveVik.VariabiliGlobali.intIDAziendaCorrente = 1
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        ' Cleans up before seeding, so rows left by an interrupted earlier run do not add to what
        ' the facts count. For example, the list report must show par_TotRecord=1.
        Pulisci()
        Banco.Esegui("INSERT INTO TabModalitaPagamento (descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, nGiorniAdd, opzGiorniAdd) VALUES ('" & PAGAMENTO & "', 0, 'Banca', 0, 'Bonifico', 0, 0, 0)")
        ' The single instalment row finds its payment method by description and MAX ID, which is
        ' the method inserted just above because Pulisci already removed older ones with that
        ' description.
        Banco.Esegui("INSERT INTO TabRatePagamenti (nGiorniScad, IDModPagamento, PagFineMese) VALUES (30, (SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'), 0)")
        Banco.Esegui("INSERT INTO TabMagazzini (Magazzino, IDAzienda) VALUES ('TEST STR MAGAZZINO', 1)")
        ' MAX picks the warehouse just inserted. The warehouse-change fact compares the line's
        ' IDMagazzino with this value.
        idMag = CInt(Banco.Scalare("SELECT MAX(IDMagazzino) FROM TabMagazzini WHERE Magazzino = 'TEST STR MAGAZZINO'"))
        Banco.Esegui("INSERT INTO TabRifCodici (Oggetto, Codice, Descrizione) VALUES ('CentriCosto', 'TSTR', 'TEST STR CENTRO')")
        ' The cost centre is a TabRifCodici row of object 'CentriCosto'. Its ID is what the
        ' cost-centre dialog must store in IDCentroDicosto.
        idCdc = CInt(Banco.Scalare("SELECT MAX(ID) FROM TabRifCodici WHERE Descrizione = 'TEST STR CENTRO'"))
        ' Type 1 makes NuovoNominativo set bitCliente; type 2, on the next line, sets bitFornitore
        ' instead.
        idCli = NuovoNominativo(CLIENTE, 1, "07731905261")
        idForn = NuovoNominativo(FORNITORE, 2, "07731905262")
        Banco.Esegui("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, IDMagazzinoAssociato, IDcategorie, QtàMinima) VALUES (1, '" & CODART & "', 'Articolo prova strumenti', 'PZ', 1, 22, 1, 1, 1, 0)")
        idArt = CInt(Banco.Scalare("SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "'"))
        ' The second article keeps no ID field, so its price row and stock load below find it
        ' again by a subquery on its code. The reference-supplier dialog is tried on a line of
        ' this article.
        Banco.Esegui("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, IDMagazzinoAssociato, IDcategorie, QtàMinima) VALUES (1, '" & CODART2 & "', 'Articolo prova fornitore', 'PZ', 1, 22, 0, 1, 1, 0)")
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo) VALUES ((SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & CODART2 & "'), 1, 4, 4.88, 1, 22, '" & CODART2 & "')")
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDDocumento, IDArticolo, CodiceArticolo, IDMagazzino, Caricato, Scaricato, IDTipologiaArticolo, IDAzienda, DataOperazione, Causale) VALUES (0, (SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & CODART2 & "'), '" & CODART2 & "', 1, 5, 0, 0, 1, GETDATE(), 'TEST STR CARICO')")
        ' Price list 1 at 10 and price list 2 at 8: when the line is switched to "Listino 2",
        ' PrezzoUnitario must become 8.
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo) VALUES (" & idArt & ", 1, 10, 12.2, 1, 22, '" & CODART & "')")
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo) VALUES (" & idArt & ", 2, 8, 9.76, 1, 22, '" & CODART & "')")
        ' Stock for the first article is loaded per warehouse: 20 pieces in warehouse 1 and, on
        ' the next line, 7 in the test warehouse. After picking the test warehouse, the line's
        ' Giacenza must read 7, not 27.
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDDocumento, IDArticolo, CodiceArticolo, IDMagazzino, Caricato, Scaricato, IDTipologiaArticolo, IDAzienda, DataOperazione, Causale) VALUES (0, " & idArt & ", '" & CODART & "', 1, 20, 0, 1, 1, GETDATE(), 'TEST STR CARICO')")
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDDocumento, IDArticolo, CodiceArticolo, IDMagazzino, Caricato, Scaricato, IDTipologiaArticolo, IDAzienda, DataOperazione, Causale) VALUES (0, " & idArt & ", '" & CODART & "', " & idMag & ", 7, 0, 1, 1, GETDATE(), 'TEST STR CARICO')")
    End Sub

    ''' <summary>
    ''' Inserts one address-book row with the given VAT and fiscal code and the test payment method,
    ''' and returns its ID by MAX on the name. Tipo 1 flags a customer, tipo 2 a supplier, and any
    ''' other value flags neither.
    ''' </summary>
    Private Shared Function NuovoNominativo(nome As String, tipo As Integer, piva As String) As Integer
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Nazione, Piva, CodiceFiscale, Listino, IDModPagamento, SelezionataIVA, Sconto, Sconto1, Sconto2, Sconto3, IDcategoriaCliente, IvaSospesa, bitCliente, bitFornitore, bitDisabilita, Provvigione, Fido) " &
                     "VALUES (1, " & tipo & ", 1, '" & nome & "', '" & nome & "', 'Via Prova 2', 'Roma', '00100', 'RM', 'Italia', '" & piva & "', '" & piva & "', 1, (SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'), 0, 0, 0, 0, 0, 0, 0, " & If(tipo = 1, 1, 0) & ", " & If(tipo = 2, 1, 0) & ", 0, 0, 0)")
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = '" & nome & "'"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first: disposing a form removes it from Application.OpenForms,
        ' which would change the collection while it is being walked.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        _principale.Dispose()
        Pulisci()
    End Sub

    ''' <summary>
    ''' Deletion order matters. Payments, e-invoice line data, lines and movements find their rows
    ''' through a subquery on TabDocumenti, so they must run before the TabDocumenti rows go, or the
    ''' subquery would match nothing and they would stay. In the same way, instalments go before
    ''' their payment method.
    ''' </summary>
    Private Shared Sub Pulisci()
        Dim docs As String = "(SELECT IDDocumento FROM TabDocumenti WHERE " & MIEI & ")"
        Banco.Esegui("DELETE FROM TabPagamenti WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabAltriDatiLineeFattPA WHERE IDDocumento IN " & docs)
        ' Lines and movements are also caught by article code, so rows of these articles go even
        ' when their document does not carry a 'TEST STR' name.
        Banco.Esegui("DELETE FROM TabDocumenti_Dettaglio WHERE CodiceArticolo IN ('" & CODART & "', '" & CODART2 & "') OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE CodiceArticolo IN ('" & CODART & "', '" & CODART2 & "') OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocumenti WHERE " & MIEI)
        Banco.Esegui("DELETE FROM TabListiniPrezzi WHERE CodiceArticolo IN ('" & CODART & "', '" & CODART2 & "')")
        Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo IN ('" & CODART & "', '" & CODART2 & "')")
        Banco.Esegui("DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE 'TEST STR%'")
        ' Removes the expense that SpeseCalcolate_SalvateEAggiunteAlDocumento saves through its
        ' window.
        Banco.Esegui("DELETE FROM SpeseCalcolate WHERE Descrizione LIKE 'TEST STR%'")
        Banco.Esegui("DELETE FROM TabRifCodici WHERE Descrizione = 'TEST STR CENTRO'")
        Banco.Esegui("DELETE FROM TabMagazzini WHERE Magazzino = 'TEST STR MAGAZZINO'")
        Banco.Esegui("DELETE FROM TabRatePagamenti WHERE IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "')")
        Banco.Esegui("DELETE FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'")
    End Sub

    ' ------------------------------------------------------------------ jobs

    ''' <summary>Archive: "Stampa elenco" and "Stampa dettagli" hand the reports the filtered documents.</summary>
    <Fact>
    Public Sub ArchivioDocumenti_StampaElencoEDettagli()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' A registered DDT for 3 pieces. ArchivioDelCliente(1) then filters the archive on
            ' type 1 and the test customer, so this DDT is the only row.
            Dim id = DDTRegistrato("3")
            Dim archivio = ArchivioDelCliente(1)
            Dim numerazione = CStr(Banco.Scalare("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento = " & id)).Trim()
            Dim elenco As String = Nothing, dettagli As String = Nothing
            ' The watcher is created before the click because QuandoSiApre ignores forms already
            ' open when it is built. The report text is captured inside the callback, before the
            ' window is closed.
            Using q As New QuandoSiApre(Of ObveVik.StampaElencoDocumenti)(
                Sub(f)
                    elenco = TestoDelReport(f)
                    f.Close()
                End Sub)
                archivio.ToolStripMenuElencoFatture.PerformClick()
            End Using
            Using q As New QuandoSiApre(Of ObveVik.StampaDettagliDocumenti)(
                Sub(f)
                    dettagli = TestoDelReport(f)
                    f.Close()
                End Sub)
                archivio.ToolStripMenuStampaDettagli.PerformClick()
            End Using
            Assert.Contains(numerazione, elenco)
            Assert.Contains(CLIENTE, elenco)
            ' TestoDelReport writes each report parameter as Name=value. One record means the
            ' filter handed the report only this DDT.
            Assert.Contains("par_TotRecord=1", elenco)
            Assert.Contains(CODART, dettagli)
            Assert.Contains("Articolo prova strumenti", dettagli)
        End Using
    End Sub

    ''' <summary>Archive, "Nuovo": the type chooser opens the chosen new document.</summary>
    <Fact>
    Public Sub ArchivioDocumenti_NuovoDallaSceltaDelTipo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' Opens the archive with no document type given. The new-document chooser then decides
            ' the type.
            ObveVik.AperturaForm.ApriArchivioDoc(Principale(), 0)
            Dim archivio = Application.OpenForms.OfType(Of ObveVik.ArchivioDocumenti)().Last()
            archivio.btnNuovo.PerformClick()
            ' Lets the message queue run so that the chooser opened by Nuovo is in
            ' Application.OpenForms. Single then fails if none, or more than one, is open.
            Application.DoEvents()
            Dim scelta = Application.OpenForms.OfType(Of ObveVik.frmTipoDoc)().Single()
            ' The type button is found by its caption inside pnlTipi. Single fails if the caption
            ' matches no button or more than one.
            scelta.pnlTipi.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Fattura Immediata").PerformClick()
            Application.DoEvents()
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Single()
            Using p = ScegliNellElenco(CLIENTE)
                doc.btnClienti.PerformClick()
            End Using
            AggiungiRiga(doc, CODART, "1")
            Registra(doc)
            Dim t = Riga("SELECT TipoDocumento, CodDocumento FROM TabDocumenti WHERE IDDocumento = " & doc.txtIDDoc.Text)
            ' Type 2 with code FIMM is what the "Fattura Immediata" button must produce.
            Assert.Equal(2, CInt(t("TipoDocumento")))
            Assert.Equal("FIMM", CStr(t("CodDocumento")).Trim())
        End Using
    End Sub

    ''' <summary>Archive: the status "Incluso In: più Documenti" lists the including documents and opens one.</summary>
    <Fact>
    Public Sub ArchivioDocumenti_DocumentoInclusoInPiùDocumenti()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim ddt = DDTRegistrato("2")
            Dim fatture As New List(Of Integer)
            For i = 1 To 2
                ' Each invoice line is then tied to the DDT through SQL (IDDocIncluso,
                ' IDTipoDocIncluso = 1), which gives two invoices that both include the same DDT.
                Dim fattura = Compila(2, "FIMM", "1")
                Registra(fattura)
                fattura.Close()
                fatture.Add(Documenti(2).Last())
                Banco.Esegui("UPDATE TabDocumenti_Dettaglio SET IDDocIncluso = " & ddt & ", IDTipoDocIncluso = 1 WHERE IDDocumento = " & fatture.Last())
            Next
            ' The DDT's state is written directly. IDDocGenerato points at the last invoice, which
            ' is why the archive is opened with ancheInclusi True, which ticks opzVisDocGenerati.
            Banco.Esegui("UPDATE TabDocumenti SET StatoDocumento = 'Incluso In: più Documenti', IDDocGenerato = " & fatture.Last() & ", IDTipoDocGenerato = 2 WHERE IDDocumento = " & ddt)
            Dim archivio = ArchivioDelCliente(1, True)
            Dim elenco As List(Of Integer) = Nothing
            Using q As New QuandoSiApre(Of ObveVik.RiepilogoDocInclusi)(
                Sub(f)
                    ' Reads the listed IDs before acting, then selects row 0 and presses Apri. The
                    ' assertions below expect the invoices in creation order, with the first one
                    ' opened.
                    elenco = f.dgElenco.Rows.Cast(Of DataGridViewRow).Select(Function(x) CInt(x.Cells("IDDocumento").Value)).ToList()
                    f.dgElenco.CurrentCell = f.dgElenco.Rows(0).Cells("Numero")
                    f.btnApri.PerformClick()
                End Sub)
                ' The summary window opens on a double click of the "Incluso In" state cell of the
                ' archive row.
                DoppioClic(archivio.dgElenco.Rows(0).Cells("StatoDocumento"))
            End Using
            Assert.Equal(fatture, elenco)
            Dim aperto = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
            Assert.Equal(CStr(fatture(0)), aperto.txtIDDoc.Text)
        End Using
    End Sub

    ''' <summary>Document, "Spese": an expense saved in the list and ticked becomes the document's expense.</summary>
    <Fact>
    Public Sub SpeseCalcolate_SalvateEAggiunteAlDocumento()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "3")
            Using q As New QuandoSiApre(Of ObveVik.Form_SpeseCalcolate)(
                Sub(f)
                    ' A new expense is added to the grid's DataTable, as typing a new row would,
                    ' and then saved. The row is searched again after saving, because it is then
                    ' read from the grid.
                    Dim dt = CType(f.dgElenco.DataSource, DataTable)
                    Dim nuova = dt.NewRow()
                    nuova("Descrizione") = "TEST STR TRASPORTO"
                    nuova("Importo") = 5D
                    dt.Rows.Add(nuova)
                    f.btnSalva.PerformClick()
                    Dim riga = f.dgElenco.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells("Descrizione").Value) = "TEST STR TRASPORTO")
                    ' Ticking Scegli chooses which saved expenses btnAggiungiInDoc moves into the
                    ' document.
                    riga.Cells("Scegli").Value = True
                    f.btnAggiungiInDoc.PerformClick()
                End Sub)
                doc.btnSpeseC.PerformClick()
            End Using
            Assert.Equal(5D, CDec(Banco.Scalare("SELECT Importo FROM SpeseCalcolate WHERE Descrizione = 'TEST STR TRASPORTO'")))
            Assert.Equal("TEST STR TRASPORTO", doc.txtSpesa.Text)
            Registra(doc)
            ' 3 pieces at the list-1 price of 10 make 30; adding the 5 expense gives 35, so the
            ' expense enters the taxable total.
            Assert.Equal(35D, CDec(Banco.Scalare("SELECT TotaleImponibile FROM TabDocumenti WHERE IDDocumento = " & doc.txtIDDoc.Text)))
        End Using
    End Sub

    ''' <summary>Saving an invoice with a new date asks about the instalments; "ricalcola" moves them.</summary>
    <Fact>
    Public Sub MsgAggRate_NuovaDataRicalcolaLeRate()
        ' The default answer here is No, unlike the other facts.
        Using r As New RispostaAiMessaggi(DialogResult.No)
            Dim doc = Compila(2, "FIMM", "1")
            Registra(doc)
            Dim id = CInt(doc.txtIDDoc.Text)
            ' Moves the date 3 days back, or 3 forward within the first five days of January, so
            ' it always stays in the current year. For example, 4 January becomes 7 January.
            Dim nuovaData = Date.Today.AddDays(If(Date.Today.DayOfYear > 5, -3, 3))
            doc.DataDoc.Value = nuovaData
            Dim chiesto = False
            ' The instalment question must open on the second save. The flag proves that it did,
            ' and btnAggRateSalva chooses to recalculate and save.
            Using q As New QuandoSiApre(Of ObveVik.frmMsgAggRate)(
                Sub(f)
                    chiesto = True
                    f.btnAggRateSalva.PerformClick()
                End Sub)
                Registra(doc)
            End Using
            Assert.True(chiesto)
            ' With the payment method's single instalment, the last due date must be the new date
            ' plus one month.
            Assert.Equal(nuovaData.AddMonths(1), CDate(Banco.Scalare("SELECT MAX(DataScadenzaRata) FROM TabPagamenti WHERE IDDocumento = " & id)).Date)
        End Using
    End Sub

    ''' <summary>
    ''' The line-change dialogs (double click on a line's cell): warehouse, price list, VAT, cost
    ''' centre, reference supplier and the manual service line, saved with the document.
    ''' </summary>
    <Fact>
    Public Sub DialoghiDiRiga_CambianoLaRigaDelDocumento()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' A DDT (type 1, no code) with one line of 2 pieces. Every dialog below acts on row 0,
            ' except the supplier one.
            Dim doc = Compila(1, Nothing, "2")
            Scegli(Of ObveVik.frmModMagazzini)(doc, 0, "Magazzino", "Magazzino", "TEST STR MAGAZZINO")
            ' Giacenza now shows only the stock loaded in the test warehouse (7), not the 20 in
            ' warehouse 1.
            Assert.Equal(7D, CDec(doc.dgDettagli.Rows(0).Cells("Giacenza").Value))
            Scegli(Of ObveVik.frmModListini)(doc, 0, "ModListino", "Descrizione", "Listino 2")
            Scegli(Of ObveVik.frmModAliquote)(doc, 0, "AliquotaIVA", "Descrizione", "Iva 10%")
            Scegli(Of ObveVik.frmModCntCosto)(doc, 0, "CentroDiCosto", "Descrizione", "TEST STR CENTRO")
            ' A second line, of the article with tipology 0, at row 1: the reference-supplier
            ' dialog is opened on this line.
            AggiungiRiga(doc, CODART2, "1")
            Scegli(Of ObveVik.frmModFornRif)(doc, 1, "NomeFornitoreRif", "Fornitore", FORNITORE)
            ' The manual line becomes row 2. Its service dialog then opens from a double click on
            ' col_ModArticolo.
            Using m As New QuandoSiApre(Of ObveVik.InsArticoliManuale)(
                Sub(f)
                    f.txtDescrizione.Text = "Servizio prova"
                    f.txtQta.Text = "1"
                    f.txtPrezzo.Text = "20"
                    f.btnInserisci.PerformClick()
                    f.Close()
                End Sub)
                doc.btnInsManuale.PerformClick()
            End Using
            Using s As New QuandoSiApre(Of ObveVik.frmModServizi)(
                Sub(f)
                    f.txtDescrizione.Text = "Servizio cambiato"
                    f.txtImporto.Text = "25"
                    ' Both the text box and valImporto are set before confirming.
                    f.valImporto = 25D
                    f.btnConferma.PerformClick()
                End Sub)
                DoppioClic(doc.dgDettagli.Rows(2).Cells("col_ModArticolo"))
            End Using
            Registra(doc)
            ' Ordered by IDRiga, so the row indexes match the grid rows used above: 0 is the
            ' article line, 1 the supplier line, 2 the service line.
            Dim righe = Tabella("SELECT Descrizione, IDMagazzino, Listino, PrezzoUnitario, IDCodiceIva, IDCentroDicosto, IdFornitoreRiferimento FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & doc.txtIDDoc.Text & " ORDER BY IDRiga").Rows
            Assert.Equal(idMag, CInt(righe(0)("IDMagazzino")))
            Assert.Equal(2, CInt(righe(0)("Listino")))
            Assert.Equal(8D, CDec(righe(0)("PrezzoUnitario")))
            Assert.Equal(2, CInt(righe(0)("IDCodiceIva")))
            Assert.Equal(idCdc, CInt(righe(0)("IDCentroDicosto")))
            Assert.Equal(idForn, CInt(righe(1)("IdFornitoreRiferimento")))
            Assert.Equal("Servizio cambiato", CStr(righe(2)("Descrizione")).Trim())
            Assert.Equal(25D, CDec(righe(2)("PrezzoUnitario")))
        End Using
    End Sub

    ''' <summary>E-invoice line data: "Codice articolo" of a saved line is stored for the XML.</summary>
    <Fact>
    Public Sub AltriCampiFattPA_CodiceArticoloDellaRiga()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "1")
            Registra(doc)
            ' The current cell picks the saved line that NodoCodArt acts on.
            doc.dgDettagli.CurrentCell = doc.dgDettagli.Rows(0).Cells("Descrizione")
            Using q As New QuandoSiApre(Of ObveVik.frmAddCampi)(
                Sub(f)
                    ' Rows.Add fills the table's columns in order: code type, then code value.
                    CType(f.dgElenco.DataSource, DataTable).Rows.Add("EAN", "8001234567890")
                    f.btnSalva.PerformClick()
                End Sub)
                doc.NodoCodArt.PerformClick()
            End Using
            Dim t = Riga("SELECT CodiceTipo, CodiceValore, NRiga FROM TabAltriDatiLineeFattPA WHERE TipoDettaglio = '<CodiceArticolo>' AND IDDocumento = " & doc.txtIDDoc.Text)
            Assert.Equal("EAN", CStr(t("CodiceTipo")).Trim())
            Assert.Equal("8001234567890", CStr(t("CodiceValore")).Trim())
            ' NRiga holds the line's IDRiga from the grid, not its position in the grid.
            Assert.Equal(CInt(doc.dgDettagli.Rows(0).Cells("IDRiga").Value), CInt(t("NRiga")))
        End Using
    End Sub

    ' ------------------------------------------------------------------ the user's steps

    Private Function Principale() As Form
        Return _principale
    End Function

    ''' <summary>
    ''' Lets the message queue run so the new window is listed, then takes the last Form_Documenti,
    ''' the one just opened.
    ''' </summary>
    Private Function NuovoDocumento(tipo As Integer, codice As String) As ObveVik.Form_Documenti
        ObveVik.AperturaForm.NuovoDocumentoDiVendita(Principale(), tipo, codice)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
    End Function

    Private Function Compila(tipo As Integer, codice As String, qta As String) As ObveVik.Form_Documenti
        Dim doc = NuovoDocumento(tipo, codice)
        Using p = ScegliNellElenco(CLIENTE)
            doc.btnClienti.PerformClick()
        End Using
        AggiungiRiga(doc, CODART, qta)
        Return doc
    End Function

    ''' <summary>
    ''' Documenti lists the test documents of the type ordered by ID, so Last is the DDT just saved.
    ''' </summary>
    Private Function DDTRegistrato(qta As String) As Integer
        Dim ddt = Compila(1, Nothing, qta)
        Registra(ddt)
        ddt.Close()
        Return Documenti(1).Last()
    End Function

    ''' <summary>The document archive filtered on one type and the test customer.</summary>
    Private Function ArchivioDelCliente(tipo As Integer, Optional ancheInclusi As Boolean = False) As ObveVik.ArchivioDocumenti
        ObveVik.AperturaForm.ApriArchivioDoc(Principale(), 0)
        Dim archivio = Application.OpenForms.OfType(Of ObveVik.ArchivioDocumenti)().Last()
        ' Set before the type is chosen, because choosing the type is what makes the archive
        ' reload.
        archivio.opzVisDocGenerati.Checked = ancheInclusi
        archivio.cmbTipoDoc.SelectedValue = tipo
        ' Setting SelectedValue from code does not raise SelectionChangeCommitted, which WinForms
        ' raises only for a user's choice, so the protected handler is invoked through reflection.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(archivio.cmbTipoDoc, {EventArgs.Empty})
        Application.DoEvents()
        Using p = ScegliNellElenco(CLIENTE)
            archivio.btnClienti.PerformClick()
        End Using
        ' Waits for the archive to fill its grid, which can happen after the customer is picked.
        Attendi(Function() archivio.dgElenco.RowCount > 0)
        Return archivio
    End Function



    ''' <summary>Double-clicks a line's cell and picks, in the dialog it opens, the row whose column holds the text.</summary>
    Private Shared Sub Scegli(Of T As ObveVik.frmModSceltaRiga)(doc As ObveVik.Form_Documenti, riga As Integer, colonna As String, colonnaScelta As String, testo As String)
        Dim aperta = False
        Using q As New QuandoSiApre(Of T)(
            Sub(f)
                aperta = True
                ' Selects the first row whose trimmed text in colonnaScelta equals testo. First
                ' throws if the dialog lists no such row.
                f.dgElenco.CurrentCell = f.dgElenco.Rows.Cast(Of DataGridViewRow).First(Function(x) Convert.ToString(x.Cells(colonnaScelta).Value).Trim() = testo).Cells(colonnaScelta)
                f.btnScegli.PerformClick()
            End Sub)
            ' The dialog opens from a double click on the line's cell in the named column. The
            ' watcher answers it from its timer.
            DoppioClic(doc.dgDettagli.Rows(riga).Cells(colonna))
        End Using
        ' Fails, naming the column, when the double click opened no dialog of type T.
        Assert.True(aperta, colonna)
    End Sub





    ' ------------------------------------------------------------------ what the program wrote

    Private Shared Function Tabella(sql As String) As DataTable
        Return ObveVik.VariabiliGlobali.cl._DataTable(sql)
    End Function

    Private Shared Function Riga(sql As String) As DataRow
        ' Rows(0) throws when the query returns nothing, so an empty result fails the fact at this
        ' point.
        Return Tabella(sql).Rows(0)
    End Function

    Private Function Documenti(tipo As Integer) As List(Of Integer)
        ' IDs of this class's documents of one type (both customer and supplier names match MIEI),
        ' oldest first.
        Return ObveVik.VariabiliGlobali.cl._DataTable("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = " & tipo & " AND " & MIEI & " ORDER BY IDDocumento").Rows.Cast(Of DataRow).Select(Function(x) CInt(x(0))).ToList()
    End Function

    ''' <summary>Parameters and data-source rows the report viewer of a window was handed, as text.</summary>
    Private Shared Function TestoDelReport(finestra As Control) As String
        ' The viewer is found by the full name of its type and held as Object. Its members are
        ' then reached through late binding.
        Dim viewer As Object = Discendenti(finestra).First(Function(c) c.GetType().FullName = "Microsoft.Reporting.WinForms.ReportViewer")
        Dim sb As New Text.StringBuilder
        ' Parameters is read through reflection with non-public binding flags.
        Dim parametri = viewer.LocalReport.GetType().GetProperty("Parameters", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(viewer.LocalReport)
        ' Each value of each parameter becomes its own Name=value line, so a multi-value parameter
        ' yields several lines.
        For Each p In parametri
            For Each v In p.Values
                sb.AppendLine(p.Name & "=" & v)
            Next
        Next
        ' Only data sources whose value is a DataTable are written, one line per row with fields
        ' joined by " | ". Any other kind adds nothing.
        For Each ds In viewer.LocalReport.DataSources
            Dim valore As Object = ds.Value
            If TypeOf valore Is DataTable Then
                For Each riga As DataRow In CType(valore, DataTable).Rows
                    sb.AppendLine(String.Join(" | ", riga.ItemArray.Select(Function(x) Convert.ToString(x))))
                Next
            End If
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Yields every control below c depth first, each parent before its children. c itself is not
    ''' yielded.
    ''' </summary>
    Private Shared Iterator Function Discendenti(c As Control) As IEnumerable(Of Control)
        For Each figlio As Control In c.Controls
            Yield figlio
            For Each d In Discendenti(figlio)
                Yield d
            Next
        Next
    End Function

End Class
