Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Text
Imports System.Data.Sql
Imports System.Threading

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form


#Region "Release 2.8.3 - funzione inserita per invio dati su servizio web"
    ''' <summary>
    ''' Runs on the worker thread. It reads every unsent non-fiscal movement from the local database
    ''' through cl and pushes each one to the web service. It then checks the server: the newest
    ''' server row made by this station is tagged with the local IDMovArticoli, and the server is
    ''' asked how many rows carry that tag. A count above zero marks the local row as sent; zero
    ''' records a failure. Progress is reported as a running row count, not a percentage.
    ''' </summary>
    Private Sub Thread_SincInvioMovNonFiscali_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincInvioMovNonFiscali.DoWork
        '#####################################
        '### sezione invio dati su servizio web associata ad un thread worker
        Dim contaRecInsert As Integer = 0
        ' The WHERE clause must stay identical to the COUNT query below, so the total shown on the
        ' progress bar equals the number of rows this loop reads.
        Dim strSQL_SelectMovimenti As String

        '----------------
        '------------------
        '##### carico dati da dataTable del MDB locale
        Dim IDMovArticoliLocale As Integer
        Dim IDAziendaLocale As Integer
        Dim dataOperazioneLocale As DateTime
        Dim IDCategoriaLocale As Integer
        Dim categoriaLocale As String
        Dim IDArticoloLocale As Integer
        Dim codiceArticoloLocale As String
        Dim descrizioneLocale As String
        Dim IDAnagraficaLocale As Integer
        Dim TipoContattoLocale As Integer
        Dim RagSociale_DescNominativoLocale As String
        Dim caricatoLocale As Decimal
        Dim scaricatoLocale As Decimal
        Dim UMPesoLocale As String
        Dim pesoLocale As Decimal
        Dim QtaInArrivoArriva As Decimal
        Dim prezzoUnitarioLocale As Decimal
        Dim prezzoUnitarioIvatoLocale As Decimal
        Dim importoTotaleLocale As Decimal
        Dim importoTotaleIvatoLocale As Decimal
        Dim percEcoContributoLocale As Decimal
        Dim sconto1Locale As Decimal
        Dim sconto2Locale As Decimal
        Dim sconto3Locale As Decimal
        Dim prezzoAcquistoScodatoLocale As Decimal
        Dim prezzoAcquistoScodatoIvatoLocale As Decimal
        Dim IDRegistroLocale As Integer
        Dim causaleLocale As String
        Dim annoDocumentoLocale As Integer
        Dim percentuleRicaricoLocale As Decimal
        Dim IDListinoLocale As Integer
        Dim IDDocTabLocale As Integer
        Dim IDTipoDocTabLocale As Integer
        Dim IDRigaTabLocale As Integer
        Dim IDMagazzinoLocale As Integer
        Dim MagazzinoLocale As String
        Dim IDArticoloAssemblatoLocale As Integer
        Dim IDUtenteLocale As Integer
        Dim IDAliqIvaLocale As Integer
        Dim AliqIvaLocale As Decimal
        Dim IDTipoContoLocale As Integer
        Dim TipologiaContoLocale As String
        Dim TipoMovimentoLocale As String
        Dim SerialeLottoLocale As String
        ' Kept as Nullable because these date columns may be empty. They go through ToNullableDate
        ' on read and through DataPerServizioWeb when passed to the service.
        Dim ScadenzaLocale As Nullable(Of DateTime)
        Dim IDTipologiaArticoloLocale As Integer
        Dim DataFattFornitoreLocale As Nullable(Of DateTime)
        Dim NumFattFornitoreLocale As String
        Dim CodProduzioneLocale As String
        Dim IDTagliaLocale As Integer
        Dim TagliaLocale As String
        Dim IDColoreLocale As Integer
        Dim ColoreLocale As String
        Dim SerialeLottoPadreLocale As String
        Dim IDFornRiferimentoLocale As Integer
        Dim nomeFornRiferimentoLocale As String
        Dim dataProduzioneLocale As Nullable(Of DateTime)
        Dim resoLocale As Boolean
        Dim noteLocale As String
        Dim TipoOperazioneLocale As String

        '----################ IMPORTANTE ### ricordarsi di cambiare anche in aggiornamento dati
        strSQL_SelectMovimenti = "SELECT * FROM MovimentazioneArticoli WHERE IDDocumento = '0' AND StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0' "
        ' Counted before the reader opens, with the same filter. Example: 40 pending rows gives a
        ' bar maximum of 40, and the loop reports 1 to 40.
        contaMovNonFiscTabLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM MovimentazioneArticoli WHERE IDDocumento = '0' AND StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0'", Nothing)
        ' CommandBehavior.CloseConnection ties the connection's lifetime to this reader, so the
        ' connection closes when the reader is closed.
        Using dataReaderInvioMovimenti As SqlDataReader = cl._command_for_SqlDataReader(strSQL_SelectMovimenti).ExecuteReader(CommandBehavior.CloseConnection)
        '-----------------------
        While dataReaderInvioMovimenti.Read
            '------------------
            '##### carico dati da dataTable del MDB locale
            IDMovArticoliLocale = dataReaderInvioMovimenti.Item("IDMovArticoli")
            ' Numeric, boolean and date columns are assigned straight from Item with implicit
            ' conversion, so they must be non-NULL. Text columns go through ToString, so a NULL
            ' becomes an empty string instead of failing the conversion.
            IDAziendaLocale = dataReaderInvioMovimenti.Item("IDAzienda")
            dataOperazioneLocale = dataReaderInvioMovimenti.Item("DataOperazione")
            IDCategoriaLocale = dataReaderInvioMovimenti.Item("IDcategorie")
            categoriaLocale = dataReaderInvioMovimenti.Item("categoria")
            IDArticoloLocale = dataReaderInvioMovimenti.Item("IDArticolo")
            codiceArticoloLocale = dataReaderInvioMovimenti.Item("CodiceArticolo")
            descrizioneLocale = dataReaderInvioMovimenti.Item("Descrizione").ToString()
            IDAnagraficaLocale = dataReaderInvioMovimenti.Item("IDAnagrafica")
            TipoContattoLocale = dataReaderInvioMovimenti.Item("TipoContatto")
            RagSociale_DescNominativoLocale = dataReaderInvioMovimenti.Item("RagSociale_DescNominativo").ToString()
            caricatoLocale = dataReaderInvioMovimenti.Item("Caricato")
            scaricatoLocale = dataReaderInvioMovimenti.Item("Scaricato")
            UMPesoLocale = dataReaderInvioMovimenti.Item("UMPeso").ToString()
            ' Peso is the only numeric column checked for DBNull here; a missing weight is sent as
            ' 0.
            If dataReaderInvioMovimenti.Item("Peso") Is System.DBNull.Value Then
                pesoLocale = 0
            Else
                pesoLocale = dataReaderInvioMovimenti.Item("Peso")
            End If
            QtaInArrivoArriva = dataReaderInvioMovimenti.Item("QtaInArrivo")
            prezzoUnitarioLocale = dataReaderInvioMovimenti.Item("PrezzoUnitario")
            prezzoUnitarioIvatoLocale = dataReaderInvioMovimenti.Item("PrzUnitarioIvato")
            importoTotaleLocale = dataReaderInvioMovimenti.Item("ImportoTotale")
            importoTotaleIvatoLocale = dataReaderInvioMovimenti.Item("ImportoTotIvato")
            percEcoContributoLocale = dataReaderInvioMovimenti.Item("EcoContributo")
            sconto1Locale = dataReaderInvioMovimenti.Item("Sconto1")
            sconto2Locale = dataReaderInvioMovimenti.Item("Sconto2")
            sconto3Locale = dataReaderInvioMovimenti.Item("Sconto3")
            prezzoAcquistoScodatoLocale = dataReaderInvioMovimenti.Item("PrzAcqScontato")
            prezzoAcquistoScodatoIvatoLocale = dataReaderInvioMovimenti.Item("PrzAcqScontatoIvato")
            IDRegistroLocale = dataReaderInvioMovimenti.Item("IDRegistro")
            causaleLocale = dataReaderInvioMovimenti.Item("Causale").ToString()
            annoDocumentoLocale = dataReaderInvioMovimenti.Item("AnnoDocumento")
            percentuleRicaricoLocale = dataReaderInvioMovimenti.Item("percRicarico")
            IDListinoLocale = dataReaderInvioMovimenti.Item("IDListino")
            IDTipoDocTabLocale = dataReaderInvioMovimenti.Item("IDTipoDoc")
            IDRigaTabLocale = dataReaderInvioMovimenti.Item("IDDettDoc")
            IDMagazzinoLocale = dataReaderInvioMovimenti.Item("IDMagazzino")
            MagazzinoLocale = dataReaderInvioMovimenti.Item("Magazzino").ToString()
            IDArticoloAssemblatoLocale = dataReaderInvioMovimenti.Item("IDArtAssemblato")
            IDUtenteLocale = dataReaderInvioMovimenti.Item("IDUtente")
            IDAliqIvaLocale = dataReaderInvioMovimenti.Item("IDAliqIva")
            AliqIvaLocale = dataReaderInvioMovimenti.Item("AliqIva")
            IDTipoContoLocale = dataReaderInvioMovimenti.Item("IDTipoConto")
            TipologiaContoLocale = dataReaderInvioMovimenti.Item("TipologiaConto").ToString()
            TipoMovimentoLocale = dataReaderInvioMovimenti.Item("TipoMovimento").ToString()
            SerialeLottoLocale = dataReaderInvioMovimenti.Item("SerialeLotto").ToString()
            ' Optional expiry date, converted through ToNullableDate instead of a direct cast like
            ' the neighbouring columns.
            ScadenzaLocale = ToNullableDate(dataReaderInvioMovimenti.Item("Scadenza"))
            IDTipologiaArticoloLocale = dataReaderInvioMovimenti.Item("IDTipologiaArticolo")
            DataFattFornitoreLocale = ToNullableDate(dataReaderInvioMovimenti.Item("DataFattFornitore"))
            NumFattFornitoreLocale = dataReaderInvioMovimenti.Item("NumFattFornitore").ToString()
            CodProduzioneLocale = dataReaderInvioMovimenti.Item("CodProduzione").ToString()
            IDTagliaLocale = dataReaderInvioMovimenti.Item("IDTaglia")
            TagliaLocale = dataReaderInvioMovimenti.Item("Taglia").ToString()
            IDColoreLocale = dataReaderInvioMovimenti.Item("IDColore")
            ColoreLocale = dataReaderInvioMovimenti.Item("Colore").ToString()
            SerialeLottoPadreLocale = dataReaderInvioMovimenti.Item("SerialeLottoPadre").ToString()
            IDFornRiferimentoLocale = dataReaderInvioMovimenti.Item("IdFornitoreRiferimento")
            nomeFornRiferimentoLocale = dataReaderInvioMovimenti.Item("NomeFornitoreRiferimento").ToString()
            dataProduzioneLocale = ToNullableDate(dataReaderInvioMovimenti.Item("DataProduzioneLotto"))
            resoLocale = dataReaderInvioMovimenti.Item("Reso")
            noteLocale = dataReaderInvioMovimenti.Item("Note").ToString()
            ' Last value read for the row. The service call that follows uses all of these
            ' positionally, together with strEffettuatoDaIDCassaLocale.
            TipoOperazioneLocale = dataReaderInvioMovimenti.Item("TipoOperazione").ToString()
            '-----------
            '##### invio movimenti al server - oramai fatto nella thread che gira solitaria
            '##### invio dati movimenti su servizio web
            '----#### INPUT da ricordarsi di mantenere invariata la posizione e il tipo dei dati da passare in input

            Dim query_ultimoIDInseritoLoc As String = "SELECT MAX(IDMovArticoli) AS UltimoID FROM MovimentazioneArticoli  WHERE EffettuatoDa = '" & strEffettuatoDaIDCassaLocale & "'"
            Dim int_ultimoIDPrimaInvio As Integer = myServiceEvraLix._sqlScalar_int(query_ultimoIDInseritoLoc)
            myServiceEvraLix.RegistraMovimenti(IDAziendaLocale, dataOperazioneLocale, IDCategoriaLocale, categoriaLocale, IDArticoloLocale, codiceArticoloLocale, descrizioneLocale, IDAnagraficaLocale,
                                                        TipoContattoLocale, RagSociale_DescNominativoLocale, caricatoLocale, scaricatoLocale, UMPesoLocale, pesoLocale,
                                                        QtaInArrivoArriva, prezzoUnitarioLocale, prezzoUnitarioIvatoLocale, importoTotaleLocale, importoTotaleIvatoLocale,
                                                        percEcoContributoLocale, sconto1Locale, sconto2Locale, sconto3Locale, prezzoAcquistoScodatoLocale, prezzoAcquistoScodatoIvatoLocale,
                                                        IDRegistroLocale, causaleLocale, annoDocumentoLocale, percentuleRicaricoLocale, IDListinoLocale, IDDocTabLocale, IDTipoDocTabLocale,
                                                        IDRigaTabLocale, IDMagazzinoLocale, MagazzinoLocale, IDArticoloAssemblatoLocale, IDUtenteLocale, IDAliqIvaLocale, AliqIvaLocale,
                                                        IDTipoContoLocale, TipologiaContoLocale, TipoMovimentoLocale, SerialeLottoLocale, DataPerServizioWeb(ScadenzaLocale), IDTipologiaArticoloLocale, DataPerServizioWeb(DataFattFornitoreLocale),
                                                        NumFattFornitoreLocale, CodProduzioneLocale, IDTagliaLocale, TagliaLocale, IDColoreLocale, ColoreLocale, SerialeLottoPadreLocale, IDFornRiferimentoLocale,
                                                        nomeFornRiferimentoLocale, DataPerServizioWeb(dataProduzioneLocale), resoLocale, noteLocale, TipoOperazioneLocale, strEffettuatoDaIDCassaLocale)

            '----------------------
            '----#######################################################################
            '----#### 13/07/2022
            '----####SINCRO FASE 3: gestione flag sincro in tabella !!! LOCALE  !!!
            '----------- prendo ultimo IDMovimento da tabella movimenti dove effettuato da IDCassaLocale, 
            '-----------otterrò così l'ultimoID inserito nella tabellaServer-------------
            ' Relies on the row just registered being the newest one for this station on the
            ' server. Example: if this station's server rows went up to 512 and RegistraMovimenti
            ' inserted 513, MAX returns 513. That row then gets IDMovTabLocale set to the local ID
            ' and LastSincr cleared. If MAX has not grown past its value before the call, no row
            ' was registered: nothing is retagged and the local row stays unsent.
            Dim int_recuperoUltimoIDArtVenduto As Integer = myServiceEvraLix._sqlScalar_int(query_ultimoIDInseritoLoc)
            '----------
            '-------------scrivo in table server il IDMovArticoloMDB (progressivo)
            If int_recuperoUltimoIDArtVenduto > int_ultimoIDPrimaInvio Then
                myServiceEvraLix._sql_comando("UPDATE MovimentazioneArticoli  SET LastSincr = '',  IDMovTabLocale = '" & IDMovArticoliLocale & "' WHERE IDMovArticoli = '" & int_recuperoUltimoIDArtVenduto & "'")
            End If
            '----------
            If int_recuperoUltimoIDArtVenduto > int_ultimoIDPrimaInvio AndAlso myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDMovArticoli) FROM MovimentazioneArticoli WHERE IDMovTabLocale ='" & IDMovArticoliLocale & "'") > 0 Then
                ' Only a local row whose ID is now found in IDMovTabLocale on the server is
                ' flagged True. This drops it from the select filter on the next run; a row left
                ' False still matches that filter.
                cl._sql_comando("UPDATE MovimentazioneArticoli SET StatoInvioSuWeb = 'True' WHERE IDMovArticoli = '" & IDMovArticoliLocale & "'")
            Else
                ' The failure is remembered by article code. Processing continues with the next
                ' row instead of stopping the loop.
                bitSincrInvio_RicezioneDatiOK = False
                arrDocNonSincronizzati.Add("Movimenti non fiscali non sincronizzati. Cod. Articolo: " & codiceArticoloLocale & vbNewLine & "----------------------------------------------------------------------------------------------------")
            End If

            ' The running count, not a percentage, is passed as ProgressPercentage.
            ' ProgressChanged uses it directly as the bar value against the row total.
            contaRecInsert += 1
            Thread_SincInvioMovNonFiscali.ReportProgress(contaRecInsert)
            '---------------------------------
        End While
        End Using
        '-----------------------------------
    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each reported row. Maximum is reassigned every time from the
    ''' shared count, and the label shows "done / total". Example: the third of 40 rows shows 3 /
    ''' 40.
    ''' </summary>
    Private Sub Thread_SincInvioMovNonFiscali_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincInvioMovNonFiscali.ProgressChanged
        PrgBar_InvioMovimNonFIscali.Visible = True
        PrgBar_InvioMovimNonFIscali.Maximum = contaMovNonFiscTabLocale
        PrgBar_InvioMovimNonFIscali.Value = e.ProgressPercentage
        lblInvioMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali (Invio Dati):" & e.ProgressPercentage & " / " & contaMovNonFiscTabLocale
    End Sub

    ''' <summary>
    ''' Updates the labels once sending ends, then chains the article-ID refresh worker. This fixes
    ''' the order: send, then refresh IDs, then update prices and clean up.
    ''' </summary>
    Private Sub Thread_SincInvioMovNonFiscali_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincInvioMovNonFiscali.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If
        lblTotRecordInvioMovimNonFiscali.Text = "N°Record:" & contaMovNonFiscTabLocale
        lblInvioMovimNonFiscaliCompletata.Visible = True
        lblInvioMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali Inviati Completata"

        ' With no pending rows ProgressChanged never ran. The bar is set straight to 100 so it
        ' does not look unfinished.
        If contaMovNonFiscTabLocale = 0 Then
            PrgBar_InvioMovimNonFIscali.Value = 100
        End If

        ' The second stage starts from here, so it never overlaps with sending.
        Thread_AggIDArticoloLocale.RunWorkerAsync()
    End Sub
