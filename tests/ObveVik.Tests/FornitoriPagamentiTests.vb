' Drives the purchasing, payment and due-date windows of the program from start to finish against
' its database. Each test builds its own supplier, customer, article, Ri.Ba. payment mode and
' lookup rows through Banco, then opens windows the way the main window does. It fills their
' controls, presses their buttons and finally checks the rows left in TabDocumenti, TabPagamenti,
' MovimentazioneArticoli and the related tables. Windows that a step opens are handled inside the
' handler given to a QuandoSiApre, which works only while its Using block is alive, and
' RispostaAiMessaggi exposes in Messaggi what the user was told. The constructor sets company and
' user 1, clears leftovers and inserts the class's own VAT code, warehouse and category, whose ids
' every later insert uses. Dispose clears again, so every row a test creates must be reachable by
' Pulisci through the fixed test names.
Imports System.Windows.Forms

''' <summary>
''' Supplier documents; due dates, balances, cheques, Ri.Ba., due-dates desk; instalments and
''' payments on a document; scan without a scanner; attachments.
''' </summary>
Public Class FornitoriPagamentiTests
    Implements IDisposable

    ''' <summary>
    ''' Pulisci finds every row these tests write only through these fixed names, so each must stay
    ''' unique to this class; renaming one leaves rows written under the old name in the database.
    ''' </summary>
    Private Const FORNITORE As String = "TEST FP FORNITORE"
    Private Const CLIENTE As String = "TEST FP CLIENTE"
    Private Const CODART As String = "TFPART1"
    Private Const MODPAG As String = "TEST FP RIBA"
    Private Const BANCA As String = "TEST FP BANCA AZIENDA"
    ''' <summary>
    ''' The attachment is created under this name in the temp folder and searched for by the same
    ''' name in TabFileAllegati, both in the test and in Pulisci.
    ''' </summary>
    Private Const ALLEGATO As String = "test_fp_bolla.pdf"

    ''' <summary>
    ''' Lookup rows owned by this class, inserted in the constructor; their ids go into the
    ''' supplier, customer and article rows so that no shared VAT code, warehouse or category is
    ''' relied on.
    ''' </summary>
    Private Const IVA As String = "TEST FP IVA 22%"
    Private Const MAGAZZINO As String = "TEST FP MAGAZZINO"
    Private Const CATEGORIA As String = "TEST FP CATEGORIA"

    ''' <summary>The tests' own VAT code, warehouse and category (the shared lookup tables may be changed by others).</summary>
    Private ReadOnly idIva, idMag, idCat As Integer

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this setup and Dispose run around every single
    ''' test.
    ''' </summary>
    Public Sub New()
        Banco.Prepara()
        ' Company and user 1 match the IDAzienda = 1 written by every insert in this class.
        ObveVik.VariabiliGlobali.intIDAziendaCorrente = 1
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        ' Clearing first removes rows that an earlier run left behind if it stopped before
        ' Dispose, so the MAX(...) lookups below and the counts in the tests see only this run's
        ' rows.
        Pulisci()
        Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione, predefinita, CodIvaImport, Natura) VALUES ('T22', 22, '" & IVA & "', 0, 'T22', '')")
        ' MAX picks the newest row with the test description; after Pulisci there is only the one
        ' just inserted.
        idIva = CInt(Banco.Scalare("SELECT MAX(IDCodiceIva) FROM TabellaCodiciIva WHERE Descrizione = '" & IVA & "'"))
        Banco.Esegui("INSERT INTO TabMagazzini (Magazzino, IDAzienda) VALUES ('" & MAGAZZINO & "', 1)")
        idMag = CInt(Banco.Scalare("SELECT MAX(IDMagazzino) FROM TabMagazzini WHERE Magazzino = '" & MAGAZZINO & "'"))
        Banco.Esegui("INSERT INTO CATEGORIE (categoria, IDAzienda) VALUES ('" & CATEGORIA & "', 1)")
        idCat = CInt(Banco.Scalare("SELECT MAX(IDcategorie) FROM CATEGORIE WHERE categoria = '" & CATEGORIA & "'"))
    End Sub

    ''' <summary>
    ''' Runs after every test, passed or failed, and leaves the database without the test rows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Pulisci()
    End Sub

    ' ------------------------------------------------------------------ supplier DDT

    <Fact>
    Public Sub DDTFornitore_CaricaMagazzinoEAggiornaPrezzoCostoMedioListino_NonAccettaLaStessaBolla()
        ' Two instalments, at 30 and 60 days, through the Ri.Ba. mode that NuovoFornitore creates.
        Dim idForn = NuovoFornitore(30, 60)
        Dim idArt = NuovoArticolo()
        ' A starting stock of 2 at price 10. After the delivery note loads 4 at 12.50, the stock
        ' is 6 and the expected average cost is (10 + 12.50) / 2 = 11.25, the plain mean of the
        ' two prices and not the quantity-weighted (2×10 + 4×12.50) / 6 ≈ 11.67.
        Carica(idArt, 2, 10)
        Dim doc As ObveVik.Form_DDTFornitori
        ' DialogResult.Yes answers every question the window asks while the block is open,
        ' including those raised when registering.
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
            ' The window is taken from Application.OpenForms, where the newest window of that type
            ' comes last.
            doc = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            RigaDDT(doc, idForn, idArt, "F-77", "4")
            ' Registering opens the list-update window; pressing its update button is what moves
            ' list 1 to 25, which is 12.50 with the article's 100% markup.
            Using l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.btnAggiorna.PerformClick())
                doc.btnRegistra.PerformClick()
            End Using
            ' Lets pending window messages run before the database is read.
            Application.DoEvents()
        End Using
        ' TipoDocumento 11 is the supplier delivery-note type written by this window, and NumDDT
        ' is the supplier's own note number.
        Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 11 AND IDAnagrafica = " & idForn & " AND NumDDT = 'F-77'"))
        Assert.Equal(6D, Giacenza(idArt))
        ' 12.50 is the net price typed by ScriviPrezzo and written back because opzAggPrzForn is
        ' checked in RigaDDT.
        Assert.Equal(12.5D, ValoreArticolo(idArt, "PrezzoFornitore"))
        ' the average of the loading prices, 10 and 12.50
        Assert.Equal(11.25D, ValoreArticolo(idArt, "CostoMedio"))
        ' list 1 follows the supplier price with a 100% markup
        Assert.Equal(25D, CDec(Banco.Scalare("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = 1 AND IDArticolo = " & idArt)))

        ' the same supplier note again is refused, with a notice
        Using m As New MessaggiBrevi, l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.Close())
            ' btnNuovo starts a fresh document in the same window, so the second note carries the
            ' same supplier and the same number F-77.
            doc.btnNuovo.PerformClick()
            RigaDDT(doc, idForn, idArt, "F-77", "1")
            doc.btnRegistra.PerformClick()
            Application.DoEvents()
            ' The refusal comes as a self-closing notice, which MessaggiBrevi records before
            ' closing it.
            Assert.Contains(m.Testi, Function(t) t.Contains("già risulta registrata"))
            ' There is still one note for the supplier and the stock is still 6, so the refused
            ' note wrote nothing.
            Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 11 AND IDAnagrafica = " & idForn))
            Assert.Equal(6D, Giacenza(idArt))
            ' As the next test shows, a window that still has rows can refuse to close, so the
            ' grid is emptied before Close.
            doc.dgDettagli.Rows.Clear()
            doc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DDTFornitore_ChiusoConSiSenzaFornitore_RestaAperto()
        ' Yes is the answer to the question asked on Close; the supplier notice that follows is a
        ' self-closing one, recorded by MessaggiBrevi.
        Using r As New RispostaAiMessaggi(DialogResult.Yes), m As New MessaggiBrevi
            ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            Application.DoEvents()
            doc.txtNumDDT.Text = "F-80"
            ' A number and an empty row, but no supplier chosen, make the document look unsaved on
            ' Close.
            doc.dgDettagli.Rows.Add()
            doc.Close()
            Application.DoEvents()
            Assert.Contains("Selezionare un Fornitore dall'Archivio!", m.Testi)
            ' The window is still alive, so the missing supplier stopped the close.
            Assert.False(doc.IsDisposed)
            doc.dgDettagli.Rows.Clear()
            doc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DDTFornitore_EtichetteDiUnArticoloSenzaBarcode_SoloLAvviso()
        ' The test article is created without a barcode, which is the case the label print meets.
        Dim idForn = NuovoFornitore(30, 60)
        Dim idArt = NuovoArticolo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            RigaDDT(doc, idForn, idArt, "F-81", "1")
            Using l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.Close())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            ' a discount with decimals goes to every row as typed
            doc.TabControl2.SelectedTab = doc.TabPage2
            Application.DoEvents()
            doc.cmbSelSconto.Text = "Sconto 1"
            ' The program reads decimals with a comma, so "12,5" is twelve and a half.
            doc.txtInsScInRighe.Text = "12,5"
            doc.btnSelSconto.PerformClick()
            Assert.Equal(12.5D, CDec(doc.dgDettagli.Rows(0).Cells("Sconto1").Value))
            ' Earlier messages are dropped so that only what the label print says is compared.
            r.Messaggi.Clear()
            ' The labels button opens a menu, and its "print for labels" item is then clicked
            ' directly.
            doc.btnEtichette.PerformClick()
            doc.MnuStampPerEtichette.PerformClick()
            Application.DoEvents()
            ' only the self-closing "no barcode" notice (which has no caption), no error box
            Assert.Equal({""}, r.Messaggi)
            doc.dgDettagli.Rows.Clear()
            doc.Close()
        End Using
    End Sub

    ' ------------------------------------------------------------------ invoice with stock load

    <Fact>
    Public Sub FatturaCaricoMagazzino_CaricaERateInUscitaSommanoAlTotale()
        ' Three instalments, at 30, 60 and 90 days.
        Dim idForn = NuovoFornitore(30, 60, 90)
        Dim idArt = NuovoArticolo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' 10 is the document type, the same TipoDocumento that is queried once the invoice is
            ' registered.
            ObveVik.AperturaForm.NuovoRegFattCarico(New Form, 10)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Application.DoEvents()
            ' Loads the supplier into the window as if it had been picked from the archive.
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "FA-12"
            doc.txtDescrArticolo.Text = "Articolo prova fornitori"
            ' Puts the test article into the quick-entry fields by its id.
            doc.txtInserimentorapido(idArt)
            doc.txtQta.Text = "4"
            ' With this option checked, registering writes the line's net price, 12.50, into the
            ' article's PrezzoFornitore.
            doc.opzAggPrzForn.Checked = True
            ' 4 pieces at 12.50 net give 50, and with 22% VAT that is 61.00, the total that the
            ' instalments must add up to.
            ScriviPrezzo(doc.opzInsPrzIvato, doc.txtPrezzo, doc.txtPrezzoIvato)
            doc.btnAggiungiAlDoc.PerformClick()
            Using l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.btnAggiorna.PerformClick())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            doc.Close()
        End Using
        Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = 10 AND IDAnagrafica = " & idForn))
        Assert.Equal(4D, Giacenza(idArt))
        Assert.Equal(12.5D, ValoreArticolo(idArt, "PrezzoFornitore"))
        ' 61.00 in three instalments: the last one takes the rounding
        Dim rate = Tabella("SELECT ImportoRata, DataScadenzaRata, Uscita FROM TabPagamenti WHERE IDDocumento = " & idDoc & " ORDER BY DataScadenzaRata")
        ' 61 / 3 = 20.333…, so the first two instalments are 20.33 and the third is 61 − 40.66 =
        ' 20.34.
        Assert.Equal({20.33D, 20.33D, 20.34D}, rate.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("ImportoRata"))).ToArray())
        Assert.Equal(61D, CDec(Banco.Scalare("SELECT TotaleIvato FROM TabDocumenti WHERE IDDocumento = " & idDoc)))
        ' The third instalment, at 90 days, is expected three calendar months from today.
        Assert.Equal(Date.Today.AddMonths(3), CDate(rate.Rows(2)("DataScadenzaRata")))
        ' Every instalment of a supplier invoice is an outgoing payment.
        Assert.All(rate.Rows.Cast(Of DataRow), Sub(x) Assert.True(CBool(x("Uscita"))))
    End Sub

    <Fact>
    Public Sub FatturaCaricoMagazzino_AccontoRestaQuandoLaRigaCambia()
        ' Two instalments, at 30 and 60 days, so with the deposit the document ends with three
        ' payment rows.
        Dim idForn = NuovoFornitore(30, 60)
        Dim idArt = NuovoArticolo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.NuovoRegFattCarico(New Form, 10)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "FA-13"
            ' The same article is added twice, 4 pieces and then 1, each at 15.25 gross: 5 × 15.25
            ' = 76.25 in total.
            For Each qta In {"4", "1"}
                ' The deposit step leaves the window on the due-dates tab, so the details tab is
                ' selected again before each line is added.
                doc.TabControl1.SelectedTab = doc.TabDettagliDocumento
                Application.DoEvents()
                doc.txtDescrArticolo.Text = "Articolo prova fornitori"
                doc.txtInserimentorapido(idArt)
                doc.txtQta.Text = qta
                ScriviPrezzo(doc.opzInsPrzIvato, doc.txtPrezzo, doc.txtPrezzoIvato)
                doc.btnAggiungiAlDoc.PerformClick()
                ' The second line is the last step, so the deposit is taken only once, after the
                ' first line.
                If qta = "1" Then Exit For
                ' a deposit of 20 paid on the first line; the second one adds to the same row
                doc.TabControl1.SelectedTab = doc.TabPageScadenzePag
                Application.DoEvents()
                ' The payment window opened by btnAcconto gets 20 as a paid amount and is
                ' confirmed.
                Using q As New QuandoSiApre(Of ObveVik.Form_Pagamento)(Sub(f)
                                                                          f.txtImportoRataPagato.Text = "20"
                                                                          f.opzRataSaldata.Checked = True
                                                                          f.btnConfermaPagato.PerformClick()
                                                                      End Sub)
                    doc.btnAcconto.PerformClick()
                End Using
            Next
            ' Closing the list-update window without pressing update leaves the price lists as
            ' they are.
            Using l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.Close())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            doc.Close()
        End Using
        Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = 10 AND IDAnagrafica = " & idForn))
        ' 76.25 is the total of both lines, so the second line was counted although the deposit
        ' had already been taken.
        Assert.Equal(76.25D, CDec(Banco.Scalare("SELECT TotaleIvato FROM TabDocumenti WHERE IDDocumento = " & idDoc)))
        Dim rate = Tabella("SELECT ImportoRata, Acconto FROM TabPagamenti WHERE IDDocumento = " & idDoc & " ORDER BY DataScadenzaRata")
        ' Only the first row, the 20 deposit, keeps the deposit flag; the other two are the 30-
        ' and 60-day instalments.
        Assert.Equal({True, False, False}, rate.Rows.Cast(Of DataRow).Select(Function(x) CBool(x("Acconto"))).ToArray())
        Assert.Equal(20D, CDec(rate.Rows(0)("ImportoRata")))
        ' The instalments after the deposit share the remaining 56.25, so all rows add up to the
        ' document total.
        Assert.Equal(76.25D, rate.Rows.Cast(Of DataRow).Sum(Function(x) CDec(x("ImportoRata"))))
    End Sub

    ''' <summary>An invoiced quantity fills the lines of the included order for that article one after the other.</summary>
    <Fact>
    Public Sub FatturaCaricoMagazzino_OrdineConDueRigheDelloStessoArticolo()
        ' A single 30-day instalment; only the order and stock figures matter here.
        Dim idForn = NuovoFornitore(30)
        Dim idArt = NuovoArticolo()
        ' TipoDocumento 4 is a supplier order, written straight into the table with no number and
        ' no lines yet.
        Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, IDAnagrafica, DataDocumento, AnnoDocumento, DescrizioneDoc) VALUES (1, 4, " & idForn & ", " & Giorno(0) & ", " & Date.Today.Year & ", 'Ordine prova righe')")
        Dim idOrd = CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE IDAnagrafica = " & idForn))
        For Each qta In {5, 10}
            ' Two lines of the same article, 5 and 10 pieces, with nothing delivered yet, so
            ' QtaDaConsegnare equals the quantity.
            Banco.Esegui("INSERT INTO TabDocumenti_Dettaglio (IDDocumento, IDTipoDocumento, IDArticolo, CodiceArticolo, Quantità, QtaConsegnata, QtaDaConsegnare) VALUES (" & idOrd & ", 4, " & idArt & ", '" & CODART & "', " & qta & ", 0, " & qta & ")")
        Next
        ' No is the answer to any question the window asks on opening or closing, so nothing is
        ' saved.
        Using r As New RispostaAiMessaggi(DialogResult.No)
            ObveVik.AperturaForm.NuovoRegFattCarico(New Form, 10)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Application.DoEvents()
            ' 8 invoiced pieces fill the first line to 5 and put the other 3 on the second: 5/0
            ' and 3/7.
            doc.AggiornaDettagliQtaInDocInclusi(idOrd, idArt, 8)
            doc.Close()
        End Using
        ' Lists each order line as delivered/to-deliver, in insertion order by IDRiga, with "0.##"
        ' turning 5.00 into 5.
        Dim righe = Function() Tabella("SELECT QtaConsegnata, QtaDaConsegnare FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & idOrd & " ORDER BY IDRiga").Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0)).ToString("0.##") & "/" & CDec(x(1)).ToString("0.##")).ToArray()
        Assert.Equal({"5/0", "3/7"}, righe())
        ' a supplier delivery note of 4 more goes to the line that still has room, as well
        Using r As New RispostaAiMessaggi(DialogResult.No)
            ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
            Dim ddt = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            Application.DoEvents()
            ' The first line is already full, so all 4 go to the second: 3 + 4 = 7 delivered, and
            ' 10 − 7 = 3 still to deliver.
            ddt.AggiornaDettagliQtaInDocInclusi(idOrd, idArt, 4)
            ddt.Close()
        End Using
        Assert.Equal({"5/0", "7/3"}, righe())
    End Sub

    <Fact>
    Public Sub FatturaCaricoMagazzino_FornitoreSenzaTipologiaEDocumentoSenzaNote()
        Dim idForn = NuovoFornitore(30)
        ' A supplier without a tipologia must still load its data, including the address checked
        ' below.
        Banco.Esegui("UPDATE ANAGRAFICA SET IDTipologia = NULL WHERE IDAnagrafica = " & idForn)
        Dim idArt = NuovoArticolo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.NuovoRegFattCarico(New Form, 10)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            Assert.Equal("Via Fornitori 2", doc.txtIndirizzo_D.Text)
            doc.txtNumFatt.Text = "FA-14"
            doc.txtDescrArticolo.Text = "Articolo prova fornitori"
            doc.txtInserimentorapido(idArt)
            doc.txtQta.Text = "2"
            ScriviPrezzo(doc.opzInsPrzIvato, doc.txtPrezzo, doc.txtPrezzoIvato)
            doc.btnAggiungiAlDoc.PerformClick()
            Using l As New QuandoSiApre(Of ObveVik.frmProcessListini)(Sub(f) f.Close())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            doc.Close()
        End Using
        Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = 10 AND IDAnagrafica = " & idForn))
        ' a document written by another program, without notes, user or extra charge
        Banco.Esegui("UPDATE TabDocumenti SET NoteGeneriche = NULL, NotePieDiPagina = NULL, IDUtente = NULL, IDSpesaDoc = NULL, DescrizioneSpesa = NULL, PrezzoSpesa = NULL, AliqIVASpesa = NULL, Sconto = NULL, Acconto = NULL WHERE IDDocumento = " & idDoc)
        Using r As New RispostaAiMessaggi(DialogResult.No)
            ' Reopens the saved invoice by id instead of starting a new one.
            ObveVik.AperturaForm.ApriRegFattCarico(New Form, idDoc, 10)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Application.DoEvents()
            ' The single registered line comes back, and empty notes show as an empty box.
            Assert.Equal(1, doc.dgDettagli.RowCount)
            Assert.Equal("", doc.txtNoteGeneriche.Text)
            Assert.Equal("Via Fornitori 2", doc.txtIndirizzo_D.Text)
            doc.Close()
        End Using
    End Sub

    ' ------------------------------------------------------------------ order and return

    <Fact>
    Public Sub OrdineAlFornitore_RegistratoSenzaMuovereIlMagazzino()
        ' Stock 10 before the order; since an order does not move stock, it must still be 10
        ' afterwards.
        Dim idForn = NuovoFornitore(30, 60)
        Dim idArt = NuovoArticolo()
        Carica(idArt, 10, 10)
        DocumentoAcquisto(4, idArt)
        Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = 4 AND IDAnagrafica = " & idForn))
        ' The order line holds the 3 pieces that DocumentoAcquisto enters.
        Assert.Equal(3D, CDec(Banco.Scalare("SELECT Quantità FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & idDoc & " AND IDArticolo = " & idArt)))
        Assert.Equal(10D, Giacenza(idArt))
    End Sub

    <Fact>
    Public Sub ResoAFornitore_ScaricaIlMagazzino()
        Dim idForn = NuovoFornitore(30, 60)
        Dim idArt = NuovoArticolo()
        Carica(idArt, 10, 10)
        ' Type 14 is a return to the supplier; its 3 pieces unload stock: 10 − 3 = 7.
        DocumentoAcquisto(14, idArt)
        Assert.Equal(1, Banco.Conta("TabDocumenti", "TipoDocumento = 14 AND IDAnagrafica = " & idForn))
        Assert.Equal(7D, Giacenza(idArt))
    End Sub

    ' ------------------------------------------------------------------ registered invoice

    <Fact>
    Public Sub FatturaFornitore_AccontoERateSommanoAlTotale()
        Dim idForn = NuovoFornitore(30, 60)
        ' A bank of the supplier itself (IDAnagrafica is the supplier's id), which the deposit
        ' later picks through DlgBanche.
        Banco.Esegui("INSERT INTO TabBanche (NomeBanca, IDAzienda, IDAnagrafica, Predefinito) VALUES ('" & BANCA & "', 1, " & idForn & ", 0)")
        Dim idBanca = CInt(Banco.Scalare("SELECT IDBanca FROM TabBanche WHERE NomeBanca = '" & BANCA & "'"))
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.NuovaFatturaFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_RegFatture)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "RF-33"
            ' With VAT-inclusive entry, 100 is the gross amount of the line.
            doc.opzInsPrzIvato.Checked = True
            doc.txtDescrizione.Text = "Consulenza"
            ' The class's own 22% VAT code.
            doc.cmbIVA.SelectedValue = idIva
            doc.txtImporto.Text = "100"
            doc.btnAggiungiAlDoc.PerformClick()
            ' the line, added with no account type, gets one from its account-type cell
            Using q As New QuandoSiApre(Of ObveVik.DlgTipoConto)(Sub(f)
                                                                    ' Picks the account-type row whose id is 2 by making
                                                                    ' its description the current cell and then pressing
                                                                    ' choose.
                                                                    f.dgGrid.CurrentCell = f.dgGrid.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("IDTipoConto").Value) = 2).Cells("Descrizione")
                                                                    f.btnScegli.PerformClick()
                                                                End Sub)
                ' Double-clicking the account-type cell is what opens DlgTipoConto for that line.
                DoppioClic(doc.dgDettagli.Rows(0).Cells("colTipoConto"))
            End Using
            Assert.Equal(2, CInt(doc.dgDettagli.Rows(0).Cells("IDTipoConto").Value))
            doc.TabControl1.SelectedTab = doc.TabScadenze
            Application.DoEvents()
            ' A 40 deposit paid on the supplier's bank, which is chosen from inside the payment
            ' window.
            Using q As New QuandoSiApre(Of ObveVik.Form_Pagamento)(Sub(f)
                                                                      f.txtImportoRataPagato.Text = "40"
                                                                      f.opzRataSaldata.Checked = True
                                                                      Using b As New QuandoSiApre(Of ObveVik.DlgBanche)(Sub(d) d.SelezionaVoce())
                                                                          f.btnbancaRifInformazioni.PerformClick()
                                                                      End Using
                                                                      f.btnConfermaPagato.PerformClick()
                                                                  End Sub)
                doc.btnAcconto.PerformClick()
            End Using
            ' Registration is confirmed by a message containing "registrato con il numero",
            ' recorded in r.Messaggi.
            doc.btnRegistra.PerformClick()
            Application.DoEvents()
            Assert.Contains(r.Messaggi, Function(t) t.Contains("registrato con il numero"))
            doc.Close()
        End Using
        ' TipoDocumento 3 is a registered supplier invoice.
        Dim idDoc = CInt(Banco.Scalare("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = 3 AND IDAnagrafica = " & idForn))
        ' One VAT rate on the invoice gives a single summary row.
        Assert.Equal(1, Banco.Conta("TabRegFatturaPagamenti_Dettaglio", "IDDocumento = " & idDoc))
        Dim rate = Tabella("SELECT ImportoRata, Saldato FROM TabPagamenti WHERE IDDocumento = " & idDoc & " ORDER BY DataScadenzaRata")
        ' 100 − 40 leaves 60, split over the 30- and 60-day instalments as 30 and 30, after the
        ' deposit row.
        Assert.Equal({40D, 30D, 30D}, rate.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("ImportoRata"))).ToArray())
        Assert.Equal({True, False, False}, rate.Rows.Cast(Of DataRow).Select(Function(x) CBool(x("Saldato"))).ToArray())
        ' the supplier's bank chosen on the deposit is stored with it
        Assert.Equal(idBanca, CInt(Banco.Scalare("SELECT IDBancaNominativo FROM TabPagamenti WHERE Saldato = 1 AND IDDocumento = " & idDoc)))
        ' a line added without a VAT code gets one from its rate cell
        Using r As New RispostaAiMessaggi(DialogResult.No)
            ObveVik.AperturaForm.NuovaFatturaFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_RegFatture)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "RF-35"
            doc.txtDescrizione.Text = "Trasporto"
            ' The second -1 is what leaves the bound combo empty, so the new line is added without
            ' a VAT code.
            doc.cmbIVA.SelectedIndex = -1
            doc.cmbIVA.SelectedIndex = -1
            doc.txtImporto.Text = "10"
            doc.btnAggiungiAlDoc.PerformClick()
            Using q As New QuandoSiApre(Of ObveVik.frmModAliquote)(Sub(f)
                                                                      f.dgElenco.CurrentCell = f.dgElenco.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("IDCodiceIva").Value) = idIva).Cells("Descrizione")
                                                                      f.btnScegli.PerformClick()
                                                                  End Sub)
                ' Double-clicking the rate cell opens frmModAliquotes' list, where the class's VAT
                ' code is picked.
                DoppioClic(doc.dgDettagli.Rows(0).Cells("AliquotaIVA"))
            End Using
            Assert.Equal(idIva, CInt(doc.dgDettagli.Rows(0).Cells("IDCodIva").Value))
            doc.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A supplier cleared with Backspace leaves the supplier invoice or credit note without one: a
    ''' new line is refused with a message.
    ''' </summary>
    <Fact>
    Public Sub FatturaENotaCreditoFornitore_FornitoreTolto_NonPrendeRighe()
        Dim idForn = NuovoFornitore(30)
        ' The same steps run on the supplier invoice window and on the supplier credit-note
        ' window.
        For Each apri As Action In {Sub() ObveVik.AperturaForm.NuovaFatturaFornitore(New Form), Sub() ObveVik.AperturaForm.NuovaRegNotaAccFornitore(New Form)}
            Using r As New RispostaAiMessaggi()
                apri()
                ' The window is taken as the last open form of any type, so the late-bound calls
                ' below work for both window types.
                Dim doc As Form = Application.OpenForms.Cast(Of Form)().Last()
                ' Finds a control by name anywhere inside nested containers and takes the first
                ' match; a misspelt name throws when the empty result is indexed.
                Dim c = Function(nome As String) doc.Controls.Find(nome, True)(0)
                Application.DoEvents()
                ' A late-bound call, since both window types expose FiltraDatiFornitore but are
                ' used here only as Form.
                CObj(doc).FiltraDatiFornitore(idForn)
                c("txtNumFatt").Text = "RF-34"
                ' Backspace in the name box removes the supplier chosen just before.
                Premi(c("txtNomInModifica"), Keys.Back)
                c("txtDescrizione").Text = "Consulenza"
                c("txtImporto").Text = "100"
                CType(c("btnAggiungiAlDoc"), Button).PerformClick()
                ' The text is compared exactly, including the double space before "Fornitore", and
                ' it is the only message.
                Assert.Equal({"Selezionare un  Fornitore dall'Archivio!"}, r.Messaggi)
                Assert.Equal(0, CType(c("dgDettagli"), DataGridView).RowCount)
                doc.Close()
            End Using
        Next
    End Sub

    ' ------------------------------------------------------------------ imported e-invoice

    <Fact>
    Public Sub ImportaXML_FatturaRegistrataNellaNumerazioneDelleFattureFornitore()
        Dim idForn = NuovoFornitore(30)
        ' A fixed name in the temp folder, deleted in the Finally block whether or not the import
        ' succeeds.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "test_fp_fattura.xml")
        ' Sender name and VAT number are the same as those NuovoFornitore gives the test supplier;
        ' one line of 50 at 22% gives 11 of tax and a total of 61.
        Dim fattura = <?xml version="1.0" encoding="utf-8"?>
                      <FatturaElettronica versione="FPR12">
                          <FatturaElettronicaHeader><CedentePrestatore><DatiAnagrafici>
                              <IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>09876543210</IdCodice></IdFiscaleIVA>
                              <Anagrafica><Denominazione>TEST FP FORNITORE</Denominazione></Anagrafica>
                          </DatiAnagrafici></CedentePrestatore></FatturaElettronicaHeader>
                          <FatturaElettronicaBody>
                              <DatiGenerali><DatiGeneraliDocumento><Data>2026-03-05</Data><Numero>XML-9</Numero><ImportoTotaleDocumento>61.00</ImportoTotaleDocumento></DatiGeneraliDocumento></DatiGenerali>
                              <DatiBeniServizi>
                                  <DettaglioLinee><Descrizione>Consulenza</Descrizione><PrezzoUnitario>50.00</PrezzoUnitario><PrezzoTotale>50.00</PrezzoTotale><AliquotaIVA>22.00</AliquotaIVA></DettaglioLinee>
                                  <DatiRiepilogo><AliquotaIVA>22.00</AliquotaIVA><ImponibileImporto>50.00</ImponibileImporto><Imposta>11.00</Imposta></DatiRiepilogo>
                              </DatiBeniServizi>
                          </FatturaElettronicaBody>
                      </FatturaElettronica>
        fattura.Save(file)
        Try
            Using m As New MessaggiBrevi
                Dim importa As New ObveVik.ImportaXML
                importa.Show()
                ' While alive, this answers the file dialog opened by btnScegliFile with the temp
                ' file and its Open button.
                Using d = ScegliFile(file, "Open")
                    importa.btnScegliFile.PerformClick()
                End Using
                importa.btnImporta.PerformClick()
                importa.Close()
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        ' a registered supplier invoice, its line kept as such an invoice keeps it
        Dim t = Tabella("SELECT IDDocumento, NumeroDocumento, AnnoDocumento FROM TabDocumenti WHERE IDAnagrafica = " & idForn & " AND TipoDocumento = 3 AND NumSec IS NULL")
        Assert.Equal(1, t.Rows.Count)
        ' The summary row holds the taxable 50 of the imported line.
        Assert.Equal(50D, CDec(Banco.Scalare("SELECT TotaleImponibile FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = " & CInt(t.Rows(0)("IDDocumento")))))
        ' the next invoice registered by hand takes the following number
        Assert.Equal(CInt(t.Rows(0)("NumeroDocumento")) + 1, ObveVik.Mod_FunzioniSQL.SQL_NuovoNumeroDoc(CInt(t.Rows(0)("AnnoDocumento")), Nothing, 3))
    End Sub

    ' ------------------------------------------------------------------ credit note and offset

    <Fact>
    Public Sub NotaCreditoFornitore_StornataNellaFattura()
        Dim idForn = NuovoFornitore(30)
        ' A supplier invoice of 415, entered straight into the table, with nothing paid yet.
        Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, IDAnagrafica, NumFattFornitore, DataFattFornitore, DataDocumento, AnnoDocumento, TotaleIvato, TotaleSaldato, DescrizioneDoc) VALUES (1, 3, " & idForn & ", 'RF-51', '2026-01-10', '2026-01-10', 2026, 415, 0, 'Fattura prova storno')")
        Dim idFatt = CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE IDAnagrafica = " & idForn))
        ' Its only instalment: 415 open, outgoing, due a month after the invoice.
        Banco.Esegui("INSERT INTO TabPagamenti (IDAzienda, IDDocumento, TipoDocumento, IDAnagrafica, TipoContatto, ImportoDocumento, ImportoRata, ImportoSaldato, ImportoResiduo, Saldato, Entrata, Uscita, DataScadenzaRata) VALUES (1, " & idFatt & ", 3, " & idForn & ", 2, 415, 415, 0, 415, 0, 0, 1, '2026-02-10')")
        Dim idNota As Integer
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' an open supplier-invoice window does not keep the credit note from opening
            ObveVik.AperturaForm.NuovaFatturaFornitore(New Form)
            Dim fattura = Application.OpenForms.OfType(Of ObveVik.Form_RegFatture)().Last()
            ObveVik.AperturaForm.NuovaRegNotaAccFornitore(New Form)
            fattura.Close()
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_RegNCreditoForn)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "NC-8"
            doc.opzInsPrzIvato.Checked = True
            doc.txtDescrizione.Text = "Reso merce"
            doc.cmbIVA.SelectedValue = idIva
            ' An 83 gross credit note, to be offset against the 415 invoice.
            doc.txtImporto.Text = "83"
            doc.btnAggiungiAlDoc.PerformClick()
            doc.btnRegistra.PerformClick()
            Application.DoEvents()
            ' After registration the window shows the new document's id.
            idNota = CInt(doc.txtIDFattura.Text)
            Dim vista As String = Nothing
            ' The offset window gets the credit note's whole 83 against the invoice; its first
            ' view is recorded before pressing offset and closing.
            Using st As New QuandoSiApre(Of ObveVik.Form_StornaInFatturaForn)(Sub(f)
                                                                                ' the first view, as shown: only number, date and formatted amounts
                                                                                vista = String.Join("|", f.dgFatture.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText)) &
                                                                                        "|" & f.dgFatture.Rows(0).Cells("Totale").FormattedValue.ToString
                                                                                f.btnStorna.PerformClick()
                                                                                f.Close()
                                                                            End Sub)
                doc.dgDettagli.CurrentCell = doc.dgDettagli.Rows(0).Cells("colStornaInFattura")
                ' Clicca raises the cell-click as a mouse would, on the offset column of the first
                ' line.
                Clicca(doc.dgDettagli, "OnCellContentClick", doc.dgDettagli.CurrentCell.ColumnIndex, 0)
            End Using
            ' The invoice total is shown formatted with the program's number of decimals for
            ' document totals.
            Assert.Equal("N. Fattura|Data|Totale|Saldato|Residuo|" & FormatNumber(415, ObveVik.SQL_intNumDecTotDoc()), vista)
            ' After the offset the whole 83 counts as settled, so nothing is left to pay.
            Assert.Equal({"83,00", "0,00"}, {doc.txtSaldato.Text, doc.txtDaSaldare.Text})
            doc.Close()
            ' The credit note has nothing left to pay.
            Assert.Equal(0D, CDec(Banco.Scalare("SELECT TotaleSaldoResiduo FROM TabDocumenti WHERE IDDocumento = " & idNota)))
            ' The invoice gets a paid outgoing row of 83.
            Assert.Equal(83D, CDec(Banco.Scalare("SELECT ImportoSaldato FROM TabPagamenti WHERE IDDocumento = " & idFatt & " AND Saldato = 1 AND Uscita = 1")))
        End Using
        ' 415 − 83 = 332 still owed on the invoice.
        Assert.Equal(332D, CDec(Banco.Scalare("SELECT TotaleSaldoResiduo FROM TabDocumenti WHERE IDDocumento = " & idFatt)))
        ' the offset replaces the open instalments of both documents
        Assert.Equal(0, Banco.Conta("TabPagamenti", "IDDocumento IN (" & idFatt & ", " & idNota & ") AND Saldato = 0"))
        ' an instalment added by hand to a credit note gets a row of its own
        Using r As New RispostaAiMessaggi(DialogResult.No)
            ObveVik.AperturaForm.NuovaRegNotaAccFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_RegNCreditoForn)().Last()
            Application.DoEvents()
            doc.FiltraDatiFornitore(idForn)
            doc.txtNumFatt.Text = "NC-9"
            doc.opzInsPrzIvato.Checked = True
            doc.txtDescrizione.Text = "Reso merce"
            doc.cmbIVA.SelectedValue = idIva
            doc.txtImporto.Text = "50"
            doc.btnAggiungiAlDoc.PerformClick()
            ' a line added without a VAT code gets one from its rate cell
            ' (a bound list clears on the second -1, as in Windows Forms)
            doc.cmbIVA.SelectedIndex = -1
            doc.cmbIVA.SelectedIndex = -1
            doc.txtDescrizione.Text = "Trasporto"
            doc.txtImporto.Text = "10"
            doc.btnAggiungiAlDoc.PerformClick()
            ' The line added without a VAT code is the last row of the grid.
            Dim senzaIva = doc.dgDettagli.Rows(doc.dgDettagli.RowCount - 1)
            Using q As New QuandoSiApre(Of ObveVik.frmModAliquote)(Sub(f)
                                                                      f.dgElenco.CurrentCell = f.dgElenco.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("IDCodiceIva").Value) = idIva).Cells("Descrizione")
                                                                      f.btnScegli.PerformClick()
                                                                  End Sub)
                DoppioClic(senzaIva.Cells("AliquotaIVA"))
            End Using
            ' Still two lines, and the one that had no VAT code now holds the class's VAT code.
            Assert.Equal({2, idIva}, {doc.dgDettagli.RowCount, CInt(senzaIva.Cells("IDCodIva").Value)})
            ' and its account type from the account-type cell, though it had none yet
            Using q As New QuandoSiApre(Of ObveVik.DlgTipoConto)(Sub(f)
                                                                    f.dgGrid.CurrentCell = f.dgGrid.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("IDTipoConto").Value) = 2).Cells("Descrizione")
                                                                    f.btnScegli.PerformClick()
                                                                End Sub)
                DoppioClic(senzaIva.Cells("colTipoConto"))
            End Using
            Assert.Equal(2, CInt(senzaIva.Cells("IDTipoConto").Value))
            doc.TabSchede.SelectedTab = doc.TabScadenze
            Application.DoEvents()
            ' Row count before the hand-added instalment, which is left unpaid here.
            Dim righe = doc.dgRatePagamenti.RowCount
            Using q As New QuandoSiApre(Of ObveVik.Form_Pagamento)(Sub(f)
                                                                      f.txtImportoRataPagato.Text = "20"
                                                                      f.btnConfermaPagato.PerformClick()
                                                                  End Sub)
                doc.btnAggiungiPagamento.PerformClick()
            End Using
            ' The instalment becomes a new row and does not change an existing one.
            Assert.Equal(righe + 1, doc.dgRatePagamenti.RowCount)
            doc.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A payment into the bank is written on the customer's invoice, and on the customer, also when
    ''' the company has no default bank; the window reads the instalments without an error.
    ''' </summary>
    <Fact>
    Public Sub StornaInFatture_PagamentoInBancaSenzaBancaPredefinita()
        Dim idCli = NuovoCliente()
        ' A customer invoice (type 2) of 100, with no instalment rows of its own.
        Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, IDAnagrafica, RagSociale_Nominativo, NumeroDocumento, Numerazione, DataDocumento, AnnoDocumento, TotaleIvato, NettoAPagare, DescrizioneDoc) VALUES (1, 2, " & idCli & ", '" & CLIENTE & "', 902, '902', " & Giorno(0) & ", " & Date.Today.Year & ", 100, 100, 'Fattura prova pagamento')")
        Dim idFatt = CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE IDAnagrafica = " & idCli))
        Dim errore As Exception = Nothing
        Using r As New RispostaAiMessaggi(DialogResult.Yes),
              q As New QuandoSiApre(Of ObveVik.Form_StornaInFatture)(Sub(f)
                                                                        Try
                                                                            f.dgDoc.CurrentCell = f.dgDoc.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("IDDocumento").Value) = idFatt).Cells("Numerazione")
                                                                            f.opzPagamento.Checked = True
                                                                            ' "Banca" with no default bank of the company is the
                                                                            ' case under test.
                                                                            f.cmbAccreditoIn.Text = "Banca"
                                                                            f.txtImportoOperazione.Text = "30"
                                                                            f.btnEseguiOperazione.PerformClick()
                                                                        Catch ex As Exception
                                                                            errore = ex
                                                                        End Try
                                                                        f.Close()
                                                                    End Sub)
            ' Opens the window for the test customer; the handler above does the payment of 30.
            ObveVik.AperturaForm.ApriFormStornaInFattura(New Form, idCli, CLIENTE, "Nota prova", 0, 30, 30, Date.Today)
            ' No message box may appear at all.
            Assert.Empty(r.Messaggi)
        End Using
        Assert.Null(errore)
        ' The payment of 30 is written as a paid row on the invoice, with the customer and
        ' AccreditoIn 'Banca'.
        Assert.Equal(1, Banco.Conta("TabPagamenti", "IDDocumento = " & idFatt & " AND Saldato = 1 AND ImportoSaldato = 30 AND AccreditoIn = 'Banca' AND IDAnagrafica = " & idCli))
    End Sub

    ' ------------------------------------------------------------------ due dates

    <Fact>
    Public Sub ScadenzePagamenti_RateDellaFatturaDaIncassare_EsconoQuandoPagate()
        ' The customer pays by Ri.Ba. at 30 and 60 days.
        Dim idCli = NuovoCliente()
        Dim idArt = NuovoArticolo()
        ' Stock of 10, so selling 5 leaves stock.
        Carica(idArt, 10, 10)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' A sales invoice (type 2) opened as the main window opens it.
            ObveVik.AperturaForm.NuovoDocumentoDiVendita(New Form, 2, "FIMM")
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
            Application.DoEvents()
            ScegliNominativo(doc, CLIENTE)
            ' 5 pieces at list 1's 20 give 100; with 22% VAT that is 122, split into two
            ' instalments of 61.
            AggiungiRiga(doc, "5")
            Using q As New QuandoSiApre(Of ObveVik.msgConferma)(Sub(f) f.btnSi.PerformClick())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            doc.Close()

            Dim prima As List(Of String) = Nothing, dopo As List(Of String) = Nothing
            ' The due-dates window is driven inside its handler, since visScadPagamenti opens it
            ' and the test takes it from there.
            Using q As New QuandoSiApre(Of ObveVik.SituazionePagamenti)(
                Sub(f)
                    f.txtCerca.Text = CLIENTE
                    f.btnAggiorna.PerformClick()
                    prima = RigheRate(f)
                    Using p As New QuandoSiApre(Of ObveVik.frmImpostaPagato)(Sub(pg)
                                                                                pg.opzRataSaldata.Checked = True
                                                                                pg.btnConfermaPagato.PerformClick()
                                                                            End Sub)
                        ' Double-clicking a cell of the first instalment row opens
                        ' frmImpostaPagato, where that instalment is marked paid.
                        Clicca(f.dgRate, "OnCellDoubleClick", 1, 0)
                    End Using
                    dopo = RigheRate(f)
                    f.Close()
                End Sub)
                ObveVik.AperturaForm.visScadPagamenti()
            End Using
            Dim scad1 = Date.Today.AddMonths(1).ToShortDateString, scad2 = Date.Today.AddMonths(2).ToShortDateString
            ' Dates are shown in the short format of the current culture; "0.##" makes 61.00 into
            ' 61.
            Assert.Equal({scad1 & " 61 Da incassare", scad2 & " 61 Da incassare"}, prima)
            ' The paid instalment drops out of the list and only the 60-day one stays.
            Assert.Equal({scad2 & " 61 Da incassare"}, dopo)
            Assert.Equal(1, Banco.Conta("TabPagamenti", "IDAnagrafica = " & idCli & " AND Saldato = 1 AND Entrata = 1"))
        End Using
    End Sub

    ' ------------------------------------------------------------------ document balances

    <Fact>
    Public Sub RiepilogoSaldo_TotaleSaldatoEDaSaldareDelDocumento()
        ' Invoice of 244 with one instalment of 122 paid by cheque and one of 122 still open.
        Dim idDoc = FatturaConRate(NuovoCliente())
        Dim riga As DataRowView = Nothing
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Using q As New QuandoSiApre(Of ObveVik.Form_RiepilogoSaldo)(Sub(f)
                                                                           f.txtCercaXNominativo.Text = CLIENTE
                                                                           f.btnAggiorna.PerformClick()
                                                                           ' The first row of the summary, read through its
                                                                           ' bound DataRowView.
                                                                           riga = CType(f.dgDocumenti.Rows(0).DataBoundItem, DataRowView)
                                                                           f.Close()
                                                                       End Sub)
                ObveVik.AperturaForm.visRiepilogoDocEntrateUscite()
            End Using
        End Using
        Assert.Equal(idDoc, CInt(riga("IDDocumento")))
        ' Total 244, with 122 paid and 122 left, one instalment each.
        Assert.Equal({244D, 122D, 122D}, {CDec(riga("TotaleIvato")), CDec(riga("TotSaldato")), CDec(riga("TotResiduo"))})
    End Sub

    ' ------------------------------------------------------------------ cheques

    <Fact>
    Public Sub SituazioneAssegni_AssegnoIncassatoLasciaGliAssegniDaIncassare()
        Dim idDoc = FatturaConRate(NuovoCliente())
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim ass As New ObveVik.FrmSituazioneAssegni
            ass.Show()
            Application.DoEvents()
            ass.txtCerca.Text = CLIENTE
            ass.btnAggiorna.PerformClick()
            ' Only the cheque instalment is listed, with 122 to be cashed.
            Assert.Equal(1, ass.dgRate.Rows.Count)
            Assert.Contains("Ricevuti da incassare: € 122,00", ass.lblTotali.Text)
            ' Clicking the cashed cell marks the cheque as cashed, and it leaves the list of
            ' cheques still to be cashed.
            Clicca(ass.dgRate, "OnCellContentClick", ass.colIncassato.Index, 0)
            Assert.Equal(0, ass.dgRate.Rows.Count)
            ass.Close()
        End Using
        ' The click is written to the database as AssegnoIncassato = 1.
        Assert.Equal(1, Banco.Conta("TabPagamenti", "IDDocumento = " & idDoc & " AND AssegnoIncassato = 1"))
    End Sub

    ''' <summary>Several instalments marked paid without shared values keep a cheque's cashed flag and deposit date.</summary>
    <Fact>
    Public Sub StatoPagamento_PiuRateSenzaValoriComuni_LAssegnoTieneIncassoEVersamento()
        Dim idDoc = FatturaConRate(NuovoCliente())
        ' The cheque row is marked cashed before the paid window opens, so the test checks that
        ' the flag survives.
        Banco.Esegui("UPDATE TabPagamenti SET AssegnoIncassato = 1 WHERE IDDocumento = " & idDoc & " AND TipoPagamento = 'Assegno'")
        ' The lowest and highest payment ids of the invoice are its two instalments.
        Dim ids As New List(Of Integer) From {CInt(Banco.Scalare("SELECT MIN(IDPagamento) FROM TabPagamenti WHERE IDDocumento = " & idDoc)), CInt(Banco.Scalare("SELECT MAX(IDPagamento) FROM TabPagamenti WHERE IDDocumento = " & idDoc))}
        ' The paid window is confirmed without touching any field.
        Using r As New RispostaAiMessaggi(), p As New QuandoSiApre(Of ObveVik.frmImpostaPagato)(Sub(f) f.btnConfermaPagato.PerformClick())
            ObveVik.ModScadenzePagamenti.ApriImpostaPagato(New Form, ids)
        End Using
        Assert.Equal(2, Banco.Conta("TabPagamenti", "IDDocumento = " & idDoc & " AND Saldato = 1"))
        ' Only the cheque keeps both the cashed flag and its deposit date of two days from now.
        Assert.Equal(1, Banco.Conta("TabPagamenti", "IDDocumento = " & idDoc & " AND AssegnoIncassato = 1 AND DataVersamentoAssegno = " & Giorno(2)))
    End Sub

    <Fact>
    Public Sub SituazioneAssegni_StatoAssegno_PannelloDellAssegnoAttivo()
        FatturaConRate(NuovoCliente())
        Dim attivo As Boolean
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim ass As New ObveVik.FrmSituazioneAssegni
            ass.Show()
            Application.DoEvents()
            ass.txtCerca.Text = CLIENTE
            ass.btnAggiorna.PerformClick()
            Using p As New QuandoSiApre(Of ObveVik.frmImpostaPagato)(Sub(f)
                                                                        ' Records whether the cheque-state panel is enabled
                                                                        ' when frmImpostaPagato opens from the cheques
                                                                        ' window.
                                                                        attivo = f.panStatoAssegni.Enabled
                                                                        f.Close()
                                                                    End Sub)
                ass.btnAzione.PerformClick()
            End Using
            ass.Close()
        End Using
        Assert.True(attivo)
    End Sub

    ' ------------------------------------------------------------------ Ri.Ba. file

    <Fact>
    Public Sub EmissioneRiba_FileCBIConRecordDi120Caratteri_SenzaCodiceSIANonScrive()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "test_fp_riba.txt")
        ' A file left by an earlier run would pass the "not written" check wrongly, so it is
        ' removed first.
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Try
            Dim idCli = NuovoCliente()
            Dim idDoc = FatturaConRate(idCli)
            ' The company bank (IDAnagrafica 0) with ABI, CAB and account number but an empty SIA
            ' code.
            Banco.Esegui("INSERT INTO TabBanche (NomeBanca, ABI, CAB, CCNum, IDAzienda, IDAnagrafica, Predefinito, CodiceSIA) VALUES ('" & BANCA & "', '05034', '11701', '123456', 1, 0, 0, '')")
            ' without the SIA code of the company's bank nothing is written
            Dim messaggi = EmettiRiba(file)
            Assert.Contains(messaggi, Function(t) t.Contains("codice SIA"))
            Assert.False(IO.File.Exists(file))

            Banco.Esegui("UPDATE TabBanche SET CodiceSIA = 'A1B2C' WHERE NomeBanca = '" & BANCA & "'")
            ' With a SIA code set, the same steps now write the file.
            messaggi = EmettiRiba(file)
            Assert.Contains(messaggi, Function(t) t.StartsWith("Creato il file Ri.Ba. con 1 ricevute"))
            Dim righe = IO.File.ReadAllLines(file)
            Assert.All(righe, Sub(l) Assert.Equal(120, l.Length))
            ' Nine records: header IB, then 14, 20, 30, 40, 50, 51 and 70 for the single receipt,
            ' and the EF trailer.
            Assert.Equal({" IB", " 14", " 20", " 30", " 40", " 50", " 51", " 70", " EF"}, righe.Select(Function(l) l.Substring(0, 3)).ToArray())
            ' record 14: due date, amount in cents, creditor's bank, debtor's bank
            Assert.Equal(Date.Today.ToString("ddMMyy") & "30000" & "0000000012200" & "-" & "05034" & "11701" & "000000123456" & "03069" & "01600", righe(1).Substring(22, 57))
            ' trailer: one receipt, total in cents, nine records
            Assert.Equal("0000001" & "000000000012200", righe(8).Substring(45, 22))
            ' Nine records, the same as the number of lines in the file.
            Assert.Equal("0000009", righe(8).Substring(82, 7))
            ' The emitted instalment is flagged so that it is known to be issued.
            Assert.Equal(1, Banco.Conta("TabPagamenti", "IDDocumento = " & idDoc & " AND RibaEmessa = 1"))
        Finally
            If IO.File.Exists(file) Then IO.File.Delete(file)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Ri.Ba. window as the main window's button does, chooses the test bank, lists the test
    ''' customer's instalments, checks they are offered, and writes the file; returns what the user was told.
    ''' </summary>
    Private Shared Function EmettiRiba(file As String) As List(Of String)
        ' OK answers the message boxes raised by the window; their texts are what the function
        ' returns.
        Using r As New RispostaAiMessaggi(DialogResult.OK)
            Dim riba As New ObveVik.FrmEsportaRIBA
            riba.Show()
            Application.DoEvents()
            ' The bank is chosen by the id of the test bank, found by its name.
            riba.cmbBanca.SelectedValue = CInt(Banco.Scalare("SELECT IDBanca FROM TabBanche WHERE NomeBanca = '" & BANCA & "'"))
            riba.txtCerca.Text = CLIENTE
            riba.btnAggiorna.PerformClick()
            ' Only the open Ri.Ba. instalment of the test customer is offered; the cheque
            ' instalment is already paid.
            Assert.Equal(1, riba.dgRate.Rows.Count)
            ' The save dialog opened by btnAzione is answered with the target file and its Save
            ' button.
            Using d = ScegliFile(file, "Save")
                riba.btnAzione.PerformClick()
            End Using
            riba.Close()
            Return r.Messaggi
        End Using
    End Function

    ' ------------------------------------------------------------------ due-dates desk

    <Fact>
    Public Sub Scadenzario_MostraLaRataCheScadeOggi()
        FatturaConRate(NuovoCliente())
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ObveVik.AperturaForm.ApriScadenze(New Form)
            Dim sc = Application.OpenForms.OfType(Of ObveVik.Form_Scadenzario)().Last()
            ' The tree does not have to be filled when ApriScadenze returns, so messages are
            ' pumped every 50 ms until it has nodes or six seconds pass.
            Dim fine = Now.AddSeconds(6)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop Until sc.TreeViewFatture.Nodes.Count > 0 OrElse Now > fine
            ' Exactly one node must start with the test customer's name; Single throws if there
            ' are none or several.
            Dim nodo = sc.TreeViewFatture.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith(CLIENTE))
            Assert.Contains("Totale: € 122,00", nodo.Text)
            ' The Ri.Ba. instalment due today shows 0 days to its due date.
            Assert.Contains(sc.dgScadenzeEntrata.Rows.Cast(Of DataGridViewRow)(), Function(x) Convert.ToString(x.Cells("DescrizioneE").Value).Contains("giorni alla scadenza: 0"))
            ' two refreshes close together list each entry once
            Dim voci = Function() sc.dgScadenzeEntrata.Rows.Cast(Of DataGridViewRow)().Count(Function(x) Convert.ToString(x.Cells("DescrizioneE").Value).StartsWith("Incasso scadenze"))
            Dim prima = voci()
            ' Two refreshes in a row, then a full four seconds of message pumping with no early
            ' exit, so any late work from either refresh is done before counting.
            sc.FiltraScadenze()
            sc.FiltraScadenze()
            fine = Now.AddSeconds(4)
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop Until Now > fine
            ' The same number of "Incasso scadenze" entries as before the refreshes, so nothing
            ' was listed twice.
            Assert.Equal(prima, voci())
            sc.Close()
        End Using
    End Sub

    ' ------------------------------------------------------------------ scan and attachments on the supplier DDT

    <Fact>
    Public Sub Scansione_SenzaScannerLoDiceENonAllega()
        Using r As New RispostaAiMessaggi(DialogResult.OK)
            ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            doc.TabControl1.SelectedTab = doc.TabPageAllegati
            Application.DoEvents()
            ' Scanning and then saving with no scanner on the machine must each give one message
            ' and attach nothing.
            Using q As New QuandoSiApre(Of ObveVik.frmScansiona)(Sub(f)
                                                                    f.btnScannerizza.PerformClick()
                                                                    f.btnSalva.PerformClick()
                                                                    f.Close()
                                                                End Sub)
                doc.btnAcquisisci.PerformClick()
            End Using
            ' OK answers both message boxes, and they must come in this order.
            Assert.Equal({"Nessuna sorgente TWAIN (scanner) installata su questo computer.", "Scannerizzare prima il documento!"}, r.Messaggi)
            Assert.Equal(0, doc.dgFileAllegati.Rows.Count)
            doc.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Allegati_RegistratiConIlDocumentoEEliminati()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), ALLEGATO)
        ' A small real file, since the attachment is read from disk.
        IO.File.WriteAllText(file, "bolla fornitore")
        Try
            Dim idForn = NuovoFornitore(30, 60)
            Dim idArt = NuovoArticolo()
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ObveVik.AperturaForm.NuovoDDTDaFornitore(New Form)
                Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
                RigaDDT(doc, idForn, idArt, "F-78", "1")
                ' Unchecked after RigaDDT checked it, so the supplier price is not written back on
                ' registration; no list-update handler is set in this test.
                doc.opzAggPrzForn.Checked = False
                doc.TabControl1.SelectedTab = doc.TabPageAllegati
                Application.DoEvents()
                ' The open dialog raised by btnInsAllegato is answered with the temp file.
                Using d = ScegliFile(file, "Open")
                    doc.btnInsAllegato.PerformClick()
                End Using
                doc.btnRegistra.PerformClick()
                Application.DoEvents()
                ' The registered note's id, read from the window.
                Dim idDoc = CInt(doc.txtIDBolla.Text)
                ' The attachment is stored against TabDocumenti and the new note's id.
                Assert.Equal(1, Banco.Conta("TabFileAllegati", "NomeFile = '" & ALLEGATO & "' AND NomeTabella = 'TabDocumenti' AND IDTabella = " & idDoc))

                ' Only the single attachment row is selected before deleting.
                doc.dgFileAllegati.ClearSelection()
                doc.dgFileAllegati.Rows(0).Selected = True
                doc.btnDelAllegato.PerformClick()
                ' Deleting removes the row from the database as well as from the grid.
                Assert.Equal(0, Banco.Conta("TabFileAllegati", "NomeFile = '" & ALLEGATO & "'"))
                Assert.Equal(0, doc.dgFileAllegati.Rows.Count)
                doc.Close()
            End Using
        Finally
            ' Deletes the temp file whatever the outcome; the database row is removed by Pulisci.
            IO.File.Delete(file)
        End Try
    End Sub

    ' ------------------------------------------------------------------ the user's steps

    ''' <summary>Supplier, supplier's note number, then one row of the test article at 12.50 + VAT.</summary>
    Private Shared Sub RigaDDT(doc As ObveVik.Form_DDTFornitori, idForn As Integer, idArt As Integer, numDDT As String, qta As String)
        ' Lets the newly opened window finish loading before its fields are filled.
        Application.DoEvents()
        doc.FiltraDatiFornitore(idForn)
        doc.txtNumDDT.Text = numDDT
        doc.txtDescrArticolo.Text = "Articolo prova fornitori"
        doc.txtInserimentorapido(idArt)
        doc.txtQta.Text = qta
        ' Makes registration write 12.50 into the article's supplier price.
        doc.opzAggPrzForn.Checked = True
        ScriviPrezzo(doc.opzInsPrzIvato, doc.txtPrezzo, doc.txtPrezzoIvato)
        ' Adds the line to the grid; nothing is saved until btnRegistra.
        doc.btnAggiungiAlDoc.PerformClick()
    End Sub

    ''' <summary>Types the price 12.50 + VAT in the box the document shows: net, or 15.25 VAT included.</summary>
    Private Shared Sub ScriviPrezzo(ivato As CheckBox, netto As TextBox, lordo As TextBox)
        ' 12.50 × 1.22 = 15.25, so either box gives the same net price; commas because the program
        ' reads decimals that way.
        If ivato.Checked Then lordo.Text = "15,25" Else netto.Text = "12,50"
    End Sub

    ''' <summary>A new purchase document (4 order, 14 return) of 3 pieces, as the main window opens it.</summary>
    Private Shared Sub DocumentoAcquisto(tipo As Integer, idArt As Integer)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' Unlike the sales invoice, which passes "FIMM", purchase documents are opened with
            ' Nothing as the last argument.
            ObveVik.AperturaForm.NuovoDocumentoDiVendita(New Form, tipo, Nothing)
            Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
            Application.DoEvents()
            ' The supplier is picked by its fixed test name through the name-search window.
            ScegliNominativo(doc, FORNITORE)
            AggiungiRiga(doc, "3")
            ' Registration asks for confirmation in msgConferma, whose Yes is pressed.
            Using q As New QuandoSiApre(Of ObveVik.msgConferma)(Sub(f) f.btnSi.PerformClick())
                doc.btnRegistra.PerformClick()
            End Using
            Application.DoEvents()
            doc.Close()
        End Using
    End Sub

    Private Shared Sub ScegliNominativo(doc As ObveVik.Form_Documenti, nome As String)
        ' Searches by name, makes a cell of the first row current and confirms.
        Using p As New QuandoSiApre(Of ObveVik.Form_RicercaNominativi)(Sub(f)
                                                                          f.txtCercaNominativo.Text = nome
                                                                          f.dgGrid.CurrentCell = f.dgGrid.Rows(0).Cells(1)
                                                                          f.btnOK.PerformClick()
                                                                      End Sub)
            ' This button opens the name search, which is answered by the handler above.
            doc.btnClienti.PerformClick()
        End Using
    End Sub

    Private Shared Sub AggiungiRiga(doc As ObveVik.Form_Documenti, qta As String)
        ' Enter in the code box loads the article by its code, and Enter in the quantity box adds
        ' the row.
        doc.txtCodArticolo.Text = CODART
        Premi(doc.txtCodArticolo, Keys.Return)
        doc.txtQta.Text = qta
        Premi(doc.txtQta, Keys.Return)
    End Sub

    ''' <summary>Due date, amount and direction of each listed instalment.</summary>
    Private Shared Function RigheRate(f As ObveVik.SituazionePagamenti) As List(Of String)
        ' One "date amount direction" string per listed row; "0.##" turns 61.00 into 61, and the
        ' date is in the short format of the current culture.
        Return f.dgRate.Rows.Cast(Of DataGridViewRow).Select(Function(x) CDate(x.Cells("colScadenza").Value).ToShortDateString & " " & CDec(x.Cells("colImporto").Value).ToString("0.##") & " " & Convert.ToString(x.Cells("colMovimento").Value)).ToList()
    End Function


    ''' <summary>A mouse click (OnCellContentClick) or double click (OnCellDoubleClick) on a grid cell.</summary>
    Private Shared Sub Clicca(dg As DataGridView, evento As String, colonna As Integer, riga As Integer)
        ' The grid's protected OnCellContentClick or OnCellDoubleClick is called by reflection,
        ' which raises the event as a mouse would; a misspelt event name makes GetMethod return
        ' Nothing and the call throws.
        GetType(DataGridView).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dg, {New DataGridViewCellEventArgs(colonna, riga)})
        Application.DoEvents()
    End Sub

    ''' <summary>While alive, answers the program's file chooser with the given file and button.</summary>
    Private Shared Function ScegliFile(percorso As String, pulsante As String) As IDisposable
        ' The handler sees every form that opens, and acts only on the file dialog's own window.
        Return New QuandoSiApre(Of Form)(
            Sub(f)
                If Not f.GetType().Name.Contains("DialogForm") Then Return
                ' The path goes into the first combo of exactly the ComboBox type whose text has
                ' no "*", which passes over the file-type filter.
                f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*")).Text = percorso
                ' Presses the button whose text is the given one, such as "Open" or "Save"; the
                ' caller must dispose the result so that later forms are left alone.
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = pulsante).PerformClick()
            End Sub)
    End Function

    ''' <summary>While alive, keeps and closes the program's self-closing notices (MessageBoxAutoClose).</summary>
    Private Class MessaggiBrevi
        Implements IDisposable
        ''' <summary>
        ''' The texts of the self-closing notices, in the order they appeared.
        ''' </summary>
        Public ReadOnly Testi As New List(Of String)
        Private ReadOnly _q As QuandoSiApre(Of ObveVik.Frm_MessageBoxAutoClose)
        Public Sub New()
            _q = New QuandoSiApre(Of ObveVik.Frm_MessageBoxAutoClose)(Sub(f)
                                                                         Testi.Add(f.lblMessaggio.Text)
                                                                         f.Close()
                                                                     End Sub)
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' After Dispose, self-closing notices are no longer recorded or closed.
            _q.Dispose()
        End Sub
    End Class

    ' ------------------------------------------------------------------ test data

    ''' <summary>A Ri.Ba. payment mode with one instalment per number of days, as the payment-mode dialog saves it.</summary>
    Private Shared Function NuovaModalita(giorni As Integer()) As Integer
        ' RIBA type and 'Banca' crediting; every mode gets the same description, so Pulisci
        ' removes all the modes a test creates.
        Banco.Esegui("INSERT INTO TabModalitaPagamento (descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, nGiorniAdd, opzGiorniAdd) VALUES ('" & MODPAG & "', 0, 'Banca', 0, 'RIBA', 0, 0, 0)")
        Dim id = CInt(Banco.Scalare("SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & MODPAG & "'"))
        ' One instalment row for each number of days, in the given order; the caller's count of
        ' days is its count of instalments.
        For Each gg In giorni
            Banco.Esegui("INSERT INTO TabRatePagamenti (nGiorniScad, IDModPagamento, PagFineMese) VALUES (" & gg & ", " & id & ", 0)")
        Next
        ' The id of the mode just created, found by MAX among the rows with the test description.
        Return id
    End Function

    ''' <summary>A supplier with VAT 22% on every row and a Ri.Ba. payment mode with the given instalments.</summary>
    Private Function NuovoFornitore(ParamArray giorni As Integer()) As Integer
        ' TipoContatto 2 and bitFornitore; the address and VAT number here are checked by the
        ' invoice-window and XML-import tests.
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, bitFornitore, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Piva, IDModPagamento, SelezionataIVA, IDCodiceIVA) VALUES (1, 2, 1, 1, '" & FORNITORE & "', '" & FORNITORE & "', 'Via Fornitori 2', 'Milano', '20100', 'MI', '09876543210', " & NuovaModalita(giorni) & ", 1, " & idIva & ")")
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = '" & FORNITORE & "'"))
    End Function

    ''' <summary>A customer with VAT 22% on every row, paying by Ri.Ba. 30/60, with the ABI and CAB of the bank.</summary>
    Private Function NuovoCliente() As Integer
        ' TipoContatto 1 and bitCliente; ABI 03069 and CAB 01600 are the debtor's bank in the
        ' Ri.Ba. file.
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, bitCliente, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Piva, IDModPagamento, SelezionataIVA, IDCodiceIVA, ABI, CAB, Banca) VALUES (1, 1, 1, 1, '" & CLIENTE & "', '" & CLIENTE & "', 'Via Clienti 3', 'Roma', '00100', 'RM', '01234567890', " & NuovaModalita({30, 60}) & ", 1, " & idIva & ", '03069', '01600', 'Banca del cliente')")
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = '" & CLIENTE & "'"))
    End Function

    ''' <summary>An article bought at 10 and sold by list 1 at 20 (100% markup on the supplier price).</summary>
    Private Function NuovoArticolo() As Integer
        ' Bought at 10, average cost 10 and no stock, in the class's own category, VAT code and
        ' warehouse.
        Banco.Esegui("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDcategorie, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, IDMagazzinoAssociato, PrezzoFornitore, CostoMedio, QtàDisponibile) VALUES (1, '" & CODART & "', 'Articolo prova fornitori', 'PZ', " & idCat & ", " & idIva & ", 22, 1, " & idMag & ", 10, 10, 0)")
        Dim id = CInt(Banco.Scalare("SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "'"))
        ' List 1 at 20 net and 24.40 gross (20 × 1.22), with a 100% markup flagged as following
        ' the base price, which is why the update takes it to 25 when the supplier price becomes
        ' 12.50.
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo, percRicarico, ImportoFisso, sconto1, IDPrzBase, AggAutomDaPrzBase) VALUES (" & id & ", 1, 20, 24.4, " & idIva & ", 22, '" & CODART & "', 100, 0, 0, 0, 1)")
        Return id
    End Function

    Private Sub Carica(idArt As Integer, qta As Integer, prezzo As Decimal)
        ' The price is written with the invariant culture so that SQL gets a decimal point even
        ' though the program's culture uses a comma.
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDArticolo, IDMagazzino, Caricato, Scaricato, PrezzoUnitario, TipoMovimento) VALUES (" & idArt & ", " & idMag & ", " & qta & ", 0, " & prezzo.ToString(Globalization.CultureInfo.InvariantCulture) & ", 'CARICO')")
        ' Recomputes the stored stock totals after the direct insert.
        ObveVik.Mod_FunzioniSQL.SQL_AggiornaGiacenzaTotale()
    End Sub

    ''' <summary>
    ''' A registered customer invoice of 244 with two instalments of 122: one paid five days ago by a
    ''' cheque to be cashed in two days, one by Ri.Ba. due today.
    ''' </summary>
    Private Shared Function FatturaConRate(idCli As Integer) As Integer
        Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, IDAnagrafica, RagSociale_Nominativo, NumeroDocumento, Numerazione, DataDocumento, AnnoDocumento, TotaleIvato, DescrizioneDoc) VALUES (1, 2, " & idCli & ", '" & CLIENTE & "', 901, '901', " & Giorno(0) & ", " & Date.Today.Year & ", 244, 'Fattura prova scadenze')")
        Dim idDoc = CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE IDAnagrafica = " & idCli))
        ' The column list shared by both instalment rows.
        Const COLONNE As String = "INSERT INTO TabPagamenti (IDAzienda, IDDocumento, TipoDocumento, IDAnagrafica, TipoContatto, RagSociale_Nominativo, DescrizioneDoc, ImportoDocumento, ImportoRata, Entrata, Uscita, AccreditoIn, AssegnoIncassato, RibaEmessa, ImportoSaldato, ImportoResiduo, Saldato, DataScadenzaRata, DataPagamento, TipoPagamento, DataVersamentoAssegno) VALUES "
        ' The values both rows share, from the company up to RibaEmessa; each row then adds
        ' ImportoSaldato, ImportoResiduo, Saldato, the due and payment dates, the payment type and
        ' the cheque deposit date.
        Dim comuni = "(1, " & idDoc & ", 2, " & idCli & ", 1, '" & CLIENTE & "', 'Fattura prova scadenze', 244, 122, 1, 0, 'Banca', 0, 0, "
        ' The cheque: paid in full, due and paid five days ago, to be deposited in two days.
        Banco.Esegui(COLONNE & comuni & "122, 0, 1, " & Giorno(-5) & ", " & Giorno(-5) & ", 'Assegno', " & Giorno(2) & ")")
        ' The Ri.Ba.: 122 open, due today, not paid and with no deposit date.
        Banco.Esegui(COLONNE & comuni & "0, 122, 0, " & Giorno(0) & ", NULL, 'RIBA', NULL)")
        Return idDoc
    End Function

    Private Shared Function Giorno(giorni As Integer) As String
        ' A quoted yyyy-MM-dd literal for SQL, offset by the given days from today; 0 is today and
        ' -5 five days ago.
        Return "'" & Date.Today.AddDays(giorni).ToString("yyyy-MM-dd") & "'"
    End Function

    Private Shared Function Giacenza(idArt As Integer) As Decimal
        ' Stock as loaded minus unloaded over every movement of the article.
        Return CDec(Banco.Scalare("SELECT SUM(Caricato) - SUM(Scaricato) FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt))
    End Function

    Private Shared Function ValoreArticolo(idArt As Integer, colonna As String) As Decimal
        ' The column name is put straight into the SQL, so it must be a real column of ARTICOLI.
        Return CDec(Banco.Scalare("SELECT " & colonna & " FROM ARTICOLI WHERE IDArticolo = " & idArt))
    End Function

    Private Shared Function Tabella(sql As String) As DataTable
        Dim t As New DataTable
        ' A new connection on the program's own connection string; the adapter opens and closes it
        ' itself while filling.
        Using cn As New System.Data.SqlClient.SqlConnection(ObveVik.DB_connessione.strConnServer())
            Call New System.Data.SqlClient.SqlDataAdapter(sql, cn).Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>Removes everything the tests wrote, found by the test names.</summary>
    Private Shared Sub Pulisci()
        ' The ids of the test supplier and customer, used by most of the deletes below.
        Const NOMI As String = "(SELECT IDAnagrafica FROM ANAGRAFICA WHERE DescrizioneNominativo IN ('" & FORNITORE & "', '" & CLIENTE & "'))"
        Const ARTICOLO As String = "(SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "')"
        ' Rows that point at others go first: lines, movements, summaries, ledger rows and
        ' payments before documents, list prices before articles, instalment days before payment
        ' modes; payments are deleted both by party and by document, so rows with either link go.
        For Each comando In {
            "DELETE FROM TabDocumenti_Dettaglio WHERE IDArticolo IN " & ARTICOLO,
            "DELETE FROM MovimentazioneArticoli WHERE IDArticolo IN " & ARTICOLO,
            "DELETE FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE IDAnagrafica IN " & NOMI & ")",
            "DELETE FROM TabPrimaNota WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE IDAnagrafica IN " & NOMI & ")",
            "DELETE FROM TabPrimaNotaContabile WHERE IDAnagrafica IN " & NOMI,
            "DELETE FROM TabElencoFatturePA WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE IDAnagrafica IN " & NOMI & ")",
            "DELETE FROM TabPagamenti WHERE IDAnagrafica IN " & NOMI,
            "DELETE FROM TabPagamenti WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti WHERE IDAnagrafica IN " & NOMI & ")",
            "DELETE FROM TabDocumenti WHERE IDAnagrafica IN " & NOMI,
            "DELETE FROM TabListiniPrezzi WHERE CodiceArticolo = '" & CODART & "'",
            "DELETE FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "'",
            "DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo IN ('" & FORNITORE & "', '" & CLIENTE & "')",
            "DELETE FROM TabRatePagamenti WHERE IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE descrizione = '" & MODPAG & "')",
            "DELETE FROM TabModalitaPagamento WHERE descrizione = '" & MODPAG & "'",
            "DELETE FROM TabBanche WHERE NomeBanca = '" & BANCA & "'",
            "DELETE FROM TabFileAllegati WHERE NomeFile = '" & ALLEGATO & "'",
            "DELETE FROM TabellaCodiciIva WHERE Descrizione = '" & IVA & "'",
            "DELETE FROM TabMagazzini WHERE Magazzino = '" & MAGAZZINO & "'",
            "DELETE FROM CATEGORIE WHERE categoria = '" & CATEGORIA & "'"}
            Banco.Esegui(comando)
        Next
    End Sub

End Class
