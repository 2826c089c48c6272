' Drives the program's warehouse windows end to end against a real database. Each test writes its
' own articles, warehouses, contacts and movements with direct SQL, then opens windows through
' AperturaForm or by building them. It fills their controls and presses their buttons, then checks
' the grids, report data and table rows that result. Test records carry the MARCA prefix or a TMAG
' code, and Pulisci deletes by those two patterns both before a test, to clear a run that stopped
' midway, and in its Finally. ConFinestra works a window once it shows, modal or not, while the
' local Attendi, Evento, MostraScheda and ConFileScelto pump messages, raise protected events,
' bring tab pages forward and pick files. Stock is checked mostly through Giacenza, which sums
' loaded minus unloaded quantities over MovimentazioneArticoli.
Imports System.Windows.Forms
Imports ObveVik

''' <summary>
''' Articles, stock movements, loads and unloads, transfers, inventory, under-stock, statistics,
''' import, labels, lots and serials, copies to other archives.
''' </summary>
Public Class MagazzinoTests

    ''' <summary>
    ''' Prefix of every description, contact, warehouse and payment method the tests create; article
    ''' codes start with TMAG instead. Pulisci finds test data only through these two patterns, so a
    ''' record made without them would survive from one run to the next and skew later counts and
    ''' sums.
    ''' </summary>
    Private Const MARCA As String = "TEST MAG"

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test. It
    ''' prepares the database through Banco, then sets the connected user to 1 and the current
    ''' company to the lowest IDAzienda. Every insert below writes into that company.
    ''' </summary>
    Public Sub New()
        Banco.Prepara()
        VariabiliGlobali.intIDUtenteConnesso = 1
        VariabiliGlobali.intIDAziendaCorrente = CInt(Banco.Scalare("SELECT MIN(IDAzienda) FROM AZIENDA"))
    End Sub

    ''' <summary>Pumps the program's messages until condizione holds or ms pass; returns condizione.</summary>
    Private Shared Function Attendi(condizione As Func(Of Boolean), Optional ms As Integer = 15000) As Boolean
        ' Shadows the module's Attendi inside this class and differs from it. It checks the
        ' condition before pumping, so a condition that is already true costs no wait. It returns
        ' the last evaluation, so callers can assert on it or loop on it. Each round runs
        ' DoEvents, which lets timers and awaited loads finish on this thread, then sleeps 20 ms.
        Dim fine = Date.Now.AddMilliseconds(ms)
        While Not condizione() AndAlso Date.Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' Evaluated once more after the loop, so a condition that turned true during the last pump
        ' still reports True even when the deadline has passed.
        Return condizione()
    End Function

    ''' <summary>Values of one data column in the grid's rows.</summary>
    Private Shared Function Colonna(dg As DataGridView, nomeColonnaDati As String) As List(Of String)
        ' Skips the new-row placeholder and rows not bound to a DataRowView. The value is read
        ' from the underlying data row, not from a grid cell, so the column named is a data column
        ' whether or not the grid shows it. Convert.ToString turns DBNull into an empty string,
        ' and each value is trimmed, as every comparison of codes in these tests is.
        Return dg.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso TypeOf r.DataBoundItem Is DataRowView).
            Select(Function(r) Convert.ToString(CType(r.DataBoundItem, DataRowView).Row(nomeColonnaDati)).Trim).ToList()
    End Function

    ''' <summary>A movement written straight into the table, to set up stock for a job.</summary>
    Private Shared Sub Movimento(idArt As Integer, idMag As Integer, caricato As Decimal, scaricato As Decimal, Optional lotto As String = Nothing, Optional scadenza As String = Nothing, Optional prezzo As Decimal = 10D, Optional conto As String = "Costo", Optional data As Date = Nothing)
        ' Copies the company, code, description and type from the article row, so the movement
        ' matches Pulisci's filters by code and description. Str always writes a dot as decimal
        ' separator, whatever the culture, which keeps the SQL literals valid. ImportoTotale is
        ' prezzo times the whole quantity: 4 loaded at 10 gives 40. A positive caricato makes a
        ' CARICO and anything else a SCARICO, so a customer return (caricato with conto Ricavo) is
        ' a CARICO too. A date left at Nothing (Date.MinValue) means today, written as yyyyMMdd.
        ' IDDocumento 0 leaves the movement free of documents.
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDAzienda, IDArticolo, CodiceArticolo, Descrizione, IDMagazzino, Caricato, Scaricato, PrezzoUnitario, ImportoTotale, TipoMovimento, Reso, DataOperazione, SerialeLotto, Scadenza, IDTipologiaArticolo, IDDocumento, IDTipoDoc, TipologiaConto) " &
                     "SELECT IDAzienda, IDArticolo, CodiceArticolo, Descrizione, " & idMag & ", " & Str(caricato) & ", " & Str(scaricato) & ", " & Str(prezzo) & ", " & Str(prezzo * (caricato + scaricato)) & ", '" & If(caricato > 0, "CARICO", "SCARICO") & "', 0, '" & If(data = Nothing, Date.Today, data).ToString("yyyyMMdd") & "', " &
                     If(lotto Is Nothing, "NULL", "'" & lotto & "'") & ", " & If(scadenza Is Nothing, "NULL", "'" & scadenza & "'") & ", IDTipologiaArticolo, 0, 0, '" & conto & "' FROM ARTICOLI WHERE IDArticolo = " & idArt)
    End Sub

    Private Shared Function NuovoID(sqlInsert As String, tabella As String, colonnaID As String) As Integer
        ' The new row's ID is taken as the highest ID in the table after the insert. That holds as
        ' long as IDs grow with each insert and nothing else writes to the table in between.
        Banco.Esegui(sqlInsert)
        Return CInt(Banco.Scalare("SELECT MAX(" & colonnaID & ") FROM " & tabella))
    End Function

    Private Shared Function NuovoMagazzino(nome As String) As Integer
        ' Every call in these tests passes a name that starts with MARCA, the pattern Pulisci
        ' deletes warehouses by.
        Return NuovoID("INSERT INTO TabMagazzini (Magazzino, IDAzienda) VALUES ('" & nome & "', " & VariabiliGlobali.intIDAziendaCorrente & ")", "TabMagazzini", "IDMagazzino")
    End Function

    ''' <summary>An article as the article master saves it, with its price in list 1.</summary>
    Private Shared Function NuovoArticolo(codice As String, Optional tipologia As Integer = 1, Optional prezzoForn As Decimal = 10D, Optional idMag As Integer = 0, Optional qtaMinima As Single = 0) As Integer
        ' The description is MARCA, a space and the code, which is the text later searches type
        ' (for example MARCA & " TMAGETIC2"). The article gets VAT code 1 at 22% and a
        ' VAT-inclusive supplier price of prezzoForn × 1.22. QtàDisponibile starts at 0, so stock
        ' comes only from later movements or updates. qtaMinima goes through Str, like the prices.
        Dim id = NuovoID("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, PrezzoFornitore, PrezzoFornitoreIvato, IDMagazzinoAssociato, QtàMinima, QtàDisponibile, IDcategorie) VALUES (" &
                       VariabiliGlobali.intIDAziendaCorrente & ", '" & codice & "', '" & MARCA & " " & codice & "', 'PZ', 1, 22, " & tipologia & ", " & Str(prezzoForn) & ", " & Str(prezzoForn * 1.22D) & ", " & idMag & ", " & Str(qtaMinima) & ", 0, 0)", "ARTICOLI", "IDArticolo")
        ' Only price list 1 is written, at twice the supplier price: net prezzoForn × 2 and
        ' VAT-inclusive × 2.44 (2 × 1.22). A prezzoForn of 10 gives 20 and 24.4, the values the
        ' price-list print test and the archive copy test expect.
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo, percRicarico, sconto1, sconto2, sconto3, ImportoFisso, AggAutomDaPrzBase, IDPrzBase, Manuale, PrzBaseSelezionato) VALUES (" & id & ", 1, " & Str(prezzoForn * 2) & ", " & Str(prezzoForn * 2.44D) & ", 1, 22, '" & codice & "', 0, 0, 0, 0, 0, 0, 0, 0, 0)")
        Return id
    End Function

    ''' <summary>A supplier (tipo 2) or customer (tipo 1) that pays cash by default.</summary>
    Private Shared Function NuovoFornitore(Optional tipo As Integer = 2) As Integer
        ' Each call creates its own immediate cash payment method, credited to Cassa, and links
        ' the contact to it. Its description starts with MARCA, so Pulisci removes it with the
        ' contact.
        Dim idPag = NuovoID("INSERT INTO TabModalitaPagamento (descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, nGiorniAdd, opzGiorniAdd) VALUES ('" & MARCA & " contanti', 0, 'Cassa', 1, 'Contanti', 0, 0, 0)", "TabModalitaPagamento", "IDModPagamento")
        ' The names MARCA FORNITORE and MARCA CLIENTE are what ScegliNominativo types in the name
        ' list. Two calls with the same tipo create two contacts with the same name.
        Dim nome = MARCA & If(tipo = 2, " FORNITORE", " CLIENTE")
        ' tipo 2 sets only bitFornitore. Any other tipo is stored as given, with only bitCliente
        ' set and the CLIENTE name.
        Return NuovoID("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, DescrizioneNominativo, RagSociale, bitFornitore, bitCliente, bitDisabilita, IDModPagamento) VALUES (" & VariabiliGlobali.intIDAziendaCorrente & ", " & tipo & ", '" & nome & "', '" & nome & "', " & If(tipo = 2, "1, 0", "0, 1") & ", 0, " & idPag & ")", "ANAGRAFICA", "IDAnagrafica")
    End Function

    Private Shared Sub Pulisci()
        ' Selects the documents of the test contacts, plus those whose RagSociale_Nominativo
        ' starts with "Da " and MARCA, such as the contactless document
        ' Movimenti_ElencoPerArticolo inserts. It is kept as query text so the three deletes below
        ' can reuse it as a subquery.
        Dim documenti = "SELECT IDDocumento FROM TabDocumenti WHERE IDAnagrafica IN (SELECT IDAnagrafica FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE '" & MARCA & "%') OR RagSociale_Nominativo LIKE 'Da " & MARCA & "%'"
        ' Rows that point to those documents are deleted first. The subquery reads TabDocumenti,
        ' so deleting the documents before them would leave these rows behind, with this filter no
        ' longer able to reach them.
        For Each tabella In {"TabDocumenti_Dettaglio", "TabPagamenti", "MovimentazioneArticoli"}
            Banco.Esegui("DELETE FROM " & tabella & " WHERE IDDocumento IN (" & documenti & ")")
        Next
        ' Documents go only after their details, payments and movements, and before the contacts
        ' their filter selects through.
        Banco.Esegui("DELETE FROM TabDocumenti WHERE IDAnagrafica IN (SELECT IDAnagrafica FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE '" & MARCA & "%') OR RagSociale_Nominativo LIKE 'Da " & MARCA & "%'")
        ' Removes the free movements, plus any left from the document pass, by the description or
        ' code Movimento copies from the article.
        Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE Descrizione LIKE '" & MARCA & "%' OR CodiceArticolo LIKE 'TMAG%'")
        ' Price rows and barcode variants are reached through the articles' IDs, so both must be
        ' deleted before the articles themselves.
        Banco.Esegui("DELETE FROM TabListiniPrezzi WHERE IDArticolo IN (SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo LIKE 'TMAG%')")
        Banco.Esegui("DELETE FROM BARCODE_VARIANTI WHERE IDArticolo IN (SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo LIKE 'TMAG%')")
        Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo LIKE 'TMAG%'")
        ' Contacts go after the documents that select through them, and payment methods go last,
        ' after the contacts that were created with them.
        Banco.Esegui("DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE '" & MARCA & "%'")
        Banco.Esegui("DELETE FROM TabMagazzini WHERE Magazzino LIKE '" & MARCA & "%'")
        Banco.Esegui("DELETE FROM TabModalitaPagamento WHERE descrizione LIKE '" & MARCA & "%'")
    End Sub

    ''' <summary>
    ''' Stock is recomputed here from movements rather than read from ARTICOLI, and ISNULL makes it
    ''' 0 when there are none. idMag 0 sums every warehouse. In Spostamento_TraMagazzini, 10 loaded
    ''' in A and 4 moved give 6 for A, 4 for B and 10 overall.
    ''' </summary>
    Private Shared Function Giacenza(idArt As Integer, Optional idMag As Integer = 0) As Decimal
        Return CDec(Banco.Scalare("SELECT ISNULL(SUM(Caricato - Scaricato), 0) FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt & If(idMag <> 0, " AND IDMagazzino = " & idMag, "")))
    End Function

    ''' <summary>A load and an unload typed in their windows move the stock and the average cost.</summary>
    <Fact>
    Public Sub CaricoScarico_GiacenzaECostoMedio()
        ' Called before the Try as well as in Finally, so leftovers of a run that stopped midway
        ' cannot change this test's counts and sums.
        Pulisci()
        Try
            ' The article's associated warehouse is this one, which the load window must show
            ' preselected. The customer is created too because the unload below picks it by name.
            Dim idMag = NuovoMagazzino(MARCA & " A")
            Dim idArt = NuovoArticolo("TMAG1", prezzoForn:=10D, idMag:=idMag)
            Dim idForn = NuovoFornitore()
            NuovoFornitore(1)
            ' The load confirmations and the unload message are read back from r.Messaggi once all
            ' three windows have closed.
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ' One owner form serves both load windows and the unload window.
                Dim owner As New Form
                ConFinestra(Of Carico)(Sub() AperturaForm.visCarico(owner, idArt, 0, idForn, idMag),
                    Sub(f)
                        Assert.Equal(CStr(idMag), CStr(f.cmbMagazzino.SelectedValue))
                        f.txtQtà.Text = "4"
                        f.btnCarica.PerformClick()
                    End Sub)
                ' After loading 4, the recomputed stock of the warehouse is 4 as soon as the
                ' window has closed.
                Assert.Equal(4D, Giacenza(idArt, idMag))
                ' The supplier price becomes 16 (19.52 with VAT) before the second load, so the
                ' average cost mixes two prices: (4 × 10 + 2 × 16) / 6 = 72 / 6 = 12. The window
                ' checks this after loading 2.
                Banco.Esegui("UPDATE ARTICOLI SET PrezzoFornitore = 16, PrezzoFornitoreIvato = 19.52 WHERE IDArticolo = " & idArt)
                ConFinestra(Of Carico)(Sub() AperturaForm.visCarico(owner, idArt, 0, idForn, idMag),
                    Sub(f)
                        f.txtQtà.Text = "2"
                        f.btnCarica.PerformClick()
                        ' Read from the window after the load, parsed with the current culture: 4
                        ' + 2 = 6 available.
                        Assert.Equal(6D, Decimal.Parse(f.txtQtàDisponibile.Text))
                        Assert.Equal(12D, Decimal.Parse(f.txtCostoMedio.Text))
                        ' A list price pasted with a dot keeps it as the decimal comma; one the window wrote
                        ' with its group separator is read as it stands.
                        Dim esci = Sub(c As Control) GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                        ' The list price box is reformatted when it loses focus. The lambda above
                        ' raises OnLostFocus through reflection, as leaving the box would.
                        f.txtPrzListinoCostr.Text = "12.5"
                        esci(f.txtPrzListinoCostr)
                        Assert.Equal(12.5D, Decimal.Parse(f.txtPrzListinoCostr.Text))
                        f.txtPrzListinoCostr.Text = "1.234,50"
                        esci(f.txtPrzListinoCostr)
                        Assert.Equal(1234.5D, Decimal.Parse(f.txtPrzListinoCostr.Text))
                        ' Working out discount 1 from the prices clears discounts 2 and 3, as it warns.
                        f.txtPrzAcqSc.Text = "1000,00"
                        ' A value in discount 2 is there to show that working out discount 1
                        ' clears it.
                        f.txtScForn2.Text = "5"
                        f.btnCalcPercSconto.PerformClick()
                        Assert.Equal("", f.txtScForn2.Text)
                    End Sub)
                ' The stored available quantity, a Single column, follows the movements: 4 + 2 =
                ' 6.
                Assert.Equal(6.0F, CSng(Banco.Scalare("SELECT QtàDisponibile FROM ARTICOLI WHERE IDArticolo = " & idArt)))
                ConFinestra(Of Scarica)(Sub() AperturaForm.visSCarica(owner, idArt, 0, idForn, idMag),
                    Sub(f)
                        ' Unloading to a customer needs the customer option set and the contact
                        ' picked before the quantity is typed.
                        f.opzCliente.Checked = True
                        ScegliNominativo(f.btnNominativo, MARCA & " CLIENTE")
                        f.txtQtà.Text = "5"
                        f.btnScarica.PerformClick()
                    End Sub)
                ' 6 − 5 leaves 1, both as recomputed stock and as the stored available quantity.
                Assert.Equal(1D, Giacenza(idArt, idMag))
                Assert.Equal(1.0F, CSng(Banco.Scalare("SELECT QtàDisponibile FROM ARTICOLI WHERE IDArticolo = " & idArt)))
                ' Exactly two load confirmations, one per load window. The unload message is
                ' matched only by its start.
                Assert.Equal(2, r.Messaggi.Where(Function(m) m = "Operazione di Carico Effettuata").Count())
                Assert.Contains(r.Messaggi, Function(m) m.StartsWith("Operazione di Scarico Effettuata"))
            End Using
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>Unloading a lot article before a lot is picked asks for one and opens the lot list.</summary>
    <Fact>
    Public Sub Scarico_ArticoloALottiSenzaLottoScelto()
        Pulisci()
        Try
            Dim idMag = NuovoMagazzino(MARCA & " A")
            ' tipologia 2 makes a lot article. It has no movements, so no lot can have been picked
            ' when the unload is confirmed.
            Dim idArt = NuovoArticolo("TMAGLS", tipologia:=2, idMag:=idMag)
            NuovoFornitore(1)
            ' Built without an answer, unlike most tests here; only its collected messages are
            ' checked.
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of Scarica)(Sub() AperturaForm.visSCarica(New Form, idArt, 0, 0, idMag),
                    Sub(f)
                        f.opzCliente.Checked = True
                        ScegliNominativo(f.btnNominativo, MARCA & " CLIENTE")
                        f.txtQtà.Text = "1"
                        ' The Scarica click runs as a nested ConFinestra, so the lot list must
                        ' show while the unload window is still open. The inner ConFinestra closes
                        ' the list after its check.
                        ConFinestra(Of Form_ElencoLottiSeriali)(Sub() f.btnScarica.PerformClick(), Sub(l) Assert.True(l.Visible))
                    End Sub)
                ' The lot request appears among the messages collected during the whole unload.
                Assert.Contains("Selezionare Lotto/Seriale Caricato.", r.Messaggi)
            End Using
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' A new article typed in the article master is saved with its minimum stock, a
    ''' price in every enabled price list and a generated EAN-13 barcode whose check digit is right.
    ''' </summary>
    <Fact>
    Public Sub Articolo_NuovoConListiniEBarcode()
        Pulisci()
        ' The lowest VAT code at 10%, read before the Try. Every saved price row must carry it,
        ' since the form's VAT code is changed to it before saving.
        Dim idIva10 = CInt(Banco.Scalare("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE AliquotaIva = 10"))
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ' ConBarcodeEAN13 wraps the whole window, so the generated code is an EAN-13 and
                ' the previous default barcode type comes back even if the window fails.
                ConBarcodeEAN13(Sub() ConFinestra(Of Form_Articoli)(Sub() AperturaForm.NuovoArticoloInAnagrafica(New Form),
                    Sub(f)
                        f.txtCodArticolo.Text = "TMAGNUOVO"
                        f.txtDescrizione.Text = MARCA & " articolo nuovo"
                        f.txtQtàMinima.Text = "3"
                        ' Another VAT code with the list price emptied still reaches the price lists.
                        f.txtPrzListinoCostr.Text = ""
                        ' Changing the VAT code after emptying the list price is what must still
                        ' reach every price list row.
                        f.cmbCodiceIVA.SelectedValue = idIva10
                        ' Row 0 of the price grid gets 20 net and 24.4 with VAT. The lowest-ID
                        ' list row saved must keep 20.
                        f.dgListiniPrezzi.Item("dgList_Prz4Dec", 0).Value = 20D
                        f.dgListiniPrezzi.Item("dgList_PrezzoIvato", 0).Value = 24.4D
                        ' LinkClicked is raised through reflection with no link object, as a click
                        ' on the generate-barcode link would raise it.
                        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lnkGeneraBarcode, {New LinkLabelLinkClickedEventArgs(Nothing)})
                        f.btnRegArt.PerformClick()
                    End Sub))
            End Using
            ' ISNULL turns "no such article" into 0, so a failed save fails the NotEqual check
            ' instead of a cast.
            Dim idArt = CInt(Banco.Scalare("SELECT ISNULL(MAX(IDArticolo), 0) FROM ARTICOLI WHERE CodiceArticolo = 'TMAGNUOVO'"))
            Assert.NotEqual(0, idArt)
            Assert.Equal(3.0F, CSng(Banco.Scalare("SELECT QtàMinima FROM ARTICOLI WHERE IDArticolo = " & idArt)))
            ' One price row for each enabled price list, however many lists the archive has
            ' enabled.
            Assert.Equal(Banco.Conta("TabListiniDescrizione", "abilitato = 1"), Banco.Conta("TabListiniPrezzi", "IDArticolo = " & idArt))
            Assert.Equal(20D, CDec(Banco.Scalare("SELECT TOP 1 Prezzo FROM TabListiniPrezzi WHERE IDArticolo = " & idArt & " ORDER BY IDListino")))
            ' No price row may keep a VAT code other than the 10% one chosen in the form.
            Assert.Equal(0, Banco.Conta("TabListiniPrezzi", "IDArticolo = " & idArt & " AND IDCodiceIva <> " & idIva10))
            ' The barcode the link generated was saved on the article and must pass the EAN-13
            ' check.
            VerificaEAN13(CStr(Banco.Scalare("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = " & idArt)))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' In a new article, the markup typed in a price list row gives that row's net and
    ''' VAT-inclusive prices from the purchase price, and the article is saved with them. A row
    ''' based on another list (Genera...) takes that list's price, on a typed markup and when the
    ''' purchase price changes.
    ''' </summary>
    <Fact>
    Public Sub Articolo_RicaricoDelListinoDaIPrezzi()
        Pulisci()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of Form_Articoli)(Sub() AperturaForm.NuovoArticoloInAnagrafica(New Form),
                    Sub(f)
                        f.txtCodArticolo.Text = "TMAGRICARICO"
                        f.txtDescrizione.Text = MARCA & " articolo ricarico"
                        ' Sets the text, then raises a key press and Validated, the events a
                        ' typist's entry and leaving the box would raise, so the form recalculates
                        ' from the new purchase price.
                        Dim prezzoAcquisto = Sub(testo As String)
                                                 f.txtPrzListinoCostr.Text = testo
                                                 Evento(f.txtPrzListinoCostr, "OnKeyPress", New KeyPressEventArgs("0"c))
                                                 Evento(f.txtPrzListinoCostr, "OnValidated", EventArgs.Empty)
                                             End Sub
                        ' A purchase price of 10, the base for the markups below.
                        prezzoAcquisto("10")
                        Dim dg = f.dgListiniPrezzi
                        ' The price grid sits on a tab page, which is brought forward before its
                        ' cells are edited.
                        MostraScheda(dg)
                        ' Finds a grid row by its price list ID, so the test does not depend on
                        ' the order of the rows.
                        Dim rigaDi = Function(id As Integer) dg.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("dgList_IDListino").Value) = id).Index
                        ' Makes the markup cell current, opens the editor, types in the editing
                        ' control and ends the edit, the same cell-edit path a typist goes
                        ' through.
                        Dim ricarico = Sub(riga As Integer, testo As String)
                                           dg.CurrentCell = dg.Item("dgList_percRic", riga)
                                           dg.BeginEdit(True)
                                           dg.EditingControl.Text = testo
                                           dg.EndEdit()
                                       End Sub
                        ricarico(rigaDi(1), "50")
                        ' A markup of 50 on 10 gives 15 in both price columns, 15 × 1.22 = 18.3
                        ' with VAT, and the typed 50 stays. Each value is rounded to 2 places
                        ' before comparing.
                        Assert.Equal({15D, 15D, 18.3D, 50D}, {"dgList_Prz4Dec", "dgList_Prezzo", "dgList_PrezzoIvato", "dgList_percRic"}.Select(Function(c) Math.Round(CDec(dg.Item(c, rigaDi(1)).Value), 2)))
                        ' Listino 3 at 20, Listino 4 based on it.
                        ricarico(rigaDi(3), "100")
                        ' The generate-prices cell of list 4 is made current, then its CellClick
                        ' is raised with the same column and row, matching what a real click
                        ' leaves behind.
                        Dim r4 = rigaDi(4)
                        dg.CurrentCell = dg.Item("dgList_GeneraPrezzi", r4)
                        ConFinestra(Of FrmGeneraPrzListino)(Sub() Evento(dg, "OnCellClick", New DataGridViewCellEventArgs(dg.Columns("dgList_GeneraPrezzi").Index, r4)),
                            Sub(g)
                                ' List 4 is based on list 3 (combo value 3), with a 10% markup in
                                ' the generator window.
                                g.cmbPrezzoBase.SelectedValue = 3
                                g.txtRicarico.Text = "10"
                                g.btnOK.PerformClick()
                            End Sub)
                        ' A markup of 20 typed on list 4 then applies to list 3's price of 20: 20
                        ' × 1.2 = 24, replacing the generator's 10%.
                        ricarico(r4, "20")
                        Assert.Equal(24D, Math.Round(CDec(dg.Item("dgList_Prz4Dec", r4).Value), 2))
                        ' A new purchase price takes Listino 3 to 40 and Listino 4 after it.
                        prezzoAcquisto("20")
                        ' List 3 at 40 carries list 4 along: 40 × 1.2 = 48.
                        Assert.Equal(48D, Math.Round(CDec(dg.Item("dgList_Prz4Dec", r4).Value), 2))
                        f.btnRegArt.PerformClick()
                    End Sub)
            End Using
            ' Saved rows: list 1 at 20 × 1.5 = 30 after the second purchase price, list 4 at 48.
            ' The article is found as the highest ID with that code.
            Assert.Equal({30D, 48D}, {1, 4}.Select(Function(id) CDec(Banco.Scalare("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = " & id & " AND IDArticolo = (SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = 'TMAGRICARICO')"))))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>The article list filters as the description and the code are typed, and exports what it shows to Excel.</summary>
    <Fact>
    Public Sub ElencoArticoli_FiltraMentreSiScriveEdEsporta()
        Pulisci()
        ' Fixed names in the temp folder, deleted in Finally. The CSV path differs only by
        ' extension.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "tmag_esporta.xlsx")
        Dim csv = IO.Path.ChangeExtension(file, "csv")
        Try
            NuovoArticolo("TMAGBULLONE")
            NuovoArticolo("TMAGDADO")
            ' TMAGBULLONE gets a description that matches the first filter. The next update gives
            ' it stock 2 at the default price 10, an old code TMAGDA1 and another brand, used by
            ' the brand check.
            Banco.Esegui("UPDATE ARTICOLI SET Descrizione = 'TMAGZ bullone zincato' WHERE CodiceArticolo = 'TMAGBULLONE'")
            Banco.Esegui("UPDATE ARTICOLI SET QtàDisponibile = 2, CodiceArtSostituito = 'TMAGDA1', MarcaArticolo = 'TMAGALTRA' WHERE CodiceArticolo = 'TMAGBULLONE'")
            ' TMAGDADO gets stock 3 at 20, brand TMAGMARCA, and a description with a semicolon for
            ' the CSV check.
            Banco.Esegui("UPDATE ARTICOLI SET QtàDisponibile = 3, PrezzoFornitore = 20, MarcaArticolo = 'TMAGMARCA', Descrizione = 'TMAG dado; M8' WHERE CodiceArticolo = 'TMAGDADO'")
            ConFinestra(Of Elenco_Articoli)(Sub() AperturaForm.visElencoArticoli(New Form),
                Sub(f)
                    ' With live filtering on, each text change reloads the grid, so every check
                    ' waits through Attendi.
                    f.chkFiltraInTempoReale.Checked = True
                    f.txtDescrizione.ForeColor = Drawing.Color.Black
                    f.txtDescrizione.Text = "TMAGZ bull"
                    ' The failure text lists the codes the grid showed, to see what the filter
                    ' left.
                    Assert.True(Attendi(Function() Colonna(f.dgArticolo, "CodiceArticolo").SequenceEqual({"TMAGBULLONE"})), "descrizione: " & String.Join(",", Colonna(f.dgArticolo, "CodiceArticolo")))
                    f.txtDescrizione.Text = ""
                    ' The stock value is the sum of quantity times price of each row: 2 x 10 + 3 x 20.
                    f.txtCodArticolo.Text = "TMAG"
                    ' SequenceEqual makes the order part of the check: TMAGDADO is expected before
                    ' TMAGBULLONE.
                    Assert.True(Attendi(Function() Colonna(f.dgArticolo, "CodiceArticolo").SequenceEqual({"TMAGDADO", "TMAGBULLONE"})), "codice: " & String.Join(",", Colonna(f.dgArticolo, "CodiceArticolo")))
                    ' Formatted with the program's own decimals and currency, as the total box is,
                    ' so the two strings compare equal.
                    Assert.Equal(Format(80D, RicavaFormattazioneNumeri(SQL_intNumDecTotDoc(), _TipoValuta())), f.txtTotValoreTotale.Text)
                    ' With a brand chosen, an article of another brand whose old code matches is not listed.
                    f.cmbMarcaArticolo.Text = "TMAGMARCA"
                    ' TMAGDA matches TMAGBULLONE's old code TMAGDA1. The brand TMAGMARCA set just
                    ' before must leave it out.
                    f.txtCodArticolo.Text = "TMAGDA"
                    Assert.True(Attendi(Function() Colonna(f.dgArticolo, "CodiceArticolo").SequenceEqual({"TMAGDADO"})), "codice: " & String.Join(",", Colonna(f.dgArticolo, "CodiceArticolo")))
                    ' Esportazione in Excel degli articoli filtrati.
                    Using r As New RispostaAiMessaggi(DialogResult.OK)
                        ConFinestra(Of FrmEsportaArticoli)(Sub() f.MnuEsportaFiltrati.PerformClick(),
                            Sub(esporta) ConFileScelto(Sub() esporta.btnOK.PerformClick(), file))
                        Assert.Contains(r.Messaggi, Function(m) m.StartsWith("File Excel creato correttamente"))
                    End Using
                    ' A second export of the same rows, as CSV after ticking opzCSV.
                    Using r As New RispostaAiMessaggi(DialogResult.OK)
                        ConFinestra(Of FrmEsportaArticoli)(Sub() f.MnuEsportaFiltrati.PerformClick(),
                            Sub(esporta)
                                ' The CSV option is set before OK, so the same dialog path gets
                                ' the .csv file.
                                esporta.opzCSV.Checked = True
                                ConFileScelto(Sub() esporta.btnOK.PerformClick(), csv)
                            End Sub)
                    End Using
                End Sub)
            ' In the .csv a description with a semicolon and the empty last columns keep every field in its column.
            Using p As New FileIO.TextFieldParser(csv) With {.Delimiters = {";"}, .HasFieldsEnclosedInQuotes = True}
                ' TextFieldParser splits on semicolons and honours quotes, so a quoted description
                ' with its own semicolon stays one field. The first data row must have as many
                ' fields as the header.
                Dim intestazione = p.ReadFields()
                Dim riga = p.ReadFields()
                Assert.Equal(intestazione.Length, riga.Length)
                ' The test expects the description at index 5, intact with its semicolon.
                Assert.Equal("TMAG dado; M8", riga(5))
            End Using
            ' In the workbook, column 2 holds the code: the header, the single filtered article,
            ' and nothing in row 3.
            Using wb As New ClosedXML.Excel.XLWorkbook(file)
                Dim ws = wb.Worksheet(1)
                Assert.Equal("Cod.Articolo", ws.Cell(1, 2).GetString())
                Assert.Equal("TMAGDADO", ws.Cell(2, 2).GetString().Trim)
                Assert.True(ws.Cell(3, 2).IsEmpty(), "riga 3: " & ws.Cell(3, 2).GetString() & " righe " & ws.LastRowUsed().RowNumber())
            End Using
        Finally
            ' File.Delete does not throw for a missing file, so cleanup also works when an export
            ' never happened.
            IO.File.Delete(file)
            IO.File.Delete(csv)
            Pulisci()
        End Try
    End Sub

    ''' <summary>The movements list finds the movements of an article by its code.</summary>
    <Fact>
    Public Sub Movimenti_ElencoPerArticolo()
        Pulisci()
        Try
            Dim idMag = NuovoMagazzino(MARCA & " A")
            Dim idArt = NuovoArticolo("TMAGMOV")
            ' A fixed day in 2001, so the date filter leaves only this test's movements.
            Dim giorno As New Date(2001, 2, 3)
            ' 5 loaded and 2 unloaded on that day: two grid rows once the filters apply.
            Movimento(idArt, idMag, 5, 0, data:=giorno)
            Movimento(idArt, idMag, 0, 2, data:=giorno)
            ConFinestra(Of Form_Movimenti)(Sub() AperturaForm.visMovimenti(),
                Sub(f)
                    ' Counts each data source the grid receives, that is each load that has
                    ' finished.
                    Dim cariche = 0
                    AddHandler f.dgMovimenti.DataSourceChanged, Sub() cariche += 1
                    f.dteDataInizio.Value = giorno
                    f.dteDataFine.Value = giorno
                    ' Date filtering is switched on after both limits are set to the same day.
                    f.opzDate.PerformClick()
                    f.txtCodArticolo.Text = "TMAGMOV"
                    ' The code box filters through a 400 ms timer: wait for it, or it reloads the grid later.
                    Dim timer = CType(GetType(Form_Movimenti).GetField("filtroTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Windows.Forms.Timer)
                    ' Waits for both conditions: the filter timer stopped and exactly two data
                    ' rows.
                    Assert.True(Attendi(Function() Not timer.Enabled AndAlso f.dgMovimenti.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow) = 2), "righe: " & f.dgMovimenti.RowCount)
                    ' Each filter fills the grid after an awaited task, and these loads may land out of order:
                    ' let them all land now, or the last may reload the grid inside the delete's question.
                    Dim viste As Integer
                    ' Repeats while another load arrives within 1.5 s of the last one seen, so it
                    ' ends only after 1.5 s with no DataSourceChanged. With loads at 0 s and 0.8
                    ' s, it stops at about 2.3 s.
                    Do
                        viste = cariche
                    Loop While Attendi(Function() cariche <> viste, 1500)
                    ' Still two rows after the late loads have landed.
                    Assert.Equal(2, f.dgMovimenti.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
                    ' Cercando un lotto anche tra i componenti, il filtro per data resta.
                    Movimento(idArt, idMag, 3, 0, lotto:="TMAGL1", data:=giorno)
                    ' A second lot load of 4 a month later falls outside the date range, while the
                    ' load of 3 falls inside it.
                    Movimento(idArt, idMag, 4, 0, lotto:="TMAGL1", data:=giorno.AddMonths(1))
                    f.opzUgualeA_SerialeLotto.Checked = True
                    f.opzMostraComponProdottoFinito.Checked = True
                    f.txtLottoSeriale.Text = "TMAGL1"
                    ' Only the 3 on the fixed day: the lot filter and the date filter act
                    ' together.
                    Assert.True(Attendi(Function() f.dgMovimenti.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow) = 1), "righe: " & f.dgMovimenti.RowCount)
                    ' Eliminando insieme a movimenti liberi uno legato a un documento, il programma lo dice.
                    f.txtLottoSeriale.Text = ""
                    ' With no lot text, the grid shows the original two rows plus the lot load of
                    ' that day.
                    Assert.True(Attendi(Function() f.dgMovimenti.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow) = 3), "righe: " & f.dgMovimenti.RowCount)
                    ' A bare document whose name starts with "Da " and MARCA, so Pulisci finds it
                    ' even though it has no contact. Its date is the test day.
                    Banco.Esegui("INSERT INTO TabDocumenti (IDAzienda, TipoDocumento, RagSociale_Nominativo, DataDocumento, AnnoDocumento) VALUES (" & VariabiliGlobali.intIDAziendaCorrente & ", 1, 'Da " & MARCA & "', '20010203', 2001)")
                    ' Ties the movement in grid row 1 (ID in cell 0) to that document, so the
                    ' selection below mixes free movements with a document one.
                    Banco.Esegui("UPDATE MovimentazioneArticoli SET IDDocumento = (SELECT MAX(IDDocumento) FROM TabDocumenti), IDTipoDoc = 1 WHERE IDMovArticoli = " & CInt(f.dgMovimenti.Rows(1).Cells(0).Value))
                    ' Every row is selected, so the delete covers the document-bound movement too.
                    f.dgMovimenti.SelectAll()
                    Using r As New RispostaAiMessaggi(DialogResult.Yes)
                        f.btnElimina.PerformClick()
                        Assert.Contains(r.Messaggi, Function(t) t.StartsWith("Esistono dei Documenti associati"))
                    End Using
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>A transfer document moves stock from one warehouse to the other.</summary>
    <Fact>
    Public Sub Spostamento_TraMagazzini()
        Pulisci()
        Dim idDoc As Integer
        Try
            Dim idA = NuovoMagazzino(MARCA & " A")
            Dim idB = NuovoMagazzino(MARCA & " B")
            Dim idArt = NuovoArticolo("TMAGSPOST")
            ' 10 loaded in warehouse A only, so B starts empty.
            Movimento(idArt, idA, 10, 0)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of FormSpostaTraMagazzini)(Sub() AperturaForm.ApriDocSpostamentoMagazzino(New Form, 0, True),
                    Sub(f)
                        ' Source A and destination B are set before the article is searched by
                        ' code, so the source stock box shows A's 10.
                        f.cmbMagazzinoDa.SelectedValue = idA
                        f.cmbMagazzinoA.SelectedValue = idB
                        f.txtCercaArticolo.Text = "TMAGSPOST"
                        f.btnCercaArticolo.PerformClick()
                        Assert.Equal(10D, Decimal.Parse(f.txtGiacenzaOrigine.Text))
                        f.txtQta.Text = "4"
                        f.btnAggiungiRiga.PerformClick()
                        f.btnRegistra.PerformClick()
                        ' The document ID is read while the window is still open, because
                        ' ConFinestra closes it after azione.
                        idDoc = f.intIDDocumento
                    End Sub)
            End Using
            Assert.NotEqual(0, idDoc)
            Assert.Equal(6D, Giacenza(idArt, idA))
            Assert.Equal(4D, Giacenza(idArt, idB))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>Under-stock lists an article below its minimum, and one at its minimum only on request.</summary>
    <Fact>
    Public Sub Sottoscorta_ElencaArticoliSottoLaScortaMinima()
        Pulisci()
        Try
            Dim idMag = NuovoMagazzino(MARCA & " A")
            ' Minimum 5 each, with stock set below to 2 (below), 5 (equal) and 9 (above).
            Dim idSotto = NuovoArticolo("TMAGSOTTO", qtaMinima:=5)
            Dim idPari = NuovoArticolo("TMAGPARI", qtaMinima:=5)
            Dim idSopra = NuovoArticolo("TMAGSOPRA", qtaMinima:=5)
            Movimento(idSotto, idMag, 2, 0)
            Movimento(idPari, idMag, 5, 0)
            Movimento(idSopra, idMag, 9, 0)
            ConFinestra(Of Form_SituazioniScorte)(Sub() AperturaForm.visArticoliInEsaurimento(),
                Sub(f)
                    ' Narrows the list to this test's articles.
                    f.txtCerca.Text = "TMAG"
                    ' Sorted, so only which articles are listed is checked, not the grid's order.
                    Dim codici = Function() Colonna(f.dgArticoli, "CodiceArticolo").OrderBy(Function(c) c).ToList()
                    Assert.Equal({"TMAGSOTTO"}, codici())
                    ' With "also equal" ticked, the article at its minimum joins the list.
                    f.chkAncheUguale.Checked = True
                    Assert.Equal({"TMAGPARI", "TMAGSOTTO"}, codici())
                    Dim riga = CType(f.dgArticoli.DataSource, DataTable).Select("CodiceArticolo = 'TMAGSOTTO'")(0)
                    ' The quantity to order is the minimum minus the stock: 5 − 2 = 3.
                    Assert.Equal(3D, CDec(riga("QtaDaOrdinare")))
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>Sends a key to a control as the keyboard would (its KeyDown handlers run).</summary>
    ''' <summary>Opens a stock document as apertura does and picks its supplier or customer by name.</summary>
    Private Shared Function NuovoDocumentoMagazzino(apertura As Action, nominativo As String) As Form_FattCaricoMagazzino
        ' apertura opens the document without blocking, so the form is taken as the last
        ' Form_FattCaricoMagazzino among the open forms.
        apertura()
        Dim doc = Application.OpenForms.OfType(Of Form_FattCaricoMagazzino)().Last()
        ' Messages are pumped so the new document can finish loading before the contact is picked
        ' through its supplier button. The caller owns the returned form and must close it.
        Application.DoEvents()
        ScegliNominativo(doc.btnVisFornitori, nominativo)
        Return doc
    End Function

    ''' <summary>Runs azione with EAN 13 as the default barcode type, then puts the default back.</summary>
    Private Shared Sub ConBarcodeEAN13(azione As Action)
        ' Remembers the lowest ID among the default barcode types, sets EAN 13 as the only
        ' default, and in Finally makes that ID the only default again, even when azione throws.
        Dim predefinito = CInt(Banco.Scalare("SELECT MIN(ID) FROM TabTipiBarcode WHERE predefinito = 1"))
        Try
            Banco.Esegui("UPDATE TabTipiBarcode SET predefinito = CASE WHEN Tipo = 'EAN 13' THEN 1 ELSE 0 END")
            azione()
        Finally
            Banco.Esegui("UPDATE TabTipiBarcode SET predefinito = CASE WHEN ID = " & predefinito & " THEN 1 ELSE 0 END")
        End Try
    End Sub

    ''' <summary>13 digits, the last one the EAN-13 check digit of the other twelve (weights 1, 3, 1, 3…).</summary>
    Private Shared Sub VerificaEAN13(barcode As String)
        Assert.Matches("^[0-9]{13}$", barcode)
        ' AscW minus 48 turns each digit character into its value, with weights 1, 3, 1, 3… For
        ' 4006381333931 the first twelve digits give 4 + 0 + 0 + 18 + 3 + 24 + 1 + 9 + 3 + 9 + 9 +
        ' 9 = 89.
        Dim somma = Enumerable.Range(0, 12).Sum(Function(i) (AscW(barcode(i)) - 48) * If(i Mod 2 = 0, 1, 3))
        ' (10 − 89 mod 10) mod 10 = 1, the last digit. The outer Mod 10 makes a sum ending in 0
        ' give check digit 0 rather than 10.
        Assert.Equal((10 - somma Mod 10) Mod 10, AscW(barcode(12)) - 48)
    End Sub

    ''' <summary>Picks the contact called nome in the name list that the button opens.</summary>
    Private Shared Sub ScegliNominativo(pulsante As Button, nome As String)
        ' Types the name in the search box, makes cell 1 of the first row current and confirms
        ' with OK. The wanted contact must therefore be the first row the search leaves; with two
        ' contacts of the same name, the first listed wins.
        ConFinestra(Of Form_RicercaNominativi)(Sub() pulsante.PerformClick(),
            Sub(ric)
                ric.txtCercaNominativo.Text = nome
                ric.dgGrid.CurrentCell = ric.dgGrid.Rows(0).Cells(1)
                ric.btnOK.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' A non-fiscal load document (type 15) and a non-fiscal unload document (type 21)
    ''' move the stock of their lines.
    ''' </summary>
    <Fact>
    Public Sub DocumentiNonFiscali_CaricoEScarico()
        Pulisci()
        Try
            ' Giacenza below sums every warehouse, so which warehouse the lines land in does not
            ' change the check.
            Dim idArt = NuovoArticolo("TMAGDOC", idMag:=1)
            NuovoFornitore()
            NuovoFornitore(1)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ' Type 15 loads 5 from the supplier, then type 21 unloads 2 to the customer, so
                ' stock goes to 5 and then 5 − 2 = 3.
                For Each tipo In {15, 21}
                    Dim doc = NuovoDocumentoMagazzino(Sub() AperturaForm.NuovoMovCaricoNonFiscale(New Form, tipo), If(tipo = 15, MARCA & " FORNITORE", MARCA & " CLIENTE"))
                    Try
                        doc.txtCodArticolo.Text = "TMAGDOC"
                        ' Enter on the code box and then on the quantity box adds the line, as
                        ' typing would.
                        Premi(doc.txtCodArticolo, Keys.Return)
                        doc.txtQta.Text = If(tipo = 15, "5", "2")
                        Premi(doc.txtQta, Keys.Return)
                        ' Exactly one line before saving.
                        Assert.Equal(1, doc.dgDettagli.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
                        doc.btnRegistra.PerformClick()
                        Application.DoEvents()
                    Finally
                        ' Closed in Finally, so a failed assertion does not leave the document
                        ' open for the next iteration or the next test.
                        doc.Close()
                    End Try
                    ' Checked after each type, so the unload is measured from the load's 5.
                    Assert.Equal(If(tipo = 15, 5D, 3D), Giacenza(idArt))
                Next
            End Using
        Finally
            Pulisci()
        End Try
    End Sub

    Private Shared Sub Evento(c As Control, nomeMetodo As String, e As EventArgs)
        ' The method is looked up on the control's runtime type with the exact argument type,
        ' which picks the overload matching e. DoEvents then lets the handlers' queued work run.
        c.GetType().GetMethod(nomeMetodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The inventory shows the stock of one warehouse valued at the weighted average cost of
    ''' the loads, its print receives the same rows, and a stock adjustment from it sets the stock.
    ''' </summary>
    <Fact>
    Public Sub Inventario_GiacenzaValorizzataEStampa()
        Pulisci()
        Try
            Dim idA = NuovoMagazzino(MARCA & " A")
            Dim idB = NuovoMagazzino(MARCA & " B")
            Dim idArt = NuovoArticolo("TMAGINV")
            ' In A: 4 at 10 and 2 at 16 loaded, then 1 unloaded, leaving 5. In B: 3 at 10.
            Movimento(idArt, idA, 4, 0, prezzo:=10D)
            Movimento(idArt, idA, 2, 0, prezzo:=16D)
            Movimento(idArt, idA, 0, 1)
            Movimento(idArt, idB, 3, 0, prezzo:=10D)
            ConFinestra(Of Frm_Inventario)(Sub() AperturaForm.visInventario(),
                Sub(f)
                    ' Management valuation at weighted average cost, for warehouse A only.
                    f.cmbTipoInventario.SelectedItem = "Valorizzazione gestionale"
                    f.cmbValorizzazione.SelectedItem = "Costo medio ponderato"
                    f.cmbMagazzino.SelectedItem = MARCA & " A"
                    ' Setting SelectedItem does not raise SelectionChangeCommitted, so it is
                    ' raised here as a user's choice would raise it.
                    Evento(f.cmbMagazzino, "OnSelectionChangeCommitted", EventArgs.Empty)
                    f.txtCodArticolo.Text = "TMAGINV"
                    Dim riga = Function() f.dgInventario.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(x) Convert.ToString(x.Cells("CodiceArticolo").Value).Trim = "TMAGINV")
                    Assert.True(Attendi(Function() riga() IsNot Nothing AndAlso f.dgInventario.RowCount = 1), "righe " & f.dgInventario.RowCount)
                    Assert.Equal(5D, CDec(riga().Cells("Giacenza").Value))
                    ' The average covers every load of the article in both warehouses: (4 × 10 + 2
                    ' × 16 + 3 × 10) / (4 + 2 + 3) = 102 / 9. The stock shown stays A's 5.
                    Assert.Equal(Math.Round(102D / 9D, 4), Math.Round(CDec(riga().Cells("PrzAcqScontato").Value), 4))
                    ConFinestra(Of FrmStampaInventario)(Sub() f.btStampa.PerformClick(),
                        Sub(s)
                            ' The print window's binding source holds a DataSet whose ARTICOLI
                            ' table must contain just this article.
                            Dim dati = CType(s.DTableInventarioBindingSource.DataSource, DataSet).Tables("ARTICOLI")
                            Assert.Equal({"TMAGINV"}, dati.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("CodiceArticolo")).Trim))
                        End Sub)
                    ' Rettifica della giacenza della riga: il magazzino passa a 8.
                    f.dgInventario.CurrentCell = riga().Cells("Giacenza")
                    ' The adjustment works on the current row, so this article's stock cell was
                    ' made current before opening it.
                    Using r As New RispostaAiMessaggi(DialogResult.Yes)
                        ConFinestra(Of RettificaGiacenza)(Sub() f.btnRettiGiacenza.PerformClick(),
                            Sub(rett)
                                rett.txtNuovaGiacenza.Text = "8"
                                rett.btnRegistra.PerformClick()
                            End Sub)
                    End Using
                    ' Waits for the grid to show 8, since it reloads after the adjustment.
                    Assert.True(Attendi(Function() riga() IsNot Nothing AndAlso CDec(riga().Cells("Giacenza").Value) = 8D), "giacenza dopo la rettifica")
                    ' Dalla colonna dei movimenti: giacenza per magazzino e movimenti del magazzino scelto.
                    ConFinestra(Of MovimPerMag)(Sub() Evento(f.dgInventario, "OnCellContentClick", New DataGridViewCellEventArgs(f.dgInventario.Columns("colVisMovArticolo").Index, riga().Index)),
                        Sub(m)
                            ' Opened from the movements column by raising CellContentClick on this
                            ' article's row. Stock per warehouse is read from the window's data
                            ' table.
                            Dim giacenze = CType(m.dgMagazzini.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Magazzino")).Trim & " " & CDbl(x("Giacenza"))).ToList()
                            ' A is at 8 after the adjustment and B is untouched at 3.
                            Assert.Equal({MARCA & " A 8", MARCA & " B 3"}, giacenze)
                            ' A's movements: the three set up at the start plus the one written by
                            ' the adjustment.
                            Assert.Equal(4, CType(m.dgMovimenti.DataSource, DataTable).Rows.Count)
                        End Sub)
                End Sub)
            ' The table agrees: 8 in A and 3 in B.
            Assert.Equal(8D, Giacenza(idArt, idA))
            Assert.Equal(3D, Giacenza(idArt, idB))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>Sales statistics per article net the customers' returns and value the cost at the average cost.</summary>
    <Fact>
    Public Sub Statistiche_VenditeResiEMargine()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGSTAT")
            ' Sales are unloads booked as Ricavo: 3 and 1 at 20. The load of 1 at 20 on Ricavo is
            ' a customer return, and the 9 at 10 on Costo set the average cost.
            Movimento(idArt, 1, 0, 3, prezzo:=20D, conto:="Ricavo")
            Movimento(idArt, 1, 0, 1, prezzo:=20D, conto:="Ricavo")
            Movimento(idArt, 1, 1, 0, prezzo:=20D, conto:="Ricavo")
            Movimento(idArt, 1, 9, 0, prezzo:=10D)
            ' Built and shown modally inside apertura. ConFinestra's timer works the window while
            ' ShowDialog runs.
            ConFinestra(Of FrmStatisticheArticoli)(Sub() Call (New FrmStatisticheArticoli).ShowDialog(),
                Sub(f)
                    f.txtCerca.Text = "TMAGSTAT"
                    f.btnFiltra.PerformClick()
                    Dim r = CType(f.dgStatistiche.DataSource, DataView).Cast(Of DataRowView).Single().Row
                    ' Two sales for 4 pieces, with 1 returned.
                    Assert.Equal(2, CInt(r("NumVendite")))
                    Assert.Equal(4D, CDec(r("QtaVenduta")))
                    Assert.Equal(1D, CDec(r("QtaResa")))
                    ' Revenue nets the return: (4 − 1) × 20 = 60.
                    Assert.Equal(60D, CDec(r("Fatturato")))
                    ' Cost is the 3 net pieces at the average cost of 10 = 30, so the margin is 60
                    ' − 30 = 30.
                    Assert.Equal(30D, CDec(r("Costo")))
                    Assert.Equal(30D, CDec(r("Margine")))
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>An article loaded by a supplier document at 6,50 and sold by a DDT is costed at the price of its load.</summary>
    <Fact>
    Public Sub Statistiche_CostoDalCaricoDelFornitore()
        Pulisci()
        Try
            ' Supplier price 6.5, so list 1 sells at 13, twice the supplier price.
            Dim idArt = NuovoArticolo("TMAGCOSTO", prezzoForn:=6.5D, idMag:=1)
            NuovoFornitore()
            NuovoFornitore(1)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ' A non-fiscal load (type 15) of 5 pieces from the supplier, costed at 6.5.
                Dim carico = NuovoDocumentoMagazzino(Sub() AperturaForm.NuovoMovCaricoNonFiscale(New Form, 15), MARCA & " FORNITORE")
                Try
                    carico.txtCodArticolo.Text = "TMAGCOSTO"
                    Premi(carico.txtCodArticolo, Keys.Return)
                    carico.txtQta.Text = "5"
                    Premi(carico.txtQta, Keys.Return)
                    carico.btnRegistra.PerformClick()
                    Application.DoEvents()
                Finally
                    carico.Close()
                End Try
                ' Sales document type 1, opened without blocking and taken as the last open
                ' Form_Documenti.
                AperturaForm.NuovoDocumentoDiVendita(New Form, 1, Nothing)
                Dim ddt = Application.OpenForms.OfType(Of Form_Documenti)().Last()
                Try
                    ' ScegliNellElenco picks the customer while its handle is alive, so the click
                    ' that opens the name list sits inside the Using.
                    Using p = ScegliNellElenco(MARCA & " CLIENTE")
                        ddt.btnClienti.PerformClick()
                    End Using
                    ' Two pieces, saved through Registra, which confirms the question about
                    ' VAT-inclusive prices.
                    AggiungiRiga(ddt, "TMAGCOSTO", "2")
                    Registra(ddt)
                Finally
                    ddt.Close()
                End Try
            End Using
            ConFinestra(Of FrmStatisticheArticoli)(Sub() Call (New FrmStatisticheArticoli).ShowDialog(),
                Sub(f)
                    f.txtCerca.Text = "TMAGCOSTO"
                    f.btnFiltra.PerformClick()
                    Dim r = CType(f.dgStatistiche.DataSource, DataView).Cast(Of DataRowView).Single().Row
                    ' Revenue 2 × 13 = 26, cost 2 × 6.5 = 13 from the supplier load, margin 13.
                    Assert.Equal(26D, CDec(r("Fatturato")))
                    Assert.Equal(13D, CDec(r("Costo")))
                    Assert.Equal(13D, CDec(r("Margine")))
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>Runs apertura and, when the file dialog it opens shows, chooses percorso in it.</summary>
    Private Shared Sub ConFileScelto(apertura As Action, percorso As String)
        Dim fatto As Boolean = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' The file dialog shows as a form whose type is named DialogForm, found by name
                ' among the visible open forms.
                Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = "DialogForm")
                If f Is Nothing Then Return
                timer.Stop()
                fatto = True
                ' The dialog form keeps its FileDialog in the private owner field, reached through
                ' reflection.
                Dim dlg = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                Dim tipo = GetType(FileDialog)
                ' The path is typed into the dialog's file name combo, then the open/save button
                ' handler is invoked as pressing the button would.
                CType(tipo.GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg), ComboBox).Text = percorso
                tipo.GetMethod("OnClickOpenSaveButton", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dlg, {dlg, EventArgs.Empty})
            End Sub
        ' apertura does not return until the dialog closes. The Windows Forms timer ticks through
        ' the message loop, so it keeps firing inside the dialog's modal loop.
        timer.Start()
        Try
            ' Finally stops and disposes the timer even when apertura throws.
            apertura()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' Fails when no dialog was ever seen, so a button that opened none cannot pass silently.
        Assert.True(fatto, "finestra di scelta del file non aperta")
    End Sub

    ''' <summary>
    ''' Articles read from an .xlsx sheet, with their columns chosen in the window, are
    ''' inserted with price and VAT code; importing the sheet again updates them.
    ''' </summary>
    <Fact>
    Public Sub ImportaArticoli_DaFoglioExcel()
        Pulisci()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "tmag_import.xlsx")
        Try
            ' Runs twice, with 12.5 and then 14.0 in the first row. The first pass inserts, and
            ' the second must update the same article rather than add one.
            For Each prezzo In {12.5, 14.0}
                Using wb As New ClosedXML.Excel.XLWorkbook()
                    Dim ws = wb.Worksheets.Add("Articoli")
                    ' Header row, then two articles: the first varies its price with VAT 22, the
                    ' second has price 3 and VAT 10.
                    ws.Cell(1, 1).Value = "Codice" : ws.Cell(1, 2).Value = "Descrizione" : ws.Cell(1, 3).Value = "Prezzo" : ws.Cell(1, 4).Value = "Iva"
                    ws.Cell(2, 1).Value = "TMAGIMP1" : ws.Cell(2, 2).Value = MARCA & " importato uno" : ws.Cell(2, 3).Value = prezzo : ws.Cell(2, 4).Value = 22
                    ws.Cell(3, 1).Value = "TMAGIMP2" : ws.Cell(3, 2).Value = MARCA & " importato due" : ws.Cell(3, 3).Value = 3 : ws.Cell(3, 4).Value = 10
                    wb.SaveAs(file)
                End Using
                Using r As New RispostaAiMessaggi(DialogResult.Yes)
                    ConFinestra(Of ImportaArticoli)(Sub() Call (New ImportaArticoli).ShowDialog(),
                        Sub(f)
                            ' The file is chosen first; the sheet list then offers its only sheet,
                            ' Articoli.
                            ConFileScelto(Sub() f.btnCerca.PerformClick(), file)
                            Assert.Equal("Articoli", f.cmbElencoFogli.Text)
                            f.btnVisualizzaDati.PerformClick()
                            ' Each field is mapped to a sheet column by its header text.
                            f.cmbCodArticolo.Text = "Codice"
                            f.cmbDescrizione.Text = "Descrizione"
                            f.cmbPrzFornitoreImp.Text = "Prezzo"
                            f.cmbAliqIva.Text = "Iva"
                            f.btnImportaDati.PerformClick()
                        End Sub)
                    Assert.Contains("Dati importati correttamente!", r.Messaggi)
                End Using
                ' Still one article after the second import.
                Assert.Equal(1, Banco.Conta("ARTICOLI", "CodiceArticolo = 'TMAGIMP1'"))
                Assert.Equal(CDec(prezzo), CDec(Banco.Scalare("SELECT PrezzoFornitore FROM ARTICOLI WHERE CodiceArticolo = 'TMAGIMP1'")))
                ' VAT-inclusive is price × 1.22: 12.5 gives 15.25 and 14 gives 17.08.
                Assert.Equal(CDec(prezzo) * 1.22D, CDec(Banco.Scalare("SELECT PrezzoFornitoreIvato FROM ARTICOLI WHERE CodiceArticolo = 'TMAGIMP1'")))
                ' The 10% row is expected to get VAT code 2.
                Assert.Equal(2, CInt(Banco.Scalare("SELECT IDCodiceIva FROM ARTICOLI WHERE CodiceArticolo = 'TMAGIMP2'")))
            Next
        Finally
            IO.File.Delete(file)
            Pulisci()
        End Try
    End Sub

    ''' <summary>A sheet of three articles with a quantity column chosen as stock imports every row with its stock, and a price row in each enabled price list only.</summary>
    <Fact>
    Public Sub ImportaArticoli_ConGiacenza()
        Pulisci()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "tmag_import_giac.xlsx")
        ' List 2 is disabled for this test and re-enabled in Finally, so the import must skip it.
        Banco.Esegui("UPDATE TabListiniDescrizione SET abilitato = 0 WHERE IDListino = 2")
        Try
            Using wb As New ClosedXML.Excel.XLWorkbook()
                Dim ws = wb.Worksheets.Add("Articoli")
                ws.Cell(1, 1).Value = "Codice" : ws.Cell(1, 2).Value = "Descrizione" : ws.Cell(1, 3).Value = "Qta"
                ' Codes TMAGGIAC1 to TMAGGIAC3 with quantities 4, 8 and 12.
                For n = 1 To 3
                    ws.Cell(n + 1, 1).Value = "TMAGGIAC" & n : ws.Cell(n + 1, 2).Value = MARCA & " giacenza " & n : ws.Cell(n + 1, 3).Value = n * 4
                Next
                wb.SaveAs(file)
            End Using
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of ImportaArticoli)(Sub() Call (New ImportaArticoli).ShowDialog(),
                    Sub(f)
                        ConFileScelto(Sub() f.btnCerca.PerformClick(), file)
                        f.btnVisualizzaDati.PerformClick()
                        f.cmbCodArticolo.Text = "Codice"
                        f.cmbDescrizione.Text = "Descrizione"
                        f.cmbGiacenza.Text = "Qta"
                        f.btnImportaDati.PerformClick()
                    End Sub)
                Assert.Contains("Dati importati correttamente!", r.Messaggi)
            End Using
            For n = 1 To 3
                Dim idArt = CInt(Banco.Scalare("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = 'TMAGGIAC" & n & "'"))
                ' Each article's stock equals its sheet quantity, both in movements and in
                ' QtàDisponibile.
                Assert.Equal(n * 4D, Giacenza(idArt))
                Assert.Equal(n * 4.0F, CSng(Banco.Scalare("SELECT QtàDisponibile FROM ARTICOLI WHERE IDArticolo = " & idArt)))
            Next
            Dim abilitati = "abilitato = 1 AND IDAzienda = " & VariabiliGlobali.intIDAziendaCorrente
            Dim prezzi = "IDArticolo = (SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo = 'TMAGGIAC1')"
            ' No price row may sit in a disabled list, and there must be one row per enabled list
            ' of the current company.
            Assert.Equal(0, Banco.Conta("TabListiniPrezzi", prezzi & " AND IDListino NOT IN (SELECT IDListino FROM TabListiniDescrizione WHERE " & abilitati & ")"))
            Assert.Equal(Banco.Conta("TabListiniDescrizione", abilitati), Banco.Conta("TabListiniPrezzi", prezzi))
        Finally
            Banco.Esegui("UPDATE TabListiniDescrizione SET abilitato = 1 WHERE IDListino = 2")
            IO.File.Delete(file)
            Pulisci()
        End Try
    End Sub

    ''' <summary>The label sheet print from the menu lays out the copies of an article found by its barcode on A4 sheets; an article searched by description is picked in the article list.</summary>
    <Fact>
    Public Sub Etichette_FogliDiEtichettePerArticolo()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGETIC")
            NuovoArticolo("TMAGETIC2")
            ' A valid EAN-13 for the first article, searched below by that code.
            Banco.Esegui("UPDATE ARTICOLI SET Barcode = '4006381333931' WHERE IDArticolo = " & idArt)
            ConFinestra(Of StampaEtichettePOS)(Sub() Call (New StampaEtichettePOS With {.Owner = New Form}).ShowDialog(),
                Sub(f)
                    ' 30 labels of the barcode article; the total label counts them.
                    f.nudNumEtichette.Value = 30
                    f.txtCercaArticolo.Text = "4006381333931"
                    f.btnAggiungi.PerformClick()
                    Assert.Equal("Etichette da stampare: 30", f.lblTotEtichette.Text)
                    ' Labels per sheet are columns × rows, so pages = ceiling(30 / per sheet). At
                    ' 3 × 8 = 24 per sheet, that gives 2 pages.
                    Dim perFoglio = CInt(f.nudColonne.Value * f.nudRighe.Value)
                    Assert.True(perFoglio > 1, "foglio di " & perFoglio & " etichette")
                    Assert.Equal("Pagina 1 di " & Math.Ceiling(30 / perFoglio), f.lblPagina.Text)
                    Assert.Equal("TMAGETIC", CStr(CType(f.dgEtichette.DataSource, DataTable).Rows(0)("CodiceArticolo")))
                    ' Un articolo cercato per descrizione si sceglie nell'elenco che si apre.
                    f.nudNumEtichette.Value = 2
                    ' Search by description matches only the second article, so the article list
                    ' opens with one row.
                    f.txtCercaArticolo.Text = MARCA & " TMAGETIC2"
                    ConFinestra(Of dlgArticoli)(Sub() f.btnAggiungi.PerformClick(),
                        Sub(d)
                            Assert.Equal(1, d.dgElencoArticoli.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
                            ' The first visible cell is made current, then Enter confirms the row.
                            d.dgElencoArticoli.CurrentCell = d.dgElencoArticoli.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                            Premi(d.dgElencoArticoli, Keys.Return)
                        End Sub)
                    Assert.Equal("TMAGETIC2", CStr(CType(f.dgEtichette.DataSource, DataTable).Rows(1)("CodiceArticolo")))
                    ' 30 + 2 = 32 labels.
                    Assert.Equal("Etichette da stampare: 32", f.lblTotEtichette.Text)
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' The barcode window of an article without a code generates an EAN-13 code with the
    ''' right check digit, saves it, and its label preview carries a readable barcode of it.
    ''' </summary>
    <Fact>
    Public Sub Barcode_GeneraEAN13EAnteprimaLeggibile()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGBAR")
            ' The article has no barcode yet. The window opens for it with EAN 13 as the default
            ' type.
            ConBarcodeEAN13(Sub() ConFinestra(Of frmBarcode)(Sub() AperturaForm.visCreaBarcodeArticoli(New Form, idArt, MARCA & " TMAGBAR", ""),
                Sub(f)
                    f.btnGeneraBarcode.PerformClick()
                    Dim barcode = CStr(Banco.Scalare("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = " & idArt))
                    VerificaEAN13(barcode)
                    ' The generated code is also stored once as a barcode variant of the article.
                    Assert.Equal(1, Banco.Conta("BARCODE_VARIANTI", "IDArticolo = " & idArt & " AND Barcode = '" & barcode & "'"))
                    ' Selecting the row shows its label preview. The image is decoded with ZXing
                    ' and must give back the same 13 digits, as EAN-13.
                    f.dgBarcode.CurrentCell = f.dgBarcode.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                    Dim letto = New ZXing.BarcodeReader().Decode(CType(f.picBarcode.Image, Drawing.Bitmap))
                    Assert.NotNull(letto)
                    Assert.Equal(barcode, letto.Text)
                    Assert.Equal(ZXing.BarcodeFormat.EAN_13, letto.BarcodeFormat)
                End Sub))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>The price-list print hands the report the articles with their price in the chosen list, net or with VAT.</summary>
    <Fact>
    Public Sub StampaListino_PrezziDelListinoScelto()
        Pulisci()
        Try
            NuovoArticolo("TMAGLIST1", prezzoForn:=5D)
            NuovoArticolo("TMAGLIST2", prezzoForn:=10D)
            ConFinestra(Of StampaListino)(Sub() Call (New StampaListino).ShowDialog(),
                Sub(f)
                    ' List 1, this test's articles by description, VAT-inclusive prices.
                    f.cmbListino.SelectedValue = 1
                    f.txtCerca.Text = MARCA
                    f.chkPrezziIvati.Checked = True
                    f.btnAnteprima.PerformClick()
                    ' The report's first data source holds the rows handed to the print.
                    Dim dati = CType(f.rptListino.LocalReport.DataSources(0).Value, DataTable)
                    Assert.Equal({"TMAGLIST1", "TMAGLIST2"}, dati.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("Codice")).Trim).OrderBy(Function(c) c))
                    ' TMAGLIST2, at supplier price 10, has 24.4 with VAT in list 1, as
                    ' NuovoArticolo wrote it.
                    Assert.Equal(24.4D, dati.Rows.Cast(Of DataRow).Where(Function(x) CStr(x("Codice")).Trim = "TMAGLIST2").Select(Function(x) CDec(x("Prezzo"))).Single())
                End Sub)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' The lot and expiry status lists the lots of an article and filters the expired ones and
    ''' those expiring soon; its print opens. The lots grouped with the suppliers' loads are the
    ''' same three.
    ''' </summary>
    <Fact>
    Public Sub SituazioneLotti_ScadutiEInScadenza()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGLOTTO", tipologia:=2)
            ' Expiries are relative to today, so the filters give the same result on any day: +5,
            ' −1 and +60 days.
            Movimento(idArt, 1, 10, 0, lotto:="TMAGL-OK", scadenza:=Date.Today.AddDays(5).ToString("yyyyMMdd"))
            Movimento(idArt, 1, 3, 0, lotto:="TMAGL-SCAD", scadenza:=Date.Today.AddDays(-1).ToString("yyyyMMdd"))
            Movimento(idArt, 1, 4, 0, lotto:="TMAGL-LONT", scadenza:=Date.Today.AddDays(60).ToString("yyyyMMdd"))
            ' Un lotto caricato e poi scaricato del tutto non compare più.
            Movimento(idArt, 1, 2, 0, lotto:="TMAGL-FINITO", scadenza:=Date.Today.AddDays(20).ToString("yyyyMMdd"))
            ' The +20 lot is unloaded as fully as it was loaded, so its balance is 0.
            Movimento(idArt, 1, 0, 2, lotto:="TMAGL-FINITO", scadenza:=Date.Today.AddDays(20).ToString("yyyyMMdd"))
            ConFinestra(Of Form_SituazioneLottiSeriali)(Sub() Call (New Form_SituazioneLottiSeriali With {.Owner = New Form}).Show(),
                Sub(f)
                    Dim lotti = Function() CType(f.dgSerialiLotti.DataSource, DataSet).Tables("ARTICOLI").Rows.Cast(Of DataRow).Select(Function(x) CStr(x("SerialeLotto")).Trim).OrderBy(Function(c) c).ToList()
                    ' No expiry filter: every lot with stock is listed.
                    f.opzNessunFiltroScad.PerformClick()
                    f.txtDescrizione.Text = MARCA & " TMAGLOTTO"
                    Assert.Equal({"TMAGL-LONT", "TMAGL-OK", "TMAGL-SCAD"}, lotti())
                    ' Only the lot one day past its expiry.
                    f.opzScaduti.PerformClick()
                    Assert.Equal({"TMAGL-SCAD"}, lotti())
                    ' Within 10 days only the +5 lot qualifies: the +60 lot is too far, and the −1
                    ' lot is not among the expiring ones.
                    f.opzInScadTra.PerformClick()
                    f.txtNumGGAllaScad.Text = "10"
                    Assert.Equal({"TMAGL-OK"}, lotti())
                    ConFinestra(Of StampaLottiSeriali)(Sub() f.btnStampa.PerformClick(), Sub(s) Assert.True(s.Visible))
                    ' Closed inside azione, since this window was opened with Show rather than
                    ' ShowDialog.
                    f.Close()
                End Sub)
            ' The grouped query must return the same three lots with stock.
            Assert.Equal(3, Mod_FunzioniSQL.DSLOttiSerialiRaggr(idArt, "", False, "", "", Nothing, 2, 0, True, 1).Tables(0).Rows.Count)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' Traceability shows the component lots that went into a product lot, and from a
    ''' component lot the product lot that contains it.
    ''' </summary>
    <Fact>
    Public Sub Tracciabilita_ComponentiEProdottoDiUnLotto()
        Pulisci()
        Try
            Dim idProd = NuovoArticolo("TMAGPROD", tipologia:=2)
            Dim idComp = NuovoArticolo("TMAGCOMP", tipologia:=2)
            ' Product lot TMAGP1 is loaded.
            Movimento(idProd, 1, 5, 0, lotto:="TMAGP1", scadenza:=Date.Today.AddDays(30).ToString("yyyyMMdd"))
            ' Component lot TMAGC1 is loaded with 10 and then unloaded twice. Both unloads are
            ' afterwards tied to TMAGP1 as their parent lot.
            Movimento(idComp, 1, 10, 0, lotto:="TMAGC1", scadenza:=Date.Today.AddDays(90).ToString("yyyyMMdd"))
            Movimento(idComp, 1, 0, 2, lotto:="TMAGC1", scadenza:=Date.Today.AddDays(90).ToString("yyyyMMdd"))
            ' Il lotto del componente entra due volte nello stesso lotto del prodotto.
            Movimento(idComp, 1, 0, 2, lotto:="TMAGC1", scadenza:=Date.Today.AddDays(90).ToString("yyyyMMdd"))
            ' Only unloads get the parent lot, so the component's load stays unlinked.
            Banco.Esegui("UPDATE MovimentazioneArticoli SET SerialeLottoPadre = 'TMAGP1' WHERE IDArticolo = " & idComp & " AND Scaricato > 0")
            Using r As New RispostaAiMessaggi()
                ConFinestra(Of Form_TraceLottiSeriali)(Sub() Call (New Form_TraceLottiSeriali With {.Owner = New Form}).ShowDialog(),
                    Sub(f)
                        Dim righe = Function() CType(f.dgSerialiLotti.DataSource, DataSet).Tables("ARTICOLI").Rows.Cast(Of DataRow).Select(Function(x) CStr(x("CodiceArticolo")).Trim & "/" & CStr(x("SerialeLotto")).Trim).ToList()
                        f.opzMostraComponenti.PerformClick()
                        f.txtLottoSeriale.Text = "TMAGP1"
                        ' Components of TMAGP1: a single row, even though the lot entered it
                        ' twice.
                        Assert.Equal({"TMAGCOMP/TMAGC1"}, righe())
                        f.opzMostraElemPadre.PerformClick()
                        f.txtLottoSeriale.Text = "TMAGC1"
                        ' The parent of TMAGC1 is the product lot.
                        Assert.Equal({"TMAGPROD/TMAGP1"}, righe())
                        ' Il lotto da tracciare si sceglie anche tra i lotti dell'articolo.
                        f.opzMostraComponenti.PerformClick()
                        f.txtLottoSeriale.Text = ""
                        ' Picking from the article's lots fills the lot box with the only lot of
                        ' TMAGPROD.
                        ConFinestra(Of serialeXarticolo)(Sub() f.btnElencoSeriali.PerformClick(),
                            Sub(s)
                                s.txtCercaArticolo.Text = "TMAGPROD"
                                s.btnCercaArticolo.PerformClick()
                                Assert.Equal("N. 1", s.lblNumRec.Text)
                                s.btnOK.PerformClick()
                            End Sub)
                        ' The picked lot is shown with its components, as when it was typed.
                        Assert.Equal("TMAGP1", f.txtLottoSeriale.Text)
                        Assert.Equal({"TMAGCOMP/TMAGC1"}, righe())
                    End Sub)
                ' No message at all during the whole window.
                Assert.Empty(r.Messaggi)
            End Using
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' A lot article on a load document line asks for its lot and expiry, and the registered
    ''' document loads the stock into that lot.
    ''' </summary>
    <Fact>
    Public Sub LottoSuRigaDocumento_CaricaNelLotto()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGLOTDOC", tipologia:=2, idMag:=1)
            NuovoFornitore()
            ' Expiry 40 days ahead. The lot window first receives 43 days, so the correction below
            ' is visible.
            Dim scadenza = Date.Today.AddDays(40)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Dim doc = NuovoDocumentoMagazzino(Sub() AperturaForm.NuovoMovCaricoNonFiscale(New Form, 15), MARCA & " FORNITORE")
                Try
                    doc.txtCodArticolo.Text = "TMAGLOTDOC"
                    Premi(doc.txtCodArticolo, Keys.Return)
                    doc.txtQta.Text = "6"
                    ' Enter on the quantity of a lot article opens the lot window before the line
                    ' is added.
                    ConFinestra(Of Form_CaricaSerialiLotti)(Sub() Premi(doc.txtQta, Keys.Return),
                        Sub(l)
                            l.txtLottoSeriale.Text = "TMAGLD1"
                            l.txtDataScadenza.Text = scadenza.AddDays(3).ToString("dd/MM/yyyy")
                            l.btnAggiungiAlDoc.PerformClick()
                        End Sub)
                    Assert.Equal(1, doc.dgDettagli.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
                    ' Una scadenza non valida scritta sulla riga si chiede di nuovo nella finestra della data del lotto.
                    Dim col = doc.dgDettagli.Columns("DataScadLotto").Index
                    doc.dgDettagli.CurrentCell = doc.dgDettagli.Item(col, 0)
                    ' 31 February does not exist. Raising CellEndEdit on that cell must open the
                    ' lot date window.
                    doc.dgDettagli.Item(col, 0).Value = "31/02/2020"
                    ' The date window must show the row's lot, and it gets the valid date.
                    ConFinestra(Of InsDataScadLotto)(Sub() Evento(doc.dgDettagli, "OnCellEndEdit", New DataGridViewCellEventArgs(col, 0)),
                        Sub(d)
                            Assert.Equal("TMAGLD1", d.txtLottoSeriale.Text)
                            d.txtDataScadenza.Text = scadenza.ToString("dd/MM/yyyy")
                            d.btnOK.PerformClick()
                        End Sub)
                    doc.btnRegistra.PerformClick()
                    Application.DoEvents()
                Finally
                    doc.Close()
                End Try
            End Using
            Assert.Equal(6D, CDec(Banco.Scalare("SELECT ISNULL(SUM(Caricato), 0) FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt & " AND SerialeLotto = 'TMAGLD1'")))
            ' The saved expiry is the corrected one, +40 days, not the +43 typed first.
            Assert.Equal(scadenza.Date, CDate(Banco.Scalare("SELECT MAX(Scadenza) FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt)).Date)
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' On a purchase invoice with stock load an article is picked in the article picker, and a
    ''' code that does not exist yet is registered as a new article on the fly and inserted.
    ''' </summary>
    <Fact>
    Public Sub SceltaArticolo_DaElencoEoNuovoAlVolo()
        Pulisci()
        Try
            NuovoArticolo("TMAGSCELTO", idMag:=1)
            NuovoFornitore()
            Dim doc As Form_FattCaricoMagazzino = Nothing
            Try
                Using r As New RispostaAiMessaggi(DialogResult.Yes)
                    ' Purchase invoice with stock load, opened like the other stock documents,
                    ' with the supplier picked.
                    doc = NuovoDocumentoMagazzino(Sub() AperturaForm.NuovoRegFattCarico(New Form, 10), MARCA & " FORNITORE")
                    doc.txtNumFatt.Text = "TMAG/1"
                    ConFinestra(Of selezionaArt)(Sub() doc.btnArticoli.PerformClick(),
                        Sub(sel)
                            sel.txtDescrizione.Text = MARCA & " TMAGSCELTO"
                            ' Waits for the single matching article.
                            Assert.True(Attendi(Function() sel.dgArticolo.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow) = 1), "righe " & sel.dgArticolo.RowCount)
                            ' A visible description cell is made current before the grid's double
                            ' click picks the article.
                            sel.dgArticolo.CurrentCell = sel.dgArticolo.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible AndAlso c.OwningColumn.Name.Contains("Descr"))
                            Evento(sel.dgArticolo, "OnDoubleClick", EventArgs.Empty)
                        End Sub)
                End Using
                ' Il codice che non c'è: Sì a registrarlo, poi No a registrarne un altro (la scheda si chiude).
                Dim siRegistra As New RispostaAiMessaggi(DialogResult.Yes)
                Try
                    doc.txtCodArticolo.Text = "TMAGVOLO"
                    ' Enter on an unknown code opens the article master, prefilled with that code.
                    ConFinestra(Of Form_Articoli)(Sub() Premi(doc.txtCodArticolo, Keys.Return),
                        Sub(art)
                            ' siRegistra, created before Enter, has received the unknown-code
                            ' question. Disposing it here lets noAltro receive the questions of
                            ' the article window.
                            siRegistra.Dispose()
                            Assert.Equal("TMAGVOLO", art.txtCodArticolo.Text)
                            art.txtDescrizione.Text = MARCA & " nuovo dal documento"
                            Using noAltro As New RispostaAiMessaggi(DialogResult.No)
                                art.btnRegArt.PerformClick()
                                Assert.Contains(noAltro.Messaggi, Function(m) m.StartsWith("Registrazione articolo effettuata!"))
                            End Using
                        End Sub)
                    ' The unknown-code question was asked before the window opened.
                    Assert.Contains(siRegistra.Messaggi, Function(m) m.StartsWith("Codice Articolo inesistente"))
                Finally
                    ' Also disposed here, for the case where the article window never opened.
                    siRegistra.Dispose()
                End Try
                Dim codici = doc.dgDettagli.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) Convert.ToString(x.Cells("CodArticolo").Value).Trim).ToList()
                ' Both lines are on the document, the picked one first.
                Assert.Equal({"TMAGSCELTO", "TMAGVOLO"}, codici)
            Finally
                If doc IsNot Nothing Then
                    ' Closing the unsaved document asks a question, answered No here.
                    Using r As New RispostaAiMessaggi(DialogResult.No)
                        doc.Close()
                    End Using
                End If
            End Try
            ' The article registered on the fly keeps the description typed in the master.
            Assert.Equal(1, Banco.Conta("ARTICOLI", "CodiceArticolo = 'TMAGVOLO' AND Descrizione = '" & MARCA & " nuovo dal documento'"))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>An article is copied, with its price lists, into another company archive on the same server.</summary>
    <Fact>
    Public Sub CopiaInArchivi_ArticoloInAltroArchivio()
        Pulisci()
        Dim bak = IO.Path.Combine(IO.Path.GetTempPath(), "tmag_archivio.bak")
        Try
            ' A second archive is made by backing up the test database and restoring it under
            ' another name on the same server.
            Banco.Esegui("BACKUP DATABASE AMDatabase TO DISK = N'" & bak & "'")
            Banco.Esegui("RESTORE DATABASE TmagArchivio FROM DISK = N'" & bak & "'")
            ' Registered as a company by its archive name, which the copy window lists.
            Banco.Esegui("INSERT INTO AZIENDA (Denominazione, NomeArchivio, PathDB) VALUES ('" & MARCA & " ARCHIVIO', 'TmagArchivio', '')")
            Dim idArt = NuovoArticolo("TMAGCOPIA")
            ' The window takes the selected articles as a Collection of their IDs as strings.
            Dim selezionati As New Collection
            selezionati.Add(CStr(idArt))
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of CopiaInArchivi)(Sub() AperturaForm.visCopiaInArchivi(New Form, "Articoli", selezionati),
                    Sub(f)
                        ' The target company row is found by archive name in column 2, made
                        ' current, then selected for the copy.
                        Dim riga = f.dgAziende.Rows.Cast(Of DataGridViewRow).Single(Function(x) Convert.ToString(x.Cells(2).Value) = "TmagArchivio")
                        f.dgAziende.CurrentCell = riga.Cells(2)
                        f.btnSeleziona.PerformClick()
                        f.btnCopia.PerformClick()
                    End Sub)
                Assert.Contains("Operazione Conclusa!", r.Messaggi)
            End Using
            ' Queries reach the copy through three-part names.
            Assert.Equal(1, CInt(Banco.Scalare("SELECT COUNT(*) FROM TmagArchivio.dbo.ARTICOLI WHERE CodiceArticolo = 'TMAGCOPIA' AND Descrizione = '" & MARCA & " TMAGCOPIA'")))
            ' List 1's price of 20, twice the supplier price 10, came along with the article.
            Assert.Equal(20D, CDec(Banco.Scalare("SELECT L.Prezzo FROM TmagArchivio.dbo.TabListiniPrezzi L INNER JOIN TmagArchivio.dbo.ARTICOLI A ON A.IDArticolo = L.IDArticolo WHERE A.CodiceArticolo = 'TMAGCOPIA' AND L.IDListino = 1")))
        Finally
            ' The company row goes first. A drop that fails is ignored, so the backup file and the
            ' test data are still removed.
            Banco.Esegui("DELETE FROM AZIENDA WHERE NomeArchivio = 'TmagArchivio'")
            Try
                Banco.Esegui("DROP DATABASE TmagArchivio")
            Catch
            End Try
            IO.File.Delete(bak)
            Pulisci()
        End Try
    End Sub

    ''' <summary>Brings forward the tab page that holds the control, as a user clicking its tab.</summary>
    Private Shared Sub MostraScheda(c As Control)
        ' Walks up the parents to the nearest TabPage. A control on no tab page leaves the loop
        ' with Nothing, and nothing is selected.
        Dim p = c.Parent
        While p IsNot Nothing AndAlso Not TypeOf p Is TabPage
            p = p.Parent
        End While
        ' The page's parent is taken as its TabControl and the page is selected there, then
        ' messages are pumped so the page can lay out.
        If p IsNot Nothing Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The articles ticked in the article list get their minimum stock and brand
    ''' updated in bulk, then a barcode generated in bulk (one that already has a code keeps it).
    ''' </summary>
    <Fact>
    Public Sub ElencoArticoli_AggiornaEBarcodeDeiSelezionati()
        Pulisci()
        Try
            Dim idSenza = NuovoArticolo("TMAGSEL1")
            Dim idCon = NuovoArticolo("TMAGSEL2")
            Banco.Esegui("UPDATE ARTICOLI SET Barcode = '4006381333931' WHERE IDArticolo = " & idCon)
            ' A global collection, emptied before the test and again in Finally, so the test
            ' starts and ends with it empty.
            VariabiliGlobali.CollectionArtInDoc.Clear()
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConBarcodeEAN13(Sub() ConFinestra(Of Elenco_Articoli)(Sub() AperturaForm.visElencoArticoli(New Form),
                    Sub(f)
                        f.chkFiltraInTempoReale.Checked = True
                        f.txtCodArticolo.Text = "TMAGSEL"
                        ' Both TMAGSEL articles must be listed before their rows are ticked.
                        Assert.True(Attendi(Function() Colonna(f.dgArticolo, "CodiceArticolo").Count = 2), "righe " & f.dgArticolo.RowCount)
                        For i = 0 To 1
                            ' Ticks the selection column of rows 0 and 1 by raising
                            ' CellContentClick.
                            Evento(f.dgArticolo, "OnCellContentClick", New DataGridViewCellEventArgs(f.dgArticolo.Columns("seleziona").Index, i))
                        Next
                        ' The bulk update window sets minimum 7 and brand TMAGMARCA for the ticked
                        ' articles.
                        ConFinestra(Of Form_AggiornaDatiProdotto)(Sub() Evento(f.lnkAggiornaDatiProdotto, "OnClick", EventArgs.Empty),
                            Sub(a)
                                a.chkScortaMinima.Checked = True
                                a.txtScortaMinima.Text = "7"
                                a.chkMarca.Checked = True
                                a.txtMarca.Text = "TMAGMARCA"
                                a.btnAggiorna.PerformClick()
                            End Sub)
                        ' The barcode progress window is waited out inside azione, until it hides
                        ' or is disposed.
                        ConFinestra(Of prgBarcodeGen)(Sub() Evento(f.lnkGeneraBarcode, "OnClick", EventArgs.Empty), Sub(g) Attendi(Function() g.IsDisposed OrElse Not g.Visible))
                    End Sub))
            End Using
            ' Both articles were updated.
            Assert.Equal(2, Banco.Conta("ARTICOLI", "CodiceArticolo LIKE 'TMAGSEL%' AND QtàMinima = 7 AND MarcaArticolo = 'TMAGMARCA'"))
            VerificaEAN13(CStr(Banco.Scalare("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = " & idSenza)))
            ' The barcode that already existed stays as it was.
            Assert.Equal("4006381333931", CStr(Banco.Scalare("SELECT Barcode FROM ARTICOLI WHERE IDArticolo = " & idCon)).Trim)
        Finally
            VariabiliGlobali.CollectionArtInDoc.Clear()
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' In the article master a list price is generated from the supplier price with a markup
    ''' and saved with the article; the supplier-discount history shows the discount columns chosen.
    ''' </summary>
    <Fact>
    Public Sub SchedaArticolo_PrezzoListinoDaRicaricoEColonneSconti()
        Pulisci()
        ' Saved config setting, flipped by the test and put back in Finally.
        Dim sc2 = Mod_CreaFileConfig._visColSc2FornitoriStorico()
        Try
            Dim idArt = NuovoArticolo("TMAGRIC", prezzoForn:=10D)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of Form_Articoli)(Sub() AperturaForm.ApriArticoloInAnagarafica(New Form, idArt),
                    Sub(f)
                        Dim dg = f.dgListiniPrezzi
                        MostraScheda(dg)
                        Dim riga = dg.Rows.Cast(Of DataGridViewRow).First(Function(x) CInt(x.Cells("dgList_IDListino").Value) = 1).Index
                        dg.CurrentCell = dg.Item("dgList_GeneraPrezzi", riga)
                        ConFinestra(Of FrmGeneraPrzListino)(Sub() Evento(dg, "OnCellClick", New DataGridViewCellEventArgs(dg.Columns("dgList_GeneraPrezzi").Index, riga)),
                            Sub(g)
                                ' Based on the supplier price (combo value 0) with a 50% markup.
                                g.chkPrezzoBase.Checked = True
                                g.cmbPrezzoBase.SelectedValue = 0
                                g.txtRicarico.Text = "50"
                                ' 10 × 1.5 = 15 net and 15 × 1.22 = 18.3 with VAT, shown before
                                ' OK.
                                Assert.Equal(15D, Decimal.Parse(g.txtPrezzoNetto.Text))
                                Assert.Equal(18.3D, Decimal.Parse(g.txtPrezzoIvato.Text))
                                g.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal(15D, CDec(dg.Item("dgList_Prezzo", riga).Value))
                        f.btnRegArt.PerformClick()
                        ' Colonne dello storico sconti fornitore: clic destro sulla griglia.
                        MostraScheda(f.dgElencoSconti)
                        ' A right click at (5, 5) on the grid opens the column window.
                        ConFinestra(Of frmVisColSconti)(Sub() Evento(f.dgElencoSconti, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)),
                            Sub(v)
                                ' Flipped relative to the saved setting, so the change shows
                                ' whatever the setting was.
                                v.chkSconto2.Checked = Not sc2
                                v.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal(Not sc2, f.dgElencoSconti.Columns("Col_Sconto2").Visible)
                    End Sub)
            End Using
            Assert.Equal(15D, CDec(Banco.Scalare("SELECT Prezzo FROM TabListiniPrezzi WHERE IDArticolo = " & idArt & " AND IDListino = 1")))
            ' The window also writes the setting to the config.
            Assert.Equal(Not sc2, Mod_CreaFileConfig._visColSc2FornitoriStorico())
        Finally
            ' Restores the setting read at the start, whatever happened.
            Mod_CreaFileConfig._AggiornaSc2InStoricoFornitori(sc2)
            Pulisci()
        End Try
    End Sub

    ''' <summary>The movements of an article shown in its master go to the movements print with the sold and bought totals.</summary>
    <Fact>
    Public Sub SchedaArticolo_StampaMovimenti()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGSTMOV")
            ' Loaded 5 at 10 (50 bought), then unloaded 2 at 20 on Ricavo (40 sold).
            Movimento(idArt, 1, 5, 0, prezzo:=10D)
            Movimento(idArt, 1, 0, 2, prezzo:=20D, conto:="Ricavo")
            ' VAT-inclusive totals are filled at 22%; the report totals checked below are the net
            ' ones.
            Banco.Esegui("UPDATE MovimentazioneArticoli SET ImportoTotIvato = ImportoTotale * 1.22 WHERE IDArticolo = " & idArt)
            ConFinestra(Of Form_Articoli)(Sub() AperturaForm.ApriArticoloInAnagarafica(New Form, idArt),
                Sub(f)
                    MostraScheda(f.dgVendite)
                    ' All movements up to today.
                    f.opzTutto.Checked = True
                    f.opzEDFinoAdOggi.PerformClick()
                    ConFinestra(Of FormReportMovimentiArticolo)(Sub() f.btnStampaMovimentiArticolo.PerformClick(),
                        Sub(s)
                            ' Report data: one CARICO of 5 and one SCARICO of 2, sorted so the
                            ' order is ignored.
                            Dim righe = CType(s.rptMovimenti.LocalReport.DataSources(0).Value, List(Of ReportMovimentoArticolo))
                            Assert.Equal({"CARICO 5 0", "SCARICO 0 2"}, righe.Select(Function(x) x.Movimento.Trim & " " & CDbl(x.Caricato) & " " & CDbl(x.Scaricato)).OrderBy(Function(c) c))
                            ' Report parameters are read from the LocalReport's private _parametri
                            ' list through reflection.
                            Dim par = CType(GetType(Microsoft.Reporting.WinForms.LocalReport).GetField("_parametri", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(s.rptMovimenti.LocalReport), List(Of Microsoft.Reporting.WinForms.ReportParameter))
                            ' Keeps only digits and commas of a parameter's text, so "Totale:
                            ' 1.040,00" becomes "1040,00" before parsing.
                            Dim valore = Function(nome As String) Decimal.Parse(New String(par.Single(Function(x) x.Name = nome).Values(0).Where(Function(ch) Char.IsDigit(ch) OrElse ch = ","c).ToArray()))
                            ' 2 × 20 = 40 sold and 5 × 10 = 50 bought.
                            Assert.Equal({40D, 50D}, {valore("par_TotImportoVenduto"), valore("par_TotImportoAcquistato")})
                        End Sub)
                End Sub)
            ' Un articolo a taglie senza tipo di taglia si apre con i suoi dati.
            Dim idTaglie = NuovoArticolo("TMAGSTTAGLIE", tipologia:=4)
            ' A size article (type 4) with no size type must still open with its code.
            ConFinestra(Of Form_Articoli)(Sub() AperturaForm.ApriArticoloInAnagarafica(New Form, idTaglie),
                Sub(f) Assert.Equal("TMAGSTTAGLIE", f.txtCodArticolo.Text.Trim))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' An assembled article prints its bill of materials for the quantity to produce (required,
    ''' available and to order per component), and a lot component it unloaded gets its lot picked.
    ''' </summary>
    <Fact>
    Public Sub ArticoloAssemblato_DistintaELottiDeiComponenti()
        Pulisci()
        Try
            Dim idAss = NuovoArticolo("TMAGASS")
            Dim idComp = NuovoArticolo("TMAGASSCOMP", tipologia:=2, prezzoForn:=3D)
                        ' Bill of materials: 2 of the component, at price 3, per assembled
                        ' article.
                        Banco.Esegui("INSERT INTO ARTICOLI_PROD (IDArticolo, IDArtProd, CodArticoloProd, DescrizioneProd, Quantità, PrezzoFornitore, IDCodiceIva, IDMovArticoli, IDTipoConto, IDTipologia) VALUES (" & idAss & ", " & idComp & ", 'TMAGASSCOMP', '" & MARCA & " TMAGASSCOMP', 2, 3, 1, 0, 0, 2)")
            ' The component is loaded with 10 in lot TMAGCL1.
            Movimento(idComp, 1, 10, 0, lotto:="TMAGCL1", scadenza:=Date.Today.AddDays(30).ToString("yyyyMMdd"))
            ' 4 unloaded without a lot, the unload a lot is later picked for.
            Movimento(idComp, 1, 0, 4)
            ' Ties that unload to a production of the assembled article.
            Banco.Esegui("UPDATE MovimentazioneArticoli SET IDArtAssemblato = " & idAss & ", CodProduzione = 1 WHERE IDArticolo = " & idComp & " AND Scaricato > 0")
            ' Available quantity set to 6, matching 10 − 4.
            Banco.Esegui("UPDATE ARTICOLI SET QtàDisponibile = 6 WHERE IDArticolo = " & idComp)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of Form_Articoli)(Sub() AperturaForm.ApriArticoloInAnagarafica(New Form, idAss),
                    Sub(f)
                        MostraScheda(f.dgElementiArtAss)
                        Assert.Equal(1, f.dgElementiArtAss.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
                        ' Producing 4 assembled articles.
                        f.txtQtaDaProdurre.Text = "4"
                        ConFinestra(Of Form_StampaDistinta)(Sub() f.btnStampaDistinta.PerformClick(),
                            Sub(s)
                                Dim riga = CType(s.rptDistinta.LocalReport.DataSources(0).Value, DataTable).Rows.Cast(Of DataRow).Single()
                                Assert.Equal("TMAGASSCOMP", CStr(riga("Codice")))
                                ' 2 × 4 = 8 required, 6 available, 8 − 6 = 2 to order, and 8 × 3 =
                                ' 24 as the amount.
                                Assert.Equal({8.0, 6.0, 2.0, 24.0}, {CDbl(riga("Qtà richiesta")), CDbl(riga("Qtà disponibile")), CDbl(riga("Qtà da ordinare")), CDbl(riga("Importo"))})
                            End Sub)
                        ' The lot button sits on a tab page, which is brought forward before
                        ' clicking.
                        MostraScheda(f.btnMovimSerialiLotti)
                        ConFinestra(Of FormInsLottiSerialiArtAssembl)(Sub() f.btnMovimSerialiLotti.PerformClick(),
                            Sub(l)
                                Assert.Equal("N. 1", l.lblNumRec.Text)
                                ' Double-clicking the unload row opens the lot window.
                                ConFinestra(Of Form_CaricaSerialiLotti)(Sub() Evento(l.dgMovimenti, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0)),
                                    Sub(c)
                                        ' From the lot list the only lot, TMAGCL1, is picked.
                                        ConFinestra(Of Form_ElencoLottiSeriali)(Sub() c.btnApriElencoSerialiLotti.PerformClick(), Sub(el) el.btnSeleziona.PerformClick())
                                        Assert.Equal("TMAGCL1", c.txtLottoSeriale.Text.Trim)
                                        c.btnAggiungiAlDoc.PerformClick()
                                    End Sub)
                                ' The window's movement data now carries the lot.
                                Assert.Equal("TMAGCL1", CStr(CType(l.dgMovimenti.DataSource, DataSet).Tables(0).Rows(0)("SerialeLotto")).Trim)
                            End Sub)
                    End Sub)
            End Using
            ' The unload of 4 is saved with the lot.
            Assert.Equal(1, Banco.Conta("MovimentazioneArticoli", "IDArticolo = " & idComp & " AND Scaricato = 4 AND SerialeLotto = 'TMAGCL1'"))
        Finally
            Banco.Esegui("DELETE FROM ARTICOLI_PROD WHERE CodArticoloProd LIKE 'TMAG%'")
            Pulisci()
        End Try
    End Sub

    ''' <summary>A production loads the assembled article with its own VAT code, not its component's.</summary>
    <Fact>
    Public Sub ArticoloAssemblato_ProduzioneCaricaConLaSuaIva()
        Pulisci()
        Try
            Dim idAss = NuovoArticolo("TMAGPRIVA")
            Dim idComp = NuovoArticolo("TMAGPRIVACOMP", prezzoForn:=3D)
            Dim idIva10 = CInt(Banco.Scalare("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE AliquotaIva = 10"))
            ' The component row has the 10% VAT code, quantity 1 per assembled article.
            Banco.Esegui("INSERT INTO ARTICOLI_PROD (IDArticolo, IDArtProd, CodArticoloProd, DescrizioneProd, Quantità, PrezzoFornitore, IDCodiceIva, IDMovArticoli, IDTipoConto, IDTipologia) VALUES (" & idAss & ", " & idComp & ", 'TMAGPRIVACOMP', '" & MARCA & " TMAGPRIVACOMP', 1, 3, " & idIva10 & ", 0, 0, 1)")
            Movimento(idComp, 1, 10, 0)
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of Form_Articoli)(Sub() AperturaForm.ApriArticoloInAnagarafica(New Form, idAss),
                    Sub(f)
                        MostraScheda(f.txtQtaDaProdurre)
                        f.txtQtaDaProdurre.Text = "2"
                        ' Producing 2.
                        f.btnQtaDaProdurre.PerformClick()
                    End Sub)
            End Using
            ' The component is unloaded by production with its 10% code, and the assembled article
            ' is loaded with code 1 at 22%.
            Assert.Equal({1, 1}, {Banco.Conta("MovimentazioneArticoli", "IDArticolo = " & idComp & " AND TipoMovimento = 'SCARICO' AND CodProduzione > 0 AND IDAliqIva = " & idIva10),
                                  Banco.Conta("MovimentazioneArticoli", "IDArticolo = " & idAss & " AND TipoMovimento = 'CARICO' AND IDAliqIva = 1 AND AliqIva = 22")})
        Finally
            Banco.Esegui("DELETE FROM ARTICOLI_PROD WHERE CodArticoloProd LIKE 'TMAG%'")
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' The Excel article import reads a VAT code column through the codes associated in its
    ''' VAT window and an article-type column through the texts set in its type window.
    ''' </summary>
    <Fact>
    Public Sub ImportaArticoli_CodiciIvaETipologieAssociati()
        Pulisci()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "tmag_import_assoc.xlsx")
        ' The config association for lot types, put back in Finally.
        Dim lotti = Mod_CreaFileConfig._Associazione_LottiEScadenza()
        Dim idIva10 = CInt(Banco.Scalare("SELECT MIN(IDCodiceIva) FROM TabellaCodiciIva WHERE AliquotaIva = 10"))
        ' The import code of the 10% VAT, put back in Finally. A NULL value is restored as NULL.
        Dim codImport = Banco.Scalare("SELECT CodIvaImport FROM TabellaCodiciIva WHERE IDCodiceIva = " & idIva10)
        Try
            Using wb As New ClosedXML.Excel.XLWorkbook()
                Dim ws = wb.Worksheets.Add("Articoli")
                ws.Cell(1, 1).Value = "Codice" : ws.Cell(1, 2).Value = "Descrizione" : ws.Cell(1, 3).Value = "CodIva" : ws.Cell(1, 4).Value = "Tipo"
                ' The first row uses the codes to be associated.
                ws.Cell(2, 1).Value = "TMAGASSOC" : ws.Cell(2, 2).Value = MARCA & " associato" : ws.Cell(2, 3).Value = "TMAGI10" : ws.Cell(2, 4).Value = "TMAG A LOTTI"
                ' The second row uses codes associated with nothing.
                ws.Cell(3, 1).Value = "TMAGASSOC2" : ws.Cell(3, 2).Value = MARCA & " non associato" : ws.Cell(3, 3).Value = "TMAGIXX" : ws.Cell(3, 4).Value = "TMAG ALTRO"
                wb.SaveAs(file)
            End Using
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of ImportaArticoli)(Sub() Call (New ImportaArticoli).ShowDialog(),
                    Sub(f)
                        ' The VAT association window opens from its link, raised with no link
                        ' object.
                        ConFinestra(Of frmAssociaCodIva)(Sub() Evento(f.lnkAssociaCodiciIva, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)),
                            Sub(a)
                                Dim riga = a.dgCodiciIva.Rows.Cast(Of DataGridViewRow).Single(Function(x) CInt(x.Cells("colIDCodiceIva").Value) = idIva10)
                                ' Import code TMAGI10 is associated with the 10% VAT.
                                riga.Cells("colCodIvaImport").Value = "TMAGI10"
                                a.btnSalva.PerformClick()
                            End Sub)
                        ConFinestra(Of frmAssociaTipologie)(Sub() Evento(f.lnkAssociaTipologie, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing)),
                            Sub(t)
                                ' The type window shows the saved association before it is
                                ' changed.
                                Assert.Equal(lotti, t.txtLottiScadenza.Text)
                                t.txtLottiScadenza.Text = "TMAG A LOTTI"
                                t.btnSalva.PerformClick()
                            End Sub)
                        ' The file is chosen only after both associations are saved.
                        ConFileScelto(Sub() f.btnCerca.PerformClick(), file)
                        f.btnVisualizzaDati.PerformClick()
                        f.cmbCodArticolo.Text = "Codice"
                        f.cmbDescrizione.Text = "Descrizione"
                        f.cmbCodiciIva.Text = "CodIva"
                        f.cmbTipologiaArt.Text = "Tipo"
                        f.btnImportaDati.PerformClick()
                    End Sub)
                Assert.Contains("Dati importati correttamente!", r.Messaggi)
            End Using
            ' The associated code reads as the 10% VAT.
            Assert.Equal(idIva10, CInt(Banco.Scalare("SELECT IDCodiceIva FROM ARTICOLI WHERE CodiceArticolo = 'TMAGASSOC'")))
            ' Type 2, the type the lot tests give their lot articles.
            Assert.Equal(2, CInt(Banco.Scalare("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE CodiceArticolo = 'TMAGASSOC'")))
            ' A code and a type with no association take the default VAT and the generic type, not the row above's.
            Assert.Equal(SQL_RecuperaIDCodIvaIvaPredef(), CInt(Banco.Scalare("SELECT IDCodiceIva FROM ARTICOLI WHERE CodiceArticolo = 'TMAGASSOC2'")))
            ' An unassociated type gives type 0.
            Assert.Equal(0, CInt(Banco.Scalare("SELECT IDTipologiaArticolo FROM ARTICOLI WHERE CodiceArticolo = 'TMAGASSOC2'")))
        Finally
            Mod_CreaFileConfig._Aggiorna_Associazione_LottiEScadenza(lotti)
            ' Puts the import code back as it was, as text or NULL.
            Banco.Esegui("UPDATE TabellaCodiciIva SET CodIvaImport = " & If(codImport Is DBNull.Value OrElse codImport Is Nothing, "NULL", "'" & CStr(codImport) & "'") & " WHERE IDCodiceIva = " & idIva10)
            IO.File.Delete(file)
            Pulisci()
        End Try
    End Sub

    ''' <summary>A colour variant whose barcode another article already uses gets the next barcode, a valid EAN-13, on its own article.</summary>
    <Fact>
    Public Sub Varianti_BarcodeGiaUsatoRestaSullArticolo()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGVAR1")
            ' The barcode GeneraBarcodePerVarianti gives idArt for these arguments is first stored
            ' on TMAGVAR2, so the variant inserted next for idArt finds it already in use.
            Sql_InserisciInTabBARCODE_VARIANTI_StockArticoli(NuovoArticolo("TMAGVAR2"), GeneraBarcodePerVarianti(idArt, 5, 0, "M"), 1)
            ' The red variant of idArt, size M.
            insInARTICOLI_VARIANTI(5, 0, "ROSSO", "M", idArt)
            Assert.Equal(1, Banco.Conta("BARCODE_VARIANTI", "IDArticolo = " & idArt & " AND Colore = 'ROSSO'"))
            ' A generator result for arbitrary numbers must also be a valid EAN-13.
            VerificaEAN13(GeneraBarcodePerVarianti(123456, 789, 0, "M"))
        Finally
            Pulisci()
        End Try
    End Sub

    ''' <summary>
    ''' In the lot movement editor, a movement without expiry shows no date after one that has
    ''' it, and confirming it without a date keeps the window open and the movement unchanged.
    ''' </summary>
    <Fact>
    Public Sub ModificaLotto_MovimentoSenzaScadenza()
        Pulisci()
        Try
            Dim idArt = NuovoArticolo("TMAGLOTMOD", tipologia:=2)
            Movimento(idArt, 1, 5, 0, lotto:="TMAGLM1", scadenza:="20301231")
            Movimento(idArt, 1, 2, 0, lotto:="TMAGLM1")
            ' The ID of the movement without expiry.
            Dim idSenza = CInt(Banco.Scalare("SELECT IDMovArticoli FROM MovimentazioneArticoli WHERE IDArticolo = " & idArt & " AND Scadenza IS NULL"))
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ConFinestra(Of FrmModifLottoSeriale)(
                    Sub()
                        Dim m As New FrmModifLottoSeriale
                        ' The editor is set up for company 1, this article and lot TMAGLM1.
                        m.InizializzaForm(1, idArt, "TMAGLM1", Nothing)
                        m.ShowDialog()
                    End Sub,
                    Sub(f)
                        ' OrderBy on the Boolean puts False first, so the movement without expiry
                        ' becomes current last, right after one with a date.
                        For Each riga In f.dgMovimenti.Rows.Cast(Of DataGridViewRow).OrderBy(Function(x) CInt(x.Cells(0).Value) = idSenza)
                            f.dgMovimenti.CurrentCell = riga.Cells("SerialeLotto")
                        Next
                        ' Confirming without a date must leave the window open.
                        f.btnModificaMov.PerformClick()
                        Assert.True(f.Visible)
                    End Sub)
            End Using
            ' The movement's expiry is still NULL.
            Assert.True(IsDBNull(Banco.Scalare("SELECT Scadenza FROM MovimentazioneArticoli WHERE IDMovArticoli = " & idSenza)))
        Finally
            Pulisci()
        End Try
    End Sub

End Class
