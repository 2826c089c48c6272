Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class FrmCaricamentoDati
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the BackgroundWorker's thread and handles one unsent document per reader row. For
    ''' each row it reads the document fields, registers the document on the web side, and sends its
    ''' six child tables. It marks the local document as sent only if every child step succeeded. If
    ''' any child step fails, it deletes everything it wrote on the web under the new web ID. Every
    ''' row, whatever its outcome, advances the progress count.
    ''' </summary>
    Private Sub Thread_SincInvioDatiDocumenti_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincInvioDatiDocumenti.DoWork
        Try
            ' SQL Server converts the string 'False' to bit 0, so this selects every document
            ' whose flag is still 0. A document is picked up again on later runs until the flag is
            ' set at the end of a fully successful pass.
            Dim sql As String = "SELECT * FROM TabDocumenti WHERE StatoInvioSuWeb = 'False'"
            ' Counted before the reader is opened, with the identical WHERE clause, so the total
            ' matches the rows the loop is about to walk.
            contaDocTabLocale = cl._sqlScalar_int("SELECT COUNT(*) AS cnt FROM TabDocumenti WHERE StatoInvioSuWeb = 'False'", Nothing)
            Dim Contatore As Integer = 0
            Dim cmd As SqlClient.SqlCommand = cl._command_for_SqlDataReader(sql)
            ' CloseConnection makes closing rd also close its connection. The reader stays open
            ' while every web call and local update for the current row runs.
            Using rd As SqlClient.SqlDataReader = cmd.ExecuteReader(System.Data.CommandBehavior.CloseConnection)

            While rd.Read
                ' ToString turns a DBNull into an empty string, so these text fields are never
                ' Nothing. The vehicle and job-sheet fields further down are different: they
                ' become Nothing when NULL.
                Dim Lib1 As String = rd.Item("Libero1").ToString
                Dim Lib2 As String = rd.Item("Libero2").ToString
                Dim Lib3 As String = rd.Item("Libero3").ToString
                Dim StatoScheda As String = rd.Item("StatoSchedaIntervento").ToString
                Dim Lock As String = rd.Item("TipoOperazione").ToString
                ' These direct assignments rely on implicit conversion. A NULL in IDDocumento,
                ' Numerazione, TipoDocumento, IDAzienda, IDAnagrafica, TipoContatto or
                ' IDTipologiaNominativo raises InvalidCastException. The outer Catch then ends the
                ' whole run, not just this row.
                Dim IDDocumentoLocale As Integer = rd.Item("IDDocumento")
                Dim Numerazione As String = rd.Item("Numerazione")
                Dim TipoDocumento As Integer = rd.Item("TipoDocumento")
                Dim _IDAzienda As Integer = rd.Item("IDAzienda")
                Dim CodDocumento As String = rd.Item("CodDocumento").ToString
                Dim IDAnagrafica As Integer = rd.Item("IDAnagrafica")
                Dim TipoContatto As Integer = rd.Item("TipoContatto")
                Dim IDTipologiaNominativo As Integer = rd.Item("IDTipologiaNominativo")
                Dim RagSociale_Nominativo As String = rd.Item("RagSociale_Nominativo").ToString
                Dim _Indirizzo As String = rd.Item("Indirizzo").ToString
                Dim _Citta As String = rd.Item("Città").ToString
                Dim _Provincia As String = rd.Item("Provincia").ToString
                Dim _CAP As String = rd.Item("Cap").ToString
                Dim _Nazione As String = rd.Item("Nazione").ToString
                Dim _PIVA As String = rd.Item("Piva").ToString
                Dim _CFisc As String = rd.Item("CodiceFiscale").ToString
                Dim Denominazione_D2 As String = rd.Item("Denominazione_D2").ToString
                Dim Indirizzo_D2 As String = rd.Item("Indirizzo_D2").ToString
                Dim Citta_D2 As String = rd.Item("Città_D2").ToString
                Dim Provincia_D2 As String = rd.Item("Provincia_D2").ToString
                Dim Cap_D2 As String = rd.Item("Cap_D2").ToString
                Dim Nazione_D2 As String = rd.Item("Nazione_D2").ToString

                Dim _IDDestinazione As Integer
                ' OrElse short-circuits, so the "= 0" comparison never sees a DBNull, which would
                ' throw. NULL and 0 both give 0, and any other value is copied as is.
                If rd.Item("IDDestinazione") Is DBNull.Value OrElse rd.Item("IDDestinazione") = 0 Then
                    _IDDestinazione = 0
                Else
                    _IDDestinazione = rd.Item("IDDestinazione")
                End If

                Dim NumeroDocumento As Integer = rd.Item("NumeroDocumento")
                Dim NumeroSezionale As String
                ' A NULL section number stays Nothing rather than becoming an empty string. A
                ' non-null one is trimmed, so " A " is sent as "A".
                If rd.Item("NumSec") Is DBNull.Value Then
                    NumeroSezionale = Nothing
                Else
                    NumeroSezionale = Trim(rd.Item("NumSec"))
                End If

                Dim DocConPrzIvati As Boolean
                If rd.Item("DocConPrzIvati") Is DBNull.Value Then
                    DocConPrzIvati = False
                Else
                    DocConPrzIvati = rd.Item("DocConPrzIvati")
                End If
                Dim AnnoDocumento As Integer = rd.Item("AnnoDocumento")
                ' The label passed alongside the value names the column and the local ID, for
                ' example "DataDocumento - documento locale ID 42" for document 42.
                Dim DataDocumento As Date = DataObbligatoria(rd.Item("DataDocumento"), "DataDocumento - documento locale ID " & IDDocumentoLocale)
                Dim ModalitàPagamento As String = rd.Item("ModalitàPagamento").ToString
                Dim SpedizioneMezzo As String = rd.Item("SpedizioneMezzo").ToString
                Dim CausaleTrasporto As String = rd.Item("CausaleTrasporto").ToString
                Dim Porto As String = rd.Item("Porto").ToString
                SpedizioneMezzo = rd.Item("SpedizioneMezzo").ToString
                CausaleTrasporto = rd.Item("CausaleTrasporto").ToString
                Porto = rd.Item("Porto").ToString
                Dim Vettore As String = rd.Item("Vettore").ToString
                Dim ColliAspetto As String = rd.Item("ColliAspetto").ToString
                Dim ColliNum As String = rd.Item("ColliNum").ToString
                Dim Peso As String = rd.Item("Peso").ToString
                Dim Sconto As Decimal
                ' DBNull and any value for which Len2 returns 0 both become 0. Otherwise the
                ' column is converted to Decimal implicitly.
                If rd.Item("Sconto") Is DBNull.Value OrElse Len2(rd.Item("Sconto")) = 0 Then
                    Sconto = 0
                Else
                    Sconto = rd.Item("Sconto")
                End If
                ' The four totals have no NULL guard, so a NULL in any of them ends the run
                ' through the outer Catch.
                Dim TotaleIvato As Decimal = rd.Item("TotaleIvato")
                Dim TotaleImponibile As Decimal = rd.Item("TotaleImponibile")
                Dim TotaleIVA As Decimal = rd.Item("TotaleIVA")
                Dim NettoAPagare As Decimal = rd.Item("NettoAPagare")
                Dim NoteGeneriche As String = rd.Item("NoteGeneriche").ToString
                Dim NotePieDiPagina As String = rd.Item("NotePieDiPagina").ToString
                ' Kept as Date? so an absent transport date stays Nothing until DataPerServizioWeb
                ' converts it for the call below.
                Dim DataTraposto As Date? = ToNullableDate(rd.Item("DataTrasporto"))
                Dim OraTraposto As String = rd.Item("OraTrasporto").ToString
                Dim IDModPagamento As Integer
                If rd.Item("IDModPagamento") Is DBNull.Value OrElse rd.Item("IDModPagamento") = 0 Then
                    IDModPagamento = 0
                Else
                    IDModPagamento = rd.Item("IDModPagamento")
                End If
                Dim IDUtente As Integer
                If rd.Item("IDUtente") Is DBNull.Value OrElse rd.Item("IDUtente") = 0 Then
                    IDUtente = 0
                Else
                    IDUtente = rd.Item("IDUtente")
                End If

                Dim IDAgente As Integer
                If rd.Item("IDAgente") Is DBNull.Value OrElse rd.Item("IDAgente") = 0 Then
                    IDAgente = 0
                Else
                    IDAgente = rd.Item("IDAgente")
                End If

                Dim IDSpesa As Integer
                If rd.Item("IDSpesaDoc") Is DBNull.Value OrElse rd.Item("IDSpesaDoc") = 0 Then
                    IDSpesa = 0
                Else
                    IDSpesa = rd.Item("IDSpesaDoc")
                End If
                Dim DescrizioneSpesa As String
                DescrizioneSpesa = rd.Item("DescrizioneSpesa").ToString

                Dim PrezzoSpesa As Decimal
                ' The same NULL/Len2 guard as Sconto. An empty PrezzoSpesa, AliqIVASpesa,
                ' TotaleCosto or TotaleRicavo is sent as 0.
                If rd.Item("PrezzoSpesa") Is DBNull.Value OrElse Len2(rd.Item("PrezzoSpesa")) = 0 Then
                    PrezzoSpesa = 0
                Else
                    PrezzoSpesa = rd.Item("PrezzoSpesa")
                End If
                Dim AliqIVASpesa As Decimal
                If rd.Item("AliqIVASpesa") Is DBNull.Value OrElse Len2(rd.Item("AliqIVASpesa")) = 0 Then
                    AliqIVASpesa = 0
                Else
                    AliqIVASpesa = rd.Item("AliqIVASpesa")
                End If

                Dim TotaleCosto As Decimal
                If rd.Item("TotaleCosto") Is DBNull.Value OrElse Len2(rd.Item("TotaleCosto")) = 0 Then
                    TotaleCosto = 0
                Else
                    TotaleCosto = rd.Item("TotaleCosto")
                End If
                Dim TotaleRicavo As Decimal
                If rd.Item("TotaleRicavo") Is DBNull.Value OrElse Len2(rd.Item("TotaleRicavo")) = 0 Then
                    TotaleRicavo = 0
                Else
                    TotaleRicavo = rd.Item("TotaleRicavo")
                End If

                Dim perRitAcconto As Decimal
                If rd.Item("percRitAcconto") Is DBNull.Value OrElse Len2(rd.Item("percRitAcconto")) = 0 Then
                    perRitAcconto = 0
                Else
                    perRitAcconto = rd.Item("percRitAcconto")
                End If
                Dim percSuImponRitAcc As Decimal
                If rd.Item("percSuImponRitAcc") Is DBNull.Value OrElse Len2(rd.Item("percSuImponRitAcc")) = 0 Then
                    percSuImponRitAcc = 0
                Else
                    percSuImponRitAcc = rd.Item("percSuImponRitAcc")
                End If
                Dim RitAcconto As Decimal
                ' From here the guard compares with 0 instead of calling Len2. NULL and 0 both
                ' yield 0.
                If rd.Item("RitAcconto") Is DBNull.Value OrElse rd.Item("RitAcconto") = 0 Then
                    RitAcconto = 0
                Else
                    RitAcconto = rd.Item("RitAcconto")
                End If
                Dim Contante As Decimal
                If rd.Item("Contante") Is DBNull.Value OrElse rd.Item("Contante") = 0 Then
                    Contante = 0
                Else
                    Contante = rd.Item("Contante")
                End If
                Dim _Resto As Decimal
                If rd.Item("Resto") Is DBNull.Value OrElse rd.Item("Resto") = 0 Then
                    _Resto = 0
                Else
                    _Resto = rd.Item("Resto")
                End If
                Dim TotaleSaldato As Decimal
                If rd.Item("TotaleSaldato") Is DBNull.Value OrElse rd.Item("TotaleSaldato") = 0 Then
                    TotaleSaldato = 0
                Else
                    TotaleSaldato = rd.Item("TotaleSaldato")
                End If
                Dim TotaleSaldoResiduo As Decimal
                If rd.Item("TotaleSaldoResiduo") Is DBNull.Value OrElse rd.Item("TotaleSaldoResiduo") = 0 Then
                    TotaleSaldoResiduo = 0
                Else
                    TotaleSaldoResiduo = rd.Item("TotaleSaldoResiduo")
                End If
                Dim _Esportato As Boolean
                ' With no Else branch, a NULL leaves the Boolean at its default, False.
                If Not rd.Item("Esportato") Is DBNull.Value Then
                    _Esportato = rd.Item("Esportato")
                End If

                Dim Acconto As Decimal
                If rd.Item("Acconto") Is DBNull.Value OrElse rd.Item("Acconto") = 0 Then
                    Acconto = 0
                Else
                    Acconto = rd.Item("Acconto")
                End If
                Dim Pagato As Boolean
                If rd.Item("Pagato") Is DBNull.Value Then
                    Pagato = False
                Else
                    Pagato = rd.Item("Pagato")
                End If
                Dim DescrizioneDoc As String = rd.Item("DescrizioneDoc").ToString
                Dim StatoDocumento As String = rd.Item("StatoDocumento").ToString
                If rd.Item("Pagato") Is DBNull.Value Then
                    Pagato = False
                Else
                    Pagato = rd.Item("Pagato")
                End If
                Dim IDDocGenerato As Integer
                ' A NULL leaves the Integer at its default, 0.
                If Not rd.Item("IDDocGenerato") Is DBNull.Value Then
                    IDDocGenerato = rd.Item("IDDocGenerato")
                End If
                Dim IDTipoDocGenerato As Integer
                If Not rd.Item("IDTipoDocGenerato") Is DBNull.Value Then
                    IDTipoDocGenerato = rd.Item("IDTipoDocGenerato")
                End If

                Dim NumFattFornitore As String = rd.Item("NumFattFornitore").ToString
                Dim _DataFattFornitore As Date? = ToNullableDate(rd.Item("DataFattFornitore"))

                Dim _NumDDT As String = rd.Item("NumDDT").ToString
                Dim _DataDDT As Date? = ToNullableDate(rd.Item("DataDDT"))

                Dim RifOrdine As String = rd.Item("RifOrdine").ToString
                Dim OraDoc As String = rd.Item("Ora").ToString

                Dim IDCassa As String = rd.Item("IDCassa").ToString

                ' A NULL receipt flag is treated as False, meaning no receipt issued.
                Dim ScontrinoEmesso As Boolean
                If rd.Item("ScontrinoEmesso") Is DBNull.Value Then
                    ScontrinoEmesso = False
                Else
                    ScontrinoEmesso = rd.Item("ScontrinoEmesso")
                End If

                Dim Evaso As Boolean
                If Not rd.Item("Evaso") Is DBNull.Value Then
                    Evaso = rd.Item("Evaso")
                End If

                Dim IDcategoriaCliente As Integer
                ' NULL category, cost centre and bank IDs all become 0, matching the other
                ' foreign-key guards above.
                If rd.Item("IDcategoriaCliente") Is DBNull.Value Then
                    IDcategoriaCliente = 0
                Else
                    IDcategoriaCliente = rd.Item("IDcategoriaCliente")
                End If
                Dim _IvaSospesa As Boolean
                If rd.Item("IvaSospesa") Is DBNull.Value Then
                    _IvaSospesa = False
                Else
                    _IvaSospesa = rd.Item("IvaSospesa")
                End If
                Dim _IVAPerCassa As Boolean
                If rd.Item("IvaPerCassa") Is DBNull.Value Then
                    _IVAPerCassa = False
                Else
                    _IVAPerCassa = rd.Item("IvaPerCassa")
                End If

                Dim IDcentrodiCosto As Integer
                If rd.Item("IDCentroDiCosto") Is DBNull.Value Then
                    IDcentrodiCosto = 0
                Else
                    IDcentrodiCosto = rd.Item("IDCentroDiCosto")
                End If
                Dim IDBanca As Integer
                If rd.Item("IDBanca") Is DBNull.Value Then
                    IDBanca = 0
                Else
                    IDBanca = rd.Item("IDBanca")
                End If
                Dim DocEmesso As Boolean
                If Not rd.Item("DocEmesso") Is DBNull.Value Then
                    DocEmesso = rd.Item("DocEmesso")
                End If
                Dim IDVeicoloCliente As Integer
                If Not rd.Item("IDVeicoloCliente") Is DBNull.Value Then
                    IDVeicoloCliente = rd.Item("IDVeicoloCliente")
                Else
                    IDVeicoloCliente = 0
                End If
                Dim VeicoloMarca As String
                ' Vehicle fields keep NULL as Nothing instead of the empty string that ToString
                ' would give, so the web call receives Nothing for missing data.
                If Not rd.Item("Marca") Is DBNull.Value Then
                    VeicoloMarca = rd.Item("Marca")
                Else
                    VeicoloMarca = Nothing
                End If

                Dim VeicoloModello As String
                If Not rd.Item("ModelloAutomezzo") Is DBNull.Value Then
                    VeicoloModello = rd.Item("ModelloAutomezzo")
                Else
                    VeicoloModello = Nothing
                End If

                Dim VeicoloTarga As String
                If Not rd.Item("Targa") Is DBNull.Value Then
                    VeicoloTarga = rd.Item("Targa")
                Else
                    VeicoloTarga = Nothing
                End If
                Dim VeicoloKM As String
                If Not rd.Item("KmPercorsi") Is DBNull.Value Then
                    VeicoloKM = rd.Item("KmPercorsi")
                Else
                    VeicoloKM = Nothing
                End If

                Dim VeicoloTelaio As String
                If Not rd.Item("Telaio") Is DBNull.Value Then
                    VeicoloTelaio = rd.Item("Telaio")
                Else
                    VeicoloTelaio = Nothing
                End If

                ' DataConsegna and DataIngresso are held as String, so the column values reach the
                ' web call as text rather than Date.
                Dim DataConsegna As String
                If Not rd.Item("DataConsegna") Is DBNull.Value Then
                    DataConsegna = rd.Item("DataConsegna")
                Else
                    DataConsegna = Nothing
                End If

                Dim DataIngresso As String
                If Not rd.Item("DataIngresso") Is DBNull.Value Then
                    DataIngresso = rd.Item("DataIngresso")
                Else
                    DataIngresso = Nothing
                End If

                Dim OraConsegna As String
                If Not rd.Item("OraConsegna") Is DBNull.Value Then
                    OraConsegna = rd.Item("OraConsegna")
                Else
                    OraConsegna = Nothing
                End If

                Dim InterventoEseguito As String
                If Not rd.Item("InterventoEseguito") Is DBNull.Value Then
                    InterventoEseguito = rd.Item("InterventoEseguito")
                Else
                    InterventoEseguito = Nothing
                End If

                Dim StatoLavoro As String
                If Not rd.Item("StatoLavoro") Is DBNull.Value Then
                    StatoLavoro = rd.Item("StatoLavoro")
                Else
                    StatoLavoro = Nothing
                End If

                Dim ResponsabileTecnico As String
                If Not rd.Item("ResponsabileTecnico") Is DBNull.Value Then
                    ResponsabileTecnico = rd.Item("ResponsabileTecnico")
                Else
                    ResponsabileTecnico = Nothing
                End If

                Dim DifettoRiscontrato As String
                If Not rd.Item("DifettoRiscontrato") Is DBNull.Value Then
                    DifettoRiscontrato = rd.Item("DifettoRiscontrato")
                Else
                    DifettoRiscontrato = Nothing
                End If
                Dim PrezzoTotaleVenduto As Decimal
                ' Read from the TotaleVenduto column and sent to the web call as
                ' PrezzoTotaleVenduto. NULL becomes 0.
                If Not rd.Item("TotaleVenduto") Is DBNull.Value Then
                    PrezzoTotaleVenduto = rd.Item("TotaleVenduto")
                Else
                    PrezzoTotaleVenduto = 0
                End If

                ' Arguments are positional, so their order must match the web method's parameter
                ' list exactly. The returned integer is the document's web ID, and 0 is handled
                ' below as a failed registration. All four dates pass through DataPerServizioWeb.
                ' intIDUtenteConnesso is sent separately from IDUtente, which comes from the row
                ' itself.
                Dim IDDocumentoWeb As Integer = myServiceEvraLix.SQL_RegistraNuovoDoc(TipoDocumento, CodDocumento, IDAnagrafica, TipoContatto, IDTipologiaNominativo,
                                  RagSociale_Nominativo, _Indirizzo, _Citta,
                                  _Provincia, _CAP, _Nazione, _PIVA, _CFisc,
                                  Denominazione_D2, Indirizzo_D2, Citta_D2,
                                  Provincia_D2, Cap_D2, Nazione_D2,
                                  _IDDestinazione, NumeroDocumento, NumeroSezionale, Numerazione,
                                  AnnoDocumento, DataPerServizioWeb(DataDocumento), ModalitàPagamento, SpedizioneMezzo, CausaleTrasporto,
                              Porto, Vettore, ColliAspetto, ColliNum, Sconto, TotaleImponibile, TotaleIVA,
                              TotaleIvato, NettoAPagare,
                              Peso, NoteGeneriche, DataPerServizioWeb(DataTraposto), OraTraposto, IDModPagamento, IDUtente, IDAgente, DescrizioneSpesa,
                              AliqIVASpesa, PrezzoSpesa, NotePieDiPagina, TotaleCosto, TotaleRicavo, perRitAcconto, percSuImponRitAcc,
                              RitAcconto, Contante, _Resto, TotaleSaldato, TotaleSaldoResiduo, Acconto, Pagato,
                              NumFattFornitore, DataPerServizioWeb(_DataFattFornitore), _NumDDT, DataPerServizioWeb(_DataDDT), IDCassa, OraDoc,
                              ScontrinoEmesso, IDcategoriaCliente, _IvaSospesa, _IVAPerCassa, IDcentrodiCosto, RifOrdine, StatoLavoro, ResponsabileTecnico, DifettoRiscontrato, InterventoEseguito,
                                  DataConsegna, IDVeicoloCliente, VeicoloMarca, VeicoloModello, VeicoloTarga, VeicoloKM, VeicoloTelaio, IDBanca, OraConsegna, DataIngresso,
                                  intIDUtenteConnesso, Lock, PrezzoTotaleVenduto, DocConPrzIvati, StatoScheda, Lib1, Lib2, Lib3)

                ' Runs before IDDocumentoWeb is checked, so it is issued for every row, including
                ' one whose registration returned 0.
                myServiceEvraLix._sql_comando("UPDATE TabDocumenti SET LastSincr ='' WHERE IDDocumento = '" & IDDocumentoWeb & "'")
                Dim _log As New GestLogAttività
                ' The activity log entry is written for every document before its outcome is
                ' known, so failed attempts are logged too.
                _log.InsDOc("SincronizzazioneDati", DescrizioneDoc, TipoDocumento, IDCassa)
                ' Checks that the web side now holds at least one document with this Numerazione
                ' and TipoDocumento. Replace doubles single quotes so the literal stays intact:
                ' FT'7 is sent as 'FT''7'.
                Dim exist_doc As Integer = myServiceEvraLix._sqlScalar_int("SELECT COUNT (Numerazione) FROM TabDocumenti WHERE Numerazione ='" & Replace(Numerazione, "'", "''") & "' AND TipoDocumento = '" & TipoDocumento & "'")
                Dim _continua As Boolean = True
                ' Both a non-zero web ID and a matching web row are required. If either is
                ' missing, only the failure message is recorded and _continua stays True. The web
                ' cleanup below is then skipped, and the local flag remains 'False', so the
                ' document is retried on the next run.
                If IDDocumentoWeb <> 0 And exist_doc <> 0 Then
                    'cmq prima di aggiornare lo stato invio su web dei documenti li devo sincronizzare col web
                    'come devo fare? Salvo i documenti anche sul web
                    'Associo il codice del doc web al corrispettivo doc locale e insrisco tutte le movimentazione del doc web
                    If InsWeb_TabDocumenti_Dettaglio(IDDocumentoLocale, IDDocumentoWeb) = True Then

                        cl._sql_comando("UPDATE TabDocumenti_Dettaglio SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                    Else
                        bitSincrInvio_RicezioneDatiOK = False
                        _continua = False
                        arrDocNonSincronizzati.Add("Dettagli non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If

                    ' Same pattern for the article movements. Rows already flagged in an earlier
                    ' step stay flagged even if a later step fails.
                    If InsWeb_MovimentazioneArticoli(IDDocumentoLocale, IDDocumentoWeb) = True Then
                        cl._sql_comando("UPDATE MovimentazioneArticoli SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                    Else
                        bitSincrInvio_RicezioneDatiOK = False
                        _continua = False
                        arrDocNonSincronizzati.Add("Movimenti non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If
                    If InsWeb_TabPagamenti(IDDocumentoLocale, IDDocumentoWeb) = True Then
                        cl._sql_comando("UPDATE TabPagamenti SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                    Else
                        bitSincrInvio_RicezioneDatiOK = False
                        _continua = False
                        arrDocNonSincronizzati.Add("Pagamenti non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If
                    If InsWeb_TabPrimaNotaContabile(IDDocumentoLocale, IDDocumentoWeb) = True Then
                        cl._sql_comando("UPDATE TabPrimaNotaContabile SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                    Else
                        bitSincrInvio_RicezioneDatiOK = False
                        _continua = False
                        arrDocNonSincronizzati.Add("Dati in Prima Nota Contabile non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If
                    ' For the transport sheet only the failure case is handled. No local
                    ' StatoInvioSuWeb update is issued when it succeeds.
                    If InsWeb_Tab_SkTrasporto(IDDocumentoLocale, IDDocumentoWeb) = False Then
                        _continua = False
                        bitSincrInvio_RicezioneDatiOK = False
                        arrDocNonSincronizzati.Add("Dati in Sk Trasporto non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If
                    If InsWeb_TabRegFatturaPagamenti_Dettaglio(IDDocumentoLocale, IDDocumentoWeb) = True Then
                        cl._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                    Else
                        _continua = False
                        bitSincrInvio_RicezioneDatiOK = False
                        arrDocNonSincronizzati.Add("Dati in TabRegFatturaPagamenti_Dettaglio non sincronizzati in Invio del documento: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                    End If
                    ' The parent document is flagged only when all six steps succeeded. For
                    ' example, if Dettaglio succeeds and Pagamenti fails, Dettaglio's local rows
                    ' are already True, the parent stays 'False', and the web copy is deleted
                    ' below.
                    If _continua = True Then
                        cl._sql_comando("UPDATE TabDocumenti SET StatoInvioSuWeb = 'True' WHERE IDDocumento = '" & IDDocumentoLocale & "'")
                        'aggiorno lo stato invio del doc.
                    End If

                Else
                    ' This branch leaves _continua True, so no delete is sent for IDDocumentoWeb.
                    bitSincrInvio_RicezioneDatiOK = False
                    arrDocNonSincronizzati.Add("Doc. non sincronizzato: " & DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                End If

                ' Reached only after a child-step failure. It removes the web parent row and the
                ' rows of all six child tables keyed on the web ID, so the next run can register
                ' the document again. The results of these deletes are not checked.
                If _continua = False Then
                    '1. elimino tutti i file probblematici al web
                    Dim sqlStr As String = "DELETE FROM TabDocumenti WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr)
                    Dim sqlStr2 As String = "DELETE FROM TabDocumenti_Dettaglio WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr2)
                    Dim sqlStr3 As String = "DELETE FROM MovimentazioneArticoli WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr3)
                    Dim sqlStr4 As String = "DELETE FROM TabPagamenti  WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr4)
                    Dim sqlStr5 As String = "DELETE FROM TabPrimaNotaContabile WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr5)
                    Dim sqlMakeStr10 As String = "DELETE FROM Tab_SkTrasporto WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlMakeStr10)
                    Dim sqlStr11 As String = "DELETE FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento ='" & IDDocumentoWeb & "'"
                    myServiceEvraLix._sql_comando(sqlStr11)
                End If

                ' Counts every processed row, whether it succeeded or not. The value passed is the
                ' running count, not a percentage: with contaDocTabLocale = 40, the tenth document
                ' reports 10, which is 25%.
                Contatore += 1
                Thread_SincInvioDatiDocumenti.ReportProgress(Contatore)
            End While
            End Using
        Catch ex As Exception
            ' Any exception stops the remaining rows. Documents and child tables flagged earlier
            ' in the run stay flagged.
            bitSincrInvio_RicezioneDatiOK = False
            ' The original exception is kept as InnerException. An exception thrown from DoWork is
            ' delivered to RunWorkerCompleted through e.Error rather than crashing the worker
            ' thread.
            Throw New InvalidOperationException("Errore durante l'invio dei documenti. " & ex.Message, ex)
        End Try
    End Sub

End Class
