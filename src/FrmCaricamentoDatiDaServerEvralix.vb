Imports System.ComponentModel
Imports System.Globalization
Imports ClosedXML

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the web service address in the label and the full address as its tooltip; a missing
    ''' proxy or blank Url gives "non configurato", and any exception falls back to "indirizzo non
    ''' disponibile".
    ''' </summary>
    Private Sub AggiornaIndirizzoServizioWeb()
        Try
            Dim strIndirizzoServizio As String = String.Empty

            ' Convert.ToString turns a Nothing Url into an empty string, so only a missing proxy
            ' object needs this check.
            If myServiceEvraLix IsNot Nothing Then
                strIndirizzoServizio = Convert.ToString(myServiceEvraLix.Url).Trim()
            End If

            If String.IsNullOrEmpty(strIndirizzoServizio) Then
                lblIndirizzoServizioWeb.Text = "Servizio Web: non configurato"
                ToolTipSincronizzazione.SetToolTip(lblIndirizzoServizioWeb, String.Empty)
            Else
                lblIndirizzoServizioWeb.Text = "Servizio Web: " & strIndirizzoServizio
                ToolTipSincronizzazione.SetToolTip(lblIndirizzoServizioWeb, strIndirizzoServizio)
            End If
        Catch ex As Exception
            lblIndirizzoServizioWeb.Text = "Servizio Web: indirizzo non disponibile"
            ToolTipSincronizzazione.SetToolTip(lblIndirizzoServizioWeb, String.Empty)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one from btnCompletato: it clears SincrInCorso and stamps
    ''' LastData and IDCassa; an error is only shown, because e.Cancel is never set and the form
    ''' still closes.
    ''' </summary>
    Private Sub FrmCaricamentoDati_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try

            Dim dataSistema As Date = System.DateTime.Now()
            ' The invariant culture keeps the dashes, colons and the "T" separator fixed whatever
            ' the Windows regional settings, giving a year-month-day string with time to
            ' milliseconds.
            Dim DataMovimaFullString As String = dataSistema.ToString("yyyy-MM-ddTHH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture)
            ' If(...) turns a Nothing ID into an empty string before Replace; doubling quotes
            ' keeps an ID such as ab'c (written ab''c) from ending the SQL literal early.
            Dim strUtenteImportatoSQL As String = If(strEffettuatoDaIDCassaLocale, String.Empty).Replace("'", "''")

            ' There is no WHERE clause, so every row of TabStatoSincr gets the same values.
            Dim strSqlAggioneGLOBSettings = "UPDATE TabStatoSincr SET SincrInCorso = 0, LastData = '" & DataMovimaFullString & "', IDCassa = '" & strUtenteImportatoSQL & "'"
            cl._sql_comando(strSqlAggioneGLOBSettings)

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dello stato della sincronizzazione." & vbCrLf & vbCrLf & "Dettaglio errore:" & vbCrLf & ex.Message, "Chiusura sincronizzazione", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Resets all five bars, marks the sync as running, starts the worker chain and then makes sure
    ''' MovimentazioneArticoli has the IDMovArtTabWeb column.
    ''' </summary>
    Private Sub FrmCaricamentoDati_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AggiornaIndirizzoServizioWeb()
        PrgBar_TabelleSistema.Value = PrgBar_TabelleSistema.Minimum()
        PrgBar_RicezioneArticoli.Value = PrgBar_RicezioneArticoli.Minimum()
        PrgBar_INvioArticoli.Value = PrgBar_INvioArticoli.Minimum()
        PrgBar_RicezioneListini.Value = PrgBar_RicezioneListini.Minimum()
        PrgBar_INvioListini.Value = PrgBar_INvioListini.Minimum()

        Try

            ' Marks the sync as running before any worker starts, so the flag is already set while
            ' data arrives; FormClosing clears it.
            cl._sql_comando("UPDATE TabStatoSincr Set SincrInCorso = 'True' , IDCassa = '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "'")

            'INIZIO SINCRONIZZAZIONE DATI
            Thread_SincRicezTAbelleSistema.RunWorkerAsync()

            ' A result of 0 means the column is missing; it is then created as a nullable int and
            ' set to 0 on every existing row, so old movements start at 0 instead of NULL.
            Dim bitEsitoCampoInDB As Integer = verificaEsistColonnaInDB("MovimentazioneArticoli", "IDMovArtTabWeb")
            If bitEsitoCampoInDB = 0 Then 'COLONNA INESISTENTE
                CreaColonnaInDB("MovimentazioneArticoli", "IDMovArtTabWeb", "int NULL")
                cl._sql_comando("UPDATE MovimentazioneArticoli SET IDMovArtTabWeb = 0")
            End If

        Catch ex As Exception
            ' Resets the running flag with the same till ID when starting the chain or adding the
            ' column throws.
            cl._sql_comando("UPDATE TabStatoSincr SET SincrInCorso = 'False' , IDCassa = '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "'")
            MessageBox.Show(ex.Message)

        End Try

        'FINE SINCRONIZZAZIONE DATI

    End Sub

#Region "Ricezione Dati dal WEB"
    ''' <summary>
    ''' Syncs eight reference tables in a fixed order and reports the step after each one; there is
    ''' no Try, so an exception ends DoWork, and RunWorkerCompleted shows it and does not start
    ''' article reception.
    ''' </summary>
    Private Sub Thread_SincRicezTAbelleSistema_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincRicezTAbelleSistema.DoWork


        strNomeTabAggIncorso = "Aliquota Iva"
        cl.SincronizzaTabellaCodiciIva()
        Thread_SincRicezTAbelleSistema.ReportProgress(1)

        strNomeTabAggIncorso = "Categorie"
        cl.SincronizzaTabellaCATEGORIE()
        Thread_SincRicezTAbelleSistema.ReportProgress(2)

        strNomeTabAggIncorso = "Magazzini"
        cl.SincronizzaTabellaTabMagazzini()
        Thread_SincRicezTAbelleSistema.ReportProgress(3)

        strNomeTabAggIncorso = "Anagrafica"
        cl.SincronizzaTabellaANAGRAFICA()
        Thread_SincRicezTAbelleSistema.ReportProgress(4)

        strNomeTabAggIncorso = "Destinazione Merce"
        cl.SincronizzaTabellaDestinazioneMerce()
        Thread_SincRicezTAbelleSistema.ReportProgress(5)

        strNomeTabAggIncorso = "Tabella Banche"
        cl.SincronizzaTabellaTabBanche()
        Thread_SincRicezTAbelleSistema.ReportProgress(6)

        strNomeTabAggIncorso = "Modalità di Pagamento"
        cl.SincronizzaTabellaTabModalitaPagamento()
        Thread_SincRicezTAbelleSistema.ReportProgress(7)

        strNomeTabAggIncorso = "Utenti"
        cl.SincronizzaTabellaTabUtenti()
        Thread_SincRicezTAbelleSistema.ReportProgress(8)


    End Sub
    ''' <summary>
    ''' Runs on the UI thread and sets Maximum on every call from intNumTabSistema; for example,
    ''' with a value of 8, step 3 shows "3 / 8". An out-of-range step raises
    ''' ArgumentOutOfRangeException, which is caught and shown.
    ''' </summary>
    Private Sub Thread_SincRicezTAbelleSistema_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincRicezTAbelleSistema.ProgressChanged
        Try
            PrgBar_TabelleSistema.Visible = True
            PrgBar_TabelleSistema.Maximum = intNumTabSistema
            PrgBar_TabelleSistema.Value = e.ProgressPercentage
            lblTabelleSistema.Text = "Sincronizzazione Tabella " & strNomeTabAggIncorso & " (Ricezione Dati):" & e.ProgressPercentage & " / " & intNumTabSistema
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the bar to its maximum, shows the table count, then starts article reception; this
    ''' handler is what makes articles wait for the reference tables.
    ''' </summary>
    Private Sub Thread_SincRicezTAbelleSistema_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincRicezTAbelleSistema.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If

        lblTotRecordTabSistema.Text = "N°Tab:" & intNumTabSistema
        lblCompletatoTabelleSistema.Visible = True
        PrgBar_TabelleSistema.Value = intNumTabSistema
        lblTabelleSistema.Text = "Sincronizzazione Tabella " & strNomeTabAggIncorso & " (Ricezione Dati Completata)"

        Thread_SincRicezDatiArticoli.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Downloads from the web service the articles made by other stations and applies each row's
    ''' operation (INS, MOD or DEL) to the local database. It then checks that the code exists
    ''' locally and either tags the server row with this till's ID or records the code as not
    ''' imported.
    ''' </summary>
    Private Sub Thread_SincRicezDatiArticoli_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincRicezDatiArticoli.DoWork

        Dim myDataTab As New DataSet
        Dim strSql, strEffettuatoDa As String
        Dim mycodArt, myCodArtSostituito, myCodForn As String
        Dim IDArticolo, IDArticoloWeb, myIDCATEGORIE, myIDCodIva, myIDFornitore, myIDTipologiaArticolo, myIDTaglia As Integer
        Dim myDescrizione, myUM, myUMPeso As String
        Dim myPrezzoFornitore, mySc1Forn, mySc2Forn, mySc3Forn As Decimal
        Dim myPrzAcqScontato, myPrzAcqScontatoIvato, myAliquotaIva As Decimal
        Dim myModello, myMarca, myTipo, mySerie As String

        Dim myEcoContributo, myQtàMinima, myQtàDisponibile As Decimal
        Dim myBarcode, myMisure, myPathImage, myNoteArticolo, myOpDaEseguire As String

        Dim myAssemblato As Boolean

        Dim mysc1Art, mysc2Art, mysc3Art, myPeso, myProvvigione As Decimal

        Dim myIDContoAcquisti, myIDContoVendita As Integer


        Dim myCampoLibero1, myCampoLibero2, myNomeFileImmagine, myFornitoreArt As String
        Dim myPrezzoForn_IVA_Confr As Decimal
        Dim bitGestGiacenze As Boolean
        Dim idMagAssociato As Integer

        ' Rows made by this till are skipped so that its own articles do not come back to it, and
        ' rows with an empty CodiceArticolo are left out.
        strSql = "SELECT * FROM ARTICOLI WHERE EffettuatoDa <> '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' AND LEN(CodiceArticolo) <> '0'"
        myDataTab = myServiceEvraLix._DataSet(strSql, "ARTICOLI")

        ' Set before the loop so that ProgressChanged already knows the maximum when the first
        ' step arrives.
        COntaArtTAbWeb = myDataTab.Tables(0).Rows.Count

        Dim CountProgBar As Integer = 0
        For i = 0 To myDataTab.Tables(0).Rows.Count - 1

            strEffettuatoDa = Trim(myDataTab.Tables(0).Rows(i).Item("EffettuatoDa").ToString())
            ' Numeric and Boolean columns are assigned straight from Item; a DBNull in any of them
            ' raises InvalidCastException and ends the worker, and only QtàMinima, QtàDisponibile
            ' and IDMagazzinoAssociato are mapped to 0 when null.
            IDArticoloWeb = myDataTab.Tables(0).Rows(i).Item("IDArticolo")

            mycodArt = Trim(myDataTab.Tables(0).Rows(i).Item("CodiceArticolo").ToString())
            myCodArtSostituito = Trim(myDataTab.Tables(0).Rows(i).Item("CodiceArtSostituito").ToString())
            myCodForn = Trim(myDataTab.Tables(0).Rows(i).Item("CodiceFornitore").ToString())
            myIDCATEGORIE = myDataTab.Tables(0).Rows(i).Item("IDcategorie")
            myDescrizione = Trim(myDataTab.Tables(0).Rows(i).Item("Descrizione").ToString())

            myUM = Trim(myDataTab.Tables(0).Rows(i).Item("UM").ToString())

            myUMPeso = Trim(myDataTab.Tables(0).Rows(i).Item("UMPeso").ToString())


            myIDCodIva = myDataTab.Tables(0).Rows(i).Item("IDCodiceIva")
            myIDFornitore = myDataTab.Tables(0).Rows(i).Item("IDAnagraficaFornitore")

            myPrezzoFornitore = myDataTab.Tables(0).Rows(i).Item("PrezzoFornitore")
            mySc1Forn = myDataTab.Tables(0).Rows(i).Item("Sc1Forn")
            mySc2Forn = myDataTab.Tables(0).Rows(i).Item("Sc2Forn")
            mySc3Forn = myDataTab.Tables(0).Rows(i).Item("Sc3Forn")
            myPrzAcqScontato = myDataTab.Tables(0).Rows(i).Item("PrzAcqScontato")
            myPrzAcqScontatoIvato = myDataTab.Tables(0).Rows(i).Item("PrzAcqScontatoIvato")

            myModello = Trim(myDataTab.Tables(0).Rows(i).Item("Modello").ToString())
            myMarca = Trim(myDataTab.Tables(0).Rows(i).Item("Marca").ToString())
            myTipo = Trim(myDataTab.Tables(0).Rows(i).Item("Tipo").ToString())
            mySerie = Trim(myDataTab.Tables(0).Rows(i).Item("Serie").ToString())

            myEcoContributo = myDataTab.Tables(0).Rows(i).Item("EcoContributo")
            myBarcode = Trim(myDataTab.Tables(0).Rows(i).Item("Barcode").ToString())
            If myDataTab.Tables(0).Rows(i).Item("QtàMinima") Is DBNull.Value Then
                myQtàMinima = 0
            Else
                myQtàMinima = myDataTab.Tables(0).Rows(i).Item("QtàMinima")
            End If

            If myDataTab.Tables(0).Rows(i).Item("QtàDisponibile") Is DBNull.Value Then
                myQtàDisponibile = 0
            Else
                myQtàDisponibile = myDataTab.Tables(0).Rows(i).Item("QtàDisponibile")
            End If

            myAssemblato = myDataTab.Tables(0).Rows(i).Item("Assemblato")
            myMisure = Trim(myDataTab.Tables(0).Rows(i).Item("Misure").ToString())

            myPeso = myDataTab.Tables(0).Rows(i).Item("Peso")
            myProvvigione = myDataTab.Tables(0).Rows(i).Item("Provvigione")

            mysc1Art = myDataTab.Tables(0).Rows(i).Item("Sc1Art")
            mysc2Art = myDataTab.Tables(0).Rows(i).Item("Sc2Art")
            mysc3Art = myDataTab.Tables(0).Rows(i).Item("Sc3Art")

            myIDContoAcquisti = myDataTab.Tables(0).Rows(i).Item("IDContoAcquisti")
            myIDContoVendita = myDataTab.Tables(0).Rows(i).Item("IDContoVendita")

            myCampoLibero1 = Trim(myDataTab.Tables(0).Rows(i).Item("CampoLibero1").ToString())
            myCampoLibero2 = Trim(myDataTab.Tables(0).Rows(i).Item("CampoLibero2").ToString())

            myPrezzoForn_IVA_Confr = myDataTab.Tables(0).Rows(i).Item("PrezzoFornitoreIvato")
            myIDTipologiaArticolo = myDataTab.Tables(0).Rows(i).Item("IDTipologiaArticolo")
            myFornitoreArt = Trim(myDataTab.Tables(0).Rows(i).Item("UltimoFornitore").ToString())

            myAliquotaIva = myDataTab.Tables(0).Rows(i).Item("AliquotaIva")

            myPathImage = Trim(myDataTab.Tables(0).Rows(i).Item("PathFileImmagine").ToString())
            myIDTaglia = myDataTab.Tables(0).Rows(i).Item("IDTaglia")
            myNoteArticolo = Trim(myDataTab.Tables(0).Rows(i).Item("NoteArticolo").ToString())
            myNomeFileImmagine = Trim(myDataTab.Tables(0).Rows(i).Item("NomeFileImmagine").ToString())

            myOpDaEseguire = Trim(myDataTab.Tables(0).Rows(i).Item("OpDaEseguire").ToString())
            If myDataTab.Tables(0).Rows(i).Item("IDMagazzinoAssociato") Is DBNull.Value Then
                idMagAssociato = 0
            Else
                idMagAssociato = myDataTab.Tables(0).Rows(i).Item("IDMagazzinoAssociato")
            End If


            Dim myFotoString As String = ""
            Dim bitVerPresenzaArt As Boolean

            ' Presence is checked once, before the switch, and that single result drives all three
            ' branches.
            bitVerPresenzaArt = SQL_VerEsistenzaCodArt(mycodArt, Nothing, Nothing)
            bitGestGiacenze = True

            ' The comparison is exact and case-sensitive; any other value, including an empty
            ' string, changes nothing locally but still goes through the presence check below.
            Select Case myOpDaEseguire
                Case "INS"

                    ' An INS for an article that already exists is skipped, and IDArticolo keeps
                    ' the value left from an earlier row.
                    If bitVerPresenzaArt = False Then
                        IDArticolo = SQL_Registra_ARTICOLO(myIDTipologiaArticolo, mycodArt, myCodArtSostituito, myCodForn, myIDCATEGORIE, myDescrizione, myUM, myIDCodIva,
                                                                           myIDFornitore, myPrezzoFornitore, myPrezzoForn_IVA_Confr, myBarcode, myNoteArticolo,
                                                                           myQtàMinima, myAssemblato, "", "", myMisure, myProvvigione, myIDContoAcquisti, myIDContoVendita,
                                                                           myCampoLibero1, myCampoLibero2, myEcoContributo, myQtàDisponibile, mysc1Art, mysc2Art, mysc3Art, "",
                                                                           myAliquotaIva, myPeso, myPathImage, myUMPeso, myIDTaglia,
                                                                           mySc1Forn, mySc2Forn, mySc3Forn,
                                                                           myPrzAcqScontato, myPrzAcqScontatoIvato, myFornitoreArt,
                                                                           myNomeFileImmagine, bitGestGiacenze, myModello, myMarca, myTipo, mySerie, "", idMagAssociato, 0, "", "SincronizzazioneDati", strEffettuatoDa)

                    End If

                Case "MOD"

                    ' A MOD for an article missing locally creates it, so it works the same as an
                    ' INS.
                    If bitVerPresenzaArt = False Then

                        IDArticolo = SQL_Registra_ARTICOLO(myIDTipologiaArticolo, mycodArt, myCodArtSostituito, myCodForn, myIDCATEGORIE, myDescrizione, myUM, myIDCodIva,
                                                                           myIDFornitore, myPrezzoFornitore, myPrezzoForn_IVA_Confr, myBarcode, myNoteArticolo,
                                                                           myQtàMinima, myAssemblato, "", "", myMisure, myProvvigione,
                                                                           myIDContoAcquisti, myIDContoVendita,
                                                                           myCampoLibero1, myCampoLibero2, myEcoContributo, myQtàDisponibile, mysc1Art, mysc2Art, mysc3Art, "",
                                                                           myAliquotaIva, myPeso, myPathImage, myUMPeso, myIDTaglia, mySc1Forn,
                                                                           mySc2Forn, mySc3Forn, myPrzAcqScontato, myPrzAcqScontatoIvato, myFornitoreArt,
                                                                           myNomeFileImmagine, bitGestGiacenze, myModello, myMarca, myTipo, mySerie, "", idMagAssociato, 0, "", "SincronizzazioneDati", strEffettuatoDa)


                    Else


                        ' The ID is looked up by CodiceArticolo; a result of 0 means no match, and
                        ' the same code is then tried against CodiceArtSostituito.
                        IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(mycodArt) & "'", Nothing)

                        If IDArticolo = 0 Then
                            IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArtSostituito ='" & Apici(mycodArt) & "'", Nothing)
                        End If

                        ' The update passes empty strings in the photo and fixed-text positions,
                        ' False as the sixteenth argument, and 0 and "SincronizzazioneDati" near
                        ' the end, the same as the insert calls.
                        SQL_AggARTICOLI(IDArticolo, myIDTipologiaArticolo, mycodArt, myCodArtSostituito, myCodForn, myIDCATEGORIE, myDescrizione, myUM,
                                        myIDCodIva, myPrezzoFornitore, myPrezzoForn_IVA_Confr, myBarcode,
                                        myNoteArticolo, myQtàMinima, myAssemblato, False, "", "", myMisure, myProvvigione, myIDContoAcquisti, myIDContoVendita,
                                        myCampoLibero1, myCampoLibero2, myEcoContributo, myFotoString, mysc1Art, mysc2Art, mysc3Art, myAliquotaIva, myPeso, myPathImage, myUMPeso, myIDTaglia,
                                        mySc1Forn,
                                        mySc2Forn,
                                        mySc3Forn,
                                        myPrzAcqScontato,
                                        myPrzAcqScontatoIvato, myNomeFileImmagine, bitGestGiacenze, myModello, myMarca, myTipo, mySerie, "", idMagAssociato, 0, "", "SincronizzazioneDati", strEffettuatoDa)

                    End If

                Case "DEL"

                    ' Nothing is deleted unless the article exists locally and
                    ' SQL_ConsentiEliminArticolo allows it; otherwise the local row is kept.
                    If bitVerPresenzaArt = True Then

                        IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(mycodArt) & "'", Nothing)
                        If IDArticolo = 0 Then
                            IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArtSostituito ='" & Apici(mycodArt) & "'", Nothing)
                        End If

                        If SQL_ConsentiEliminArticolo(IDArticolo, False) = True Then
                            SQL_ProcEliminazioneArticolo(IDArticolo, "SincronizzazioneDati")
                        End If

                    End If

            End Select


            ' The check counts CodiceArticolo only; after a successful DEL the count is 0, so a DEL
            ' row is tagged without needing the code to be present.
            Dim intVerPresenzaArtinDB As Integer = cl._sqlScalar_int("SELECT COUNT (CodiceArticolo) FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(mycodArt) & "'", Nothing)

            If intVerPresenzaArtinDB > 0 OrElse myOpDaEseguire = "DEL" Then
                ' Tags the server row by its server ID, and only while LastSincr is still empty,
                ' so the first till that receives the row keeps its mark.
                myServiceEvraLix._sql_comando("UPDATE ARTICOLI SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDArticolo = '" & IDArticoloWeb & "' AND LEN(LastSincr) = 0 ")

            Else
                ' The row stays untagged on the server, so the DELETE run at completion leaves it
                ' in place.
                bitSincrInvio_RicezioneDatiOK = False
                arrDocNonSincronizzati.Add("Codice Articolo non importato: " & mycodArt & vbNewLine & "-----------------------------------")

            End If


            ' Every row advances the counter, even skipped ones, so the final step equals
            ' COntaArtTAbWeb; for example, 10 rows end at "10 / 10".
            CountProgBar = CountProgBar + 1
            Thread_SincRicezDatiArticoli.ReportProgress(CountProgBar)

        Next

    End Sub

    ''' <summary>
    ''' Runs on the UI thread and sets Maximum again on every call; with zero rows it is never
    ''' called.
    ''' </summary>
    Private Sub Thread_SincRicezDatiArticoli_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincRicezDatiArticoli.ProgressChanged
        Try
            PrgBar_RicezioneArticoli.Visible = True
            PrgBar_RicezioneArticoli.Maximum = COntaArtTAbWeb
            PrgBar_RicezioneArticoli.Value = e.ProgressPercentage
            lblRicezArticoli.Text = "Sincronizzazione Articoli (Ricezione Dati):" & e.ProgressPercentage & " / " & COntaArtTAbWeb
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the row total, deletes on the server the rows this till has tagged, then starts the
    ''' sending stage.
    ''' </summary>
    Private Sub Thread_SincRicezDatiArticoli_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincRicezDatiArticoli.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If

        lblTotRecordArtRic.Text = "N°Record:" & COntaArtTAbWeb
        lblRicezArtCompletata.Visible = True

        ' Only rows made by another station and tagged with this till's ID are removed; for
        ' example, if A and B were found locally and C was not, A and B are deleted and C stays on
        ' the server for the next run.
        Dim strSql As String = "DELETE FROM ARTICOLI WHERE EffettuatoDa <> '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' AND LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "'"
        myServiceEvraLix._sql_comando(strSql)
        ' With no rows, ProgressChanged never ran, so the bar keeps its earlier Maximum; the
        ' ProgressBar default of 100 is what makes this value fill it.
        If COntaArtTAbWeb = 0 Then
            PrgBar_RicezioneArticoli.Value = 100
        End If
        lblRicezArticoli.Text = "Sincronizzazione Articoli Dati Ricevuti Completata"

        ' RunWorkerAsync throws InvalidOperationException if this worker is already busy.
        Thread_SincINvioDatiArticoli.RunWorkerAsync()

    End Sub
#End Region

#Region "Invio Dati al WEB"

#End Region


    ''' <summary>
    ''' Closing raises FormClosing, which clears the running flag in TabStatoSincr.
    ''' </summary>
    Private Sub btnCompletato_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCompletato.Click
        Me.Close()
    End Sub

End Class