#End Region
#Region "SINCRONIZZAZIONE GLOBALI e Nuove funzionalità integrate"
    ''' <summary>
    ''' Fills IDarticolo in document lines, movements and price lists by matching CodiceArticolo
    ''' against ARTICOLI. A row whose code has no match, or is empty, gets NULL from the correlated
    ''' subquery. A code that appears more than once in ARTICOLI makes SQL Server reject the
    ''' statement. AggiornaPrezzoAcquistoInSkedaIntervento selects lines by IDarticolo &lt;&gt; 0,
    ''' so it depends on these values being refreshed first.
    ''' </summary>
    Private Sub Thread_AggIDArticoloLocale_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_AggIDArticoloLocale.DoWork
        '-------------------------
        '_____________ aggiorno tabMovimenti e tabDocDettagliaLocali con ID progressivo dell'articolo (NEW)
        '-------------------------------
        Dim strSQL_UpdateMovNonFiscaliConIDArticolo As String = "UPDATE TabDocumenti_Dettaglio SET [IDarticolo] = " _
                                             & "(SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo <> N'' AND CodiceArticolo = TabDocumenti_Dettaglio.CodiceArticolo) "
        cl._sql_comando(strSQL_UpdateMovNonFiscaliConIDArticolo)

        Dim strSQL_UpdateMovimentazioneArticoliLocale As String = "UPDATE MovimentazioneArticoli SET [IDarticolo] = " _
                                                            & "(SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo <> N'' AND  CodiceArticolo = MovimentazioneArticoli.CodiceArticolo) "
        cl._sql_comando(strSQL_UpdateMovimentazioneArticoliLocale)

        Dim strSQL_UpdateTAbListiniLocal As String = "UPDATE TabListiniPrezzi SET [IDarticolo] = " _
                                           & "(SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo <> N'' AND CodiceArticolo = TabListiniPrezzi.CodiceArticolo) "
        cl._sql_comando(strSQL_UpdateTAbListiniLocal)
    End Sub

    ''' <summary>
    ''' Empty because DoWork of this worker never reports progress.
    ''' </summary>
    Private Sub Thread_AggIDArticoloLocale_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_AggIDArticoloLocale.ProgressChanged
    End Sub

    ''' <summary>
    ''' Final stage on the UI thread. It may refresh purchase prices and margins, shows the
    ''' completion button, and deletes non-fiscal movements. It then shows the failure list and
    ''' keeps the form open, or links documents to their customer records and closes the form.
    ''' </summary>
    Private Sub Thread_AggIDArticoloLocale_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_AggIDArticoloLocale.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If

        ' The stored NumVersione is read from the server connection and compared with 2922 through
        ' implicit conversion. The purchase-price refresh runs only when the value is at or below
        ' that threshold.
        If Trim(cl.sqlScalar_str_stringaConnCorrente("SELECT NumVersione FROM TAB_PARAMETRI", DB_connessione.strConnServer())) <= 2922 Then
            AggiornaPrezzoAcquistoInSkedaIntervento()
        End If
        btnCompletato.Visible = True
        '-------------------------------------
        '-------------------------------------------------------------
        '### 30/09/2020 - modifica e cancello i movimentinon fiscali che sono stati sincronizzati ad eccezione dei causale rettifica e scarico e carico merce che cosi effettuo un controllo e non visualizza all'utente il messaggio errore

        Dim StrSQL_Delete = "DELETE FROM MovimentazioneArticoli WHERE  (IDDocumento = 0) AND (StatoInvioSuWeb = 'True') AND (Causale <> N'Rettifica quantità') AND (Causale <> N'Scarico Merce in Magazzino') AND (Causale <> N'Carico Merce in Magazzino')"
        ' Removes every movement with IDDocumento 0 already flagged as sent (StatoInvioSuWeb
        ' True), so an unsent one waits for the next run. The only exceptions are rows whose
        ' Causale is one of the three quantity-adjustment or stock load/unload texts, which
        ' survive for the later check.
        cl._sql_comando(StrSQL_Delete)

        '### verifiche e cancellazione MOVIMNONFISCALI che non si sono trasferiti e sincronizzati
        If Not bitSincrInvio_RicezioneDatiOK Then
            '##### visualizzo errori
            Dim strTestoDocNonSincronizzati As String
            ' The text starts as Nothing, which VB string concatenation treats as empty. Each
            ' message is appended followed by a line break.
            For Each docnonsinc In arrDocNonSincronizzati
                strTestoDocNonSincronizzati = strTestoDocNonSincronizzati + docnonsinc & vbNewLine
            Next
            ' Owned by this form, so the modal dialog stays above it.
            Dim winInfoDocNonSincr As New FrmInfoDatiNonSincronizzati With {
                                                    .strElencoDati = strTestoDocNonSincronizzati,
                                                    .Owner = Me
                                                    }
            winInfoDocNonSincr.lblMessaggio.Text = "Attenzione la sincronizzazione non è stata completata" & vbNewLine &
                                       "Alcuni dati non sono stati copiati o importati correttamente"
            winInfoDocNonSincr.ShowDialog()
            ' Leaving here skips both the customer-ID repair and Me.Close. After a partial sync
            ' the form stays open, with btnCompletato already visible.
            Exit Sub
        Else
            '-----------------------------ricontrollo e aggiorno solo
            '------- lo spostamento da tabella anagrafica --> dati cliente vero e proprio
            '-------e lo salvo nella tabella TABDOCUMENTI
            Dim StrSQL_SelectDoc As String = "SELECT TOP (100) PERCENT ANAGRAFICA.IDAnagrafica, TabDocumenti.IDAnagrafica AS IdAnagraficaDoc, TabDocumenti.RagSociale_Nominativo, ANAGRAFICA.DescrizioneNominativo, TabDocumenti.IDDocumento FROM  ANAGRAFICA INNER JOIN TabDocumenti ON ANAGRAFICA.DescrizioneNominativo = TabDocumenti.RagSociale_Nominativo WHERE(TabDocumenti.IDAnagrafica = 0) ORDER BY IdAnagraficaDoc"
            ' Pairs each document that has no customer ID (IDAnagrafica 0) with the registry entry
            ' whose DescrizioneNominativo equals the document's name text. If two registry entries
            ' share that name, the document appears twice and the later row's ID is the one left
            ' written.
            Dim tab_tabDoc_dataGridArtInMag As DataSet = cl._DataSet(StrSQL_SelectDoc, "TabDocumenti")

            Dim IDAnagraficaLocaleNEW As Integer
            Dim IdAnagrafica_IdAnagraficaDocLocale As Integer
            Dim IDDocumentoLocale As Integer

            For numrighecar = 0 To tab_tabDoc_dataGridArtInMag.Tables(0).Rows.Count - 1
                '-------- aggiorno i seguenti dati di tab Documenti_client
                IDAnagraficaLocaleNEW = tab_tabDoc_dataGridArtInMag.Tables(0).Rows(numrighecar).Item("IDAnagrafica")
                IdAnagrafica_IdAnagraficaDocLocale = tab_tabDoc_dataGridArtInMag.Tables(0).Rows(numrighecar).Item("IdAnagraficaDoc")
                IDDocumentoLocale = tab_tabDoc_dataGridArtInMag.Tables(0).Rows(numrighecar).Item("IDDocumento")
                ' Writes the matched registry ID onto the document, one UPDATE per matched row.
                cl.UpdateQuery("UPDATE TabDocumenti SET [IDAnagrafica] = '" & IDAnagraficaLocaleNEW & "' " &
                                      " WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                '-------------
            Next
        End If
        ' Reached only on the success path.
        Me.Close()
    End Sub

#End Region

#Region "### procedura per aggiornamento prezzo acquisto nella skedaclienti - interventi e nella pagina integrita ricambi"
    ''' <summary>
    ''' Works in two passes over service sheets (TipoDocumento 16). The first pass covers the lines
    ''' of the sheets themselves; the second covers the lines of the documents generated from them
    ''' through IDDocGenerato. Each line's PrezzoAcquisto is overwritten with the article's current
    ''' PrzAcqScontato. The last step recomputes the margin TotImponibileRicavo for all lines of the
    ''' listed sale document types.
    ''' </summary>
    Sub AggiornaPrezzoAcquistoInSkedaIntervento()
        '-----------IMPORTANTE ---- SERVE SELECT PER TROVARE I DATI ###STRETTAMENTE NECESSARI DA AGGIORNARE---------------

        '------------
        '-------------
        Dim strSQL_SelectDocumentiArtSkedeInterv As String = "SELECT TabDocumenti_Dettaglio.IDRiga, TabDocumenti_Dettaglio.IDarticolo " _
                                   & "FROM TabDocumenti INNER JOIN TabDocumenti_Dettaglio ON TabDocumenti.IDDocumento = TabDocumenti_Dettaglio.IDDocumento " _
                                    & "WHERE (TabDocumenti.TipoDocumento = 16) AND (TabDocumenti_Dettaglio.IDarticolo <> 0)"

        ' Only lines with a non-zero IDarticolo are taken, which is why the article-ID refresh
        ' must run before this method.
        Dim tab_documentiArtSkedeInterv As DataSet = cl._DataSet(strSQL_SelectDocumentiArtSkedeInterv, "TabDocumenti_Dettaglio")

        Dim IDRigaTabDetDoc As Integer
        Dim IDArticoloLoc As Integer
        Dim prezzoAcquistoDoc As Decimal

        For numrigacar = 0 To tab_documentiArtSkedeInterv.Tables(0).Rows.Count - 1
            IDRigaTabDetDoc = tab_documentiArtSkedeInterv.Tables(0).Rows(numrigacar).Item("IDRiga")
            ' IDarticolo is trimmed and converted back to Integer implicitly. It is then used to
            ' look up the discounted purchase price in ARTICOLI.
            IDArticoloLoc = Trim(tab_documentiArtSkedeInterv.Tables(0).Rows(numrigacar).Item("IDarticolo"))
            '### tramite l'id recuperato vado a leggere nella tabella articoli i dati prezzo acquisto per poterlo poi scrivere con il comando update
            prezzoAcquistoDoc = cl._sqlScalar_dec("SELECT PrzAcqScontato From ARTICOLI WHERE IDArticolo = '" & IDArticoloLoc & "'")

            '--------------
            '--------------
            '-------------------- FASE DI UPDATE DOCUMENTI E MEMORIZZAZIONE RISULTATI------------
            Dim strUpdateDettaglioDoc As String = "UPDATE TabDocumenti_Dettaglio  SET [PrezzoAcquisto] = @PrezzoAcquisto  WHERE IDRiga = '" & IDRigaTabDetDoc & "'"
            ' A new connection is opened and disposed for every line. The price goes in as a
            ' parameter, so decimal formatting does not depend on the locale.
            Using conn As New SqlConnection(strConnServer)
                Dim cmd As New SqlCommand(strUpdateDettaglioDoc, conn)
                cmd.Parameters.AddWithValue("@PrezzoAcquisto", prezzoAcquistoDoc)
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                ' Diagnostic output only; the affected-row count is not checked.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            End Using
            '--------------
            '--------------
        Next

        '-------------------------------------
        '-------------------------
        '--SEZIONE UPDATE NEI DOCUMENTI COLLEGATI  ---------------
        '-------------------------
        '------------
        '-------------
        Dim strSQL_SelectDocumentiArtGeneraInterv As String = " SELECT  TabDocumenti_Dettaglio.PrezzoAcquisto, " _
                                        & "TabDocumenti_Dettaglio.IDRiga, " _
                                        & "TabDocumenti_Dettaglio.IDarticolo, " _
                                        & "TabDocumenti.IDDocGenerato, TabDocumenti.IDTipoDocGenerato,  " _
                                        & " TabDocumenti.TipoDocumento " _
                                        & " FROM     TabDocumenti INNER JOIN " _
                                        & " TabDocumenti_Dettaglio ON TabDocumenti.IDDocGenerato = TabDocumenti_Dettaglio.IDDocumento " _
                                        & " WHERE (TabDocumenti.TipoDocumento = 16) AND (TabDocumenti_Dettaglio.IDarticolo <> 0)"

        ' Same selection, but joined through IDDocGenerato. The lines belong to the documents
        ' generated from each service sheet rather than to the sheet itself.
        Dim tab_documentiArtGeneraInterv As DataSet = cl._DataSet(strSQL_SelectDocumentiArtGeneraInterv, "TabDocumenti")

        ' Same per-line lookup and parameterised write as the first pass.
        For numrigacar = 0 To tab_documentiArtGeneraInterv.Tables(0).Rows.Count - 1
            IDRigaTabDetDoc = tab_documentiArtGeneraInterv.Tables(0).Rows(numrigacar).Item("IDRiga")
            IDArticoloLoc = Trim(tab_documentiArtGeneraInterv.Tables(0).Rows(numrigacar).Item("IDarticolo"))
            '### tramite l'id recuperato vado a leggere nella tabella articoli i dati prezzo acquisto per poterlo poi scrivere con il comando update
            prezzoAcquistoDoc = cl._sqlScalar_dec("SELECT PrzAcqScontato From ARTICOLI WHERE IDArticolo = '" & IDArticoloLoc & "'")

            '--------------
            '--------------
            '-------------------- FASE DI UPDATE DOCUMENTI E MEMORIZZAZIONE RISULTATI------------
            Dim strUpdateDettaglioDoc2 As String = "UPDATE TabDocumenti_Dettaglio  SET [PrezzoAcquisto] = @PrezzoAcquisto  WHERE IDRiga = '" & IDRigaTabDetDoc & "'"
            Using conn As New SqlConnection(strConnServer)
                Dim cmd As New SqlCommand(strUpdateDettaglioDoc2, conn)
                cmd.Parameters.AddWithValue("@PrezzoAcquisto", prezzoAcquistoDoc)
                conn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
            End Using
            '--------------
            '--------------
        Next
        '-------------------------------------------------
        '-------------------- FINE---------------


        '-------------NUOVO AGGIORNAMENTO TOTALE RICAVO------------
        '-------------------NUOVO AGGIUNTO PER GESTIONE DOPPIO RICAVO E PREZZO ACQUISTO DOPPIO 
        '--------------tale problema lo riscontriamo per vecchi clienti che non hanno mai installato multiutenza
        '--------------dove ogni medesimo prodotto di uso didattico e non potrebbe avere prezzi di acquisto leggermente differenti
        Dim strQueryUpdateImportoTotaleRicavo As String = "UPDATE TabDocumenti_Dettaglio SET [TotImponibileRicavo] = " & _
                                                            "ISNULL(TotaleImponibile, 0) - (ISNULL(PrezzoAcquisto, 0) * ISNULL(Quantità, 0)) " & _
                                                            "WHERE ISNULL(IDTipoConto, 0) <> 0 AND IDTipoDocumento IN (1, 2, 7, 6, 8, 9, 5)"
        ' Covers every line whose IDTipoDocumento is in the listed set and whose IDTipoConto is
        ' non-zero, not just the lines repriced above. ISNULL treats missing values as 0. Example:
        ' TotaleImponibile 100, PrezzoAcquisto 30, Quantità 2 gives 100 − 60 = 40; a line with no
        ' purchase price keeps the full 100.
        cl._sql_comando(strQueryUpdateImportoTotaleRicavo)

    End Sub
