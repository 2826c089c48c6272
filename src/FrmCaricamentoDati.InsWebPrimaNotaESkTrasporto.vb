' This partial form copies the child rows of a local document (prima nota entries, transport
' sheets, invoice payment details) to the remote service `myServiceEvraLix`, and checks each copy
' by comparing row counts on both sides. It also runs part of a chain of BackgroundWorker stages.
' When the document-sending worker completes, it starts the receiving of non-fiscal stock
' movements; when that finishes, it starts the sending of non-fiscal movements. The stages share
' form-level state: the counters `contaDocTabLocale` and `contaMovNonFiscTabWeb`, which drive the
' progress bars; the `bitSincrInvio_RicezioneDatiOK` flag and the `arrDocNonSincronizzati` list,
' which gather failures; and `strEffettuatoDaIDCassaLocale`, which tags every record this register
' writes or claims.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Streams each local prima nota row of the local document and registers it on the web under
    ''' the web document id. It returns True only when the web row count for that id equals the
    ''' local row count. Example: 3 local rows and 3 web rows give True. If the web document already
    ''' held 2 rows before this call, the web count becomes 5 and the result is False, because the
    ''' count covers every row with that IDDocumento.
    ''' </summary>
    Function InsWeb_TabPrimaNotaContabile(intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean

        Dim cmd As SqlCommand

        Dim Query_TabDoc_LocRicerca = "SELECT * FROM TabPrimaNotaContabile WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"
        cmd = cl._command_for_SqlDataReader(Query_TabDoc_LocRicerca)


        ' CloseConnection makes disposing the reader also close the connection behind the command,
        ' so the `Using` block releases both. The connection stays open while each service call
        ' runs inside the loop.
        Using dtrListino As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While dtrListino.Read

            Dim strTipoOperazione = dtrListino.Item("TipoOperazione").ToString
            ' The second argument names the column and the local document id, so anything that
            ' helper reports can be traced to this row.
            Dim DataRegistrazione = DataObbligatoria(dtrListino.Item("Data"), "Data - prima nota del documento locale ID " & intIDDocumentoTabLocale)
            Dim RifOperazione = dtrListino.Item("Operazione").ToString
            Dim categoria = dtrListino.Item("Tipologia").ToString
            ' CDec, CInt and CBool throw InvalidCastException on DBNull. Every column read this
            ' way must therefore be non-null, or the loop aborts midway, and rows already sent to
            ' the web stay there.
            Dim ImportoDoc = CDec(dtrListino.Item("ImportoDoc"))
            Dim DescrizionePagamento = dtrListino.Item("DescrizionePagamento").ToString
            Dim IDUtente = CInt(dtrListino.Item("IDUtente"))
            If dtrListino.Item("NumeroRegistro") Is DBNull.Value Then

            Else
                Dim NumeroRegistro = CInt(dtrListino.Item("NumeroRegistro"))
            End If


            Dim IDBanca As Integer
            Dim NomeBanca As String
            ' A null bank is sent as id 0 rather than failing the CInt conversion.
            If dtrListino.Item("IDBanca") Is DBNull.Value Then
                IDBanca = 0

            Else
                IDBanca = dtrListino.Item("IDBanca")
            End If

            ' DBNull.ToString would give an empty string, so a missing bank name is set to Nothing
            ' explicitly to keep "no value" distinct from "empty name".
            If dtrListino.Item("NomeBanca") Is DBNull.Value Then
                NomeBanca = Nothing
            Else
                NomeBanca = dtrListino.Item("NomeBanca").ToString
            End If
            Dim Anno = CInt(dtrListino.Item("Anno"))
            Dim AccreditoIn = dtrListino.Item("AccreditoIn").ToString
            Dim IDPagamento = CInt(dtrListino.Item("IDPagamento"))
            Dim TipoDocumento = CInt(dtrListino.Item("TipoDocumento"))
            Dim IDAnagrafica = CInt(dtrListino.Item("IDAnagrafica"))
            Dim TipoContatto = CInt(dtrListino.Item("TipoContatto"))
            Dim RagSociale_Nominativo = dtrListino.Item("RagSociale_Nominativo").ToString
            Dim IDTipoConto = CInt(dtrListino.Item("IDTipoConto"))
            Dim IDAzienda = CInt(dtrListino.Item("IDAzienda"))
            If dtrListino.Item("Esportato") Is DBNull.Value Then

            Else
                Dim Esportato = CBool(dtrListino.Item("Esportato"))

            End If
            Dim TipoPagamento = dtrListino.Item("TipoPagamento").ToString
            Dim Note = dtrListino.Item("Note").ToString
            Dim IDCodiceIva = CInt(dtrListino.Item("IDCodiceIva"))
            Dim ImportoIva = CDec(dtrListino.Item("ImportoIva"))
            Dim ImportoImponibile = CDec(dtrListino.Item("ImportoImponibile"))
            Dim entrate = CDec(dtrListino.Item("Entrate"))
            Dim uscite = CDec(dtrListino.Item("Uscite"))
            Dim TipoMovimento = dtrListino.Item("TipoMovimento").ToString



            ' The arguments are positional and must follow the service method's parameter order
            ' exactly. The web document id is passed instead of the local one, and
            ' `strEffettuatoDaIDCassaLocale` records which register produced the row.
            myServiceEvraLix._RegistraPrimaNOtaContabile(DataRegistrazione, RifOperazione, entrate, uscite, ImportoDoc, DescrizionePagamento, IDUtente, IDBanca, NomeBanca, Anno, intIDDocumentoTabWeb, AccreditoIn, IDPagamento, IDAnagrafica, TipoDocumento, TipoContatto, RagSociale_Nominativo, IDTipoConto, categoria, TipoPagamento, Note, IDCodiceIva, ImportoIva, ImportoImponibile, strTipoOperazione, strEffettuatoDaIDCassaLocale)


        End While
        End Using


        ' The web side is counted by the web document id and the local side by the local id. The
        ' two ids differ, but they identify the same document.
        Dim contaRigheDocumentoWeb = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDPrimaNotaContabile) FROM TabPrimaNotaContabile WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
        Dim contaRIgheDoucmeBtoTabLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabPrimaNotaContabile WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'", Nothing)

        If contaRigheDocumentoWeb = contaRIgheDoucmeBtoTabLocale Then
            InsWeb_TabPrimaNotaContabile = True
        Else
            InsWeb_TabPrimaNotaContabile = False

        End If
        ' Runs whatever the count result is, and blanks LastSincr on every web prima nota row of
        ' this document, including rows that existed before this call.
        myServiceEvraLix._sql_comando("UPDATE TabPrimaNotaContabile SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

        Return InsWeb_TabPrimaNotaContabile
    End Function


    ''' <summary>
    ''' Follows the same read, send, count and clear pattern as the prima nota copy, but for
    ''' transport sheet rows. Its True result has the same meaning: the web count for the web id
    ''' equals the local count for the local id.
    ''' </summary>
    Function InsWeb_Tab_SkTrasporto(intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean

        Dim cmd As SqlCommand

        Dim Query_TabDoc_LocRicerca = "SELECT * FROM Tab_SkTrasporto WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"
        cmd = cl._command_for_SqlDataReader(Query_TabDoc_LocRicerca)


        Using dtrListino As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While dtrListino.Read

            Dim strTipoOperazione = dtrListino.Item("TipoOperazione").ToString
            ' StampaSk must be non-null because CBool throws on DBNull. The text columns below use
            ' ToString instead, which turns null into an empty string.
            Dim StampaSk = CBool(dtrListino.Item("StampaSk"))
            Dim RagSocVettore = dtrListino.Item("RagSocVettore").ToString
            Dim IndirizzoVettore = dtrListino.Item("IndirizzoVettore").ToString
            Dim ComuneVettore = dtrListino.Item("ComuneVettore").ToString
            Dim CapVettore = dtrListino.Item("CapVettore").ToString
            Dim PrVettore = dtrListino.Item("PrVettore").ToString
            Dim TelVettore = dtrListino.Item("TelVettore").ToString
            Dim PivaVettore = dtrListino.Item("PivaVettore").ToString
            Dim RagSocCommittente = dtrListino.Item("RagSocCommittente").ToString
            Dim IndirizzoCommittente = dtrListino.Item("IndirizzoCommittente").ToString
            Dim ComuneCommittente = dtrListino.Item("ComuneCommittente").ToString
            Dim CapCommittente = dtrListino.Item("CapCommittente").ToString
            Dim PrCommittente = dtrListino.Item("PrCommittente").ToString
            Dim PivaCommittente = dtrListino.Item("PivaCommittente").ToString
            Dim TelCommittente = dtrListino.Item("TelCommittente").ToString
            Dim RagSocCaricatore = dtrListino.Item("RagSocCaricatore").ToString
            Dim IndirizzoCaricatore = dtrListino.Item("IndirizzoCaricatore").ToString
            Dim ComuneCaricatore = dtrListino.Item("ComuneCaricatore").ToString
            Dim CapCaricatore = dtrListino.Item("CapCaricatore").ToString
            Dim PrCaricatore = dtrListino.Item("PrCaricatore").ToString
            Dim PivaCaricatore = dtrListino.Item("PivaCaricatore").ToString
            Dim TelCaricatore = dtrListino.Item("TelCaricatore").ToString
            Dim RagSocProprietario = dtrListino.Item("RagSocProprietario").ToString
            Dim IndirizzoProprietario = dtrListino.Item("IndirizzoProprietario").ToString
            Dim ComuneProprietario = dtrListino.Item("ComuneProprietario").ToString
            Dim CapProprietario = dtrListino.Item("CapProprietario").ToString
            Dim PrProprietario = dtrListino.Item("PrProprietario").ToString
            Dim PivaProprietario = dtrListino.Item("PivaProprietario").ToString
            Dim TelProprietario = dtrListino.Item("TelProprietario").ToString
            Dim NominativoCompilatore = dtrListino.Item("NominativoCompilatore").ToString
            Dim IndirizzoLuogocarico = dtrListino.Item("IndirizzoLuogocarico").ToString
            Dim ComuneLuogoCarico = dtrListino.Item("ComuneLuogoCarico").ToString
            Dim CapLuogoCarico = dtrListino.Item("CapLuogoCarico").ToString
            Dim PrLuogocarico = dtrListino.Item("PrLuogocarico").ToString
            Dim IndirizzoLuogoScarico = dtrListino.Item("IndirizzoLuogoScarico").ToString
            Dim ComuneLuogoScarico = dtrListino.Item("ComuneLuogoScarico").ToString
            Dim CapLuogoScarico = dtrListino.Item("CapLuogoScarico").ToString
            Dim PrLuogoScarico = dtrListino.Item("PrLuogoScarico").ToString
            ' Description is not read from the row; every transport sheet is sent with an empty
            ' description.
            Dim Descrizione = ""



            ' The arguments are matched by position, not by name, so the order of the Vettore,
            ' Committente, Caricatore, Proprietario and loading/unloading place fields must follow
            ' the service method's signature.
            myServiceEvraLix.Ins_SkTrasporti_FormDOcumenti(intIDDocumentoTabWeb, StampaSk, RagSocVettore, IndirizzoVettore, ComuneVettore, CapVettore, PrVettore, PivaVettore, TelVettore, RagSocCommittente, IndirizzoCommittente, ComuneCommittente, CapCommittente, PrCommittente, PivaCommittente, TelCommittente, RagSocCaricatore, IndirizzoCaricatore, ComuneCaricatore, CapCaricatore, PrCaricatore, PivaCaricatore, TelCaricatore, RagSocProprietario, IndirizzoProprietario, ComuneProprietario, CapProprietario, PrProprietario, PivaProprietario, TelProprietario, NominativoCompilatore, IndirizzoLuogocarico, ComuneLuogoCarico, CapLuogoCarico, PrLuogocarico, IndirizzoLuogoScarico, ComuneLuogoScarico, CapLuogoScarico, PrLuogoScarico, Descrizione, strTipoOperazione, strEffettuatoDaIDCassaLocale)


        End While
        End Using


        Dim contaRigheDocumentoWeb = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDSkTrasporto) FROM Tab_SkTrasporto WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
        Dim contaRIgheDoucmeBtoTabLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM Tab_SkTrasporto WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'", Nothing)

        If contaRigheDocumentoWeb = contaRIgheDoucmeBtoTabLocale Then
            InsWeb_Tab_SkTrasporto = True
        Else
            InsWeb_Tab_SkTrasporto = False

        End If
        ' Blanks LastSincr for all web transport sheets of this document, after the count has been
        ' taken, so the returned result is unaffected by it.
        myServiceEvraLix._sql_comando("UPDATE Tab_SkTrasporto SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

        Return InsWeb_Tab_SkTrasporto
    End Function

    ''' <summary>
    ''' Copies the invoice payment detail rows of the local document to the web through the service
    ''' insert. It returns True when the web row count equals the local row count, with the same
    ''' pre-existing-rows caveat as the other copies.
    ''' </summary>
    Function InsWeb_TabRegFatturaPagamenti_Dettaglio(intIDDocumentoTabLocale As Integer, intIDDocumentoTabWeb As Integer) As Boolean

        Dim cmd As SqlCommand

        Dim Query_TabDoc_LocRicerca = "SELECT * FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'"

        cmd = cl._command_for_SqlDataReader(Query_TabDoc_LocRicerca)

        Using dtrListino As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        While dtrListino.Read


            Dim Importo = CDec(dtrListino.Item("Importo"))
            Dim IDCodiceIva = CInt(dtrListino.Item("IDCodiceIva"))
            Dim AliquotaIva = CDec(dtrListino.Item("AliquotaIva"))
            ' CStr also throws on DBNull, so Descrizione must be non-null, unlike the ToString
            ' reads elsewhere.
            Dim Descrizione = CStr(dtrListino.Item("Descrizione"))
            Dim TotaleImponibile = CDec(dtrListino.Item("TotaleImponibile"))
            Dim TotaleImposta = CDec(dtrListino.Item("TotaleImposta"))
            Dim IDTipoCOnto = CInt(dtrListino.Item("IDTipoCOnto"))
            Dim CalcRitAcconto = CBool(dtrListino.Item("CalcRitAcconto"))
            Dim IDDocIncluso = CInt(dtrListino.Item("IDDocIncluso"))
            Dim IDTipoDocIncluso = CInt(dtrListino.Item("IDTipoDocIncluso"))
            Dim IDCentroDicosto As Integer = 0
            ' A missing cost centre is sent as 0; any other value goes through CInt.
            If dtrListino.Item("IDCentroDicosto") Is DBNull.Value Then

            Else
                IDCentroDicosto = CInt(dtrListino.Item("IDCentroDicosto"))
            End If
            Dim TipoOperazione = dtrListino.Item("TipoOperazione").ToString
            myServiceEvraLix.SQl_InsertInTabRegFatturaPagamenti_Dettaglio(intIDDocumentoTabWeb, Importo, IDCodiceIva, AliquotaIva, Descrizione, TotaleImponibile, TotaleImposta, IDTipoCOnto, CalcRitAcconto, IDDocIncluso, IDTipoDocIncluso, IDCentroDicosto, TipoOperazione, strEffettuatoDaIDCassaLocale)

        End While
        End Using


        Dim contaRigheDocumentoWeb = myServiceEvraLix._sqlScalar_int("SELECT COUNT (IDRiga) FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento ='" & intIDDocumentoTabWeb & "'")
        Dim contaRIgheDoucmeBtoTabLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = '" & intIDDocumentoTabLocale & "'", Nothing)

        If contaRigheDocumentoWeb = contaRIgheDoucmeBtoTabLocale Then
            InsWeb_TabRegFatturaPagamenti_Dettaglio = True
        Else
            InsWeb_TabRegFatturaPagamenti_Dettaglio = False

        End If
        ' Clears LastSincr on the web detail rows of this document once the comparison is done.
        myServiceEvraLix._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET LastSincr ='' WHERE IDDocumento = '" & intIDDocumentoTabWeb & "'")

        Return InsWeb_TabRegFatturaPagamenti_Dettaglio
    End Function

    ''' <summary>
    ''' ProgressPercentage carries the number of documents processed, not a percentage, so the bar's
    ''' Maximum is set to the total each time. Example: with 40 local documents, a report of 10
    ''' shows "10 / 40". The reported count must stay within 0..`contaDocTabLocale`, or setting
    ''' Value throws.
    ''' </summary>
    Private Sub Thread_SincInvioDatiDocumenti_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles Thread_SincInvioDatiDocumenti.ProgressChanged
        PrgBar_InvioDocumenti.Visible = True
        PrgBar_InvioDocumenti.Maximum = contaDocTabLocale
        PrgBar_InvioDocumenti.Value = e.ProgressPercentage
        lblInvioDoc.Text = "Sincronizzazione Documenti (Invio Dati):" & e.ProgressPercentage & " / " & contaDocTabLocale
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the sending worker ends. On error, it flags the run as failed,
    ''' shows the completion button and stops the chain, so receiving never starts.
    ''' </summary>
    Private Sub Thread_SincInvioDatiDocumenti_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles Thread_SincInvioDatiDocumenti.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            lblInvioDoc.Text = "Sincronizzazione Documenti: errore in invio"
            lblInvioDocumentiCompletata.Visible = False
            btnCompletato.Visible = True
            MessageBox.Show(e.Error.Message, "Sincronizzazione documenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        lblTotRecordInvDocumenti.Text = "N°Record:" & contaDocTabLocale
        lblInvioDocumentiCompletata.Visible = True
        lblInvioDoc.Text = "Sincronizzazione Documenti Inviati Completata"
        ' With zero documents no progress event has fired and Maximum keeps its earlier value.
        ' Setting 100 fills the bar only if that Maximum is at least 100, since a larger Value
        ' throws.
        If contaDocTabLocale = 0 Then
            PrgBar_InvioDocumenti.Value = 100
        End If
        ' Starts the next stage. RunWorkerAsync throws InvalidOperationException if that worker is
        ' already busy.
        Thread_SincRicezMovNonFiscali.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It fetches every web movement not created by this register. For
    ''' each one not already present locally, it inserts a local copy linked back through the web
    ''' IDMovArticoli. It then claims the web row by stamping LastSincr with this register's id.
    ''' Rows that cannot be confirmed locally mark the run as failed and are listed for the user.
    ''' </summary>
    Private Sub Thread_SincRicezMovNonFiscali_DoWork(sender As Object, e As DoWorkEventArgs) Handles Thread_SincRicezMovNonFiscali.DoWork
        Dim IDMovArticoli As Integer
        Dim dsMovimenti As New DataSet
        Dim Query_MovTabWeb = "SELECT * FROM MovimentazioneArticoli WHERE EffettuatoDa <> '" & Apici(strEffettuatoDaIDCassaLocale) & "'"
        dsMovimenti = myServiceEvraLix._DataSet(Query_MovTabWeb, "MovimentazioneArticoli")
        ' Set before the first ReportProgress call, because the ProgressChanged handler uses it as
        ' the bar's Maximum.
        contaMovNonFiscTabWeb = dsMovimenti.Tables(0).Rows.Count

        Dim contaMovimenti As Integer = 0
        For i As Integer = 0 To dsMovimenti.Tables(0).Rows.Count - 1
            IDMovArticoli = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDMovArticoli"))
            Dim IDAzienda = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDAzienda"))
            Dim DataOperazione = CDate(dsMovimenti.Tables(0).Rows(i).Item("DataOperazione"))
            Dim IDcategorie = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDcategorie"))
            Dim categoria = CStr(dsMovimenti.Tables(0).Rows(i).Item("categoria"))
            Dim IDArticolo = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDArticolo"))
            Dim CodiceArticolo = CStr(dsMovimenti.Tables(0).Rows(i).Item("CodiceArticolo"))
            Dim Descrizione = dsMovimenti.Tables(0).Rows(i).Item("Descrizione").ToString
            Dim IDAnagrafica = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDAnagrafica"))
            Dim TipoContatto = CInt(dsMovimenti.Tables(0).Rows(i).Item("TipoContatto"))
            Dim RagSociale_DescNominativo = dsMovimenti.Tables(0).Rows(i).Item("RagSociale_DescNominativo").ToString
            Dim Caricato = CDec(dsMovimenti.Tables(0).Rows(i).Item("Caricato"))
            Dim Scaricato = CDec(dsMovimenti.Tables(0).Rows(i).Item("Scaricato"))
            Dim UMPeso = dsMovimenti.Tables(0).Rows(i).Item("UMPeso").ToString
            ' Peso may be null, so it is converted only when present.
            If dsMovimenti.Tables(0).Rows(i).Item("Peso") IsNot DBNull.Value Then
                Dim Peso = CDec(dsMovimenti.Tables(0).Rows(i).Item("Peso"))
            End If
            Dim QtaInArrivo = CDec(dsMovimenti.Tables(0).Rows(i).Item("QtaInArrivo"))
            Dim PrezzoUnitario = CDec(dsMovimenti.Tables(0).Rows(i).Item("PrezzoUnitario"))
            Dim PrzUnitarioIvato = CDec(dsMovimenti.Tables(0).Rows(i).Item("PrzUnitarioIvato"))
            Dim ImportoTotale = CDec(dsMovimenti.Tables(0).Rows(i).Item("ImportoTotale"))
            Dim ImportoTotIvato = CDec(dsMovimenti.Tables(0).Rows(i).Item("ImportoTotIvato"))
            Dim EcoContributo = CDec(dsMovimenti.Tables(0).Rows(i).Item("EcoContributo"))
            Dim Sconto1 = CDec(dsMovimenti.Tables(0).Rows(i).Item("Sconto1"))
            Dim Sconto2 = CDec(dsMovimenti.Tables(0).Rows(i).Item("Sconto2"))
            Dim Sconto3 = CDec(dsMovimenti.Tables(0).Rows(i).Item("Sconto3"))
            Dim PrzAcqScontato = CDec(dsMovimenti.Tables(0).Rows(i).Item("PrzAcqScontato"))
            Dim PrzAcqScontatoIvato = CDec(dsMovimenti.Tables(0).Rows(i).Item("PrzAcqScontatoIvato"))
            Dim IDRegistro = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDRegistro"))
            Dim Causale = dsMovimenti.Tables(0).Rows(i).Item("Causale").ToString
            Dim AnnoDocumento = CInt(dsMovimenti.Tables(0).Rows(i).Item("AnnoDocumento"))
            Dim percRicarico = CDec(dsMovimenti.Tables(0).Rows(i).Item("percRicarico"))
            Dim IDListino = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDListino"))
            Dim IDTipoDoc = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDTipoDoc"))
            Dim IDDettDoc = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDDettDoc"))
            Dim IDMagazzino = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDMagazzino"))
            Dim Magazzino = dsMovimenti.Tables(0).Rows(i).Item("Magazzino").ToString
            Dim IDArtAssemblato = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDArtAssemblato"))
            Dim IDUtente = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDUtente"))
            Dim IDAliqIva = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDAliqIva"))
            Dim AliqIva = CDec(dsMovimenti.Tables(0).Rows(i).Item("AliqIva"))
            Dim IDTipoConto = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDTipoConto"))
            Dim TipologiaConto = dsMovimenti.Tables(0).Rows(i).Item("TipologiaConto").ToString
            Dim TipoMovimento = dsMovimenti.Tables(0).Rows(i).Item("TipoMovimento").ToString
            Dim SerialeLotto = dsMovimenti.Tables(0).Rows(i).Item("SerialeLotto").ToString
            ' Null dates become Nothing, which is then passed through ToNullableDate when
            ' inserting; a non-null value is passed on as its string form.
            Dim Scadenza As String
            If dsMovimenti.Tables(0).Rows(i).Item("Scadenza") Is DBNull.Value Then
                Scadenza = Nothing
            Else
                Scadenza = CStr(dsMovimenti.Tables(0).Rows(i).Item("Scadenza"))
            End If
            Dim IDTipologiaArticolo = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDTipologiaArticolo"))
            Dim DataFattFornitore As String
            If dsMovimenti.Tables(0).Rows(i).Item("DataFattFornitore") Is DBNull.Value Then
                DataFattFornitore = Nothing
            Else
                DataFattFornitore = CStr(dsMovimenti.Tables(0).Rows(i).Item("DataFattFornitore"))
            End If
            Dim NumFattFornitore = dsMovimenti.Tables(0).Rows(i).Item("NumFattFornitore").ToString
            Dim CodProduzione = dsMovimenti.Tables(0).Rows(i).Item("CodProduzione").ToString
            Dim IDTaglia = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDTaglia"))
            Dim Taglia = dsMovimenti.Tables(0).Rows(i).Item("Taglia").ToString
            Dim IDColore = CInt(dsMovimenti.Tables(0).Rows(i).Item("IDColore"))
            Dim Colore = dsMovimenti.Tables(0).Rows(i).Item("Colore").ToString
            Dim SerialeLottoPadre = dsMovimenti.Tables(0).Rows(i).Item("SerialeLottoPadre").ToString
            Dim IdFornitoreRiferimento = CInt(dsMovimenti.Tables(0).Rows(i).Item("IdFornitoreRiferimento"))
            Dim NomeFornitoreRiferimento = dsMovimenti.Tables(0).Rows(i).Item("NomeFornitoreRiferimento").ToString
            Dim DataProduzioneLotto As String
            If dsMovimenti.Tables(0).Rows(i).Item("DataProduzioneLotto") Is DBNull.Value Then
                DataProduzioneLotto = Nothing
            Else
                DataProduzioneLotto = dsMovimenti.Tables(0).Rows(i).Item("DataProduzioneLotto").ToString
            End If
            Dim Reso = CBool(dsMovimenti.Tables(0).Rows(i).Item("Reso"))
            Dim Note = dsMovimenti.Tables(0).Rows(i).Item("Note").ToString
            ' Always True here, so the local insert can tell this movement comes from
            ' synchronisation.
            Dim bitDaSincronizzazione As Boolean = True
            ' Received movements are inserted with document id 0, so they are not tied to any
            ' local document.
            Dim IDDocumento As Integer = 0
            ' Web and local article ids differ, so the local id is looked up by article code and
            ' replaces the one read from the web row.
            IDArticolo = cl._sqlScalar_int("SELECT IDArticolo FROM ARTICOLI WHERE CodiceArticolo ='" & Apici(CodiceArticolo) & "'", Nothing)
            ' The web Reso value is overridden; every received movement is inserted as not a
            ' return.
            Reso = False
            ' Inserts only when no local row already points to this web movement. Rerunning the
            ' stage therefore does not duplicate movements received earlier.
            If cl._sqlScalar_int("select count (IDMovArticoli) from MovimentazioneArticoli where IDMovArtTabWeb = '" & IDMovArticoli & "'", Nothing) = 0 Then
            SQL_InserisciMovimentiInMagazzino(DataOperazione, IDcategorie, categoria, IDArticolo, CodiceArticolo, Descrizione, IDAnagrafica, RagSociale_DescNominativo, Caricato, Scaricato, PrezzoUnitario, Causale, AnnoDocumento, percRicarico, IDListino, IDDocumento, IDTipoDoc, IDDettDoc, IDMagazzino, IDUtente, IDAliqIva, AliqIva, IDTipoConto, TipoMovimento, SerialeLotto, ToNullableDate(Scadenza), IDTipologiaArticolo, Sconto1, Sconto2, Sconto3, EcoContributo, ToNullableDate(DataFattFornitore), NumFattFornitore, QtaInArrivo, Magazzino, TipoContatto, TipologiaConto, IDArtAssemblato, IDTaglia, IDColore, Taglia, Colore, IdFornitoreRiferimento, NomeFornitoreRiferimento, ToNullableDate(DataProduzioneLotto), Reso, Note, PrzAcqScontato, PrzAcqScontatoIvato, bitDaSincronizzazione, IDMovArticoli)
            End If

            ' Re-counts after the insert. The web row is stamped only when a local copy is
            ' confirmed, which also covers copies from earlier runs.
            If cl._sqlScalar_int("select count (IDMovArticoli) from MovimentazioneArticoli where IDMovArtTabWeb = '" & IDMovArticoli & "'", Nothing) > 0 Then
                ' `LEN(LastSincr) = 0` makes the stamp first-come: a web movement already claimed
                ' by another register keeps that register's id. Only rows stamped with this
                ' register's id are deleted later.
                myServiceEvraLix._sql_comando("UPDATE MovimentazioneArticoli SET LastSincr ='" & Apici(strEffettuatoDaIDCassaLocale) & "' WHERE IDMovArticoli = '" & IDMovArticoli & "' AND LEN(LastSincr) = 0 ")
            Else
                ' A missing local copy marks the whole synchronisation as failed and records the
                ' movement's causale for the user.
                bitSincrInvio_RicezioneDatiOK = False
                arrDocNonSincronizzati.Add("Movimenti non fiscali non sincronizzati in Ricezione del documento: " & Causale & vbCrLf & "----------------------------------------------------------------------------------------------------")
            End If
            contaMovimenti = contaMovimenti + 1
            ' Reports the running count, not a percentage. Example: the 5th movement out of 20
            ' shows "5 / 20".
            Thread_SincRicezMovNonFiscali.ReportProgress(contaMovimenti)
        Next
    End Sub

    ''' <summary>
    ''' Same display pattern as the document-sending progress, using the web movement total as
    ''' Maximum.
    ''' </summary>
    Private Sub Thread_SincRicezMovNonFiscali_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles Thread_SincRicezMovNonFiscali.ProgressChanged
        PrgBar_RicMovimNonFIscali.Visible = True
        PrgBar_RicMovimNonFIscali.Maximum = contaMovNonFiscTabWeb
        PrgBar_RicMovimNonFIscali.Value = e.ProgressPercentage
        lblRicezMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali (Ricezione Dati):" & e.ProgressPercentage & " / " & contaMovNonFiscTabWeb
    End Sub

    ''' <summary>
    ''' On error, the deletion below is skipped, so web movements stamped so far remain on the web,
    ''' and the chain stops here.
    ''' </summary>
    Private Sub Thread_SincRicezMovNonFiscali_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles Thread_SincRicezMovNonFiscali.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            bitSincrInvio_RicezioneDatiOK = False
            MessageBox.Show(e.Error.Message)
            btnCompletato.Visible = True
            Exit Sub
        End If
        lblTotRecordRicMovimNonFiscali.Text = "N°Record:" & contaMovNonFiscTabWeb
        ' Runs only after the whole receive loop has succeeded. It removes from the web the
        ' movements created elsewhere that this register claimed. Example: a movement made by
        ' register B and stamped with this register's id is deleted, while one first stamped by
        ' register C is kept.
        Dim Query_Elimina = "DELETE FROM MovimentazioneArticoli WHERE EffettuatoDa <> '" & Apici(strEffettuatoDaIDCassaLocale) & "' AND LastSincr = '" & Apici(strEffettuatoDaIDCassaLocale) & "'"
        myServiceEvraLix._sql_comando(Query_Elimina)
        lblRicezMovimNonFiscaliCompletata.Visible = True
        lblRicezMovimNonFiscali.Text = "Sincronizzazione Movim. non fiscali (Ricezione Dati) Completata"
        ' With no movements received, no progress event fired; the bar is set to 100, which fills
        ' it only if its Maximum is at least 100.
        If contaMovNonFiscTabWeb = 0 Then
            PrgBar_RicMovimNonFIscali.Value = 100
        End If
        ' Starts the non-fiscal movement sending stage, the next link in the worker chain.
        Thread_SincInvioMovNonFiscali.RunWorkerAsync()
    End Sub

End Class
