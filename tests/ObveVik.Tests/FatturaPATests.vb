' Drives the program's e-invoice windows against a live database and checks both the XML they
' write and the rows they store. The constructor first clears leftovers, then inserts a payment
' method with one 30-day instalment, two VAT codes, a warehouse, two customers and two stocked
' articles. Dispose closes every open form, restores the two settings read at start and deletes
' the same rows again. Each test fills an invoice through Compila, saves it, and clicks the button
' that opens a dialog while QuandoSiApre works that dialog. FileXml then empties the temp folder,
' lets the writing window produce the file there and loads that one file. Valore, UltimoDocumento
' and Banco.Conta read back the results.
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' E-invoice windows of the document editor, each opened from its caller as the user
''' opens it, on invoices typed like DocumentiTests types them. Each test gets its own customers,
''' articles (22% and N3.5 VAT) and payment method; all of them and every document made for them
''' are removed at the end, and the company data and settings the tests change are put back.
''' </summary>
Public Class FatturaPATests
    Implements IDisposable

    ''' <summary>
    ''' All customer names begin with "TEST FPA", so the LIKE filters in Pulisci and
    ''' DOCUMENTI_DI_PROVA catch them and the documents made for them.
    ''' </summary>
    Private Const CLIENTE As String = "TEST FPA CLIENTE"
    Private Const ESTERO As String = "TEST FPA ESTERO"
    ''' <summary>
    ''' The article codes are matched exactly in Pulisci, so the lines and stock movements of both
    ''' articles are removed even if their document is already gone.
    ''' </summary>
    Private Const CODART As String = "TFPAART1"
    Private Const CODART_N35 As String = "TFPAART2"
    Private Const PAGAMENTO As String = "TEST FPA 30"
    ''' <summary>
    ''' Invoices store the customer's name in RagSociale_Nominativo, so this filter selects every
    ''' document made for either test customer.
    ''' </summary>
    Private Const DOCUMENTI_DI_PROVA As String = "RagSociale_Nominativo LIKE 'TEST FPA%'"
    ''' <summary>
    ''' These are assigned only in the constructor, from the MAX id of the row it just inserted;
    ''' later steps use them as foreign keys.
    ''' </summary>
    Private ReadOnly idCli, idEstero, idIva, idIvaN35, idMag As Integer
    ''' <summary>
    ''' FileXml deletes and recreates this folder on every call, so it must not be shared with
    ''' anything else.
    ''' </summary>
    Private ReadOnly cartella As String = Path.Combine(Path.GetTempPath(), "obvevik-test-fatturapa")
    ''' <summary>
    ''' The two settings as they were before the test; Dispose writes them back, using "" when one
    ''' was Nothing.
    ''' </summary>
    Private ReadOnly cartellaPrima, trasmittentePrima As String

    ''' <summary>
    ''' Order matters: the payment id is needed by NuovoCliente, and idMag must be set before
    ''' NuovoArticolo reads it.
    ''' </summary>
    Public Sub New()
        Banco.Prepara()
        ' Company and user 1 match the IDAzienda = 1 used by every insert below.
        ObveVik.VariabiliGlobali.intIDAziendaCorrente = 1
        ObveVik.VariabiliGlobali.intIDUtenteConnesso = 1
        ' Runs before any insert, so rows left by a run that never reached Dispose are gone and
        ' the MAX lookups below find only the new rows.
        Pulisci()
        ' Read before any test changes them;
        ' ImpostazioniFatturaPA_DatiDelCedenteEProgressivoNelFile overwrites both through the
        ' settings window.
        cartellaPrima = ObveVik.Mod_CreaFileConfig._VisStatoCampoTesto("PathFatturePA", "")
        trasmittentePrima = ObveVik.Mod_CreaFileConfig._VisStatoCampoTesto("IdTrasmittenteFattPA", "")
        Banco.Esegui("INSERT INTO TabModalitaPagamento (descrizione, Predefinito, AccreditoIn, PagamentoImmediato, TipoPagamento, IDBanca, nGiorniAdd, opzGiorniAdd) VALUES ('" & PAGAMENTO & "', 0, 'Banca', 0, 'Bonifico', 0, 0, 0)")
        Dim idPag = CInt(Banco.Scalare("SELECT MAX(IDModPagamento) FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'"))
        ' One instalment 30 days after the document, attached to the payment method just inserted.
        Banco.Esegui("INSERT INTO TabRatePagamenti (nGiorniScad, IDModPagamento, PagFineMese) VALUES (30, " & idPag & ", 0)")
        ' Two VAT codes: a 22% rate with an empty Natura, and a 0% rate whose Natura is N3.5. The
        ' declaration-of-intent test relies on that Natura.
        Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione, predefinita, CodIvaImport, Natura) VALUES ('F22', 22, 'TEST FPA IVA 22%', 0, 'F22', '')")
        idIva = CInt(Banco.Scalare("SELECT MAX(IDCodiceIva) FROM TabellaCodiciIva WHERE Descrizione = 'TEST FPA IVA 22%'"))
        Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione, predefinita, CodIvaImport, Natura) VALUES ('FN35', 0, 'TEST FPA IVA N3.5', 0, 'FN35', 'N3.5')")
        idIvaN35 = CInt(Banco.Scalare("SELECT MAX(IDCodiceIva) FROM TabellaCodiciIva WHERE Descrizione = 'TEST FPA IVA N3.5'"))
        Banco.Esegui("INSERT INTO TabMagazzini (Magazzino, IDAzienda) VALUES ('TEST FPA MAGAZZINO', 1)")
        idMag = CInt(Banco.Scalare("SELECT MAX(IDMagazzino) FROM TabMagazzini WHERE Magazzino = 'TEST FPA MAGAZZINO'"))
        idCli = NuovoCliente(CLIENTE, "Italia", "07731905061", idPag)
        ' The foreign customer gets an empty VAT number and tax code;
        ' FatturaAClienteEstero_ComeSpiegaLaGuida depends on that.
        idEstero = NuovoCliente(ESTERO, "FR", "", idPag)
        ' Prices are 10 at 22% VAT and 100 at N3.5. Each article is also given a load of 10 pieces
        ' in the test warehouse.
        NuovoArticolo(CODART, idIva, 22, 10)
        NuovoArticolo(CODART_N35, idIvaN35, 0, 100)
    End Sub

    ''' <summary>
    ''' Inserts a customer (bitCliente = 1) on price list 1 with the given payment method and
    ''' returns its id. The VAT number fills both Piva and CodiceFiscale, and MAX picks the newest
    ''' row if the name already exists.
    ''' </summary>
    Private Shared Function NuovoCliente(nome As String, nazione As String, piva As String, idPag As Integer) As Integer
        Banco.Esegui("INSERT INTO ANAGRAFICA (IDAzienda, TipoContatto, IDTipologia, DescrizioneNominativo, RagSociale, Indirizzo, Città, Cap, Provincia, Nazione, Piva, CodiceFiscale, Listino, IDModPagamento, SelezionataIVA, Sconto, Sconto1, Sconto2, Sconto3, IDcategoriaCliente, IvaSospesa, bitCliente, bitFornitore, bitDisabilita, Provvigione, Fido) " &
                     "VALUES (1, 1, 1, '" & nome & "', '" & nome & "', 'Via Prova 1', 'Roma', '00100', 'RM', '" & nazione & "', '" & piva & "', '" & piva & "', 1, " & idPag & ", 0, 0, 0, 0, 0, 0, 0, 1, 0, 0, 0, 0)")
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE DescrizioneNominativo = '" & nome & "'"))
    End Function

    ''' <summary>
    ''' Inserts the article and its price-list-1 row, with PrezzoIvato derived from price and rate.
    ''' For 10 at 22, 10 * 122 / 100 gives the Double 12.2, written as "12.2" whatever the current
    ''' culture. Finally it loads 10 pieces into the test warehouse.
    ''' </summary>
    Private Sub NuovoArticolo(codice As String, iva As Integer, aliquota As Integer, prezzo As Integer)
        Banco.Esegui("INSERT INTO ARTICOLI (IDAzienda, CodiceArticolo, Descrizione, UM, IDCodiceIva, AliquotaIva, IDTipologiaArticolo, IDMagazzinoAssociato, IDcategorie, QtàMinima) VALUES (1, '" & codice & "', 'Articolo prova FatturaPA', 'PZ', " & iva & ", " & aliquota & ", 1, " & idMag & ", 1, 0)")
        Dim id = CInt(Banco.Scalare("SELECT MAX(IDArticolo) FROM ARTICOLI WHERE CodiceArticolo = '" & codice & "'"))
        Banco.Esegui("INSERT INTO TabListiniPrezzi (IDArticolo, IDListino, Prezzo, PrezzoIvato, IDCodiceIva, AliquotaIva, CodiceArticolo) VALUES (" & id & ", 1, " & prezzo & ", " & (prezzo * (100 + aliquota) / 100).ToString(Globalization.CultureInfo.InvariantCulture) & ", " & iva & ", " & aliquota & ", '" & codice & "')")
        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDArticolo, CodiceArticolo, IDMagazzino, Caricato, Scaricato, IDTipologiaArticolo, IDAzienda, DataOperazione, Causale) VALUES (" & id & ", '" & codice & "', " & idMag & ", 10, 0, 1, 1, GETDATE(), 'TEST FPA CARICO')")
    End Sub

    ''' <summary>
    ''' Runs after every test, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first, because disposing a form removes it from
        ' Application.OpenForms during the loop.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' Disposed after the forms it owns.
        _principale.Dispose()
        ObveVik.Mod_CreaFileConfig._Agg_StatoCampoTesto("PathFatturePA", "", If(cartellaPrima, ""))
        ObveVik.Mod_CreaFileConfig._Agg_StatoCampoTesto("IdTrasmittenteFattPA", "", If(trasmittentePrima, ""))
        Pulisci()
    End Sub

    ''' <summary>
    ''' Deletes dependent rows before the rows they point to: payments, e-invoice rows, lines and
    ''' movements come before their documents, prices before articles, and instalments before the
    ''' payment method. Every statement filters on a test name or code, so a run with nothing to
    ''' delete changes no other data.
    ''' </summary>
    Private Shared Sub Pulisci()
        ' A subquery string reused by the deletes below; it must run before TabDocumenti itself is
        ' emptied, since it reads that table.
        Dim docs As String = "(SELECT IDDocumento FROM TabDocumenti WHERE " & DOCUMENTI_DI_PROVA & ")"
        Dim articoli As String = "CodiceArticolo IN ('" & CODART & "', '" & CODART_N35 & "')"
        Banco.Esegui("DELETE FROM TabPagamenti WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocInclusiFatturePA WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabElencoFatturePA WHERE IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocumenti_Dettaglio WHERE " & articoli & " OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE " & articoli & " OR IDDocumento IN " & docs)
        Banco.Esegui("DELETE FROM TabDocumenti WHERE " & DOCUMENTI_DI_PROVA)
        Banco.Esegui("DELETE FROM TabListiniPrezzi WHERE " & articoli)
        Banco.Esegui("DELETE FROM ARTICOLI WHERE " & articoli)
        ' Removes the declaration that DichiarazioneIntento_SoloSuRigaN35ESalvataConLaRiga
        ' inserts, before the customer it points to.
        Banco.Esegui("DELETE FROM TabDichiarazioneIntento WHERE NumProtocollo LIKE 'TEST FPA%'")
        Banco.Esegui("DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo LIKE 'TEST FPA%'")
        Banco.Esegui("DELETE FROM TabRatePagamenti WHERE IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "')")
        Banco.Esegui("DELETE FROM TabModalitaPagamento WHERE descrizione = '" & PAGAMENTO & "'")
        Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE 'TEST FPA IVA%'")
        Banco.Esegui("DELETE FROM TabMagazzini WHERE Magazzino = 'TEST FPA MAGAZZINO'")
    End Sub

    ' ------------------------------------------------------------------ jobs

    ''' <summary>
    ''' NM_FattPA.ClDatiDocumento, DlgRegimiFiscali and InfoCodici: on the e-invoice tab the user
    ''' picks the document type from the official codes, the withholding reason from the reasons
    ''' list and adds a purchase-order reference with its CIG; the file carries them, and writing
    ''' it again updates the reference instead of adding a second one.
    ''' </summary>
    <Fact>
    Public Sub DatiFatturaElettronica_TipoRitenutaERiferimentiNelFile()
        ' Message boxes raised meanwhile get Yes as their answer, and r.Messaggi holds their texts
        ' for the assertions.
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(CLIENTE, CODART, "3")
            doc.TabControl2.SelectedTab = doc.TabPage3
            doc.opzRitenutaAcconto.Checked = True
            doc.dgDettagli.Rows(0).Cells("CalcRitAcconto").Value = True
            doc.btnRicalcolaRitenuta.PerformClick()
            Registra(doc)

            doc.TabControl1.SelectedTab = doc.TabFatturaElettronica
            Using q As New QuandoSiApre(Of ObveVik.DlgRegimiFiscali)(
                Sub(f)
                    ' Chooses the grid row whose bound "Codifica" column, trimmed, is TD06. First
                    ' throws if no row has it.
                    f.dgGrid.CurrentCell = f.dgGrid.Rows.Cast(Of DataGridViewRow).First(Function(g) CStr(CType(g.DataBoundItem, DataRowView)("Codifica")).Trim() = "TD06").Cells(0)
                    f.btnOK.PerformClick()
                End Sub)
                doc.btnTipoDocFattPa.PerformClick()
            End Using
            Assert.Equal("TD06", doc.txtCodificaTipoDoc_FattPA.Text.Trim())
            Using q As New QuandoSiApre(Of ObveVik.InfoCodici)(
                Sub(f)
                    f.dgCodici.CurrentCell = f.dgCodici.Rows.Cast(Of DataGridViewRow).First(Function(g) CStr(g.Cells(0).Value) = "M").Cells(0)
                    f.btnScegli.PerformClick()
                End Sub)
                ' LinkLabel has no public way to click it, so the protected OnLinkClicked is
                ' invoked by reflection. That raises LinkClicked as a user's click would, and the
                ' link argument is Nothing.
                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(doc.lblInfoCodici, {New LinkLabelLinkClickedEventArgs(Nothing)})
            End Using
            Assert.Equal("M", doc.cmbCodiceRit.Text)
            doc.cmbTipoRItenuta.Text = "RT02"
            doc.cmbDocRiferimento.Text = "Ordine di acquisto"
            doc.dteDataScadDocRIf.Value = New Date(2026, 2, 10)
            doc.txtIDNumDoc_Riferimento.Text = "ORD-FPA-7"
            doc.txtCIG_DocRiferimento.Text = "CIGFPA1234"
            ' Adds the purchase-order reference with its id, date and CIG to the invoice.
            doc.btnInsDocRifFattPA.PerformClick()

            ' The file is written twice. The second write must update the stored reference, which
            ' is what the Single on DatiOrdineAcquisto and the count of 1 in
            ' TabDocInclusiFatturePA check.
            FileXml(doc)
            Dim x = FileXml(doc)
            Dim id = UltimoDocumento(CLIENTE)
            Assert.Equal("TD06", Valore(x, "TipoDocumento"))
            Assert.Equal("RT02", Valore(x, "TipoRitenuta"))
            Assert.Equal("M", Valore(x, "CausalePagamento"))
            ' 6.00 is one fifth of the 30.00 taxable: 3 pieces at 10.
            Assert.Equal("6.00", Valore(x, "ImportoRitenuta"))
            Dim ordine = x.Descendants().Single(Function(e) e.Name.LocalName = "DatiOrdineAcquisto")
            Assert.Equal({"ORD-FPA-7", "2026-02-10", "CIGFPA1234"}, {Valore(ordine, "IdDocumento"), Valore(ordine, "Data"), Valore(ordine, "CodiceCIG")})
            Assert.Equal(1, Banco.Conta("TabDocInclusiFatturePA", "IDDocumento = " & id))
            Assert.Equal(1, Banco.Conta("TabElencoFatturePA", "CodTipoDocumento = 'TD06' AND IDDocumento = " & id))
        End Using
    End Sub

    ''' <summary>
    ''' ImpostazioniFatturaPA from the document's tab: the seller's tax regime, REA entry, sole
    ''' shareholder, transmitter code, XML folder and this invoice's sending number go into the
    ''' company data and the settings, and the next file is written with them.
    ''' </summary>
    <Fact>
    Public Sub ImpostazioniFatturaPA_DatiDelCedenteEProgressivoNelFile()
        ' Keeps the company row before the settings window changes it; the Finally block writes
        ' every column back.
        Dim az = Riga("SELECT CodRegimeFiscale, DescrRegimeFiscale, CapitaleSociale, ProvUfficioREA, NumCCIAA, PECAziendale, SocioUnico, InLiquidazione FROM AZIENDA WHERE IDAzienda = 1")
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Dim doc = Compila(CLIENTE, CODART, "1")
                Registra(doc)
                ' One more than... no: seven above the highest stored sending number, so it
                ' differs from every number already in TabElencoFatturePA.
                Dim progressivo = CInt(Banco.Scalare("SELECT ISNULL(MAX(NumProgressivo), 0) FROM TabElencoFatturePA")) + 7
                doc.TabControl1.SelectedTab = doc.TabFatturaElettronica
                Using q As New QuandoSiApre(Of ObveVik.ImpostazioniFatturaPA)(
                    Sub(f)
                        ' The sending-number box must be visible when the window is opened from a
                        ' document.
                        Assert.True(f.txtNumProgressivo.Visible)
                        f.cmbRegimeFiscale.SelectedValue = "RF02"
                        ' Typed in lower case; the file is expected to hold the REA office and the
                        ' transmitter code in upper case.
                        f.txtUfficioREA.Text = "rm"
                        f.txtNumeroREA.Text = "FPA-123456"
                        f.txtCapitaleSociale.Text = "10000"
                        f.chkSocioUnico.Checked = True
                        f.chkInLiquidazione.Checked = False
                        f.txtIdTrasmittente.Text = "frsmra80a01h501u"
                        f.txtCartellaXML.Text = cartella
                        f.txtNumProgressivo.Text = CStr(progressivo)
                        f.btnSalva.PerformClick()
                    End Sub)
                    doc.btnConfigParametri.PerformClick()
                End Using

                Dim cartellaProposta As String = Nothing
                ' The callback runs before FileXml overwrites txtCartella, so it records the
                ' folder the window proposed from the settings just saved.
                Dim x = FileXml(doc, Sub(f) cartellaProposta = f.txtCartella.Text)
                Assert.Equal(cartella, cartellaProposta)
                Assert.Equal("RF02", Valore(x, "RegimeFiscale"))
                Dim rea = x.Descendants().Single(Function(e) e.Name.LocalName = "IscrizioneREA")
                ' The capital typed as "10000" is expected as "10000.00". The shareholder and
                ' liquidation boxes are expected as "SU" and "LN".
                Assert.Equal({"RM", "FPA-123456", "10000.00", "SU", "LN"}, {Valore(rea, "Ufficio"), Valore(rea, "NumeroREA"), Valore(rea, "CapitaleSociale"), Valore(rea, "SocioUnico"), Valore(rea, "StatoLiquidazione")})
                Assert.Equal("FRSMRA80A01H501U", Valore(x.Descendants().Single(Function(e) e.Name.LocalName = "IdTrasmittente"), "IdCodice"))
                Assert.Equal(ObveVik.GenFattSelezionate.ProgressivoInvio(progressivo), Valore(x, "ProgressivoInvio"))
                ' The single file in the folder must have a name ending with "_" plus the
                ' formatted sending number.
                Assert.EndsWith("_" & ObveVik.GenFattSelezionate.ProgressivoInvio(progressivo) & ".xml", Directory.GetFiles(cartella, "*.xml").Single())
            End Using
        Finally
            Dim par As New Dictionary(Of String, Object)
            ' Builds one parameter per column, named "@" plus the column name. The SET clause
            ' strips the "@" again, so CodRegimeFiscale becomes "CodRegimeFiscale =
            ' @CodRegimeFiscale".
            For Each c As DataColumn In az.Table.Columns
                par.Add("@" & c.ColumnName, az(c))
            Next
            ObveVik.VariabiliGlobali.cl._ExecuteNonQueryParam("UPDATE AZIENDA SET " & String.Join(", ", par.Keys.Select(Function(k) k.Substring(1) & " = " & k)) & " WHERE IDAzienda = 1", par)
        End Try
    End Sub

    ''' <summary>
    ''' InfoFattPAEstero, opened from the header of an invoice to a French customer with no
    ''' VAT number, tells how the file is filled for a foreign customer; the file is filled so.
    ''' </summary>
    <Fact>
    Public Sub FatturaAClienteEstero_ComeSpiegaLaGuida()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(ESTERO, CODART, "1")
            Registra(doc)
            ' The info button is on the header tab, so that tab is selected first.
            doc.TabControl1.SelectedTab = doc.TabIntestazione
            Dim guida As String = Nothing
            Using q As New QuandoSiApre(Of ObveVik.InfoFattPAEstero)(
                Sub(f)
                    guida = f.txtInfo.Text
                    f.Close()
                End Sub)
                doc.btnInfoSoggettoEstero.PerformClick()
            End Using
            ' The guide text must contain each of these values; the assertions below expect the
            ' same values in the file.
            For Each attesa In {"99999999999", "XXXXXXX", "00000"}
                Assert.Contains(attesa, guida)
            Next

            Dim x = FileXml(doc)
            Dim cessionario = x.Descendants().Single(Function(e) e.Name.LocalName = "CessionarioCommittente")
            Assert.Equal({"FR", "99999999999"}, {Valore(cessionario, "IdPaese"), Valore(cessionario, "IdCodice")})
            Assert.Equal({"00000", "FR"}, {Valore(cessionario, "CAP"), Valore(cessionario, "Nazione")})
            ' For this customer the file must carry neither a Provincia nor a CodiceFiscale
            ' element under the buyer.
            Assert.Empty(cessionario.Descendants().Where(Function(e) e.Name.LocalName = "Provincia" OrElse e.Name.LocalName = "CodiceFiscale"))
            Assert.Equal("XXXXXXX", Valore(x, "CodiceDestinatario"))
        End Using
    End Sub

    ''' <summary>
    ''' frmReimpostaXML from the document archive: for one invoice the window proposes the
    ''' opposite of each stored flag, and confirming writes them; opened again it proposes them
    ''' back.
    ''' </summary>
    <Fact>
    Public Sub ReimpostaStatoXML_DallArchivioDocumenti()
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(CLIENTE, CODART, "1")
            Registra(doc)
            ' The editor is closed, so the archive works on the stored invoice alone.
            doc.Close()
            Dim id = UltimoDocumento(CLIENTE)

            ObveVik.AperturaForm.ApriArchivioDoc(Principale(), 0)
            Dim archivio = Application.OpenForms.OfType(Of ObveVik.ArchivioDocumenti)().Last()
            ' Index 2 matches document type 2, which Compila opens and UltimoDocumento filters on.
            ScegliInElenco(archivio.cmbTipoDoc, 2)
            Using p = ScegliNellElenco(CLIENTE)
                archivio.btnClienti.PerformClick()
            End Using
            ' The steps below use row 0, so the list must show just this customer's one invoice.
            Attendi(Function() archivio.dgElenco.RowCount = 1)
            archivio.dgElenco.CurrentCell = archivio.dgElenco.Rows(0).Cells("Numerazione")
            archivio.dgElenco.Rows(0).Selected = True

            Clicca(archivio.lnkReimpostaStatoXML)
            Dim f = Application.OpenForms.OfType(Of ObveVik.frmReimpostaXML)().Last()
            ' A freshly saved invoice has none of the four flags set, so every "SI" option is
            ' proposed.
            Assert.Equal({True, True, True, True}, {f.opzCreatoSI.Checked, f.opzInviatoSI.Checked, f.opzConsegnatoSI.Checked, f.opzStampatoSI.Checked})
            f.btnConferma.PerformClick()
            ' One "Operazione completata!" message is expected per flag, four in all.
            Assert.Equal(4, r.Messaggi.Where(Function(m) m = "Operazione completata!").Count)
            Assert.Equal(1, Banco.Conta("TabElencoFatturePA", "XMLGenerato = 1 AND XMLInviato = 1 AND XMLConsegnato = 1 AND IDDocumento = " & id))
            Assert.Equal(1, Banco.Conta("TabDocumenti", "DocStampato = 1 AND IDDocumento = " & id))

            ' With all four flags now stored, opening the window again must propose every "NO"
            ' option.
            Clicca(archivio.lnkReimpostaStatoXML)
            f = Application.OpenForms.OfType(Of ObveVik.frmReimpostaXML)().Last()
            Assert.Equal({True, True, True, True}, {f.opzCreatoNO.Checked, f.opzInviatoNO.Checked, f.opzConsegnatoNo.Checked, f.opzStampatoNo.Checked})
            ' Cancelling must write nothing, so XMLGenerato stays 1.
            f.btnAnnulla.PerformClick()
            Assert.Equal(1, Banco.Conta("TabElencoFatturePA", "XMLGenerato = 1 AND IDDocumento = " & id))
        End Using
    End Sub

    ''' <summary>
    ''' SelezionaDichiarazione: a declaration of intent goes only on a line with N3.5 VAT; over
    ''' the remaining plafond the user is asked, and the declaration chosen is saved with the line.
    ''' </summary>
    <Fact>
    Public Sub DichiarazioneIntento_SoloSuRigaN35ESalvataConLaRiga()
        ' A declaration for the test customer in the current year with a plafond of 150.
        Banco.Esegui("INSERT INTO TabDichiarazioneIntento (IDAnagrafica, AnnoCompetenza, NumProtocollo, DataRicevuta, Tipo, Plafond) VALUES (" & idCli & ", '" & Date.Today.Year & "', 'TEST FPA PROT 1', '" & Date.Today.Year & "-01-01', 'Plafond', 150)")
        Dim idDic = CInt(Banco.Scalare("SELECT MAX(IDDicIntento) FROM TabDichiarazioneIntento WHERE NumProtocollo = 'TEST FPA PROT 1'"))
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            Dim doc = Compila(CLIENTE, CODART, "1")
            AggiungiRiga(doc, CODART_N35, "2")
            ' Row 0 holds the 22% article, so the double click must be refused with exactly one
            ' message.
            DoppioClic(doc.dgDettagli.Rows(0).Cells("colNumProtocollo"))
            Assert.Contains("soltanto a voci con IVA di natura N3.5", r.Messaggi.Single())

            Dim offerte As New List(Of String)
            Using q As New QuandoSiApre(Of ObveVik.SelezionaDichiarazione)(
                Sub(f)
                    offerte.AddRange(f.dgElenco.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("NumProtocollo").Value)))
                    ' Row 0 of the list is "Nessuna dichiarazione", so row 1 is the test
                    ' declaration.
                    f.dgElenco.CurrentCell = f.dgElenco.Rows(1).Cells("NumProtocollo")
                    f.btnScegli.PerformClick()
                End Sub)
                DoppioClic(doc.dgDettagli.Rows(1).Cells("colNumProtocollo"))
            End Using
            Assert.Equal({"Nessuna dichiarazione", "TEST FPA PROT 1"}, offerte)
            ' The N3.5 line is 2 pieces at 100, a total of 200, which exceeds the 150 plafond and
            ' triggers the question answered Yes.
            Assert.Contains(r.Messaggi, Function(m) m.Contains("supera il plafond disponibile (150,00)"))
            Assert.Equal("TEST FPA PROT 1", CStr(doc.dgDettagli.Rows(1).Cells("colNumProtocollo").Value))
            Registra(doc)

            Dim id = UltimoDocumento(CLIENTE)
            Assert.Equal(idDic, CInt(Banco.Scalare("SELECT IDDicIntento FROM TabDocumenti_Dettaglio WHERE CodiceArticolo = '" & CODART_N35 & "' AND IDDocumento = " & id)))
            ' ISNULL turns a missing declaration into 0, so the 22% line must have none.
            Assert.Equal(0, CInt(Banco.Scalare("SELECT ISNULL(IDDicIntento, 0) FROM TabDocumenti_Dettaglio WHERE CodiceArticolo = '" & CODART & "' AND IDDocumento = " & id)))
        End Using
    End Sub

    ' ------------------------------------------------------------------ the user's steps

    ''' <summary>Owner of the windows the tests open; disposed at the end (see DocumentiTests).</summary>
    Private ReadOnly _principale As New Form With {.Name = "TestPrincipaleFPA"}

    Private Function Principale() As Form
        Return _principale
    End Function

    ''' <summary>A new immediate invoice of the customer with one line, opened as the main window opens it.</summary>
    Private Function Compila(cliente As String, codice As String, qta As String) As ObveVik.Form_Documenti
        ' Document type 2 with the "FIMM" code, opened through the same call the main window uses.
        ObveVik.AperturaForm.NuovoDocumentoDiVendita(Principale(), 2, "FIMM")
        ' Lets pending window messages run before the new form is looked up; Last takes the most
        ' recently opened editor.
        Application.DoEvents()
        Dim doc = Application.OpenForms.OfType(Of ObveVik.Form_Documenti)().Last()
        Using p = ScegliNellElenco(cliente)
            doc.btnClienti.PerformClick()
        End Using
        AggiungiRiga(doc, codice, qta)
        Return doc
    End Function



    ''' <summary>
    ''' "Crea fattura elettronica" of the document, written into the test folder (emptied first);
    ''' returns the file. vede, if given, looks at the writing window before it writes.
    ''' </summary>
    Private Function FileXml(doc As ObveVik.Form_Documenti, Optional vede As Action(Of ObveVik.GenFattSelezionate) = Nothing) As XDocument
        ' The folder is emptied first, so the Single at the end finds only the file written by
        ' this call and throws if there is none or more than one.
        If Directory.Exists(cartella) Then Directory.Delete(cartella, True)
        Directory.CreateDirectory(cartella)
        Using q As New QuandoSiApre(Of ObveVik.GenFattSelezionate)(
            Sub(f)
                ' vede runs before the folder box is set, so it sees the value the window filled
                ' in itself.
                If vede IsNot Nothing Then vede(f)
                f.txtCartella.Text = cartella
                f.btnGenera.PerformClick()
                f.btnChiudi.PerformClick()
            End Sub)
            doc.btnCReaFatturaPA.PerformClick()
        End Using
        Return XDocument.Load(Directory.GetFiles(cartella, "*.xml").Single())
    End Function







    ' ------------------------------------------------------------------ what the program wrote

    Private Shared Function UltimoDocumento(cliente As String) As Integer
        ' MAX returns the newest type-2 document of that customer, the one the calling test just
        ' saved.
        Return CInt(Banco.Scalare("SELECT MAX(IDDocumento) FROM TabDocumenti WHERE TipoDocumento = 2 AND RagSociale_Nominativo = '" & cliente & "'"))
    End Function

    ''' <summary>
    ''' Matches on LocalName, so the XML namespace plays no part. It returns the first match in
    ''' document order and throws if there is none.
    ''' </summary>
    Private Shared Function Valore(x As XContainer, nome As String) As String
        Return x.Descendants().First(Function(e) e.Name.LocalName = nome).Value
    End Function

    Private Shared Function Riga(sql As String) As DataRow
        ' Throws if the query returns no rows.
        Return ObveVik.VariabiliGlobali.cl._DataTable(sql).Rows(0)
    End Function

    ''' <summary>With the connection check on and no connection, no FatturaPro service or customer counts as found.</summary>
    <Fact>
    Public Sub FatturaPro_SenzaConnessioneNessunServizio()
        ' The service address and the connection-check box are saved here and restored in Finally,
        ' because both are shared settings.
        Dim indirizzo = ObveVik.My.MySettings.Default.ObveVik_it_evralix_www_Service1
        Dim controllo = ObveVik.Mod_CreaFileConfig._VisStatoCheckBox("chkCheckConnessione", "")
        Try
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("chkCheckConnessione", "", True)
            ' Points the service setting at a local address; with the check on, both lookups must
            ' report no service and no customer.
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = "http://127.0.0.1:9/WebActiManager/Service1.asmx"
            Assert.Equal("", ObveVik.ModFatturaPro._TipoServizioFattProAttivo())
            Assert.Equal(0, ObveVik.ModFatturaPro._intIDClienteWS())
        Finally
            ObveVik.My.MySettings.Default("ObveVik_it_evralix_www_Service1") = indirizzo
            ObveVik.Mod_CreaFileConfig._Agg_StatoCheckBox("chkCheckConnessione", "", controllo)
        End Try
    End Sub

End Class