#End Region

    ''' <summary>
    ''' Reports whether a document of the given type and year already exists with the given number.
    ''' The document type chooses which number columns identify it: Numerazione for most types, with
    ''' the supplier invoice number plus customer for 3, 10 and 13, and with the delivery-note number
    ''' plus customer for 11. The result is True when the COUNT is above zero.
    ''' </summary>
    Public Function SQL_VerEsistenzaNumDocInLocale(intIDNumDoc As Integer, intIDTipoDoc As Integer, intAnnoDoc As Integer,
                                                   strNumerazione As String, strNumFattFornitore As String, strNumDDT As String, intIDAnagrafica As String) As Boolean
        '-------------------------------------
        Dim strConnLocale As String = strConnServer()

        Dim strtestosqlNumDoc As New StringBuilder
        Dim strSQL As String
        ' Example: type 11 adds the NumDDT, Numerazione and IDAnagrafica conditions; type 1 adds
        ' only Numerazione.
        Select Case intIDTipoDoc
            Case 1, 2, 4, 5, 6, 7, 8, 9, 12, 14, 15, 16, 17, 20, 21
                strtestosqlNumDoc.Append("AND (Numerazione = @Numerazione) ")
                ' Substring(0) returns the whole builder text, so the chosen number condition is
                ' appended unchanged.
                strSQL = "SELECT COUNT(NumeroDocumento) AS ContaNumDoc FROM  TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
            Case 3, 10, 13
                strtestosqlNumDoc.Append("AND (NumFattFornitore = @NumFattFornitore) AND (Numerazione = @Numerazione) ")
                strSQL = "SELECT COUNT(NumeroDocumento) AS ContaNumDoc FROM  TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (IDAnagrafica = @IDAnagrafica) AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
            Case 11
                strtestosqlNumDoc.Append("AND (NumDDT = @NumDDT) AND (Numerazione = @Numerazione) ")
                strSQL = "SELECT COUNT(NumeroDocumento) AS ContaNumDoc FROM  TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (IDAnagrafica = @IDAnagrafica) AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
        End Select

        Using conn As New SqlConnection(strConnLocale)
            Dim cmd As New SqlCommand(strSQL, conn)
            ' All four parameters are always supplied, so whichever ones the chosen branch
            ' references are present. A Nothing argument is sent as an empty string.
            cmd.Parameters.AddWithValue("@Numerazione", If(strNumerazione, String.Empty))
            cmd.Parameters.AddWithValue("@NumFattFornitore", If(strNumFattFornitore, String.Empty))
            cmd.Parameters.AddWithValue("@NumDDT", If(strNumDDT, String.Empty))
            ' This argument is declared as String, so it is sent as a string parameter and
            ' compared against IDAnagrafica by SQL Server.
            cmd.Parameters.AddWithValue("@IDAnagrafica", If(intIDAnagrafica, String.Empty))
            Dim result As Boolean
            conn.Open()
            ' ExecuteScalar returns the COUNT; 0 means no matching document.
            If Convert.ToInt32(cmd.ExecuteScalar) = 0 Then
                result = False
            Else
                result = True
            End If
            conn.Close()
            Return result
        End Using

        '-------------------------------------
    End Function

    ''' <summary>
    ''' Uses the same per-type filters as SQL_VerEsistenzaNumDocInLocale, but returns the
    ''' IDDocumento of the first matching row. With no ORDER BY, which row comes first among several
    ''' matches is up to SQL Server. It returns 0 when nothing matches.
    ''' </summary>
    Public Function SQL_RecuperaIDDocLocale(intIDTipoDoc As Integer, intAnnoDoc As Integer, strNumerazione As String,
                                            strNumFattFornitore As String, strNumDDT As String, intIDAnagrafica As String) As Integer
        '-------------------------------------
        Dim strtestosqlNumDoc As New StringBuilder
        Dim strSQL_selectDocLoc As String
        Select Case intIDTipoDoc
            Case 1, 2, 4, 5, 6, 7, 8, 9, 12, 14, 15, 16, 17, 20, 21
                strtestosqlNumDoc.Append("AND (Numerazione = @Numerazione) ")
                strSQL_selectDocLoc = "SELECT IDDocumento FROM TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
            Case 3, 10, 13
                strtestosqlNumDoc.Append("AND (NumFattFornitore = @NumFattFornitore) AND (Numerazione = @Numerazione) ")
                strSQL_selectDocLoc = "SELECT IDDocumento FROM TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (IDAnagrafica = @IDAnagrafica) AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
            Case 11
                strtestosqlNumDoc.Append("AND (NumDDT = @NumDDT) AND (Numerazione = @Numerazione) ")
                strSQL_selectDocLoc = "SELECT IDDocumento FROM TabDocumenti " _
                            & "WHERE (IDDocumento > '0') AND (TipoDocumento = '" & intIDTipoDoc & "') AND (IDAnagrafica = @IDAnagrafica) AND (AnnoDocumento = '" & intAnnoDoc & "') " _
                            & strtestosqlNumDoc.ToString.Substring(0)
        End Select

        Using conn As New SqlConnection(strConnServer())
            Dim cmd As New SqlCommand(strSQL_selectDocLoc, conn)
            cmd.Parameters.AddWithValue("@Numerazione", If(strNumerazione, String.Empty))
            cmd.Parameters.AddWithValue("@NumFattFornitore", If(strNumFattFornitore, String.Empty))
            cmd.Parameters.AddWithValue("@NumDDT", If(strNumDDT, String.Empty))
            cmd.Parameters.AddWithValue("@IDAnagrafica", If(intIDAnagrafica, String.Empty))
            conn.Open()
            Dim valore As Object = cmd.ExecuteScalar()
            conn.Close()
            ' No row gives Nothing and a NULL column gives DBNull; both become 0. Because the
            ' filter requires IDDocumento > 0, a found document always returns a positive ID, so 0
            ' reliably means not found.
            If valore Is Nothing OrElse valore Is System.DBNull.Value Then
                Return 0
            End If
            Return Convert.ToInt32(valore)
        End Using

        '-------------------------------------
    End Function

End Class
