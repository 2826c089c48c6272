' Drives the customer-document windows end to end. Each fact opens a window through AperturaForm
' or PannelloPrincipale, fills it through the controls a user touches, answers the dialogs it
' raises through QuandoSiApre, and then checks what was written to TabDocumenti, its lines, stock
' movements and instalments, to files, or to report parameters and printed pixels. Facts that
' change shared settings (the XML or PDF folder, the archive period, the numbering choice,
' TAB_PARAMETRI) read the old value first and put it back in a Finally. QuandoSiApre, at the end,
' polls the open forms on a timer and acts once on each newly shown form of its type, so a modal
' dialog is answered while the click that opened it is still running.
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Customer documents, each opened as the main window opens it (AperturaForm, PannelloPrincipale)
''' and filled as the user fills it. Each test gets its own customer, supplier, article (10 pieces
''' in stock at 10,00 + 22% VAT, minimum stock 5) and payment method (two instalments, 30 and 60
''' days); all of them and every document made for them are removed at the end.
''' </summary>
Public Class DocumentiTests
    Implements IDisposable

    Private Const CLIENTE As String = "TEST DOC CLIENTE"
    Private Const FORNITORE As String = "TEST DOC FORNITORE"
    Private Const CODART As String = "TDOCART1"
    Private Const PAGAMENTO As String = "TEST DOC 30/60"
    ''' <summary>
    ''' Documents are matched by the stored name prefix. This also covers the supplier invoice
    ''' imported from XML, whose supplier is named 'TEST DOC FORNITORE XML', and the filler
    ''' documents named 'TEST DOC LIMITE'.
    ''' </summary>
    Private Const DOCUMENTI_DI_PROVA As String = "RagSociale_Nominativo LIKE 'TEST DOC%'"
    Private ReadOnly idCli, idForn, idArt, idPag, idIva, idMag As Integer
    ''' <summary>
    ''' Folder for the generated XML and PDF files. The constructor empties it, so the facts can
    ''' expect exactly one file of each kind.
    ''' </summary>
    Private ReadOnly cartella As String = Path.Combine(Path.GetTempPath(), "obvevik-test-documenti")

    Public Sub New()
        Banco.Prepara()
        ' What the demo path of the main window sets before any job (PannelloPrincipale.ControlloLicenza).
        ObveVik.VariabiliGlobali.intIDAziendaCorrente = 1
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        Pulisci()
        ' Deleting the folder with its contents means a Single() over its files only sees what the
        ' current fact writes.
        If Directory.Exists(cartella) Then Directory.Delete(cartella, True)
        Banco.Esegui("INSERT INTO TabModalitaPagamento (descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, nGiorniAdd, opzGiorniAdd) VALUES ('" & PAGAMENTO & "', 0, 'Banca', 0, 'Bonifico', 0, 0, 0)")
        idPag = CInt(Banco.Scalare("SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'"))
        ' Two instalments, at 30 and 60 days: amounts are split in two, as in 27,54 → 13,77 +
        ' 13,77, and 24,40 → 12,20 + 12,20 in the XML.
        Banco.Esegui("INSERT INTO TabRatePagamenti (nGiorniScad, IDModPagamento, PagFineMese) VALUES (30, " & idPag & ", 0)")
        Banco.Esegui("INSERT INTO TabRatePagamenti (nGiorniScad, IDModPagamento, PagFineMese) VALUES (60, " & idPag & ", 0)")
        ' A VAT code of the test's own, at 22%. The article and its list price refer to it.
        Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione, predefinita, CodIvaImport, Natura) VALUES ('T22', 22, 'TEST DOC IVA 22%', 0, 'T22', '')")
        idIva = CInt(Banco.Scalare("SELECT MAX(IDCodiceIva) FROM TabellaCodiciIva WHERE Descrizione = 'TEST DOC IVA 22%'"))
        Banco.Esegui("INSERT INTO TabMagazzini (Magazzino, IDAzienda) VALUES ('TEST DOC MAGAZZINO', 1)")
        idMag = CInt(Banco.Scalare("SELECT MAX(IDMagazzino) FROM TabMagazzini WHERE Magazzino = 'TEST DOC MAGAZZINO'"))
        idCli = NuovoNominativo(CLIENTE, 1, "07731905061", "cliente@prova.test")
        idForn = NuovoNominativo(FORNITORE, 2, "07731905183", "fornitore@prova.test")
        ' Minimum stock 5 and supplier idForn. An invoice for 8 pieces leaves 10 − 8 = 2 and so
        ' produces an under-stock line ordered from that supplier.
        Banco.Esegui("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, IDMagazzinoAssociato, IDcategorie, QtàMinima, IDAnagraficaFornitore, PrezzoFornitore) VALUES (1, '" & CODART & "', 'Articolo prova documenti', 'PZ', " & idIva & ", 22, 1, " & idMag & ", 1, 5, " & idForn & ", 6)")
        idArt = CInt(Banco.Scalare("SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "'"))
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo) VALUES (" & idArt & ", 1, 10, 12.2, " & idIva & ", 22, '" & CODART & "')")
        ' The only stock load: 10 pieces in the test warehouse. Giacenza sums every movement of
        ' the article, so it starts at 10.
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDArticolo, CodiceArticolo, IDMagazzino, Caricato, Scaricato, IDTipologiaArticolo, IDAzienda, DataOperazione, Causale) VALUES (" & idArt & ", '" & CODART & "', " & idMag & ", 10, 0, 1, 1, GETDATE(), 'TEST DOC CARICO')")
    End Sub

    ''' <summary>
    ''' Same row as in the other test class, plus an e-mail address. The PDF fact expects the
    ''' customer's address in the sent mail.
    ''' </summary>
    Private Shared Function NuovoNominativo(nome As String, tipo As Integer, piva As String, email As String) As Integer
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Nazione, Piva, CodiceFiscale, Email, Listino, IDModPagamento, SelezionataIVA, Sconto, Sconto1, Sconto2, Sconto3, IDcategoriaCliente, IvaSospesa, bitCliente, bitFornitore, bitDisabilita, Provvigione, Fido) " &
                     "VALUES (1, " & tipo & ", 1, '" & nome & "', '" & nome & "', 'Via Prova 1', 'Roma', '00100', 'RM', 'Italia', '" & piva & "', '" & piva & "', '" & email & "', 1, (SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'), 0, 0, 0, 0, 0, 0, 0, " & If(tipo = 1, 1, 0) & ", " & If(tipo = 2, 1, 0) & ", 0, 0, 0)")
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = '" & nome & "'"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' _principale is declared further down, but field initializers run before the constructor,
        ' so it always exists here.
        _principale.Dispose()
        Pulisci()
    End Sub

    ''' <summary>
    ''' Payment-side, e-invoice, line and movement rows are selected through a subquery on
    ''' TabDocumenti, so they are deleted before the documents themselves. The instalment rows are
    ''' likewise deleted before the payment method they point to.
    ''' </summary>
    Private Shared Sub Pulisci()
        Dim docs As String = "(SELECT IDDocumento FROM TabDocumenti WHERE " & DOCUMENTI_DI_PROVA & ")"
        Banco.Esegui("DELETE FROM TabPagamenti WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabPagamentiPrimaRegistrazione WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocInclusiFatturePA WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabElencoFatturePA WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocumenti_Dettaglio WHERE CodiceArticolo = '" & CODART & "' OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE CodiceArticolo = '" & CODART & "' OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocumenti WHERE " & DOCUMENTI_DI_PROVA)
        Banco.Esegui("DELETE FROM TabListiniPrezzi WHERE CodiceArticolo = '" & CODART & "'")
        Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo = '" & CODART & "'")
        Banco.Esegui("DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE 'TEST DOC%'")
        Banco.Esegui("DELETE FROM TabRatePagamenti WHERE IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "')")
        Banco.Esegui("DELETE FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'")
        ' The mail account added by PdfEMail_ScriveIlPdfELoInviaAlCliente.
        Banco.Esegui("DELETE FROM TabServerEmail WHERE DescrizioneAccount = 'TEST DOC'")
        Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione = 'TEST DOC IVA 22%'")
        Banco.Esegui("DELETE FROM TabMagazzini WHERE Magazzino = 'TEST DOC MAGAZZINO'")
    End Sub

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub DDT_RegistraScaricaIlMagazzinoENumeraInSequenza()
        ' Numbering restarts every year: last year's DDT 9000 does not count.
        Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, IDAnagrafica, RagSociale_Nominativo, NumeroDocumento, Numerazione, AnnoDocumento, DataDocumento, IDDocGenerato) VALUES (1, 1, 0, 'TEST DOC ANNO PRIMA', 9000, '9000/X', " & (Date.Today.Year - 1) & ", '" & (Date.Today.Year - 1) & "-06-30', 0)")
        ' Expected first number, worked out the same way: highest type-1 number of this year
        ' without a NumSec, plus 1. The 9000 is dated last year, so it is excluded; with no DDT
        ' this year the result is 1.
        Dim numero = CInt(Banco.Scalare("SELECT ISNULL(MAX(NumeroDocumento), 0) + 1 FROM TabDocumenti WHERE TipoDocumento = 1 AND NumSec IS NULL AND DataDocumento >= '" & Date.Today.Year & "-01-01'"))
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim primo = Compila(1, Nothing, "3")
            Registra(primo)
            Dim secondo = Compila(1, Nothing, "2")
            Registra(secondo)

            ' Both DDTs, oldest first, must hold consecutive numbers.
            Assert.Equal({numero, numero + 1}, DocumentiDelCliente(1).Select(Function(d) CInt(Banco.Scalare("SELECT NumeroDocumento FROM TabDocumenti WHERE IDDocumento = " & d))).ToArray())
            Dim ddt = DocumentiDelCliente(1).First()
            ' 3 pieces at 10 make 30 taxable, and 30 + 22% gives 36,60 with VAT.
            Assert.Equal(30D, CDec(Banco.Scalare("SELECT TotaleImponibile FROM TabDocumenti WHERE IDDocumento = " & ddt)))
            Assert.Equal(36.6D, CDec(Banco.Scalare("SELECT TotaleIvato FROM TabDocumenti WHERE IDDocumento = " & ddt)))
            Assert.Equal(3D, CDec(Banco.Scalare("SELECT SUM(Scaricato) FROM MovimentazioneArticoli WHERE IDDocumento = " & ddt)))
            ' 10 loaded − 3 − 2 unloaded by the two DDTs.
            Assert.Equal(5D, Giacenza())
            NessunAvviso(r)
        End Using
    End Sub

    <Fact>
    Public Sub FatturaImmediata_ScontoIvaRitenutaERateDalPagamento()
        ' A 10% first discount on the customer, which the new line takes on.
        Banco.Esegui("UPDATE ANAGRAFICA SET Sconto1 = 10 WHERE IDAnagrafica = " & idCli)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "3")
            ' Withholding tax: the user ticks it on its tab and on the line, then Ricalcola.
            doc.TabControl2.SelectedTab = doc.TabPage3
            doc.opzRitenutaAcconto.Checked = True
            ' The line must be ticked for withholding as well as the document;
            ' btnRicalcolaRitenuta then works out RitAcconto.
            doc.dgDettagli.Rows(0).Cells("CalcRitAcconto").Value = True
            doc.btnRicalcolaRitenuta.PerformClick()
            Registra(doc)

            Dim id = DocumentiDelCliente(2).Single()
            Dim t = Riga("SELECT CodDocumento, TotaleImponibile, TotaleIVA, TotaleIvato, RitAcconto, NettoAPagare FROM TabDocumenti WHERE IDDocumento = " & id)
            Assert.Equal("FIMM", CStr(t("CodDocumento")).Trim())
            Assert.Equal(27D, CDec(t("TotaleImponibile")))        ' 3 x 10,00 less 10%
            Assert.Equal(5.94D, CDec(t("TotaleIVA")))            ' 22%
            Assert.Equal(32.94D, CDec(t("TotaleIvato")))
            Assert.Equal(5.4D, CDec(t("RitAcconto")))            ' 20% of 27,00
            Assert.Equal(27.54D, CDec(t("NettoAPagare")))
            Dim rate = Tabella("SELECT ImportoRata, DataScadenzaRata FROM TabPagamenti WHERE IDDocumento = " & id & " ORDER BY DataScadenzaRata")
            ' The net to pay, 27,54, is split over the two instalments of the payment method.
            Assert.Equal({13.77D, 13.77D}, rate.Rows.Cast(Of DataRow).Select(Function(x) CDec(x("ImportoRata"))).ToArray())
            Assert.Equal(Date.Today.AddMonths(1), CDate(rate.Rows(0)("DataScadenzaRata")).Date)
            Assert.Equal(Date.Today.AddMonths(2), CDate(rate.Rows(1)("DataScadenzaRata")).Date)
            ' 10 − 3: the invoice unloads the stock itself, as no DDT came before it.
            Assert.Equal(7D, Giacenza())
            NessunAvviso(r)
        End Using
    End Sub

    ''' <summary>A price of 1000 or more left twice, prices of "-," left once, a discount of ",".</summary>
    <Fact>
    Public Sub FatturaImmediata_PrezziDellaRigaRiletti()
        Dim doc = NuovoDocumento(2, "FIMM")
        ScegliCliente(doc)
        ' A price of 1000 or more is read back twice, so a second LostFocus must read the text the
        ' first one left, still as 1500.
        doc.txtPrezzo.Text = "1500"
        Lascia(doc.txtPrezzo)
        Lascia(doc.txtPrezzo)
        Assert.Equal(1500D, CDec(doc.txtPrezzo.Text))
        doc.txtPrezzoIvato.Text = "-,"
        Lascia(doc.txtPrezzoIvato)
        ' "-," holds no digits and must end up as 0 in both price boxes.
        Assert.Equal(0D, CDec(doc.txtPrezzoIvato.Text))
        doc.txtPrezzo.Text = "-,"
        Lascia(doc.txtPrezzo)
        Assert.Equal(0D, CDec(doc.txtPrezzo.Text))
        ' A lone comma still in a line's discount cell counts as 0 when the line is recalculated.
        AggiungiRiga(doc, CODART, "2")
        ' The comma is written straight into the cell value, then row 0 is recalculated.
        doc.dgDettagli("Sconto1", 0).Value = ","
        doc.CalcoliInDettagli(0)
        ' With the discount read as 0, the amount is exactly 2 × the price without VAT.
        Assert.Equal(2 * CDec(doc.dgDettagli("PrzIvaEscl", 0).Value), CDec(doc.dgDettagli("Importo", 0).Value))
    End Sub

    ''' <summary>An invoice marked issued and then not issued keeps one copy of its first instalments.</summary>
    <Fact>
    Public Sub FatturaEmessa_IPagamentiDellaPrimaRegistrazioneNonRaddoppiano()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "3")
            Registra(doc)
            Dim id = DocumentiDelCliente(2).Single()
            ' Controls.Find with True searches every nested container by name. Single fails if the
            ' button is missing or appears twice.
            Dim emessa = doc.Controls.Find("BtnFatturaEmessa", True).Single()
            Clicca(emessa)      ' issued
            Clicca(emessa)      ' not issued again
            ' Two rows, one per instalment of the payment method, after two clicks: the second
            ' click must not add them again.
            Assert.Equal(2, Banco.Conta("TabPagamentiPrimaRegistrazione", "IDDocumento = " & id))
            Assert.False(CBool(Banco.Scalare("SELECT DocEmesso FROM TabDocumenti WHERE IDDocumento = " & id)))
        End Using
    End Sub

    ''' <summary>
    ''' The transport sheet filled from address-book records that have no phone: the carrier, the
    ''' client and the goods owner get every field there is, and so does a customer whose usual
    ''' carrier has no phone.
    ''' </summary>
    <Fact>
    Public Sub DDT_SchedaTrasportoDaNominativiSenzaTelefono()
        ' A carrier record (TipoContatto 4) with no phone column given. Only the VAT number is
        ' then checked as the proof that it was loaded.
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Piva, bitDisabilita) VALUES (1, 4, 1, 'TEST DOC VETTORE', 'TEST DOC VETTORE', 'Via Vettore 2', 'Milano', '20100', 'MI', '07731905299', 0)")
        Dim idVett = CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = 'TEST DOC VETTORE'"))
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim ddt = Compila(1, Nothing, "1")
            Using q As New QuandoSiApre(Of ObveVik.frmVettore)(
                Sub(f)
                    ' The carrier's row is found through its bound DataRowView, because the grid's
                    ' visible columns do not include IDAnagrafica.
                    Dim riga = f.dgGrid.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(CType(x.DataBoundItem, DataRowView)("IDAnagrafica")) = idVett)
                    ' The current cell has to be a visible cell of the row, so the first visible
                    ' one is chosen before SelezionaVoce.
                    f.dgGrid.CurrentCell = riga.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    f.SelezionaVoce()
                End Sub)
                Clicca(ddt.btnVettore)
            End Using
            Assert.Equal("07731905299", ddt.txtPivaVettore.Text)
            Using p = ScegliNellElenco(CLIENTE)
                Clicca(ddt.btnCommittente)
            End Using
            Assert.Equal("07731905061", ddt.txtPivaCommittente.Text)
            ' OnLinkClicked is protected, so it is invoked through reflection. The link copies the
            ' recipient's address into the owner's fields.
            GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ddt.lnkcaricaDatiDestinatarioInProprietario, {New LinkLabelLinkClickedEventArgs(Nothing)})
            Assert.Equal("Via Prova 1", ddt.txtIndirizzoProprietario.Text)

            ' Gives the customer a usual carrier. A new DDT for that customer must then fill the
            ' carrier's name by itself.
            Banco.Esegui("UPDATE ANAGRAFICA SET IDVettore = " & idVett & " WHERE IDAnagrafica = " & idCli)
            Dim altro = NuovoDocumento(1, Nothing)
            ScegliCliente(altro)
            Assert.Equal("TEST DOC VETTORE", altro.txtVettore.Text)
            Assert.Equal("Via Prova 1", altro.txtIndirizzo_D.Text)
            NessunAvviso(r)
        End Using
    End Sub

    ''' <summary>With the package count worked out automatically, a line whose count is cleared counts none.</summary>
    <Fact>
    Public Sub DDT_ColliAutomaticiConRigaSenzaColli()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim ddt = Compila(1, Nothing, "2")
            ddt.TabControl1.SelectedTab = ddt.TabDettagliDocumento
            ' With automatic counting on, the document total follows the lines' NumColli.
            ddt.opzCalcolaColliAut.Checked = True
            Scrivi(ddt.dgDettagli.Rows(0).Cells("NumColli"), "3")
            Assert.Equal("3", ddt.txtNumColli.Text)
            ' Clearing the only line's count must give a total of 0, not a failed read of an empty
            ' cell.
            Scrivi(ddt.dgDettagli.Rows(0).Cells("NumColli"), "")
            Assert.Equal("0", ddt.txtNumColli.Text)
            NessunAvviso(r)
        End Using
    End Sub

    ''' <summary>
    ''' Each type keeps its code; accompanying invoices and debit notes share the invoices'
    ''' numbering; invoices and debit notes unload the stock and write instalments, a credit note
    ''' loads the stock back and writes instalments, proforma, quote and order touch neither.
    ''' </summary>
    <Fact>
    Public Sub AltriDocumentiDiVendita_CodiceNumerazioneMagazzinoEScadenze()
        ' Each case holds: type, code (Nothing for types without one), expected stock change, and
        ' expected number of instalments. For example, FACC gives −2 and 2, and type 12 gives +2
        ' and 2.
        Dim casi = {({2, "FACC", -2, 2}), ({2, "FNDA", -2, 2}), ({7, "FPRO", 0, 0}), ({6, Nothing, 0, 0}), ({5, Nothing, 0, 0}), ({12, Nothing, 2, 2})}
        Dim numeri As New List(Of Integer)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            For Each caso In casi
                Dim tipo = CInt(caso(0)), codice = CStr(caso(1))
                Dim giacenzaPrima = Giacenza()
                Dim doc = Compila(tipo, codice, "2")
                Registra(doc)
                Dim id = DocumentiDelCliente(tipo).Last()
                Dim t = Riga("SELECT CodDocumento, NumeroDocumento, TotaleIvato FROM TabDocumenti WHERE IDDocumento = " & id)
                Dim cosa = tipo & " " & codice
                ' A type without a code must store none: If turns Nothing into "", which is
                ' compared with the trimmed stored code.
                Assert.True(If(codice, "") = ObveVik.Mod_SqlDataHelper.SafeText(t("CodDocumento")).Trim(), cosa)
                numeri.Add(CInt(t("NumeroDocumento")))
                ' 2 pieces at 10 plus 22% VAT gives 24,40 for every type.
                Assert.True(24.4D = CDec(t("TotaleIvato")), cosa)
                Assert.True(giacenzaPrima + CInt(caso(2)) = Giacenza(), cosa & ": giacenza " & Giacenza())
                Assert.True(CInt(caso(3)) = Banco.Conta("TabPagamenti", "IDDocumento = " & id), cosa & ": rate")
                doc.Close()
            Next
            ' The first two cases, FACC then FNDA, must follow each other in the invoices'
            ' numbering.
            Assert.Equal(numeri(0) + 1, numeri(1))
            NessunAvviso(r)
        End Using
    End Sub

    <Fact>
    Public Sub ResoDaCliente_RicaricaIlMagazzino()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' A customer return is type 17 and opens in the supplier-DDT window, whose supplier
            ' button lists the customer.
            ObveVik.AperturaForm.NuovoResoDaCliente(Principale(), 17)
            Dim reso = Application.OpenForms.OfType(Of ObveVik.Form_DDTFornitori)().Last()
            Using p = ScegliNellElenco(CLIENTE)
                reso.btnVisFornitori.PerformClick()
            End Using
            Assert.Equal(CStr(idCli), reso.txtIDFornitore.Text)
            reso.txtCodArticolo.Text = CODART
            ' Return in the code box loads the article; Return in the quantity box adds the line.
            Premi(reso.txtCodArticolo, Keys.Return)
            reso.txtQta.Text = "4"
            Premi(reso.txtQta, Keys.Return)
            reso.btnRegistra.PerformClick()
            Application.DoEvents()

            Dim id = DocumentiDelCliente(17).Single()
            Assert.Equal(4D, CDec(Banco.Scalare("SELECT SUM(Caricato) FROM MovimentazioneArticoli WHERE IDDocumento = " & id)))
            ' 10 + 4 loaded back by the return.
            Assert.Equal(14D, Giacenza())
        End Using
    End Sub

    ''' <summary>A new e-invoice from the main window, then its FatturaPA file.</summary>
    <Fact>
    Public Sub FatturaElettronica_FileXmlConIValoriDellaFattura()
        ' The XML folder typed in the window is kept in the settings: put the user's back after.
        Dim cartellaPrima = ObveVik.Mod_CreaFileConfig._VisStatoCampoTesto("PathFatturePA", "")
        Try
            FatturaElettronica_Genera()
        Finally
            ObveVik.Mod_CreaFileConfig._Agg_StatoCampoTesto("PathFatturePA", "", If(cartellaPrima, ""))
        End Try
    End Sub

    Private Sub FatturaElettronica_Genera()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' The main panel is created only to run its e-invoice command, and is disposed with
            ' the Using.
            Using pannello As New ObveVik.PannelloPrincipale
                Using q As New QuandoSiApre(Of ObveVik.frmSelTipoDocFattPA)(
                    Sub(f)
                        f.opzFIMM.Checked = True
                        f.btnConferma.PerformClick()
                    End Sub)
                    ' The command first asks for the document type; the watcher answers FIMM.
                    pannello._FatturaElettronica()
                End Using
                Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
                ' A document opened this way must already allow creating the XML.
                Assert.True(doc.btnCReaFatturaPA.Enabled)
                ScegliCliente(doc)
                AggiungiRiga(doc, CODART, "2")
                Registra(doc)
                ' Virtual stamp duty, on the e-invoice tab.
                doc.TabControl1.SelectedTab = doc.TabFatturaElettronica
                Clicca(doc.chkBolloVirtuale)
                ' The stamp amount is typed with a comma, as the user types it.
                doc.txtImportoBollo.Text = "2,00"
                Using q As New QuandoSiApre(Of ObveVik.GenFattSelezionate)(
                    Sub(f)
                        f.txtCartella.Text = cartella
                        f.btnGenera.PerformClick()
                        f.btnChiudi.PerformClick()
                    End Sub)
                    doc.btnCReaFatturaPA.PerformClick()
                End Using
            End Using

            Dim id = DocumentiDelCliente(2).Single()
            ' The folder was deleted in the constructor, so Single proves that exactly one XML was
            ' written.
            Dim file = Directory.GetFiles(cartella, "*.xml").Single()
            Dim x = XDocument.Load(file)
            ' Finds the first element by local name, whatever its namespace, and returns its text.
            Dim v = Function(nome As String) x.Descendants().First(Function(e) e.Name.LocalName = nome).Value
            Dim tutti = Function(nome As String) x.Descendants().Where(Function(e) e.Name.LocalName = nome).Select(Function(e) e.Value).ToArray()
            Assert.Equal("TD01", v("TipoDocumento"))
            Assert.Equal(CStr(Banco.Scalare("SELECT Numerazione FROM TabDocumenti WHERE IDDocumento = " & id)).Trim(), v("Numero"))
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), v("Data"))
            ' IdCodice is searched under CessionarioCommittente, so the customer's VAT number is
            ' read and not the seller's.
            Assert.Equal("07731905061", x.Descendants().First(Function(e) e.Name.LocalName = "CessionarioCommittente").Descendants().First(Function(e) e.Name.LocalName = "IdCodice").Value)
            Assert.Equal(CLIENTE, x.Descendants().First(Function(e) e.Name.LocalName = "CessionarioCommittente").Descendants().First(Function(e) e.Name.LocalName = "Denominazione").Value)
            ' 24,40 = 2 × 10 + 22%, and the 2,00 stamp is not added to it or to the two 12,20
            ' instalments.
            Assert.Equal("24.40", v("ImportoTotaleDocumento"))
            Assert.Equal(CODART, v("CodiceValore"))
            Assert.Equal("2.00", v("Quantita"))
            Assert.Equal("10.00", v("PrezzoUnitario"))
            Assert.Equal("20.00", v("ImponibileImporto"))
            Assert.Equal("4.40", v("Imposta"))
            Assert.Equal({"12.20", "12.20"}, tutti("ImportoPagamento"))
            Assert.Equal("SI", v("BolloVirtuale"))
            Assert.Equal("2.00", v("ImportoBollo"))
            ' The document must also be recorded as having its XML generated.
            Assert.Equal(1, Banco.Conta("TabElencoFatturePA", "XMLGenerato = 1 AND IDDocumento = " & id))
        End Using
    End Sub

    ''' <summary>
    ''' The e-invoice numbering picked when none is set is stored for the current company only,
    ''' not over another company's.
    ''' </summary>
    <Fact>
    Public Sub FatturaElettronica_NumerazioneSceltaSoloPerLAzienda()
        ' Kept as read, DBNull included, so the Finally can write back NULL or the text.
        Dim numPrima = Banco.Scalare("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda = 1")
        Dim sceltaPrima = ObveVik.Mod_CreaFileConfig._VisStatoCheckBox("NumSecPA_NOIMPOSTATA", "")
        Banco.Esegui("UPDATE TAB_PARAMETRI SET NumFattPA = NULL WHERE IDAzienda = 1")
        ' A second company's row. The chosen numbering must not be written over it.
        Banco.Esegui("INSERT INTO TAB_PARAMETRI (IDAzienda, NumFattPA) VALUES (99, '/TESTPA')")
        Try
            ' Clears the saved "go on without numbering" choice, so VerificaNumerazPerFattPA asks.
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("NumSecPA_NOIMPOSTATA", "", False)
            Dim doc = NuovoDocumento(2, "FIMM")
            ' "Go on without one?" No, then the first numbering of the list.
            Using r As New RispostaAiMessaggi(DialogResult.No)
                Using q As New QuandoSiApre(Of ObveVik.dlsNumFatture)(Sub(f) f.btnOK.PerformClick())
                    doc.VerificaNumerazPerFattPA()
                End Using
            End Using
            ' The expected numbering is the one whose ID VariabiliGlobali.intElementoSel holds
            ' after the chooser's OK.
            Dim scelta = CStr(Banco.Scalare("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = " & ObveVik.VariabiliGlobali.intElementoSel)).Trim()
            Assert.Equal(scelta, CStr(Banco.Scalare("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda = 1")).Trim())
            Assert.Equal("/TESTPA", CStr(Banco.Scalare("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda = 99")).Trim())
        Finally
            Banco.Esegui("DELETE FROM TAB_PARAMETRI WHERE IDAzienda = 99")
            ' Apostrophes are doubled so a saved value containing one can be put back in the SQL
            ' text.
            Banco.Esegui("UPDATE TAB_PARAMETRI SET NumFattPA = " & If(IsDBNull(numPrima), "NULL", "'" & CStr(numPrima).Replace("'", "''") & "'") & " WHERE IDAzienda = 1")
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("NumSecPA_NOIMPOSTATA", "", sceltaPrima)
        End Try
    End Sub

    ''' <summary>A supplier's FatturaPA file imported as a registered supplier invoice (type 3).</summary>
    <Fact>
    Public Sub ImportaXML_RegistraLaFatturaDelFornitore()
        Directory.CreateDirectory(cartella)
        ' The file name follows the FatturaPA pattern of country, VAT number and progressive.
        Dim file = Path.Combine(cartella, "IT07731905999_00007.xml")
        Dim p As XNamespace = "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2"
        Dim fattura = <?xml version="1.0" encoding="utf-8"?>
                      <p:FatturaElettronica xmlns:p="http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2" versione="FPR12">
                          <FatturaElettronicaHeader>
                              <CedentePrestatore>
                                  <DatiAnagrafici>
                                      <IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>07731905999</IdCodice></IdFiscaleIVA>
                                      <Anagrafica><Denominazione>TEST DOC FORNITORE XML</Denominazione></Anagrafica>
                                  </DatiAnagrafici>
                                  <Sede><Indirizzo>Via Prova 1</Indirizzo><CAP>00100</CAP><Comune>Roma</Comune><Provincia>RM</Provincia><Nazione>IT</Nazione></Sede>
                              </CedentePrestatore>
                          </FatturaElettronicaHeader>
                          <FatturaElettronicaBody>
                              <DatiGenerali>
                                  <DatiGeneraliDocumento><TipoDocumento>TD01</TipoDocumento><Divisa>EUR</Divisa><Data>2026-03-05</Data><Numero>A-77</Numero><ImportoTotaleDocumento>61.00</ImportoTotaleDocumento></DatiGeneraliDocumento>
                              </DatiGenerali>
                              <DatiBeniServizi>
                                  <DettaglioLinee><NumeroLinea>1</NumeroLinea><Descrizione>Bulloni</Descrizione><Quantita>10.00</Quantita><PrezzoUnitario>5.00</PrezzoUnitario><PrezzoTotale>50.00</PrezzoTotale><AliquotaIVA>22.00</AliquotaIVA></DettaglioLinee>
                                  <DatiRiepilogo><AliquotaIVA>22.00</AliquotaIVA><ImponibileImporto>50.00</ImponibileImporto><Imposta>11.00</Imposta></DatiRiepilogo>
                              </DatiBeniServizi>
                              <DatiPagamento><CondizioniPagamento>TP02</CondizioniPagamento><DettaglioPagamento><ModalitaPagamento>MP05</ModalitaPagamento><DataScadenzaPagamento>2026-04-05</DataScadenzaPagamento><ImportoPagamento>61.00</ImportoPagamento></DettaglioPagamento></DatiPagamento>
                          </FatturaElettronicaBody>
                      </p:FatturaElettronica>
        ' Written to disk because the program reads the invoice through its file chooser.
        fattura.Save(file)
        Dim esiti As New List(Of String)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim importa As New ObveVik.ImportaXML With {.Owner = Principale()}
            importa.Show()
            ' The same file twice: the second time the invoice is already there.
            For volta = 1 To 2
                ' ScegliFile answers the file chooser for the Using's lifetime. Each time round,
                ' the same file is chosen and imported.
                Using q = ScegliFile(file)
                    importa.btnScegliFile.PerformClick()
                End Using
                importa.btnImporta.PerformClick()
                ' The outcome of the import is read from the first row's Esito cell, once per
                ' attempt.
                esiti.Add(CStr(importa.dgElenco.Rows(0).Cells("Esito").Value))
            Next
            importa.Close()

            ' The supplier it registered is usable in a purchase invoice.
            ObveVik.AperturaForm.NuovoRegFattCarico(Principale(), 10)
            ' Type 10 opens the purchase-invoice window, whose supplier list must include the
            ' supplier created by the import.
            Dim acquisto = Application.OpenForms.OfType(Of ObveVik.Form_FattCaricoMagazzino)().Last()
            Using q = ScegliNellElenco("TEST DOC FORNITORE XML")
                acquisto.btnVisFornitori.PerformClick()
            End Using
            Assert.Equal("07731905999", acquisto.txtPIVA_D.Text)
        End Using

        Assert.StartsWith("Importata", esiti(0))
        Assert.Equal("Già importata", esiti(1))
        ' The import must have created the supplier as TipoContatto 2, found by its VAT number.
        Dim fornitore = CInt(Banco.Scalare("SELECT IDAnagrafica FROM ANAGRAFICA WHERE TipoContatto = 2 AND Piva = '07731905999'"))
        Dim t = Riga("SELECT IDDocumento, IDAnagrafica, NumFattFornitore, DataFattFornitore, TotaleImponibile, TotaleIVA, TotaleIvato FROM TabDocumenti WHERE TipoDocumento = 3 AND " & DOCUMENTI_DI_PROVA)
        Assert.Equal(fornitore, CInt(t("IDAnagrafica")))
        Assert.Equal("A-77", CStr(t("NumFattFornitore")).Trim())
        Assert.Equal(New Date(2026, 3, 5), CDate(t("DataFattFornitore")).Date)
        ' 50 taxable + 11 VAT = 61, as in the file's summary.
        Assert.Equal({50D, 11D, 61D}, {CDec(t("TotaleImponibile")), CDec(t("TotaleIVA")), CDec(t("TotaleIvato"))})
        Assert.Equal("Bulloni", CStr(Banco.Scalare("SELECT Descrizione FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = " & CInt(t("IDDocumento")))).Trim())
        ' The instalments must add up to the file's single 61,00 payment.
        Assert.Equal(61D, CDec(Banco.Scalare("SELECT SUM(ImportoRata) FROM TabPagamenti WHERE IDDocumento = " & CInt(t("IDDocumento")))))
    End Sub

    ''' <summary>One invoice for two DDTs of the same customer, from the main window's menu.</summary>
    <Fact>
    Public Sub GeneraFattura_DaDueDDTDelloStessoCliente()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            ' Two DDTs of 3 and 2 pieces; the invoice must carry 5 pieces and 50 taxable.
            Dim ddts = {DDTRegistrato("3"), DDTRegistrato("2")}
            Using q As New QuandoSiApre(Of ObveVik.FrmGeneraFattura)(
                Sub(f)
                    For Each riga As DataGridViewRow In f.dgDoc.Rows
                        ' Only the two test DDTs are ticked among whatever rows the window lists.
                        If ddts.Contains(CInt(riga.Cells("IDDocumento").Value)) Then riga.Cells("Scegli").Value = True
                    Next
                    f.btnGeneraFatt.PerformClick()
                End Sub)
                ObveVik.AperturaForm.GeneraFatturaDaDoc(Principale(), 0, 2, 1)   ' Genera fattura da DDT
            End Using
            Dim fattura = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
            Assert.Equal(CStr(idCli), fattura.txtIDAnagrafica.Text)
            Registra(fattura)

            Dim id = DocumentiDelCliente(2).Single()
            Assert.Equal(50D, CDec(Banco.Scalare("SELECT TotaleImponibile FROM TabDocumenti WHERE IDDocumento = " & id)))
            Assert.Equal(5D, CDec(Banco.Scalare("SELECT SUM(Quantità) FROM TabDocumenti_Dettaglio WHERE IDarticolo = " & idArt & " AND IDDocumento = " & id)))
            ' Both DDTs must point at the new invoice through IDDocGenerato.
            Assert.Equal(2, Banco.Conta("TabDocumenti", "IDDocGenerato = " & id & " AND TipoDocumento = 1"))
            Assert.Equal(5D, Giacenza())     ' the DDTs unloaded the goods, the invoice does not again
            Assert.Equal(2, Banco.Conta("TabPagamenti", "IDDocumento = " & id))
        End Using
    End Sub

    ''' <summary>A DDT included into an invoice through "Includi documento - DDT".</summary>
    <Fact>
    Public Sub IncludiDDTInFattura_RigheERiferimento()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim idDdt = DDTRegistrato("4")
            Dim fattura = NuovoDocumento(2, "FIMM")
            ScegliCliente(fattura)
            Using q As New QuandoSiApre(Of ObveVik.ElencoDocDaIncludere)(
                Sub(f)
                    For Each riga As DataGridViewRow In f.dgDoc.Rows
                        ' The row's first cell holds the document ID. The tick is made with a
                        ' click on the cell.
                        If CInt(riga.Cells(0).Value) = idDdt Then ClickCella(riga.Cells("ScegliDoc"))
                    Next
                    f.btnAggiungiAlDoc.PerformClick()
                    f.btnChiudi.PerformClick()
                End Sub)
                fattura.MnuIncludiDDT.PerformClick()
            End Using
            ' The included DDT's single line must appear once in the invoice grid.
            Assert.Equal(1, q_Righe(fattura, CODART))
            Registra(fattura)

            Dim id = DocumentiDelCliente(2).Single()
            ' 4 pieces at 10 = 40.
            Assert.Equal(40D, CDec(Banco.Scalare("SELECT TotaleImponibile FROM TabDocumenti WHERE IDDocumento = " & id)))
            Assert.Equal(id, CInt(Banco.Scalare("SELECT IDDocGenerato FROM TabDocumenti WHERE IDDocumento = " & idDdt)))
            ' 10 − 4: only the DDT unloads, and the invoice that includes it does not.
            Assert.Equal(6D, Giacenza())
        End Using
    End Sub

    ''' <summary>Document archive from the main window: list, filter, open, duplicate; no delete in the demo.</summary>
    <Fact>
    Public Sub ArchivioDocumenti_ElencaFiltraApreDuplicaENonEliminaInDemo()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim idDdt = DDTRegistrato("2")

            ObveVik.AperturaForm.ApriArchivioDoc(Principale(), 0)
            Dim archivio = Application.OpenForms.OfType(Of ObveVik.ArchivioDocumenti)().Last()
            ScegliInElenco(archivio.cmbTipoDoc, 1)
            Using p = ScegliNellElenco(CLIENTE)
                archivio.btnClienti.PerformClick()
            End Using
            ' Waits until the filtered grid holds exactly the one DDT.
            Attendi(Function() archivio.dgElenco.RowCount = 1)
            Assert.Equal(idDdt, CInt(archivio.dgElenco.Rows(0).Cells("IDDocumento").Value))

            archivio.dgElenco.CurrentCell = archivio.dgElenco.Rows(0).Cells("Numerazione")
            archivio.btnModifica.PerformClick()
            Dim aperto = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
            Assert.Equal(CStr(idDdt), aperto.txtIDDoc.Text)
            Assert.Equal(1, q_Righe(aperto, CODART))
            ' The user moves the date by a day and saves: the archive row shows the new date.
            Dim nuovaData = aperto.DataDoc.Value.Date.AddDays(If(aperto.DataDoc.Value.Day = 1, 1, -1))
            aperto.DataDoc.Value = nuovaData
            ' The stock check window may open on save. It is answered OK so the save goes on.
            Using q As New QuandoSiApre(Of ObveVik.frmMsgListaArticoli)(Sub(f) f.btnOK.PerformClick())
                Registra(aperto)
            End Using
            Assert.Equal(nuovaData, CDate(Banco.Scalare("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = " & idDdt)).Date)
            ' The archive's own row must show the new date after the document is saved from the
            ' window it opened.
            Assert.Equal(nuovaData, CDate(archivio.dgElenco.Rows(0).Cells("DataDocumento").Value).Date)
            aperto.Close()

            ' Created after the edited document was closed, so the next Form_Documenti to open is
            ' the copy. The callback saves it and closes it.
            Using q As New QuandoSiApre(Of ObveVik.Form_Documenti)(
                Sub(copia)
                    Registra(copia)
                    copia.Close()
                End Sub)
                archivio.btnDuplica.PerformClick()
            End Using
            Dim copie = DocumentiDelCliente(1)
            Assert.Equal(2, copie.Count)
            Assert.Equal(2D, CDec(Banco.Scalare("SELECT SUM(Quantità) FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & copie.Last())))
            ' 10 − 2 − 2: the copy unloads its own 2 pieces.
            Assert.Equal(6D, Giacenza())

            ' Emptied, so Single below sees only the message raised by the delete.
            r.Messaggi.Clear()
            archivio.dgElenco.Rows(0).Selected = True
            archivio.btnElimina.PerformClick()
            Assert.Contains("versione di valutazione", r.Messaggi.Single())
            ' Both DDTs remain after the delete attempt.
            Assert.Equal(2, DocumentiDelCliente(1).Count)
        End Using
    End Sub

    ''' <summary>
    ''' An invoice reopened from the archive and saved again (its empty delivery date is
    ''' stored as SQL Server stores '', 1900-01-01) is listed under every period of the archive.
    ''' </summary>
    <Fact>
    Public Sub ArchivioDocumenti_FatturaRiapertaESalvataSiElencaInOgniPeriodo()
        ' The archive's saved period filter, read first so the Finally can put it back.
        Dim periodoPrima = ObveVik.Mod_CreaFileConfig._VisStatoCampoTesto("FiltraPer", "ArchivioDocumenti")
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Dim doc = Compila(2, "FIMM", "1")
                Registra(doc)
                doc.Close()
                Dim id = DocumentiDelCliente(2).Single()

                ObveVik.AperturaForm.ApriArchivioDoc(Principale(), 0)
                Dim archivio = Application.OpenForms.OfType(Of ObveVik.ArchivioDocumenti)().Last()
                ScegliInElenco(archivio.cmbTipoDoc, 2)
                Using p = ScegliNellElenco(CLIENTE)
                    archivio.btnClienti.PerformClick()
                End Using
                Attendi(Function() archivio.dgElenco.RowCount = 1)
                archivio.dgElenco.CurrentCell = archivio.dgElenco.Rows(0).Cells("Numerazione")
                archivio.btnModifica.PerformClick()
                Dim aperto = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
                ' The stock check counts only movements of other documents (the test's load has none): the user goes on.
                Using q As New QuandoSiApre(Of ObveVik.frmMsgListaArticoli)(Sub(f) f.btnOK.PerformClick())
                    Registra(aperto)
                End Using
                aperto.Close()
                For Each periodo In {archivio.opzAdOggi, archivio.opzAnno}
                    ' The grid is emptied first, so Attendi waits for the reload and does not pass
                    ' on the old rows.
                    archivio.dgElenco.DataSource = Nothing
                    periodo.PerformClick()
                    Attendi(Function() archivio.dgElenco.RowCount = 1)
                    Assert.Equal({id}, archivio.dgElenco.Rows.Cast(Of DataGridViewRow).Select(Function(x) CInt(x.Cells("IDDocumento").Value)))
                Next
                NessunAvviso(r)
                ' The empty delivery date is stored as 1900-01-01, which the period filters must
                ' still list.
                Assert.Equal(New Date(1900, 1, 1), CDate(Banco.Scalare("SELECT DataConsegna FROM TabDocumenti WHERE IDDocumento = " & id)))
            End Using
        Finally
            ObveVik.Mod_CreaFileConfig._Agg_StatoCampoTesto("FiltraPer", "ArchivioDocumenti", If(periodoPrima, ""))
        End Try
    End Sub

    ''' <summary>The print preview hands the report the document's header, lines and totals.</summary>
    <Fact>
    Public Sub AnteprimaStampa_MostraIDatiDelDocumento()
        ' The customer code that the report shows as "Cod. Cliente:CDOC1".
        Banco.Esegui("UPDATE ANAGRAFICA SET Codice = 'CDOC1' WHERE IDAnagrafica = " & idCli)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "3")
            Registra(doc)
            ' The country, vehicle and transport fields may be empty (NULL); the customer's own code still shows.
            Banco.Esegui("UPDATE TabDocumenti SET Nazione = NULL, Nazione_D2 = NULL, Marca = NULL, Vettore = NULL, Peso = NULL WHERE IDDocumento = " & DocumentiDelCliente(2).Single())
            Dim testo As String = Nothing
            Using q As New QuandoSiApre(Of ObveVik.StampaDoc)(
                Sub(f)
                    testo = TestoDelReport(f)
                    f.Close()
                End Sub)
                doc.btnAnteprimaStampa.PerformClick()
            End Using
            Assert.NotNull(testo)
            Assert.Contains("Articolo prova documenti", testo)
            Assert.Contains(CLIENTE, testo)
            ' 36,60 with VAT, written with a comma.
            Assert.Contains("36,6", testo)
            Assert.Contains("Cod. Cliente:CDOC1", testo)
            ' On the pre-printed sheet the goods total box shows the lines' 30,00, not the VAT-inclusive 36,60;
            ' a 10% document discount shows as 3,00 and leaves 27,00 of net goods.
            Banco.Esegui("UPDATE TabDocumenti SET Sconto = 10 WHERE IDDocumento = " & DocumentiDelCliente(2).Single())
            ' Two bitmaps of one size: one receives the program's page, the other the text
            ' expected in each box. The boxes are compared pixel by pixel.
            Dim pagina As New Drawing.Bitmap(1000, 1300), atteso As New Drawing.Bitmap(1000, 1300)
            Using q As New QuandoSiApre(Of ObveVik.frmPrint)(
                Sub(f)
                    Using g = Drawing.Graphics.FromImage(pagina)
                        ' The print handler is private and is invoked with a Graphics drawn on the
                        ' bitmap. The margin and page bounds are passed as Nothing.
                        f.GetType().GetMethod("PrintDocument1_PrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, New Drawing.Printing.PrintPageEventArgs(g, Nothing, Nothing, Nothing)})
                    End Using
                    f.Close()
                End Sub)
                doc.StampaSuFoglioPrestampato()
            End Using
            ' Scales a stored print position by 1/0.254, so for example 25.4 becomes 100.
            Dim mm = Function(n As String) CInt(CSng(ObveVik.Mod_CreaFileConfigStampe._XPosColStampa(n) / 0.254))
            Dim mostra = Function(n As String, valore As Decimal)
                             Dim box As New Drawing.Rectangle(mm("xRect" & n), mm("YRect" & n), mm("Width" & n), mm("Height" & n))
                             Using g = Drawing.Graphics.FromImage(atteso), font As New Drawing.Font(ObveVik.Mod_CreaFileConfigStampe._NomeFontCaratterePrint("All"), ObveVik.Mod_CreaFileConfigStampe._DimFontPrint("All"))
                                 ' The expected amount is drawn with the font and number format
                                 ' the print settings give, so only an identical value yields
                                 ' identical pixels.
                                 g.DrawString(Format(valore, ObveVik.ModuloFunzioniVarie2.RicavaFormattazioneNumeri(2, ObveVik.Mod_CreaFileConfig._TipoValuta())), font, Drawing.Brushes.Black, box, New Drawing.StringFormat())
                             End Using
                             ' Compares the pixels inside each box, leaving out its first row and
                             ' column.
                             Return Enumerable.Range(box.X + 1, box.Width - 1).All(Function(x) Enumerable.Range(box.Y + 1, box.Height - 1).All(Function(y) pagina.GetPixel(x, y) = atteso.GetPixel(x, y)))
                         End Function
            ' Goods 30,00 (3 × 10), discount 3,00 (10%), net goods 27,00.
            Assert.True(mostra("TotMerce", 30D))
            Assert.True(mostra("TotSconto", 3D))
            Assert.True(mostra("NettoMerce", 27D))
        End Using
    End Sub

    ''' <summary>"Crea PDF e invia e-mail": the PDF file is written and the mail carries it.</summary>
    <Fact>
    Public Sub PdfEMail_ScriveIlPdfELoInviaAlCliente()
        ' An account pointing at port 2525 on the local host; the sent mail is then looked for as
        ' a file.
        Banco.Esegui("INSERT INTO TabServerEmail (DescrizioneAccount, ServerSMTP, PortaSMTP, EnableSSL, Credenziali, ConfermaDiLettura, EmailMIttente, NomeMittente, Predefinito) VALUES ('TEST DOC', '127.0.0.1', '2525', 0, 0, 0, 'test.doc@localhost', 'Test documenti', 0)")
        Dim idAccount = CInt(Banco.Scalare("SELECT MAX(IDServerPosta) FROM TabServerEmail WHERE DescrizioneAccount = 'TEST DOC'"))
        Dim pathPrima = ObveVik.Mod_CreaFileConfig._PathFilePDF()
        ' The data folder comes from OBVEVIK_DATA, or /tmp/obvevik-data if it is unset; the mail
        ' files are in its "mail" subfolder.
        Dim posta = IO.Path.Combine(If(Environment.GetEnvironmentVariable("OBVEVIK_DATA"), "/tmp/obvevik-data"), "mail")
        ' Counts the files already there, so the wait below ends only once a new one arrives.
        Dim mailPrima = If(Directory.Exists(posta), Directory.GetFiles(posta).Length, 0)
        Try
            Directory.CreateDirectory(cartella)
            ObveVik.Mod_CreaFileConfig._AggiornaPath_PDF(cartella)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Dim doc = Compila(2, "FIMM", "3")
                Registra(doc)
                Using q As New QuandoSiApre(Of ObveVik.SelPathFilePDF)(
                    Sub(f)
                        ' "imposta come percorso predefinito" keeps the base folder, not the type's subfolder
                        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.linkPath_Predef_Pdf, {New LinkLabelLinkClickedEventArgs(f.linkPath_Predef_Pdf.Links(0))})
                        f.btnConferma.PerformClick()
                    End Sub)
                    Using m As New QuandoSiApre(Of ObveVik.frmInviaEmail)(
                        Sub(f)
                            f.cmbAccount.SelectedValue = idAccount
                            f.btnInvia.PerformClick()
                        End Sub)
                        doc.btnInviaMail.PerformClick()
                    End Using
                End Using
                ' The texts collected by RispostaAiMessaggi must include the send confirmation.
                Assert.Contains("Messaggio inviato.", r.Messaggi)
            End Using
            ' Searched in subfolders as well, because the PDF can go into a subfolder of the base
            ' folder. Single proves that only one was written.
            Dim pdf = Directory.GetFiles(cartella, "*.pdf", SearchOption.AllDirectories).Single()
            ' A PDF file begins with the bytes "%PDF".
            Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(pdf), 0, 4))
            Attendi(Function() Directory.GetFiles(posta).Length > mailPrima)
            ' The newest file in the mail folder is taken as this fact's mail.
            Dim mail = Directory.GetFiles(posta).OrderBy(Function(f) File.GetLastWriteTime(f)).Last()
            Dim testo = File.ReadAllText(mail)
            Assert.Contains("cliente@prova.test", testo)
            Assert.Contains(Path.GetFileName(pdf), testo)
            ' The saved PDF path must still be the base folder.
            Assert.Equal(cartella, ObveVik.Mod_CreaFileConfig._PathFilePDF())
        Finally
            ObveVik.Mod_CreaFileConfig._AggiornaPath_PDF(If(pathPrima, ""))
        End Try
    End Sub

    ''' <summary>Under-stock lines of an invoice become an order to the article's supplier.</summary>
    <Fact>
    Public Sub OrdineSottoscorta_OrdinaAlFornitoreLeRigheSottoscorta()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "8")          ' 10 in stock - 8 = 2, under the minimum of 5
            doc.TabControl1.SelectedTab = doc.TabDettagliDocumento
            Using q As New QuandoSiApre(Of ObveVik.frmArtSottoscortaPerOrdine)(
                Sub(f)
                    For Each riga As DataGridViewRow In f.dgDettagli.Rows
                        ' Every listed under-stock line is ticked before confirming.
                        riga.Cells("Col_SelezionaInDg").Value = True
                    Next
                    f.btnConferma.PerformClick()
                End Sub)
                doc.btnGeneraOrdineSottoscorta.PerformClick()
            End Using
            ' The newest supplier order (type 4) of the article's supplier.
            Dim ordine = CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE TipoDocumento = 4 AND IDAnagrafica = " & idForn))
            Assert.Contains("L'ordine è stato registrato correttamente.", r.Messaggi)
            Assert.Equal(idArt, CInt(Banco.Scalare("SELECT IDarticolo FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & ordine)))
        End Using
    End Sub

    ''' <summary>A customer order confirmed with no line ticked registers no order.</summary>
    <Fact>
    Public Sub OrdineSottoscorta_SenzaRigheSpuntateNessunOrdineCliente()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "8")
            doc.TabControl1.SelectedTab = doc.TabDettagliDocumento
            Using q As New QuandoSiApre(Of ObveVik.frmArtSottoscortaPerOrdine)(
                Sub(f)
                    ' The customer-order option is chosen and every line is unticked, so
                    ' confirming has nothing to register.
                    f.opzOrdineCliente.PerformClick()
                    For Each riga As DataGridViewRow In f.dgDettagli.Rows
                        riga.Cells("Col_SelezionaInDg").Value = False
                    Next
                    f.btnConferma.PerformClick()
                End Sub)
                doc.btnGeneraOrdineSottoscorta.PerformClick()
            End Using
            ' No customer order (type 5) may exist for the customer, and the confirmation must not
            ' be shown.
            Assert.Equal(0, Banco.Conta("TabDocumenti", "TipoDocumento = 5 AND IDAnagrafica = " & idCli))
            Assert.DoesNotContain("L'ordine è stato registrato correttamente.", r.Messaggi)
        End Using
    End Sub

    ''' <summary>The picking list of a document lists its lines in the report.</summary>
    <Fact>
    Public Sub ListaPrelievo_ElencaLeRigheDelDocumento()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(1, Nothing, "3")
            Dim testo As String = Nothing
            Using q As New QuandoSiApre(Of ObveVik.frmListaPrelievo)(
                Sub(f)
                    testo = TestoDelReport(f)
                    f.Close()
                End Sub)
                ' The picking list is built from an unsaved document; its lines must already reach
                ' the report.
                doc.btnCreaListaMagazzino.PerformClick()
            End Using
            Assert.NotNull(testo)
            Assert.Contains(CODART, testo)
            NessunAvviso(r)
        End Using
    End Sub

    ''' <summary>Demo limit: once a type holds the maximum number of documents, saving one more is refused.</summary>
    <Fact>
    Public Sub LimiteDemo_RifiutaIlDocumentoOltreIlMassimo()
        Dim tipo = 7
        ' Fills type 7 with dated filler documents until the count reaches the demo maximum. The
        ' count covers every row of the type, whoever it belongs to. The fillers are named 'TEST
        ' DOC LIMITE', so Pulisci removes them.
        While Banco.Conta("TabDocumenti", "TipoDocumento = " & tipo) < ObveVik.VariabiliGlobali.numMaxInsVersDemo
            Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, CodDocumento, IDAnagrafica, RagSociale_Nominativo, NumeroDocumento, Numerazione, AnnoDocumento, DataDocumento, IDDocGenerato) VALUES (1, " & tipo & ", 'FPRO', " & idCli & ", 'TEST DOC LIMITE', 9000, '9000/X', 2000, '2000-01-01', 0)")
        End While
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(tipo, "FPRO", "1")
            Registra(doc)
            Assert.Contains(r.Messaggi, Function(m) m.Contains("limite massimo di inserimento"))
        End Using
        ' Nothing was saved for the customer, so the refusal stopped the save.
        Assert.Equal(0, Banco.Conta("TabDocumenti", "TipoDocumento = " & tipo & " AND RagSociale_Nominativo = '" & CLIENTE & "'"))
    End Sub

    ' ------------------------------------------------------------------ the user's steps

    ''' <summary>
    ''' A stand-in for the main window, owner of the windows it opens. It is disposed at the end, so
    ''' the dialogs it owns are let go of it: an owned window finalized while its owner lives
    ''' touches the owner from the finalizer thread, which ends the process under Mono.
    ''' </summary>
    Private ReadOnly _principale As New Form With {.Name = "TestPrincipale"}

    Private Function Principale() As Form
        Return _principale
    End Function

    ''' <summary>Opens a new sales document as the main window's buttons do.</summary>
    Private Function NuovoDocumento(tipo As Integer, codice As String) As ObveVik.Form_Documenti
        ' DoEvents lets the new window register. Last is then the Form_Documenti just opened.
        ObveVik.AperturaForm.NuovoDocumentoDiVendita(Principale(), tipo, codice)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
    End Function

    ''' <summary>A new document of the test customer with one line of the test article.</summary>
    Private Function Compila(tipo As Integer, codice As String, qta As String) As ObveVik.Form_Documenti
        Dim doc = NuovoDocumento(tipo, codice)
        ScegliCliente(doc)
        AggiungiRiga(doc, CODART, qta)
        Return doc
    End Function

    ''' <summary>A DDT of the test customer for qta pieces, registered and closed; returns its ID.</summary>
    Private Function DDTRegistrato(qta As String) As Integer
        Dim ddt = Compila(1, Nothing, qta)
        Registra(ddt)
        ddt.Close()
        ' Last is the DDT just saved, because DocumentiDelCliente orders by ID.
        Return DocumentiDelCliente(1).Last()
    End Function


    ''' <summary>Moves the focus out of a box, as Tab does (LostFocus).</summary>
    Private Shared Sub Lascia(c As Control)
        ' OnLostFocus is protected, so it is invoked through reflection; this runs the box's
        ' LostFocus handlers without moving the focus.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a value into a grid cell and leaves it, as the user does.</summary>
    Private Shared Sub Scrivi(cella As DataGridViewCell, testo As String)
        cella.DataGridView.CurrentCell = cella
        ' Editing goes through the grid's editing control and EndEdit, so the grid's own change
        ' events fire; DoEvents then lets handlers posted to the queue run.
        cella.DataGridView.BeginEdit(True)
        cella.DataGridView.EditingControl.Text = testo
        cella.DataGridView.EndEdit()
        Application.DoEvents()
    End Sub

    Private Shared Sub ScegliCliente(doc As ObveVik.Form_Documenti)
        ' ScegliNellElenco answers the address-book list while the Using lasts, and picks the test
        ' customer.
        Using p = ScegliNellElenco(CLIENTE)
            doc.btnClienti.PerformClick()
        End Using
    End Sub



    ''' <summary>While alive, answers the program's file chooser with the given file.</summary>
    Private Shared Function ScegliFile(percorso As String) As IDisposable
        ' Watches every Form, because the file dialog's type is not known. Only forms whose type
        ' name contains "DialogForm" are acted on.
        Return New QuandoSiApre(Of Form)(
            Sub(f)
                If Not f.GetType().Name.Contains("DialogForm") Then Return
                ' The file-name box is a plain ComboBox whose text has no "*". The file-type box
                ' shows a pattern and is skipped.
                Dim combo = f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*"))
                combo.Text = percorso
                ' The button is found by its caption "Open". First throws if the dialog has none.
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End Sub)
    End Function






    ' ------------------------------------------------------------------ what the program wrote

    ''' <summary>No message box with a text (the self-closing notices have none) was shown.</summary>
    Private Shared Sub NessunAvviso(r As RispostaAiMessaggi)
        ' Messages with empty text are ignored; any message with text fails the fact.
        Assert.Empty(r.Messaggi.Where(Function(m) m <> ""))
    End Sub

    ''' <summary>IDs of the test customer's documents of one type, oldest first.</summary>
    Private Function DocumentiDelCliente(tipo As Integer) As List(Of Integer)
        ' Documents of one type whose IDAnagrafica is the test customer, ordered by ID, so Last is
        ' the newest.
        Return Tabella("SELECT IDDocumento FROM TabDocumenti WHERE TipoDocumento = " & tipo & " AND IDAnagrafica = " & idCli & " ORDER BY IDDocumento").Rows.Cast(Of DataRow).Select(Function(x) CInt(x(0))).ToList()
    End Function

    Private Function Giacenza() As Decimal
        ' Sums loads minus unloads over every movement of the article in every warehouse, the
        ' constructor's 10 included.
        Return CDec(Banco.Scalare("SELECT SUM(Caricato - Scaricato) FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt))
    End Function

    Private Shared Function q_Righe(doc As ObveVik.Form_Documenti, codice As String) As Integer
        ' Counts the grid rows whose trimmed CodArticolo equals codice.
        Return doc.dgDettagli.Rows.Cast(Of DataGridViewRow).Count(Function(x) Convert.ToString(x.Cells("CodArticolo").Value).Trim() = codice)
    End Function

    Private Shared Function Tabella(sql As String) As DataTable
        Return ObveVik.VariabiliGlobali.cl._DataTable(sql)
    End Function

    Private Shared Function Riga(sql As String) As DataRow
        Return Tabella(sql).Rows(0)
    End Function

    ''' <summary>
    ''' What the report viewer of a window was handed: parameters and the rows of every data source,
    ''' as text.
    ''' </summary>
    Private Shared Function TestoDelReport(finestra As Control) As String
        Dim viewer As Object = Discendenti(finestra).First(Function(c) c.GetType().FullName = "Microsoft.Reporting.WinForms.ReportViewer")
        Dim sb As New Text.StringBuilder
        Dim parametri = viewer.LocalReport.GetType().GetProperty("Parameters", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(viewer.LocalReport)
        For Each p In parametri
            For Each v In p.Values
                sb.AppendLine(p.Name & "=" & v)
            Next
        Next
        For Each ds In viewer.LocalReport.DataSources
            Dim valore As Object = ds.Value
            ' A BindingSource is replaced by its List, so a DataTable or DataView behind it is
            ' written out as well.
            If TypeOf valore Is BindingSource Then valore = CType(valore, BindingSource).List
            If TypeOf valore Is DataTable Then
                For Each riga As DataRow In CType(valore, DataTable).Rows
                    sb.AppendLine(String.Join(" | ", riga.ItemArray.Select(Function(x) Convert.ToString(x))))
                Next
            ElseIf TypeOf valore Is DataView Then
                ' A DataView is written through its rows' underlying Row, one line per row visible
                ' in the view.
                For Each riga As DataRowView In CType(valore, DataView)
                    sb.AppendLine(String.Join(" | ", riga.Row.ItemArray.Select(Function(x) Convert.ToString(x))))
                Next
            End If
        Next
        Return sb.ToString()
    End Function

    Private Shared Iterator Function Discendenti(c As Control) As IEnumerable(Of Control)
        For Each figlio As Control In c.Controls
            Yield figlio
            For Each d In Discendenti(figlio)
                Yield d
            Next
        Next
    End Function

    ''' <summary>The credit note's PDF gets every instalment with its cents, from the fifth on in par_Scadenze2.</summary>
    <Fact>
    Public Sub NotaDiCredito_StampaTutteLeRate()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(12, Nothing, "2")
            Registra(doc)
            doc.Close()
        End Using
        Dim id = DocumentiDelCliente(12).Single()
        ' Copies every instalment of the credit note with a large amount. It runs twice, and the
        ' second run also copies the first run's copies, so the 2 saved rates become 4 and then 8,
        ' and a fifth instalment exists.
        Dim copia = "INSERT INTO TabPagamenti (IDAzienda, IDDocumento, TipoDocumento, DataScadenzaRata, ImportoRata) SELECT IDAzienda, IDDocumento, TipoDocumento, DataScadenzaRata, 123456.78 FROM TabPagamenti WHERE IDDocumento = " & id
        Banco.Esegui(copia)
        Banco.Esegui(copia)
        Dim par As IEnumerable(Of Microsoft.Reporting.WinForms.ReportParameter) = ObveVik.ModuloFunzioniStampe.Parametri_StampaNotaDiCredito(id, False)
        Dim scadenze2 = par.Single(Function(p) p.Name = "par_Scadenze2").Values(0)
        Assert.Contains("Scad. 5: ", scadenze2)
        ' The amount must keep its cents, with dots for thousands and a comma for decimals.
        Assert.Contains("123.456,78", scadenze2)
    End Sub

    ''' <summary>The customer order's print gets every instalment with its cents, the fifth too.</summary>
    <Fact>
    Public Sub OrdineCliente_StampaTutteLeRate()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(5, Nothing, "2")
            Registra(doc)
            doc.Close()
        End Using
        Dim id = DocumentiDelCliente(5).Single()
        For mese = 1 To 5
            ' Five instalments with fixed dates. The order itself writes none (as type 5 does in
            ' AltriDocumentiDiVendita), so there are exactly five.
            Banco.Esegui("INSERT INTO TabPagamenti (IDAzienda, IDDocumento, TipoDocumento, DataScadenzaRata, ImportoRata) VALUES (1, " & id & ", 5, '2030-0" & mese & "-28', 1234567.89)")
        Next
        Dim par As IEnumerable(Of Microsoft.Reporting.WinForms.ReportParameter) = ObveVik.ModuloFunzioniStampe.Parametri_StampaOrdineCliente(id, False, False, False, "Modello1")
        Dim scadenze = par.Single(Function(p) p.Name = "par_Scadenze").Values(0)
        Assert.Contains("Scad. 1: ", scadenze)
        Assert.Contains("Scad. 5: ", scadenze)
        Assert.Contains("1.234.567,89", scadenze)
    End Sub

    ''' <summary>The account type chosen for an under-stock line shows its description and keeps its ID.</summary>
    <Fact>
    Public Sub OrdineSottoscorta_TipoContoSceltoNellaRiga()
        Dim valori As Object() = Nothing
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(2, "FIMM", "8")
            doc.TabControl1.SelectedTab = doc.TabDettagliDocumento
            Using q As New QuandoSiApre(Of ObveVik.frmArtSottoscortaPerOrdine)(
                Sub(f)
                    ' Sets account type 7 with its description on row 0 of the under-stock
                    ' window's grid.
                    f.ModificaTipoContoInDg(7, "Merci c/vendite", 0)
                    valori = {f.dgDettagli.Item("colTipoConto", 0).Value, f.dgDettagli.Item("IDTipoConto", 0).Value}
                    f.Close()
                End Sub)
                doc.btnGeneraOrdineSottoscorta.PerformClick()
            End Using
        End Using
        ' The grid shows the description followed by "  (Apri...)", while IDTipoConto keeps 7.
        Assert.Equal("Merci c/vendite  (Apri...)", CStr(valori(0)))
        Assert.Equal(7, CInt(valori(1)))
    End Sub

    ''' <summary>
    ''' The print layout's column shift: an empty column position counts as 0, an unreadable one is
    ''' refused with a message and nothing moves.
    ''' </summary>
    <Fact>
    Public Sub ImpostazioniStampa_SpostaColonneConPosizioneVuotaONonValida()
        Using r As New RispostaAiMessaggi(), f As New ObveVik.frmConfigPrint()
            f.Show()
            Dim pagina = f.btnAddX.Parent
            ' Walks up the button's parents and selects each TabPage on the way, so the button's
            ' page is shown.
            While pagina IsNot Nothing
                If TypeOf pagina Is TabPage Then CType(pagina.Parent, TabControl).SelectedTab = CType(pagina, TabPage)
                pagina = pagina.Parent
            End While
            f.txtColCodArt.Text = "10"
            f.txtDescrizione.Text = ""
            f.txtAggSottraiXPos.Text = "5"
            ' Adds 5 to every column position: 10 becomes 15, and the empty one counts as 0 and
            ' becomes 5.
            f.btnAddX.PerformClick()
            Assert.Equal({"15", "5"}, {f.txtColCodArt.Text, f.txtDescrizione.Text})
            f.txtQTa.Text = ","
            ' "," in one position refuses the whole shift, so 15 stays where it was.
            f.btnMenoX.PerformClick()
            Assert.Equal("15", f.txtColCodArt.Text)
            Assert.Contains("Inserire un valore numerico valido", r.Messaggi)
        End Using
    End Sub

End Class

''' <summary>
''' While alive, runs an action on each window of type T that the program opens (a modal picker,
''' for example), as the user would act on it.
''' </summary>
Public Class QuandoSiApre(Of T As Form)
    Implements IDisposable

    Private ReadOnly _azione As Action(Of T)
    ''' <summary>
    ''' Forms already handled or already open at construction. A form is added before its action
    ''' runs, so it is never acted on twice.
    ''' </summary>
    Private ReadOnly _fatte As New HashSet(Of Form)
    ''' <summary>
    ''' Forms the action ran on, disposed by Dispose if they are closed by then.
    ''' </summary>
    Private ReadOnly _agite As New List(Of Form)
    ''' <summary>
    ''' A WinForms timer ticks on the UI thread, and only while messages are being pumped, for
    ''' example inside a modal dialog's loop or DoEvents.
    ''' </summary>
    Private WithEvents _timer As New Timer With {.Interval = 100}

    Public Sub New(azione As Action(Of T))
        _azione = azione
        ' Windows already open before this point are not the ones awaited.
        For Each f In Application.OpenForms.OfType(Of T)()
            _fatte.Add(f)
        Next
        _timer.Start()
    End Sub

    Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        ' ToList takes a snapshot, because the action can open or close forms.
        For Each f In Application.OpenForms.OfType(Of T)().ToList()
            ' A form is skipped until it is visible and has finished being shown.
            If _fatte.Contains(f) OrElse Not f.Visible OrElse Not Mostrata(f) Then Continue For
            _fatte.Add(f)
            _agite.Add(f)
            ' The form is recorded before the action runs. A tick that fires while the action
            ' keeps a modal window open therefore does not run it again on the same form.
            _azione(f)
        Next
    End Sub

    ''' <summary>
    ''' True once the window has finished loading and has been shown (Mono's shown_raised): a
    ''' window that pumps messages in its Load handler is already visible before its rows exist.
    ''' </summary>
    Private Shared Function Mostrata(f As Form) As Boolean
        Dim campo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' Where Form has no such field, every visible form counts as shown.
        Return campo Is Nothing OrElse CBool(campo.GetValue(f))
    End Function

    ''' <summary>
    ''' Also disposes the windows it acted on: a closed dialog is not disposed by the program, and
    ''' Mono's finalizer of a window whose owner is still alive lays out that owner off the UI
    ''' thread.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first, so no tick runs during disposal.
        _timer.Stop()
        _timer.Dispose()
        ' Only windows no longer open are disposed; a window still open is left to the program or
        ' to the test's own Dispose.
        For Each f In _agite.Where(Function(x) Not Application.OpenForms.Cast(Of Form).Contains(x))
            f.Dispose()
        Next
    End Sub
End Class
