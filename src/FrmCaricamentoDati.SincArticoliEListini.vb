' Runs three chained BackgroundWorker stages of the data-loading form: local articles are sent
' through myServiceEvraLix, price-list rows from other sites are received into the local
' TabListiniPrezzi, and local price-list rows are sent out. Each DoWork first stores its row total
' in a form field, which its ProgressChanged handler uses as the progress bar Maximum, and then
' reports the running row count in place of a percentage. Each RunWorkerCompleted starts the next
' worker only when its own stage raised no error, and the last one starts
' Thread_SincRicezDatiDocumenti. Local rows waiting to go out carry StatoInvioSuWeb 'False',
' remote rows carry LastSincr to show which site took them, and any failure clears
' bitSincrInvio_RicezioneDatiOK.
Imports System.Data.SqlClient

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

#Region "SINCRONIZZAZIONE ARTICOLI (OK - INVIO DATI)"
    ''' <summary>
    ''' Runs on the worker thread, so it touches no controls and reports only through
    ''' ReportProgress.
    ''' </summary>
    Private Sub Thread_SincINvioDatiArticoli_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincINvioDatiArticoli.DoWork
        Dim StrSqlArt As String
        StrSqlArt = "SELECT * FROM ARTICOLI WHERE StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0'"
        ' The count uses the same filter as the select, so the bar Maximum equals the number of
        ' rows the loop reads. LEN(CodiceArticolo) <> '0' drops empty codes, and NULL codes too,
        ' because LEN of NULL is NULL and the comparison is then not true.
        contaArtLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM ARTICOLI WHERE StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0'")

        Dim IDArticolo As Integer
        Dim CodiceArticolo As String
        Dim CodiceArticoloSostituitivo As String
        Dim CodiceFornitore As String
        Dim IDcategoria As Integer
        Dim Descrizione As String
        Dim UM As String
        Dim IDCodiceIva As Integer
        Dim IDAnagraficaFornitore As Integer
        Dim PrezzoFornitore As Decimal
        Dim Ecocontributo As Decimal
        Dim Barcode As String
        Dim QtaMinima As Decimal
        Dim QtaDisponibile As Decimal
        Dim Sconto1Forn As Decimal
        Dim Sconto2Forn As Decimal
        Dim Sconto3Forn As Decimal
        Dim PrezzoForIvato As Decimal
        Dim PrezzoFornitoreScontatoIvato As Decimal
        Dim PrezzoFornitoreScontato As Decimal
        Dim Assemblato As Boolean
        Dim Misure As String
        Dim Peso As Decimal
        Dim PErcProvv As Decimal
        Dim Sconto1Articolo As Decimal
        Dim Sconto2Articolo As Decimal
        Dim Sconto3Articolo As Decimal
        Dim IDContoAcquisti As Integer
        Dim IDContoVendita As Integer
        Dim CampoLibero1 As String
        Dim CampoLibero2 As String
        Dim IDTipologiaArticoloweb As Integer
        Dim UltimoFornitore As String
        Dim AliquotaIVA As Decimal
        Dim PathFileImmagine As String
        Dim UMPeso As String
        Dim IDTaglia As Integer
        Dim NoteArticolo As String
        Dim NomeFileImmagine As String
        Dim TipoOperazione As String
        'Carico gl'articolio
        Dim modello As String
        Dim Marca As String
        Dim Tipo As String
        Dim Serie As String
        Dim intIDVeicolo As Integer


        Dim contaws As Integer = 0

        ' CommandBehavior.CloseConnection ties the connection to the reader, so End Using closes
        ' both. The connection stays open while every remote call of the loop runs.
        Using sqlConn_ As SqlDataReader = cl._command_for_SqlDataReader(StrSqlArt).ExecuteReader(CommandBehavior.CloseConnection)
        While sqlConn_.Read = True

            IDArticolo = CInt(sqlConn_.Item("IDArticolo"))
            ' ToString turns a DBNull text column into an empty string before Trim. Columns read
            ' with CInt, CDec or CBool get no such default; only the columns checked with IsDBNull
            ' fall back to 0 or an empty string.
            CodiceArticolo = Trim(sqlConn_.Item("CodiceArticolo").ToString)
            CodiceArticoloSostituitivo = Trim(sqlConn_.Item("CodiceArtSostituito").ToString)
            CodiceFornitore = Trim(sqlConn_.Item("CodiceFornitore").ToString)
            IDcategoria = CInt(sqlConn_.Item("IDcategorie"))
            Descrizione = Trim(sqlConn_.Item("Descrizione").ToString)
            UM = Trim(sqlConn_.Item("UM").ToString)
            UMPeso = Trim(sqlConn_.Item("UMPeso").ToString)
            ' Kept in intIDVeicolo and passed as the last argument of SQL_Registra_ARTICOLO; a
            ' null becomes 0.
            If IsDBNull(sqlConn_.Item("IDMagazzinoAssociato")) = True Then
                intIDVeicolo = 0
            Else
                intIDVeicolo = CInt(sqlConn_.Item("IDMagazzinoAssociato"))
            End If


            If IsDBNull(sqlConn_.Item("Modello")) = True Then
                modello = ""
            Else
                modello = CStr(sqlConn_.Item("Modello"))
            End If
            If IsDBNull(sqlConn_.Item("Marca")) = True Then
                Marca = ""
            Else
                Marca = CStr(sqlConn_.Item("Marca"))
            End If
            If IsDBNull(sqlConn_.Item("Tipo")) = True Then
                Tipo = ""
            Else
                Tipo = CStr(sqlConn_.Item("Tipo"))
            End If
            If IsDBNull(sqlConn_.Item("Serie")) = True Then
                Serie = ""
            Else
                Serie = CStr(sqlConn_.Item("Serie"))
            End If
            IDCodiceIva = CInt(sqlConn_.Item("IDCodiceIva"))
            IDAnagraficaFornitore = CInt(sqlConn_.Item("IDAnagraficaFornitore"))
            PrezzoFornitore = CDec(sqlConn_.Item("PrezzoFornitore"))
            Ecocontributo = CDec(sqlConn_.Item("EcoContributo"))
            Barcode = Trim(sqlConn_.Item("Barcode").ToString)

            QtaMinima = CDec(sqlConn_.Item("QtàMinima"))
            If IsDBNull(sqlConn_.Item("QtàDisponibile")) = True Then
                QtaDisponibile = 0
            Else
                QtaDisponibile = CDec(sqlConn_.Item("QtàDisponibile"))
            End If
            Sconto1Forn = CDec(sqlConn_.Item("Sc1Forn"))
            Sconto2Forn = CDec(sqlConn_.Item("Sc2Forn"))

            Sconto3Forn = CDec(sqlConn_.Item("Sc3Forn"))
            PrezzoFornitoreScontato = CDec(sqlConn_.Item("PrzAcqScontato"))
            PrezzoFornitoreScontatoIvato = CDec(sqlConn_.Item("PrzAcqScontatoIvato"))
            Assemblato = CBool(sqlConn_.Item("Assemblato"))
            Misure = Trim(sqlConn_.Item("Misure").ToString)
            Peso = CDec(sqlConn_.Item("Peso"))
            PErcProvv = CDec(sqlConn_.Item("Provvigione"))
            Sconto1Articolo = CDec(sqlConn_.Item("Sc1Art"))
            Sconto2Articolo = CDec(sqlConn_.Item("Sc2Art"))
            Sconto3Articolo = CDec(sqlConn_.Item("Sc3Art"))
            IDContoAcquisti = CInt(sqlConn_.Item("IDContoAcquisti"))
            IDContoVendita = CInt(sqlConn_.Item("IDContoVendita"))
            CampoLibero1 = Trim(sqlConn_.Item("CampoLibero1").ToString)
            CampoLibero2 = Trim(sqlConn_.Item("CampoLibero2").ToString)
            PrezzoForIvato = CDec(sqlConn_.Item("PrezzoFornitoreIvato"))
            IDTipologiaArticoloweb = CInt(sqlConn_.Item("IDTipologiaArticolo"))
            UltimoFornitore = Trim(sqlConn_.Item("UltimoFornitore").ToString)
            AliquotaIVA = CDec(sqlConn_.Item("AliquotaIva"))
            PathFileImmagine = Trim(sqlConn_.Item("PathFileImmagine").ToString)
            IDTaglia = CInt(sqlConn_.Item("IDTaglia"))
            NoteArticolo = Trim(sqlConn_.Item("NoteArticolo").ToString)
            NomeFileImmagine = Trim(sqlConn_.Item("NomeFileImmagine").ToString)
            TipoOperazione = CStr(sqlConn_.Item("TipoOperazione"))
            ' Telaio is sent empty for every article.
            Dim Telaio As String
            Telaio = ""

            ' Len2 returns a number that converts to True when nonzero. A code that trims down to
            ' nothing is therefore not sent, yet it still counts toward progress below.
            If (Len2(CodiceArticolo)) Then


                Dim IDArticoloWeb As Integer
                ' The remote call returns the remote IDArticolo, which is used only to reset
                ' LastSincr on that row. Several Decimal values go through CSng, so they travel as
                ' Single, and strEffettuatoDaIDCassaLocale tags the row with this site.
                IDArticoloWeb = myServiceEvraLix.SQL_Registra_ARTICOLO(IDTipologiaArticoloweb, CodiceArticolo, CodiceArticoloSostituitivo, CodiceFornitore, IDcategoria, Descrizione, UM, IDCodiceIva, IDAnagraficaFornitore, PrezzoFornitore, PrezzoForIvato, Barcode, NoteArticolo, CSng(QtaMinima), Assemblato, "", "", Misure, CSng(PErcProvv), IDContoAcquisti, IDContoVendita, CampoLibero1, CampoLibero2, Ecocontributo, CSng(QtaDisponibile), CSng(Sconto1Articolo), CSng(Sconto2Articolo), CSng(Sconto3Articolo), Telaio, AliquotaIVA, CSng(Peso), PathFileImmagine, UMPeso, IDTaglia, CSng(Sconto1Forn), CSng(Sconto2Forn), CSng(Sconto3Forn), PrezzoFornitoreScontato, PrezzoFornitoreScontatoIvato, UltimoFornitore, NomeFileImmagine, TipoOperazione, strEffettuatoDaIDCassaLocale, modello, Marca, Tipo, Serie, intIDVeicolo)

                'AGGIORNO SUL WEB L'ARTICOLO INSERITO PER RESETTARE CAMPO lastSincr
                myServiceEvraLix._sql_comando("UPDATE ARTICOLI SET LastSincr = '' WHERE IDArticolo = '" & IDArticoloWeb & "'")
                'VERIFICO SE ARTICOLO INSERITO SUL NEGOZIO DI PARTENZA,IN CASO POSITIVO SETTO lo STATO DI INVIO SUL WEB DI QUELL'ARTICOLO DA 'false a 'true'
                If myServiceEvraLix._sqlScalar_int("SELECT COUNT (CodiceArticolo) FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(CodiceArticolo) & "'") > 0 Then
                    ' Reached when the remote table has any row with this code, not necessarily
                    ' the one just written, so an article already present remotely under the same
                    ' code counts as sent. Marking the local row True removes it from the next
                    ' run's select.
                    cl._sql_comando("UPDATE ARTICOLI SET StatoInvioSuWeb = 'True' WHERE IDArticolo = '" & IDArticolo & "'") 'segno l'articolo come inviato in true

                Else
                    ' The local row keeps StatoInvioSuWeb 'False', so the next run selects and
                    ' sends it again. Its code goes into arrDocNonSincronizzati.
                    bitSincrInvio_RicezioneDatiOK = False
                    arrDocNonSincronizzati.Add("Articolo non sincronizzato in Invio: " & CodiceArticolo & vbNewLine & "----------------------------------------------------------------------------------------------------")

                End If

            End If

            ' Counts every row read, sent or skipped, so the last report equals contaArtLocale
            ' when the table did not change between the count and the select. The value passed as
            ' the progress argument is this count, not a percentage.
            contaws = contaws + 1
            Thread_SincINvioDatiArticoli.ReportProgress(contaws)

        End While
        End Using


    End Sub

    ''' <summary>
    ''' Runs on the UI thread for each report. Maximum is set before Value, so a count above the
    ''' default Maximum is accepted. Example: with 40 pending articles, the tenth report shows the
    ''' bar at 10 of 40 and the label '10 / 40'.
    ''' </summary>
    Private Sub Thread_SincINvioDatiArticoli_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincINvioDatiArticoli.ProgressChanged

        PrgBar_INvioArticoli.Visible = True
        PrgBar_INvioArticoli.Maximum = contaArtLocale
        PrgBar_INvioArticoli.Value = e.ProgressPercentage
        lblINvioArticoli.Text = "Sincronizzazione Articoli (Invio Dati):" & e.ProgressPercentage & " / " & contaArtLocale

    End Sub

    ''' <summary>
    ''' Any exception from DoWork ends the chain here: the flag is cleared, the message is shown,
    ''' btnCompletato is made visible, and the price-list stages never start.
    ''' </summary>
    Private Sub Thread_SincINvioDatiArticoli_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincINvioDatiArticoli.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If
        lblTotRecordArtInv.Text = "N°Record:" & contaArtLocale

        lblINvioArtCompletata.Visible = True
        lblINvioArticoli.Text = "Sincronizzazione Articoli Dati Inviati Completata"
        ' With no pending articles no progress event ran, so Maximum was never set from
        ' contaArtLocale. Value 100 then fills the bar when Maximum is the control's default of
        ' 100.
        If contaArtLocale = 0 Then
            PrgBar_INvioArticoli.Value = 100
        End If
        ' Starting the receive stage only here keeps the order: articles sent first, then price
        ' lists received.
        Thread_SincRicezDatiListini.RunWorkerAsync()

    End Sub

#End Region

#Region "SINCRONIZZAZIONE LISTINI(OK - RICEZIONE DEI DATI )"
    ''' <summary>
    ''' Works in two passes over the remote rows written by other sites. First it deletes, for each
    ''' article code, the local rows already sent. Then it inserts each remote row, unless a local
    ''' row for the same article and list is still waiting to be sent.
    ''' </summary>
    Private Sub Thread_SincRicezDatiListini_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincRicezDatiListini.DoWork

        'SE GIà ESISTE UN ID ARTICOLO NEL NEGOZIO SE GIà presente lo cancello con le sue righe e lo risostituisco
        Dim StrSql_Verifica_GiàListino As String
        Dim tabRicezioneDatiListini As New DataSet
        ' GROUP BY yields each code once, so each article's local rows are deleted in one
        ' statement. EffettuatoDa <> this site leaves out rows this site sent itself.
        StrSql_Verifica_GiàListino = "SELECT  CodiceArticolo FROM TabListiniPrezzi WHERE EffettuatoDa <> '" & strEffettuatoDaIDCassaLocale & "' AND LEN(CodiceArticolo) <> '0' GROUP BY CodiceArticolo "
        tabRicezioneDatiListini = myServiceEvraLix._DataSetListini(StrSql_Verifica_GiàListino, "TabListiniPrezzi")

        Dim CodArticolo_Ricezione_Listini As String
        Dim IDArticoloLocale_Ricezione_Listini As Integer
        For i As Integer = 0 To tabRicezioneDatiListini.Tables(0).Rows.Count - 1

            CodArticolo_Ricezione_Listini = tabRicezioneDatiListini.Tables(0).Rows(i).Item("CodiceArticolo")
            ' The code is matched against the local ARTICOLI, and the ID found drives the delete
            ' below.
            IDArticoloLocale_Ricezione_Listini = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(CodArticolo_Ricezione_Listini) & "'")


            ' Price rows changed here and not sent yet stay: the send stage below takes them out.
            cl._sql_comando("DELETE FROM TabListiniPrezzi WHERE IDArticolo ='" & IDArticoloLocale_Ricezione_Listini & "' AND (StatoInvioSuWeb = 'True' OR StatoInvioSuWeb IS NULL)")


        Next
        'PER IL RESTO DEI LISTINI SI EFFETTUA SOLO INSERT

        Dim tabRicezioneDatilistini_Insert As New DataSet
        ' Reuses the variable for a second query with the same filter, now returning whole rows.
        ' Its row count becomes COntaListiniTAbWeb for the progress bar.
        StrSql_Verifica_GiàListino = "SELECT * FROM TabListiniPrezzi WHERE EffettuatoDa <> '" & strEffettuatoDaIDCassaLocale & "' AND LEN(CodiceArticolo) <> '0'"
        tabRicezioneDatilistini_Insert = myServiceEvraLix._DataSetListini(StrSql_Verifica_GiàListino, "TabListiniPrezzi")


        COntaListiniTAbWeb = tabRicezioneDatilistini_Insert.Tables(0).Rows.Count


        Dim ID As Integer
        Dim IDListino As Integer
        Dim IDArticolo As Integer
        Dim Prezzo As Decimal
        Dim percRicarico As Decimal
        Dim Sconto1 As Decimal
        Dim Sconto2 As Decimal
        Dim sconto3 As Decimal
        Dim AggAutomDaPrzBase As Boolean
        Dim PrezzoIvato As Decimal
        Dim IDCodiceIva As Integer
        Dim ImportoFisso As Decimal
        Dim IDPrzBase As Integer
        Dim Manuale As Boolean
        Dim PrzBaseSelezionato As Boolean
        Dim AliquotaIVa As Decimal
        Dim CodiceArticolo As String


        Dim contaListiniSINCRONIZZAZIONEINVIATI As Integer = 0
        For i As Integer = 0 To tabRicezioneDatilistini_Insert.Tables(0).Rows.Count - 1
            ' ID is the remote row's own key, kept so LastSincr can be stamped on that row after
            ' the local check.
            ID = tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("ID")
            IDListino = CInt(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("IDListino"))
            CodiceArticolo = CStr(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("CodiceArticolo"))
            Prezzo = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("Prezzo"))
            percRicarico = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("percRicarico"))
            Sconto1 = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("sconto1"))
            Sconto2 = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("sconto2"))
            sconto3 = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("sconto3"))
            AggAutomDaPrzBase = CBool(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("AggAutomDaPrzBase"))
            PrezzoIvato = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("PrezzoIvato"))
            IDCodiceIva = CInt(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("IDCodiceIva"))
            ImportoFisso = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("ImportoFisso"))
            IDPrzBase = CInt(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("IDPrzBase"))
            Manuale = CBool(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("Manuale"))
            PrzBaseSelezionato = CBool(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("PrzBaseSelezionato"))
            AliquotaIVa = CDec(tabRicezioneDatilistini_Insert.Tables(0).Rows(i).Item("AliquotaIva"))
            Dim TipoOperazione As Boolean = True
            IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(CodiceArticolo) & "'")
            ' A list this site changed and has not sent yet keeps its own price, not the one received.
            Using cnNonInviato As New SqlConnection(strConnServer)
                ' Example: if the local row for article X in list 2 has StatoInvioSuWeb 'False',
                ' the count is 1 and the received price is not inserted. The same pair with no
                ' pending row gets a new local row.
                Dim cmdNonInviato As New SqlCommand("SELECT COUNT(ID) FROM TabListiniPrezzi WHERE IDArticolo = @IDArticolo AND IDListino = @IDListino AND StatoInvioSuWeb = 'False'", cnNonInviato)
                cmdNonInviato.Parameters.AddWithValue("@IDArticolo", IDArticolo)
                cmdNonInviato.Parameters.AddWithValue("@IDListino", IDListino)
                cnNonInviato.Open()
                If CInt(cmdNonInviato.ExecuteScalar()) = 0 Then ModSQL_TabListiniPrezzi.SQL_INSERTInTabListiniPrezzi(IDListino, IDArticolo, Prezzo, percRicarico, Sconto1, Sconto2, sconto3, AggAutomDaPrzBase, PrezzoIvato, IDCodiceIva, ImportoFisso, IDPrzBase, Manuale, PrzBaseSelezionato, AliquotaIVa, TipoOperazione)
            End Using


            '#VERIFICO SE IL RECORD è STATO INSERITO SUL NEGOZIO DI ARRIVO #
            If cl._sqlScalar_int("SELECT COUNT (ID) FROM TabListiniPrezzi WHERE CodiceArticolo ='" & Apici(CodiceArticolo) & "' AND IDListino = '" & IDListino & "'") > 0 Then
                ' The check above matches by code and IDListino, so a pending local row left in
                ' place by the earlier test still counts as received. LEN(LastSincr) = 0 stamps
                ' only a row no site has stamped yet; a NULL LastSincr is never stamped, because
                ' LEN of NULL is NULL. The send stage sets LastSincr to '' on the rows it writes,
                ' which makes them stampable here.
                myServiceEvraLix._sql_comando("UPDATE TabListiniPrezzi SET LastSincr ='" & strEffettuatoDaIDCassaLocale & "' WHERE ID = '" & ID & "' AND LEN(LastSincr) = 0 ")
            Else
                ' The remote row keeps an empty LastSincr, so the completion handler does not
                ' delete it and it can be received again on a later run.
                bitSincrInvio_RicezioneDatiOK = False
                arrDocNonSincronizzati.Add("Listino non sincronizzato in Ricezione dati: Cod articolo: " & CodiceArticolo & " IDListino: " & IDListino & vbNewLine & "--------------------------------------------------")

            End If
            contaListiniSINCRONIZZAZIONEINVIATI = contaListiniSINCRONIZZAZIONEINVIATI + 1
            ' Reports the running count, which ProgressChanged sets against COntaListiniTAbWeb as
            ' Maximum.
            Thread_SincRicezDatiListini.ReportProgress(contaListiniSINCRONIZZAZIONEINVIATI)
        Next
    End Sub

    Private Sub Thread_SincRicezDatiListini_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincRicezDatiListini.ProgressChanged
        ' Unlike the other progress handlers, this one catches exceptions from the control updates
        ' and shows their message instead of letting them propagate.
        Try
            PrgBar_RicezioneListini.Visible = True
            PrgBar_RicezioneListini.Maximum = COntaListiniTAbWeb
            PrgBar_RicezioneListini.Value = e.ProgressPercentage
            lblRicezListini.Text = "Sincronizzazione Listini (Ricezione Dati):" & e.ProgressPercentage & " / " & COntaListiniTAbWeb
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Thread_SincRicezDatiListini_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincRicezDatiListini.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If
        lblTotRecordListiniRic.Text = "N°Record:" & COntaListiniTAbWeb
        lblRicezListiniCompletata.Visible = True


        'cancello i dati ricezionati se effettuati da altra cassa
        Dim sqlDelete = "DELETE FROM TabListiniPrezzi WHERE EffettuatoDa <> '" & strEffettuatoDaIDCassaLocale & "' AND LastSincr = '" & strEffettuatoDaIDCassaLocale & "'"
        ' Runs only after a receive stage with no errors. It removes from the remote table every
        ' row from another site that this site stamped in DoWork, so a received price row is taken
        ' by the one site whose stamp it carries, and rows stamped by other sites stay.
        myServiceEvraLix._sql_comando(sqlDelete)

        ' Same as the article stage: with no rows, no progress event set Maximum, and Value 100
        ' fills a bar left at the default Maximum.
        If COntaListiniTAbWeb = 0 Then
            PrgBar_RicezioneListini.Value = 100
        End If
        lblRicezListini.Text = "Sincronizzazione Listini Dati Ricevuti Completata"


        ' Local price lists are sent only after the received ones are in, so a list changed here
        ' and still pending is exactly what the receive stage left alone.
        Thread_SincINvioDatiListini.RunWorkerAsync()

    End Sub


#End Region

#Region "SINCRONIZZAZIONE LISTINI(OK - INVIO DATI)"

    ''' <summary>
    ''' Mirrors the article send: pending local price-list rows are sent one by one, checked on the
    ''' remote side, and marked as sent locally.
    ''' </summary>
    Private Sub Thread_SincINvioDatiListini_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincINvioDatiListini.DoWork

        Dim StrSqlListini As String
        StrSqlListini = "SELECT * FROM TabListiniPrezzi WHERE StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0'"
        ' Same filter as the select, so contaListiniLocale is the number of rows the loop reports.
        contaListiniLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabListiniPrezzi WHERE StatoInvioSuWeb = 'False' AND LEN(CodiceArticolo) <> '0'")
        Dim IDListino As Integer
        Dim IDArticolo As Integer
        Dim CodiceArticolo As String
        Dim Prezzo As Decimal
        Dim percRicarico As Decimal
        Dim Sconto1 As Decimal
        Dim Sconto2 As Decimal
        Dim sconto3 As Decimal
        Dim AggAutomDaPrzBase As Boolean
        Dim PrezzoIvato As Decimal
        Dim IDCodiceIva As Integer
        Dim ImportoFisso As Decimal
        Dim IDPrzBase As Integer
        Dim Manuale As Boolean
        Dim PrzBaseSelezionato As Boolean
        Dim AliquotaIVa As Decimal
        Dim StatoInvioSuWeb As String
        Dim TipoOperazione As String
        'PER AGGIORNAMENTO DEL RECORD SUL NEGOZIO DI PARTENZA
        Dim UltimoId As Integer

        Dim contaListiniSINCRONIZZAZIONEINVIATI As Integer = 0

        Using sqlConnlistini As SqlDataReader = cl._command_for_SqlDataReader(StrSqlListini).ExecuteReader(CommandBehavior.CloseConnection)
        While sqlConnlistini.Read = True
            IDListino = CInt(sqlConnlistini.Item("IDListino"))
            IDArticolo = CInt(sqlConnlistini.Item("IDArticolo"))

            If IsDBNull(sqlConnlistini.Item("CodiceArticolo")) = True Then
                CodiceArticolo = "NULL"
            Else
                CodiceArticolo = Trim(sqlConnlistini.Item("CodiceArticolo").ToString)
            End If
            Prezzo = CDec(sqlConnlistini.Item("Prezzo"))
            percRicarico = CDec(sqlConnlistini.Item("percRicarico"))
            Sconto1 = CDec(sqlConnlistini.Item("sconto1"))
            Sconto2 = CDec(sqlConnlistini.Item("sconto2"))
            sconto3 = CDec(sqlConnlistini.Item("sconto3"))
            AggAutomDaPrzBase = CBool(sqlConnlistini.Item("AggAutomDaPrzBase"))
            PrezzoIvato = CDec(sqlConnlistini.Item("PrezzoIvato"))
            IDCodiceIva = CInt(sqlConnlistini.Item("IDCodiceIva"))
            ImportoFisso = CDec(sqlConnlistini.Item("ImportoFisso"))
            IDPrzBase = CInt(sqlConnlistini.Item("IDPrzBase"))
            Manuale = CBool(sqlConnlistini.Item("Manuale"))
            PrzBaseSelezionato = CBool(sqlConnlistini.Item("PrzBaseSelezionato"))
            AliquotaIVa = CDec(sqlConnlistini.Item("AliquotaIva"))
            StatoInvioSuWeb = CStr(sqlConnlistini.Item("StatoInvioSuWeb"))
            TipoOperazione = CStr(sqlConnlistini.Item("TipoOperazione"))


            'CONTROLLO SE ESISTONO INSERIMENTO DA INVIARE VERSO IL WEB
            If Len2(CodiceArticolo) Then

                ' The remote row is tagged with this site's ID and carries the code, which is what
                ' another site's receive stage matches on.
                myServiceEvraLix.SQL_INSERTInTabListiniPrezzi(IDListino, IDArticolo, Prezzo, percRicarico, Sconto1, Sconto2, sconto3, AggAutomDaPrzBase, PrezzoIvato, IDCodiceIva, ImportoFisso, IDPrzBase, Manuale, PrzBaseSelezionato, AliquotaIVa, TipoOperazione, strEffettuatoDaIDCassaLocale, CodiceArticolo)
                '#####AGGIORNO IL RECORD INSERITO SUL NEGOZIO DI PARTENZA è STATO INSERITO PER MODIFICARE IL CAMPO LASTSINCR (VUOTO)######
                Dim strSql = "SELECT MAX(ID) AS UltimoID FROM TabListiniPrezzi WHERE EffettuatoDa = '" & strEffettuatoDaIDCassaLocale & "'"
                ' The highest ID tagged with this site is taken as the row just inserted, which
                ' holds only while no other insert from this site lands in between. Setting its
                ' LastSincr to '' lets another site's receive stage, which stamps only rows with
                ' LEN(LastSincr) = 0, pick it up.
                UltimoId = myServiceEvraLix._sqlScalar_int(strSql)
                myServiceEvraLix._sql_comando("UPDATE TabListiniPrezzi SET LastSincr = '' WHERE ID = '" & UltimoId & "'")


                ' The check uses this site's IDArticolo on the remote table together with
                ' IDListino. Any matching row counts, including one written on an earlier run.
                If myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDArticolo) FROM TabListiniPrezzi WHERE IDArticolo ='" & IDArticolo & "' AND IDListino = '" & IDListino & "'") > 0 Then
                    ' Marks every pending local row of that article and list, so two pending rows
                    ' for the same pair both become True after the first is sent.
                    cl._sql_comando("UPDATE TabListiniPrezzi SET StatoInvioSuWeb = 'True' WHERE IDArticolo = '" & IDArticolo & "' AND IDListino = '" & IDListino & "'")

                Else

                    ' Only the flag is cleared on this path. No entry goes into
                    ' arrDocNonSincronizzati, and the local row stays 'False' for the next run.
                    bitSincrInvio_RicezioneDatiOK = False

                End If
            End If


            ' Counts every row read, whether sent or skipped.
            contaListiniSINCRONIZZAZIONEINVIATI = contaListiniSINCRONIZZAZIONEINVIATI + 1
            Thread_SincINvioDatiListini.ReportProgress(contaListiniSINCRONIZZAZIONEINVIATI)
        End While
        End Using


    End Sub

    ''' <summary>
    ''' Sets Maximum before Value on each report, as the other stages do.
    ''' </summary>
    Private Sub Thread_SincINvioDatiListini_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles Thread_SincINvioDatiListini.ProgressChanged
        PrgBar_INvioListini.Visible = True
        PrgBar_INvioListini.Maximum = contaListiniLocale
        PrgBar_INvioListini.Value = e.ProgressPercentage
        lblINvioListini.Text = "Sincronizzazione Listini (Invio Dati):" & e.ProgressPercentage & " / " & contaListiniLocale

    End Sub

    ''' <summary>
    ''' On success the chain moves on to Thread_SincRicezDatiDocumenti; on error it stops, as in the
    ''' earlier stages.
    ''' </summary>
    Private Sub Thread_SincINvioDatiListini_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles Thread_SincINvioDatiListini.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If
        lblTotRecordListiniInv.Text = "N°Record:" & contaListiniLocale
        lblInvioListiniCompletata.Visible = True

        lblINvioListini.Text = "Sincronizzazione Listini Dati Inviati Completata"

        If contaListiniLocale = 0 Then
            PrgBar_INvioListini.Value = 100
        End If
        Thread_SincRicezDatiDocumenti.RunWorkerAsync()

    End Sub


#End Region

End Class
