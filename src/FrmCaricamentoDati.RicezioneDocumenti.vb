Imports System.Math
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Partial Public Class FrmCaricamentoDati
    Inherits Form

#Region "Procedure - Ricezione Dati Servizio Web"

    ''' <summary>
    ''' Runs as the DoWork handler of the Thread_SincRicezDatiDocumenti BackgroundWorker, so all of
    ''' it runs off the UI thread. It reads every qualifying header row in one query. It copies each
    ''' column into a value_ variable, each with its own null rule, and checks whether the document
    ''' already exists locally. It then branches on OpDaEseguire. Every child section that succeeds
    ''' has its remote rows stamped in LastSincr. Every failure clears bitSincrInvio_RicezioneDatiOK
    ''' and appends a message to arrDocNonSincronizzati, both of which are kept outside this method.
    ''' </summary>
    Private Sub Thread_SincRicezDatiDocumenti_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles Thread_SincRicezDatiDocumenti.DoWork
        ' Any exception from a service call, a conversion or a helper leaves the loop at once.
        ' Documents handled in earlier iterations keep the local writes and LastSincr stamps
        ' already made. The rows after the failing one are not processed in this run.
        Try

            'ricevo documenti

            Dim CodFiscaleLocale As String = ""
            Dim CodFiscaleWeb As String = ""
            Dim CodFiscaleBusinessWeb As String = ""


            Dim Progetto As String
            Dim bitUlteriMod As Boolean

            Dim DS As New DataSet
            Dim strSQL As String
            ' Holds the remote key of the current document. The service's child tables are stamped
            ' by this value. Local rows are addressed by IDTabDocLocale, and the child writers are
            ' given both keys.
            Dim value_IDDocumento As Integer

            Dim value_NumeroDocumento As Integer
            Dim value_IDAzienda As Integer
            Dim value_Numerazione As String = ""
            Dim value_TipoDocumento As Integer
            Dim value_CodDocumento As String = ""
            Dim value_IDAnagrafica As Integer
            Dim value_TipoContatto As Integer
            Dim value_IDTipologiaNominativo As Integer
            Dim value_RagSociale_Nominativo As String = ""
            Dim value_Indirizzo As String = ""
            Dim value_Città As String = ""
            Dim value_Provincia As String = ""
            Dim value_Cap As String = ""
            Dim value_Nazione As String = ""
            Dim value_Piva As String = ""
            Dim value_CodiceFiscale As String = ""
            Dim value_Denominazione_D2 As String = ""
            Dim value_Indirizzo_D2 As String = ""
            Dim value_Città_D2 As String = ""
            Dim value_Provincia_D2 As String = ""
            Dim value_Cap_D2 As String = ""
            Dim value_Nazione_D2 As String = ""
            Dim value_IDDestinazione As Integer
            Dim value_NumDoc As Integer
            Dim value_NumSec As String
            Dim value_AnnoDocumento As Integer
            ' Kept non-nullable because the document date is filled only through DataObbligatoria.
            ' Unlike the optional dates declared below, it can never reach the helpers as Nothing.
            Dim value_DataDocumento As DateTime
            Dim value_ModalitaPagamento As String = ""
            Dim value_SpeditoA As String = ""
            Dim value_Trasporto_a_mezzo As String = ""
            Dim value_Causale_del_Trasporto As String = ""
            Dim value_Porto As String = ""
            Dim value_Vettore As String = ""
            Dim value_Colli_aspetto As String = ""
            Dim value_Colli_num As String = ""
            Dim value_Peso As String = ""
            Dim value_Sconto As Decimal
            Dim value_TotaleIvato As Decimal
            Dim value_TotaleImponibile As Decimal
            Dim value_TotaleIVA As Decimal
            Dim value_NettoAPagare As Decimal
            Dim value_NoteGeneriche As String = ""
            Dim value_NotePieDiPagina As String = ""
            ' Declared as Nullable(Of DateTime), so a missing transport date reaches
            ' SQL_RegistraNuovoDoc and SQL_ModificaDoc as Nothing rather than as DateTime's
            ' default value.
            Dim value_DataTrasporto As Nullable(Of DateTime)
            Dim value_OraTrasporto As String
            Dim value_IDModPagamento As Integer
            Dim value_IDUtente As Integer
            Dim value_IDAgente As Integer
            Dim value_IDSpesaDoc As Integer
            Dim value_DescrizioneSpesa As String
            Dim value_AliqIVASpesa As Decimal
            Dim value_PrezzoSpesa As Decimal
            Dim value_PercMargineSpesa As Decimal
            Dim value_TotaleCosto As Decimal
            Dim value_TotaleRicavo As Decimal
            Dim value_percRitAcconto As Decimal
            Dim value_percSuImponRitAcc As Decimal
            Dim value_RitAcconto As Decimal
            Dim value_Contante As Decimal
            Dim value_Resto As Decimal
            Dim value_TotaleSaldato As Decimal
            Dim value_TotaleSaldoResiduo As Decimal
            Dim value_Esportato As Boolean
            Dim value_Acconto As Decimal
            Dim value_Pagato As Boolean
            Dim value_DescrizioneDoc As String
            Dim value_StatoDocumento As String
            Dim value_DocumentoPagato As Boolean
            Dim value_IDDocGenerato As Integer
            Dim value_IDTipoDocGenerato As Integer
            Dim value_NumFattFornitore As String
            Dim value_DataFattFornitore As Nullable(Of DateTime)
            Dim value_NumDDT As String
            Dim value_DataDDT As Nullable(Of DateTime)
            Dim value_RifOrdine As String
            Dim value_Ora As String
            Dim value_IDCassa As String
            Dim value_ScontrinoEmesso As Boolean
            ' Its HasValue state decides, after the payments step, whether
            ' SQL_AggiornaDataSaldoTotNeiDoc is called or the local DataSaldoDoc column is set to
            ' NULL.
            Dim value_DataSaldoDoc As Nullable(Of DateTime)
            Dim value_Evaso As Boolean
            Dim value_IDcategoriaCliente As Integer
            Dim value_IvaSospesa As Boolean
            Dim value_IvaPerCassa As Boolean
            Dim value_IDDestinaz As Integer
            Dim value_IDSedeAziendale As Integer
            Dim value_IDCentroDiCosto As Integer
            Dim value_NumDocCentroDiCosto As String
            Dim value_DataDocCentroDiCosto As String
            Dim value_CodMecOff15 As String
            Dim value_IdOff15 As Integer?

            Dim value_IDVeicoloCliente As Integer
            Dim value_Marca As String
            Dim value_ModelloAutomezzo As String
            Dim value_Targa As String
            Dim value_KmPercorsi As String
            Dim value_Telaio As String

            Dim value_StatoSchedaIntervento As String
            Dim value_StatoLavoro As String
            Dim value_ResponsabileTecnico As String
            Dim value_DifettoRiscontrato As String
            Dim value_InterventoEseguito As String

            Dim value_DataConsegna As String
            Dim value_DataIngresso As String
            Dim value_OraConsegna As String
            Dim value_TotaleVenduto As Decimal

            Dim value_IDBanca As Integer
            Dim value_DocEmesso As Boolean


            Dim bitRigeDocumentoConMagazzinoRicezioneDati As Boolean = True
            Dim RiferimentoIDDocumentoLocale As Integer
            ' Holds the trimmed operation code of the current row. Only "INS" and "MOD" lead to
            ' any local write; every other value falls through the Select Case without touching
            ' local data.
            Dim OpDaEseguire As String

            ' Local key of the current document. On the insert paths it is looked up after
            ' SQL_RegistraNuovoDoc has written the header. On the update path it is looked up
            ' before SQL_ModificaDoc, which is addressed by it.
            Dim IDTabDocLocale As Integer


            ' Selects every TabDocumenti row whose EffettuatoDa differs from
            ' strEffettuatoDaIDCassaLocale. Single quotes in the local ID are doubled before
            ' concatenation so the SQL literal stays closed: a value AB'1 becomes 'AB''1'. The
            ' query has no LastSincr condition, so documents already received are returned again
            ' on later runs, and the existence check at the header stage decides what is written.
            strSQL = "SELECT * FROM TabDocumenti WHERE EffettuatoDa <> '" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "'"
            ' The query text and the table name "TabDocumenti" go to myServiceEvraLix._DataSet.
            ' The rest of the method reads only Tables(0) of the returned set.
            DS = myServiceEvraLix._DataSet(strSQL, "TabDocumenti")

            ' The row total is stored in contaDocTabWeb before any progress is reported. With 40
            ' rows it holds 40, while countr later runs from 1 to 40.
            contaDocTabWeb = DS.Tables(0).Rows.Count

            ' Counts every row that reaches the end of the loop body, whether it was written,
            ' skipped, left alone or failed, because it is incremented after all branches.
            Dim countr As Integer = 0

            ' Walks the rows by index. When the service returns no rows the body never runs, no
            ' progress is reported and the method ends without touching local data.
            For e2 As Integer = 0 To DS.Tables(0).Rows.Count - 1

                ' Declared inside the loop, so each row starts fresh. Both branches of the
                ' following If assign it before it is passed to the register or modify call.
                Dim DocConPrezziIvati As Boolean

                ' ToString turns DBNull into an empty string, so Trim always receives text. The
                ' three trimmed Libero values travel unchanged as CFlocale, CFWeb and
                ' CFBusinessWeb into SQL_RegistraNuovoDoc and SQL_ModificaDoc.
                Dim CFlocale As String = Trim(DS.Tables(0).Rows(e2).Item("Libero1").ToString)

                Dim CFWeb As String = Trim(DS.Tables(0).Rows(e2).Item("Libero2").ToString)

                Dim CFBusinessWeb As String = Trim(DS.Tables(0).Rows(e2).Item("Libero3").ToString)

                ' DBNull gives False. Any other value goes through CBool, so a stored 1 gives True
                ' and 0 gives False.
                If DS.Tables(0).Rows(e2).Item("DocConPrzIvati") Is DBNull.Value Then
                    DocConPrezziIvati = False
                Else
                    DocConPrezziIvati = CBool(DS.Tables(0).Rows(e2).Item("DocConPrzIvati"))
                End If

                ' These key columns are converted with CInt and have no null guard. A DBNull in
                ' IDDocumento, TipoDocumento, IDAzienda, IDAnagrafica, TipoContatto or
                ' IDTipologiaNominativo raises an InvalidCastException, which the Catch turns into
                ' the wrapped error and which ends the whole run.
                value_IDDocumento = CInt(DS.Tables(0).Rows(e2).Item("IDDocumento"))
                value_Numerazione = (DS.Tables(0).Rows(e2).Item("Numerazione"))
                value_TipoDocumento = CInt(DS.Tables(0).Rows(e2).Item("TipoDocumento"))
                value_IDAzienda = CInt(DS.Tables(0).Rows(e2).Item("IDAzienda"))

                ' Text columns read through ToString become an empty string when the column holds
                ' DBNull, so the helpers receive "" rather than Nothing for these fields.
                value_CodDocumento = DS.Tables(0).Rows(e2).Item("CodDocumento").ToString
                value_IDAnagrafica = CInt(DS.Tables(0).Rows(e2).Item("IDAnagrafica"))
                value_TipoContatto = CInt(DS.Tables(0).Rows(e2).Item("TipoContatto"))

                value_IDTipologiaNominativo = CInt(DS.Tables(0).Rows(e2).Item("IDTipologiaNominativo"))

                value_RagSociale_Nominativo = DS.Tables(0).Rows(e2).Item("RagSociale_Nominativo").ToString


                value_Indirizzo = DS.Tables(0).Rows(e2).Item("Indirizzo").ToString
                value_Città = DS.Tables(0).Rows(e2).Item("Città").ToString
                value_Provincia = DS.Tables(0).Rows(e2).Item("Provincia").ToString
                value_Cap = DS.Tables(0).Rows(e2).Item("Cap").ToString
                value_Nazione = DS.Tables(0).Rows(e2).Item("Nazione").ToString

                value_Piva = DS.Tables(0).Rows(e2).Item("Piva").ToString
                value_CodiceFiscale = DS.Tables(0).Rows(e2).Item("CodiceFiscale").ToString

                value_Denominazione_D2 = DS.Tables(0).Rows(e2).Item("Denominazione_D2").ToString
                value_Indirizzo_D2 = DS.Tables(0).Rows(e2).Item("Indirizzo_D2").ToString
                value_Città_D2 = DS.Tables(0).Rows(e2).Item("Città_D2").ToString
                value_Provincia_D2 = DS.Tables(0).Rows(e2).Item("Provincia_D2").ToString
                value_Cap_D2 = DS.Tables(0).Rows(e2).Item("Cap_D2").ToString
                value_Nazione_D2 = DS.Tables(0).Rows(e2).Item("Nazione_D2").ToString

                ' OrElse stops at the DBNull test, so the comparison with 0 runs only on a real
                ' value. DBNull gives 0, a stored 0 gives 0, and a stored 5 gives 5 through CInt.
                If DS.Tables(0).Rows(e2).Item("IDDestinazione") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("IDDestinazione") = 0 Then
                    value_IDDestinazione = 0
                Else
                    value_IDDestinazione = CInt(DS.Tables(0).Rows(e2).Item("IDDestinazione"))
                End If

                ' The document number is one of seven values passed to
                ' SQL_VerEsistenzaNumDocInLocale. It is also copied into the local header as
                ' value_NumDoc.
                value_NumDoc = CInt(DS.Tables(0).Rows(e2).Item("NumeroDocumento"))

                ' Unlike the ToString fields, a null NumSec stays Nothing, and a present one is
                ' trimmed, so "A " is passed as "A".
                If DS.Tables(0).Rows(e2).Item("NumSec") Is DBNull.Value Then
                    value_NumSec = Nothing
                Else
                    value_NumSec = Trim(DS.Tables(0).Rows(e2).Item("NumSec"))
                End If

                ' The year takes part both in the existence check and in every
                ' SQL_RecuperaIDDocLocale lookup, so it has to match the local row for the two to
                ' find the same document.
                value_AnnoDocumento = CInt(DS.Tables(0).Rows(e2).Item("AnnoDocumento"))
                ' DataObbligatoria is given the raw value and a label that names the column and
                ' the remote key. For remote document 57 the label reads "DataDocumento -
                ' documento web ID 57", which ties any problem with the date to its row.
                value_DataDocumento = DataObbligatoria(DS.Tables(0).Rows(e2).Item("DataDocumento"), "DataDocumento - documento web ID " & value_IDDocumento)
                ' The accented column ModalitàPagamento is read into value_ModalitaPagamento,
                ' which is passed as the payment-method text next to the document date.
                value_ModalitaPagamento = DS.Tables(0).Rows(e2).Item("ModalitàPagamento").ToString
                ' value_SpeditoA and value_Trasporto_a_mezzo both come from SpedizioneMezzo. Only
                ' value_Trasporto_a_mezzo is passed to the register and modify calls.
                value_SpeditoA = DS.Tables(0).Rows(e2).Item("SpedizioneMezzo").ToString
                value_Trasporto_a_mezzo = DS.Tables(0).Rows(e2).Item("SpedizioneMezzo").ToString
                value_Causale_del_Trasporto = DS.Tables(0).Rows(e2).Item("CausaleTrasporto").ToString
                value_Porto = DS.Tables(0).Rows(e2).Item("Porto").ToString

                value_Trasporto_a_mezzo = DS.Tables(0).Rows(e2).Item("SpedizioneMezzo").ToString
                value_Causale_del_Trasporto = DS.Tables(0).Rows(e2).Item("CausaleTrasporto").ToString
                value_Porto = DS.Tables(0).Rows(e2).Item("Porto").ToString

                value_Vettore = DS.Tables(0).Rows(e2).Item("Vettore").ToString
                value_Colli_aspetto = DS.Tables(0).Rows(e2).Item("ColliAspetto").ToString
                value_Colli_num = DS.Tables(0).Rows(e2).Item("ColliNum").ToString
                value_Peso = DS.Tables(0).Rows(e2).Item("Peso").ToString

                ' A value is treated as zero when it is DBNull or when Len2 of it is 0. OrElse
                ' keeps Len2 from running on DBNull. The same two-part rule is used for
                ' PrezzoSpesa, AliqIVASpesa, TotaleCosto, TotaleRicavo and both withholding
                ' percentages.
                If DS.Tables(0).Rows(e2).Item("Sconto") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("Sconto")) = 0 Then
                    value_Sconto = 0
                Else
                    value_Sconto = CDec(DS.Tables(0).Rows(e2).Item("Sconto"))
                End If

                ' The four header totals are converted with CDec and have no null guard. A DBNull
                ' in any of them raises an exception that ends the run through the Catch.
                value_TotaleIvato = CDec(DS.Tables(0).Rows(e2).Item("TotaleIvato"))
                value_TotaleImponibile = CDec(DS.Tables(0).Rows(e2).Item("TotaleImponibile"))
                value_TotaleIVA = CDec(DS.Tables(0).Rows(e2).Item("TotaleIVA"))
                value_NettoAPagare = CDec(DS.Tables(0).Rows(e2).Item("NettoAPagare"))
                value_NoteGeneriche = DS.Tables(0).Rows(e2).Item("NoteGeneriche").ToString
                value_NotePieDiPagina = DS.Tables(0).Rows(e2).Item("NotePieDiPagina").ToString
                ' The optional dates DataTrasporto, DataFattFornitore, DataDDT and DataSaldoDoc go
                ' through ToNullableDate into Nullable(Of DateTime) variables, so an absent date
                ' can be carried as Nothing.
                value_DataTrasporto = ToNullableDate(DS.Tables(0).Rows(e2).Item("DataTrasporto"))
                value_OraTrasporto = DS.Tables(0).Rows(e2).Item("OraTrasporto").ToString

                ' DBNull and a stored 0 both give 0, and OrElse keeps the comparison off DBNull. A
                ' stored 12 gives 12.
                If DS.Tables(0).Rows(e2).Item("IDModPagamento") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("IDModPagamento") = 0 Then
                    value_IDModPagamento = 0
                Else
                    value_IDModPagamento = CInt(DS.Tables(0).Rows(e2).Item("IDModPagamento"))
                End If

                ' The remote user ID is read here, but the register and modify calls pass
                ' intIDUtenteConnesso in the user position, not this value.
                If DS.Tables(0).Rows(e2).Item("IDUtente") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("IDUtente") = 0 Then
                    value_IDUtente = 0
                Else
                    value_IDUtente = CInt(DS.Tables(0).Rows(e2).Item("IDUtente"))
                End If

                ' The agent ID follows the same rule as IDModPagamento: DBNull or 0 gives 0, and
                ' anything else goes through CInt.
                If DS.Tables(0).Rows(e2).Item("IDAgente") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("IDAgente") = 0 Then
                    value_IDAgente = 0
                Else
                    value_IDAgente = CInt(DS.Tables(0).Rows(e2).Item("IDAgente"))
                End If

                'riepilogo spese documento
                If DS.Tables(0).Rows(e2).Item("IDSpesaDoc") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("IDSpesaDoc") = 0 Then
                    ' A missing or zero expense ID becomes 0. It is passed as the second-to-last
                    ' argument of the register and modify calls.
                    value_IDSpesaDoc = 0
                Else
                    value_IDSpesaDoc = CInt(DS.Tables(0).Rows(e2).Item("IDSpesaDoc"))
                End If

                value_DescrizioneSpesa = DS.Tables(0).Rows(e2).Item("DescrizioneSpesa").ToString

                ' The expense price, VAT rate, cost and revenue totals and both withholding
                ' percentages follow the Sconto rule. Each becomes 0 when it is DBNull or when
                ' Len2 returns 0.
                If DS.Tables(0).Rows(e2).Item("PrezzoSpesa") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("PrezzoSpesa")) = 0 Then
                    value_PrezzoSpesa = 0
                Else
                    value_PrezzoSpesa = CDec(DS.Tables(0).Rows(e2).Item("PrezzoSpesa"))
                End If

                If DS.Tables(0).Rows(e2).Item("AliqIVASpesa") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("AliqIVASpesa")) = 0 Then
                    value_AliqIVASpesa = 0
                Else
                    value_AliqIVASpesa = CDec(DS.Tables(0).Rows(e2).Item("AliqIVASpesa"))
                End If

                If DS.Tables(0).Rows(e2).Item("TotaleCosto") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("TotaleCosto")) = 0 Then
                    value_TotaleCosto = 0
                Else
                    value_TotaleCosto = CDec(DS.Tables(0).Rows(e2).Item("TotaleCosto"))
                End If

                If DS.Tables(0).Rows(e2).Item("TotaleRicavo") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("TotaleRicavo")) = 0 Then
                    value_TotaleRicavo = 0
                Else
                    value_TotaleRicavo = CDec(DS.Tables(0).Rows(e2).Item("TotaleRicavo"))
                End If

                ' This percentage and percSuImponRitAcc, which follows, are passed next to the
                ' withholding amount RitAcconto. That amount is read with the equals-zero test
                ' below, not with Len2.
                If DS.Tables(0).Rows(e2).Item("percRitAcconto") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("percRitAcconto")) = 0 Then
                    value_percRitAcconto = 0
                Else
                    value_percRitAcconto = CDec(DS.Tables(0).Rows(e2).Item("percRitAcconto"))
                End If

                If DS.Tables(0).Rows(e2).Item("percSuImponRitAcc") Is DBNull.Value OrElse Len2(DS.Tables(0).Rows(e2).Item("percSuImponRitAcc")) = 0 Then
                    value_percSuImponRitAcc = 0
                Else
                    value_percSuImponRitAcc = CDec(DS.Tables(0).Rows(e2).Item("percSuImponRitAcc"))
                End If

                ' From RitAcconto through TotaleSaldoResiduo, and for Acconto, the test is
                ' DBNull-or-equals-zero. Both give 0, and any other value goes through CDec, so
                ' 12.50 becomes 12.50D.
                If DS.Tables(0).Rows(e2).Item("RitAcconto") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("RitAcconto") = 0 Then
                    value_RitAcconto = 0
                Else
                    value_RitAcconto = CDec(DS.Tables(0).Rows(e2).Item("RitAcconto"))
                End If

                If DS.Tables(0).Rows(e2).Item("Contante") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("Contante") = 0 Then
                    value_Contante = 0
                Else
                    value_Contante = CDec(DS.Tables(0).Rows(e2).Item("Contante"))
                End If

                If DS.Tables(0).Rows(e2).Item("Resto") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("Resto") = 0 Then
                    value_Resto = 0
                Else
                    value_Resto = CDec(DS.Tables(0).Rows(e2).Item("Resto"))
                End If

                If DS.Tables(0).Rows(e2).Item("TotaleSaldato") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("TotaleSaldato") = 0 Then
                    value_TotaleSaldato = 0
                Else
                    value_TotaleSaldato = CDec(DS.Tables(0).Rows(e2).Item("TotaleSaldato"))
                End If

                If DS.Tables(0).Rows(e2).Item("TotaleSaldoResiduo") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("TotaleSaldoResiduo") = 0 Then
                    value_TotaleSaldoResiduo = 0
                Else
                    value_TotaleSaldoResiduo = CDec(DS.Tables(0).Rows(e2).Item("TotaleSaldoResiduo"))
                End If

                If DS.Tables(0).Rows(e2).Item("Esportato") IsNot DBNull.Value Then
                    value_Esportato = DS.Tables(0).Rows(e2).Item("Esportato")
                End If

                If DS.Tables(0).Rows(e2).Item("Acconto") Is DBNull.Value OrElse DS.Tables(0).Rows(e2).Item("Acconto") = 0 Then
                    value_Acconto = 0
                Else
                    value_Acconto = CDec(DS.Tables(0).Rows(e2).Item("Acconto"))
                End If

                ' A null Pagato gives False. Otherwise CBool decides, and the result is the paid
                ' flag passed to the register and modify calls.
                If DS.Tables(0).Rows(e2).Item("Pagato") Is DBNull.Value Then
                    value_Pagato = False
                Else
                    value_Pagato = CBool(DS.Tables(0).Rows(e2).Item("Pagato"))
                End If

                value_DescrizioneDoc = DS.Tables(0).Rows(e2).Item("DescrizioneDoc").ToString
                value_StatoDocumento = DS.Tables(0).Rows(e2).Item("StatoDocumento").ToString

                ' Reads the same Pagato column with the same rule, so value_DocumentoPagato always
                ' equals value_Pagato. Only value_Pagato is passed on.
                If DS.Tables(0).Rows(e2).Item("Pagato") Is DBNull.Value Then
                    value_DocumentoPagato = False
                Else
                    value_DocumentoPagato = CBool(DS.Tables(0).Rows(e2).Item("Pagato"))
                End If

                If DS.Tables(0).Rows(e2).Item("IDDocGenerato") IsNot DBNull.Value Then
                    value_IDDocGenerato = CInt(DS.Tables(0).Rows(e2).Item("IDDocGenerato"))

                End If

                If DS.Tables(0).Rows(e2).Item("IDTipoDocGenerato") IsNot DBNull.Value Then
                    value_IDTipoDocGenerato = CInt(DS.Tables(0).Rows(e2).Item("IDTipoDocGenerato"))

                End If


                ' The supplier invoice number becomes "" when it is null. It is part of the key
                ' used by both the existence check and SQL_RecuperaIDDocLocale.
                value_NumFattFornitore = DS.Tables(0).Rows(e2).Item("NumFattFornitore").ToString
                value_DataFattFornitore = ToNullableDate(DS.Tables(0).Rows(e2).Item("DataFattFornitore"))

                ' The DDT number is trimmed, so a padded "12  " is matched as "12" by the
                ' existence check and the local lookup.
                value_NumDDT = Trim(DS.Tables(0).Rows(e2).Item("NumDDT").ToString)
                value_DataDDT = ToNullableDate(DS.Tables(0).Rows(e2).Item("DataDDT"))

                value_RifOrdine = DS.Tables(0).Rows(e2).Item("RifOrdine").ToString
                value_Ora = DS.Tables(0).Rows(e2).Item("Ora").ToString
                ' The cash-desk ID is kept as text. It is passed to the header calls and to
                ' ScriviInMovimentazione.
                value_IDCassa = DS.Tables(0).Rows(e2).Item("IDCassa").ToString

                ' A null ScontrinoEmesso gives False, and any other value goes through CBool.
                If DS.Tables(0).Rows(e2).Item("ScontrinoEmesso") Is DBNull.Value Then
                    value_ScontrinoEmesso = False
                Else
                    value_ScontrinoEmesso = CBool(DS.Tables(0).Rows(e2).Item("ScontrinoEmesso"))
                End If

                ' Gives Nothing for a missing saldo date. That Nothing leads to the NULL update,
                ' not to SQL_AggiornaDataSaldoTotNeiDoc.
                value_DataSaldoDoc = ToNullableDate(DS.Tables(0).Rows(e2).Item("DataSaldoDoc"))

                If DS.Tables(0).Rows(e2).Item("Evaso") IsNot DBNull.Value Then
                    value_Evaso = CBool(DS.Tables(0).Rows(e2).Item("Evaso"))
                End If

                ' Only DBNull is tested here, and it gives 0. A stored 0 goes through CInt and
                ' also gives 0.
                If DS.Tables(0).Rows(e2).Item("IDcategoriaCliente") Is DBNull.Value Then
                    value_IDcategoriaCliente = 0
                Else
                    value_IDcategoriaCliente = CInt(DS.Tables(0).Rows(e2).Item("IDcategoriaCliente"))
                End If

                ' The VAT flags IvaSospesa and IvaPerCassa each default to False on DBNull and
                ' otherwise go through CBool.
                If DS.Tables(0).Rows(e2).Item("IvaSospesa") Is DBNull.Value Then
                    value_IvaSospesa = False
                Else
                    value_IvaSospesa = CBool(DS.Tables(0).Rows(e2).Item("IvaSospesa"))
                End If

                If DS.Tables(0).Rows(e2).Item("IvaPerCassa") Is DBNull.Value Then
                    value_IvaPerCassa = False
                Else
                    value_IvaPerCassa = CBool(DS.Tables(0).Rows(e2).Item("IvaPerCassa"))
                End If


                ' A null cost-centre ID gives 0, and any other value goes through CInt.
                If DS.Tables(0).Rows(e2).Item("IDCentroDiCosto") Is DBNull.Value Then
                    value_IDCentroDiCosto = 0
                Else
                    value_IDCentroDiCosto = CInt(DS.Tables(0).Rows(e2).Item("IDCentroDiCosto"))
                End If

                ' A null bank ID gives 0. Otherwise CInt is applied before the value is passed to
                ' the header calls.
                If DS.Tables(0).Rows(e2).Item("IDBanca") Is DBNull.Value Then
                    value_IDBanca = 0
                Else
                    value_IDBanca = CInt(DS.Tables(0).Rows(e2).Item("IDBanca"))
                End If


                If DS.Tables(0).Rows(e2).Item("DocEmesso") IsNot DBNull.Value Then
                    value_DocEmesso = CBool(DS.Tables(0).Rows(e2).Item("DocEmesso"))
                End If

                ' Runs once per row, before the operation branch, using number, type, year,
                ' numbering, supplier invoice number, DDT number and IDAnagrafica. The remote
                ' IDDocumento is not among them, so a local match depends only on these numbering
                ' fields. The result decides between skip and insert for INS, and between update
                ' and insert for MOD.
                Dim YaESistente As Boolean = SQL_VerEsistenzaNumDocInLocale(value_NumDoc, value_TipoDocumento, value_AnnoDocumento, value_Numerazione, value_NumFattFornitore, value_NumDDT, value_IDAnagrafica)

                ' Assigning Nothing to an Integer stores 0, so a missing vehicle reaches the
                ' helpers as 0.
                If DS.Tables(0).Rows(e2).Item("IDVeicoloCliente") IsNot DBNull.Value Then
                    value_IDVeicoloCliente = CInt(DS.Tables(0).Rows(e2).Item("IDVeicoloCliente"))
                Else
                    value_IDVeicoloCliente = Nothing
                End If


                ' The vehicle text fields use CStr when present and Nothing when DBNull, so a
                ' missing make is passed as Nothing, not as the "" that ToString would give.
                If DS.Tables(0).Rows(e2).Item("Marca") IsNot DBNull.Value Then
                    value_Marca = CStr(DS.Tables(0).Rows(e2).Item("Marca"))
                Else
                    value_Marca = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("ModelloAutomezzo") IsNot DBNull.Value Then
                    value_ModelloAutomezzo = CStr(DS.Tables(0).Rows(e2).Item("ModelloAutomezzo"))
                Else
                    value_ModelloAutomezzo = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("Targa") IsNot DBNull.Value Then
                    value_Targa = CStr(DS.Tables(0).Rows(e2).Item("Targa"))
                Else
                    value_Targa = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("KmPercorsi") IsNot DBNull.Value Then
                    value_KmPercorsi = CStr(DS.Tables(0).Rows(e2).Item("KmPercorsi"))
                Else
                    value_KmPercorsi = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("Telaio") IsNot DBNull.Value Then
                    value_Telaio = CStr(DS.Tables(0).Rows(e2).Item("Telaio"))
                Else
                    value_Telaio = Nothing
                End If


                ' The workshop-sheet fields follow the same pattern: CStr when present and Nothing
                ' when DBNull.
                If DS.Tables(0).Rows(e2).Item("StatoSchedaIntervento") IsNot DBNull.Value Then
                    value_StatoSchedaIntervento = CStr(DS.Tables(0).Rows(e2).Item("StatoSchedaIntervento"))
                Else
                    value_StatoSchedaIntervento = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("StatoLavoro") IsNot DBNull.Value Then
                    value_StatoLavoro = CStr(DS.Tables(0).Rows(e2).Item("StatoLavoro"))
                Else
                    value_StatoLavoro = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("ResponsabileTecnico") IsNot DBNull.Value Then
                    value_ResponsabileTecnico = CStr(DS.Tables(0).Rows(e2).Item("ResponsabileTecnico"))
                Else
                    value_ResponsabileTecnico = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("DifettoRiscontrato") IsNot DBNull.Value Then
                    value_DifettoRiscontrato = CStr(DS.Tables(0).Rows(e2).Item("DifettoRiscontrato"))
                Else
                    value_DifettoRiscontrato = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("InterventoEseguito") IsNot DBNull.Value Then
                    value_InterventoEseguito = CStr(DS.Tables(0).Rows(e2).Item("InterventoEseguito"))
                Else
                    value_InterventoEseguito = Nothing
                End If

                ' Delivery and entry dates and the delivery time are kept as strings and passed as
                ' text, not as DateTime values.
                If DS.Tables(0).Rows(e2).Item("DataConsegna") IsNot DBNull.Value Then
                    value_DataConsegna = CStr(DS.Tables(0).Rows(e2).Item("DataConsegna"))
                Else
                    value_DataConsegna = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("DataIngresso") IsNot DBNull.Value Then
                    value_DataIngresso = CStr(DS.Tables(0).Rows(e2).Item("DataIngresso"))
                Else
                    value_DataIngresso = Nothing
                End If

                If DS.Tables(0).Rows(e2).Item("OraConsegna") IsNot DBNull.Value Then
                    value_OraConsegna = CStr(DS.Tables(0).Rows(e2).Item("OraConsegna"))
                Else
                    value_OraConsegna = Nothing
                End If

                ' A null TotaleVenduto gives 0, and any other value goes through CDec.
                If DS.Tables(0).Rows(e2).Item("TotaleVenduto") Is DBNull.Value Then
                    value_TotaleVenduto = 0
                Else
                    value_TotaleVenduto = CDec(DS.Tables(0).Rows(e2).Item("TotaleVenduto"))
                End If

                'informazioni di sincronizzazione
                Dim bitRigeDatiDocumenti As Boolean = True
                ' Passed as True into both the register and modify calls, and nothing in this
                ' method changes it. The row's outcome flag bitRigeDatiDocumenti, declared just
                ' before, also starts True for every row.
                Dim bitSuccessDetails As Boolean = True

                'OPERAZIONE
                OpDaEseguire = Trim(DS.Tables(0).Rows(e2).Item("OpDaEseguire").ToString)

                ' ToString maps a null operation code to "", which falls into Case Else. "INS"
                ' inserts only when the document is not found locally. "MOD" rewrites an existing
                ' document, or inserts one that is not found.
                Select Case OpDaEseguire

                    ' When the document already exists, nothing is written. bitRigeDatiDocumenti
                    ' stays True, so the header and movements are still stamped at the end of the
                    ' row. Otherwise the steps run in this order: header, local-key lookup,
                    ' details and movements, payments, saldo date, ledger, transport sheet,
                    ' invoice-payment rows.
                    Case "INS"
                        'Inserimento

                        If YaESistente = True Then
                            'Nessuna Operazione se già Importato
                        Else

                            'INSERIMENTO DOCUMENTO LOCALE
                            SQL_RegistraNuovoDoc(value_TipoDocumento, value_CodDocumento, value_IDAnagrafica,
                                                     value_TipoContatto, value_IDTipologiaNominativo,
                                                     value_RagSociale_Nominativo, value_Indirizzo, value_Città,
                                                     value_Provincia, value_Cap, value_Nazione, value_Piva,
                                                     value_CodiceFiscale, value_Denominazione_D2, value_Indirizzo_D2,
                                                     value_Città_D2, value_Provincia_D2, value_Cap_D2,
                                                     value_Nazione_D2, value_IDDestinazione, value_NumDoc,
                                                     value_NumSec, value_Numerazione, value_AnnoDocumento,
                                                     value_DataDocumento, value_ModalitaPagamento,
                                                     value_Trasporto_a_mezzo, value_Causale_del_Trasporto,
                                                     value_Porto, value_Vettore, value_Colli_aspetto,
                                                     value_Colli_num, value_Sconto, value_TotaleImponibile,
                                                     value_TotaleIVA, value_TotaleIvato, value_NettoAPagare,
                                                     value_Peso, value_NoteGeneriche, value_DataTrasporto,
                                                     value_OraTrasporto, value_IDModPagamento,
                                                     intIDUtenteConnesso, value_IDAgente, value_DescrizioneSpesa,
                                                     value_AliqIVASpesa, value_PrezzoSpesa, value_NotePieDiPagina,
                                                     value_TotaleCosto, value_TotaleRicavo, value_percRitAcconto,
                                                     value_percSuImponRitAcc, value_RitAcconto, value_Contante,
                                                     value_Resto, value_TotaleSaldato, value_TotaleSaldoResiduo,
                                                     value_Acconto,
                                                     value_Pagato, value_NumFattFornitore, value_DataFattFornitore,
                                                     value_NumDDT,
                                                     value_DataDDT, value_IDCassa, value_Ora, value_ScontrinoEmesso,
                                                     value_IDcategoriaCliente,
                                                     value_IvaSospesa, value_IvaPerCassa,
                                                     value_IDCentroDiCosto, value_RifOrdine,
                                                     value_StatoLavoro, value_ResponsabileTecnico,
                                                     value_DifettoRiscontrato, value_InterventoEseguito,
                                                     value_DataConsegna, value_IDVeicoloCliente,
                                                     value_Marca, value_ModelloAutomezzo, value_Targa,
                                                     value_KmPercorsi, value_Telaio, value_IDBanca,
                                                     value_OraConsegna,
                                                     value_DataIngresso, bitSuccessDetails, value_TotaleVenduto, 0,
                                                     DocConPrezziIvati,
                                                     value_StatoSchedaIntervento, "", "", "", "", CFlocale, CFWeb,
                                                     CFBusinessWeb, value_IDSpesaDoc, "SincronizzazioneDati")


                            'RECUPERO IDTabDocLocale
                            IDTabDocLocale = SQL_RecuperaIDDocLocale(value_TipoDocumento,
                                                                         value_AnnoDocumento, value_Numerazione,
                                                                         value_NumFattFornitore, value_NumDDT,
                                                                         value_IDAnagrafica)

                            'evidentemente vuol dire che non trova il doc effettuato ho bisogno dello stesso rif per verificare se esiste gia
                            If IDTabDocLocale = 0 Then
                                ' The lookup uses the same numbering fields as the existence
                                ' check, except the document number. A result of 0 means the
                                ' header just written was not found. The row is then marked failed
                                ' and a message is queued, and the section writers that follow are
                                ' skipped.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                ' Each message is the document description, a CRLF and a dashed
                                ' separator line, so that entries stay apart when the list is
                                ' shown as one text.
                                arrDocNonSincronizzati.Add("Documento non sincronizzati - non ricevuto : " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            Else

                            'DETTAGLIO
                            'Dettagli/Movimentazione Articoli
                            If ScriviNeiDettagli(IDTabDocLocale, value_IDDocumento,
                                                value_CodDocumento, value_IDAnagrafica,
                                                value_RagSociale_Nominativo, value_TipoContatto, value_DataDocumento, intIDUtenteConnesso, value_NumFattFornitore, value_DataFattFornitore) = True Then

                                'preparazione dati per scriviInMovimentazione

                                myServiceEvraLix._sql_comando("UPDATE TabDocumenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                                ' Runs only after ScriviNeiDettagli returned True and the remote
                                ' detail rows were stamped. It receives the local and remote keys,
                                ' the trimmed name and the supplier-invoice and DDT references.
                                ScriviInMovimentazione(IDTabDocLocale, value_IDDocumento,
                                                                  value_TipoDocumento,
                                                                  value_Numerazione, value_TipoContatto,
                                                                  Trim(value_RagSociale_Nominativo),
                                                                  value_CodDocumento, value_IDAnagrafica,
                                                                  value_DataDocumento, value_NumFattFornitore,
                                                                  value_DataFattFornitore, value_IDCassa,
                                                                  value_NumDDT, value_DataDDT)

                            Else
                                ' When the details fail, both the detail stamp and the movement
                                ' write are skipped. The row's flag is cleared, so the header will
                                ' not be stamped.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dettagli non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'PAGAMENTI
                            If ScriviInTabPagamenti(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Only remote rows whose LastSincr is empty are stamped. For cash
                                ' desk C2 and document 57 the statement sets LastSincr='C2' where
                                ' IDDocumento='57' and LEN(LastSincr)=0. A row already stamped
                                ' keeps its earlier value.
                                myServiceEvraLix._sql_comando("UPDATE TabPagamenti SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A payment failure marks the row as failed but does not stop the
                                ' ledger, transport and invoice-payment sections that follow.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Pagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            ' When a saldo date exists, SQL_AggiornaDataSaldoTotNeiDoc receives
                            ' the local key, NettoAPagare and the date. Its result is not checked,
                            ' so this step never marks the row as failed.
                            If value_DataSaldoDoc IsNot Nothing Then
                                SQL_AggiornaDataSaldoTotNeiDoc(IDTabDocLocale, value_NettoAPagare, value_DataSaldoDoc)
                            Else
                                ' Without a remote saldo date, the statement sets DataSaldoDoc to
                                ' NULL on the row whose IDDocumento equals the local key. A
                                ' document whose remote copy has no saldo date is therefore left
                                ' with none.
                                cl._sql_comando("UPDATE TabDocumenti SET DataSaldoDoc = NULL WHERE IDDocumento = '" & IDTabDocLocale & "'")
                            End If

                            'PRIMA NOTA CONTABILE
                            If ScriviInTabPrimaNotaContabile(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote ledger rows of this document that have no
                                ' LastSincr yet, only after ScriviInTabPrimaNotaContabile returned
                                ' True.
                                myServiceEvraLix._sql_comando("UPDATE TabPrimaNotaContabile SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A ledger failure clears the global and per-row flags and adds a
                                ' message naming the document.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Prima nota contabile non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'Tab_SkTrasporto
                            If ScriviInTab_SkTrasporto(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote transport-sheet rows only when
                                ' ScriviInTab_SkTrasporto succeeded.
                                myServiceEvraLix._sql_comando("UPDATE Tab_SkTrasporto SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A transport-sheet failure is recorded like the others. The
                                ' invoice-payment section still runs after it.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Sk Trasporto non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'TabRegFatturaPagamenti_Dettaglio
                            If ScriviInTabRegFatturaPagamenti_Dettaglio(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote invoice-payment detail rows that still have an
                                ' empty LastSincr.
                                myServiceEvraLix._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' The last section of the insert path. Its failure, like any
                                ' earlier one, leaves the header unstamped at the end of the row.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Reg. FatturaPagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If
                            End If
                        End If

                    ' For an existing document, the local key is found, the header is overwritten,
                    ' every local child table for that key is emptied and then rebuilt from the
                    ' remote rows. A document not yet present locally takes the same insert steps
                    ' as "INS".
                    Case "MOD"
                        'Variazione Documento
                        If YaESistente = True Then

                            'MODIFICA DOCUMENTO LOCALE
                            IDTabDocLocale = SQL_RecuperaIDDocLocale(value_TipoDocumento,
                                                                         value_AnnoDocumento, value_Numerazione,
                                                                         value_NumFattFornitore, value_NumDDT,
                                                                         value_IDAnagrafica)

                            ' The argument list matches SQL_RegistraNuovoDoc, with the local key
                            ' added in front and with the name and address trimmed. The key was
                            ' retrieved just before, because this call addresses the local row by
                            ' it.
                            SQL_ModificaDoc(IDTabDocLocale, value_TipoDocumento, value_CodDocumento, value_IDAnagrafica,
                                                                  value_TipoContatto, value_IDTipologiaNominativo,
                                                                  Trim(value_RagSociale_Nominativo),
                                                                  Trim(value_Indirizzo), value_Città,
                                                                  value_Provincia, value_Cap, value_Nazione, value_Piva,
                                                                  value_CodiceFiscale, value_Denominazione_D2, value_Indirizzo_D2,
                                                                  value_Città_D2, value_Provincia_D2, value_Cap_D2,
                                                                  value_Nazione_D2, value_IDDestinazione, value_NumDoc,
                                                                  value_NumSec, value_Numerazione, value_AnnoDocumento,
                                                                  value_DataDocumento, value_ModalitaPagamento,
                                                                  value_Trasporto_a_mezzo, value_Causale_del_Trasporto,
                                                                  value_Porto, value_Vettore, value_Colli_aspetto,
                                                                  value_Colli_num, value_Sconto, value_TotaleImponibile,
                                                                  value_TotaleIVA, value_TotaleIvato, value_NettoAPagare,
                                                                  value_Peso, value_NoteGeneriche, value_DataTrasporto,
                                                                  value_OraTrasporto, value_IDModPagamento,
                                                                  intIDUtenteConnesso, value_IDAgente, value_DescrizioneSpesa,
                                                                  value_AliqIVASpesa, value_PrezzoSpesa, value_NotePieDiPagina,
                                                                  value_TotaleCosto, value_TotaleRicavo, value_percRitAcconto,
                                                                  value_percSuImponRitAcc, value_RitAcconto, value_Contante,
                                                                  value_Resto, value_TotaleSaldato, value_TotaleSaldoResiduo,
                                                                  value_Acconto,
                                                                  value_Pagato, value_NumFattFornitore, value_DataFattFornitore,
                                                                  value_NumDDT,
                                                                  value_DataDDT, value_IDCassa, value_Ora, value_ScontrinoEmesso,
                                                                  value_IDcategoriaCliente,
                                                                  value_IvaSospesa, value_IvaPerCassa,
                                                                  value_IDCentroDiCosto, value_RifOrdine,
                                                                  value_StatoLavoro, value_ResponsabileTecnico,
                                                                  value_DifettoRiscontrato, value_InterventoEseguito,
                                                                  value_DataConsegna, value_IDVeicoloCliente,
                                                                  value_Marca, value_ModelloAutomezzo, value_Targa,
                                                                  value_KmPercorsi, value_Telaio, value_IDBanca,
                                                                  value_OraConsegna,
                                                                  value_DataIngresso, bitSuccessDetails, value_TotaleVenduto, 0,
                                                                  DocConPrezziIvati,
                                                                  value_StatoSchedaIntervento, "", "", "", "", CFlocale, CFWeb,
                                                                  CFBusinessWeb, value_IDSpesaDoc, "SincronizzazioneDati")

                            ' The local children are removed before they are rewritten, so the
                            ' writers below rebuild them from the remote rows and do not add to
                            ' the old ones. Without this, each modification would duplicate the
                            ' lines, movements, payments and ledger entries. Details, movements,
                            ' payments and ledger are removed by key and type; transport and
                            ' invoice-payment rows by key only.
                            SQL_DeleteDettagliDocumento(IDTabDocLocale, value_TipoDocumento)
                            ' Movements go through ModSQL_ProcEliminazArticolo with the local key
                            ' and type. SQL_EliminaPagamento, which follows, receives a filter
                            ' fragment that begins with AND: for local key 15 and type 3 it reads
                            ' AND IDDocumento = '15' AND TipoDocumento = '3'.
                            ModSQL_ProcEliminazArticolo.SQL_EliminaMovimento(IDTabDocLocale, value_TipoDocumento, Nothing)
                            'PAGAMENTI - ELIMINAZIONE
                            SQL_EliminaPagamento("AND IDDocumento = '" & IDTabDocLocale & "' AND TipoDocumento = '" & value_TipoDocumento & "'")
                            'PRIMA NOTA CONTABILE
                            SQL_EliminaInPrimaNotaContabile(IDTabDocLocale, value_TipoDocumento)

                            'Tab_SkTrasporto
                            cl._sql_comando("DELETE FROM Tab_SkTrasporto WHERE IDDocumento = '" & IDTabDocLocale & "'")
                            'TabRegFatturaPagamenti_Dettaglio
                            cl._sql_comando("DELETE FROM TabRegFatturaPagamenti_Dettaglio WHERE IDDocumento = '" & IDTabDocLocale & "'")

                            'DETTAGLIO
                            'Dettagli/Movimentazione Articoli
                            If ScriviNeiDettagli(IDTabDocLocale, value_IDDocumento,
                                                value_CodDocumento, value_IDAnagrafica,
                                                value_RagSociale_Nominativo, value_TipoContatto, value_DataDocumento, intIDUtenteConnesso, value_NumFattFornitore, value_DataFattFornitore) = True Then

                                'preparazione dati per scriviInMovimentazione

                                myServiceEvraLix._sql_comando("UPDATE TabDocumenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                                ' Rebuilds the movements just deleted above, using the same
                                ' arguments as on the insert path. It runs only when the details
                                ' were written successfully.
                                ScriviInMovimentazione(IDTabDocLocale, value_IDDocumento,
                                                                  value_TipoDocumento,
                                                                  value_Numerazione, value_TipoContatto,
                                                                  Trim(value_RagSociale_Nominativo),
                                                                  value_CodDocumento, value_IDAnagrafica,
                                                                  value_DataDocumento, value_NumFattFornitore,
                                                                  value_DataFattFornitore, value_IDCassa,
                                                                  value_NumDDT, value_DataDDT)

                            Else
                                ' A detail failure on the modify path leaves the local document
                                ' without lines or movements, because they were deleted before
                                ' this rewrite was attempted.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dettagli non sincronizzati in rICEZIONE del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'PAGAMENTI
                            If ScriviInTabPagamenti(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote payment rows after the local payments were
                                ' rebuilt.
                                myServiceEvraLix._sql_comando("UPDATE TabPagamenti SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A payment failure clears both flags. The remaining sections
                                ' still run.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Pagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            ' Same saldo-date handling as on the insert path, placed between
                            ' payments and ledger.
                            If value_DataSaldoDoc IsNot Nothing Then
                                ' Passes NettoAPagare with the saldo date. No result is checked
                                ' here.
                                SQL_AggiornaDataSaldoTotNeiDoc(IDTabDocLocale, value_NettoAPagare, value_DataSaldoDoc)
                            Else
                                ' Clears the saldo date on the existing local header when the
                                ' remote copy has none, so a value written earlier does not
                                ' remain.
                                cl._sql_comando("UPDATE TabDocumenti SET DataSaldoDoc = NULL WHERE IDDocumento = '" & IDTabDocLocale & "'")
                            End If


                            'PRIMA NOTA CONTABILE
                            If ScriviInTabPrimaNotaContabile(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote ledger rows once the local ledger has been
                                ' rebuilt.
                                myServiceEvraLix._sql_comando("UPDATE TabPrimaNotaContabile SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A ledger failure marks the row as failed, and its message is
                                ' queued.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Prima nota contabile non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If


                            'Tab_SkTrasporto
                            If ScriviInTab_SkTrasporto(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote transport-sheet rows after the rewrite
                                ' succeeded.
                                myServiceEvraLix._sql_comando("UPDATE Tab_SkTrasporto SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A transport-sheet failure is recorded, and processing continues
                                ' with the invoice-payment section.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Sk Trasporto non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'TabRegFatturaPagamenti_Dettaglio
                            If ScriviInTabRegFatturaPagamenti_Dettaglio(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote invoice-payment rows on the modify path.
                                myServiceEvraLix._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' The last check of the modify path before the row outcome is
                                ' evaluated.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Reg. FatturaPagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                        Else
                            'INSERIMENTO DOCUMENTO LOCALE
                            SQL_RegistraNuovoDoc(value_TipoDocumento, value_CodDocumento, value_IDAnagrafica,
                                                     value_TipoContatto, value_IDTipologiaNominativo,
                                                     value_RagSociale_Nominativo, value_Indirizzo, value_Città,
                                                     value_Provincia, value_Cap, value_Nazione, value_Piva,
                                                     value_CodiceFiscale, value_Denominazione_D2, value_Indirizzo_D2,
                                                     value_Città_D2, value_Provincia_D2, value_Cap_D2,
                                                     value_Nazione_D2, value_IDDestinazione, value_NumDoc,
                                                     value_NumSec, value_Numerazione, value_AnnoDocumento,
                                                     value_DataDocumento, value_ModalitaPagamento,
                                                     value_Trasporto_a_mezzo, value_Causale_del_Trasporto,
                                                     value_Porto, value_Vettore, value_Colli_aspetto,
                                                     value_Colli_num, value_Sconto, value_TotaleImponibile,
                                                     value_TotaleIVA, value_TotaleIvato, value_NettoAPagare,
                                                     value_Peso, value_NoteGeneriche, value_DataTrasporto,
                                                     value_OraTrasporto, value_IDModPagamento,
                                                     intIDUtenteConnesso, value_IDAgente, value_DescrizioneSpesa,
                                                     value_AliqIVASpesa, value_PrezzoSpesa, value_NotePieDiPagina,
                                                     value_TotaleCosto, value_TotaleRicavo, value_percRitAcconto,
                                                     value_percSuImponRitAcc, value_RitAcconto, value_Contante,
                                                     value_Resto, value_TotaleSaldato, value_TotaleSaldoResiduo,
                                                     value_Acconto,
                                                     value_Pagato, value_NumFattFornitore, value_DataFattFornitore,
                                                     value_NumDDT,
                                                     value_DataDDT, value_IDCassa, value_Ora, value_ScontrinoEmesso,
                                                     value_IDcategoriaCliente,
                                                     value_IvaSospesa, value_IvaPerCassa,
                                                     value_IDCentroDiCosto, value_RifOrdine,
                                                     value_StatoLavoro, value_ResponsabileTecnico,
                                                     value_DifettoRiscontrato, value_InterventoEseguito,
                                                     value_DataConsegna, value_IDVeicoloCliente,
                                                     value_Marca, value_ModelloAutomezzo, value_Targa,
                                                     value_KmPercorsi, value_Telaio, value_IDBanca,
                                                     value_OraConsegna,
                                                     value_DataIngresso, bitSuccessDetails, value_TotaleVenduto, 0,
                                                     DocConPrezziIvati,
                                                     value_StatoSchedaIntervento, "", "", "", "", CFlocale, CFWeb,
                                                     CFBusinessWeb, value_IDSpesaDoc, "SincronizzazioneDati")


                            'RECUPERO IDTabDocLocale
                            IDTabDocLocale = SQL_RecuperaIDDocLocale(value_TipoDocumento,
                                                                         value_AnnoDocumento, value_Numerazione,
                                                                         value_NumFattFornitore, value_NumDDT,
                                                                         value_IDAnagrafica)

                            If IDTabDocLocale = 0 Then
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Documento non sincronizzati - non ricevuto : " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            Else

                            'DETTAGLIO
                            'Dettagli/Movimentazione Articoli
                            If ScriviNeiDettagli(IDTabDocLocale, value_IDDocumento,
                                                value_CodDocumento, value_IDAnagrafica,
                                                value_RagSociale_Nominativo, value_TipoContatto, value_DataDocumento, intIDUtenteConnesso, value_NumFattFornitore, value_DataFattFornitore) = True Then

                                'preparazione dati per scriviInMovimentazione

                                myServiceEvraLix._sql_comando("UPDATE TabDocumenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                                ' Reached when a "MOD" document is not found locally. This branch
                                ' skips its sections on a zero local key, and here the saldo date is
                                ' handled after the ledger rather than before it. Movements follow
                                ' the detail write, as on the other paths.
                                ScriviInMovimentazione(IDTabDocLocale, value_IDDocumento,
                                                                  value_TipoDocumento,
                                                                  value_Numerazione, value_TipoContatto,
                                                                  Trim(value_RagSociale_Nominativo),
                                                                  value_CodDocumento, value_IDAnagrafica,
                                                                  value_DataDocumento, value_NumFattFornitore,
                                                                  value_DataFattFornitore, value_IDCassa,
                                                                  value_NumDDT, value_DataDDT)

                            Else
                                ' A detail failure for a document inserted from a "MOD" row is
                                ' recorded with the same message as on the update path.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dettagli non sincronizzati in rICEZIONE del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'PAGAMENTI
                            If ScriviInTabPagamenti(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote payment rows for the newly inserted document.
                                myServiceEvraLix._sql_comando("UPDATE TabPagamenti SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A payment failure marks the row as failed and queues a message.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Pagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If


                            'PRIMA NOTA CONTABILE
                            If ScriviInTabPrimaNotaContabile(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote ledger rows for the newly inserted document.
                                myServiceEvraLix._sql_comando("UPDATE TabPrimaNotaContabile SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A ledger failure clears both flags.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Prima nota contabile non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            ' In this branch the saldo date is applied after the ledger has been
                            ' written.
                            If value_DataSaldoDoc IsNot Nothing Then
                                SQL_AggiornaDataSaldoTotNeiDoc(IDTabDocLocale, value_NettoAPagare, value_DataSaldoDoc)
                            Else
                                ' Clears DataSaldoDoc on the new local header when the remote copy
                                ' has no saldo date.
                                cl._sql_comando("UPDATE TabDocumenti SET DataSaldoDoc = NULL WHERE IDDocumento = '" & IDTabDocLocale & "'")
                            End If

                            'Tab_SkTrasporto
                            If ScriviInTab_SkTrasporto(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote transport-sheet rows for the new document.
                                myServiceEvraLix._sql_comando("UPDATE Tab_SkTrasporto SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' A transport-sheet failure is recorded. The invoice-payment
                                ' section still runs.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Sk Trasporto non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If

                            'TabRegFatturaPagamenti_Dettaglio
                            If ScriviInTabRegFatturaPagamenti_Dettaglio(IDTabDocLocale, value_IDDocumento) = True Then

                                ' Stamps the remote invoice-payment rows for the new document.
                                myServiceEvraLix._sql_comando("UPDATE TabRegFatturaPagamenti_Dettaglio SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                            Else
                                ' The last section of this branch. Its failure keeps the header
                                ' from being stamped.
                                bitSincrInvio_RicezioneDatiOK = False
                                bitRigeDatiDocumenti = False
                                arrDocNonSincronizzati.Add("Dati Reg. FatturaPagamenti non sincronizzati in Ricezione del documento: " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                            End If
                            End If
                        End If

                    ' "DEL" has no statements, so the local document is left unchanged.
                    ' bitRigeDatiDocumenti stays True, and the remote header and movements are
                    ' stamped anyway.
                    Case "DEL"

                    ' Any other code, including the empty string from a null OpDaEseguire, behaves
                    ' exactly like "DEL".
                    Case Else

                End Select

                ' True only when every checked section succeeded, or when no section ran at all,
                ' as with skipped or unhandled operations.
                If bitRigeDatiDocumenti = True Then

                    ' The remote header is stamped last, after its children, so a document is
                    ' marked only once the whole row has been processed without a recorded
                    ' failure.
                    myServiceEvraLix._sql_comando("UPDATE TabDocumenti SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")
                    ' The remote movements are stamped here, under the header's condition, not
                    ' right after ScriviInMovimentazione. A failure in any later section therefore
                    ' also leaves them unstamped.
                    myServiceEvraLix._sql_comando("UPDATE MovimentazioneArticoli SET LastSincr ='" & Replace(strEffettuatoDaIDCassaLocale, "'", "''") & "' WHERE IDDocumento = '" & value_IDDocumento & "' AND LEN(LastSincr) = 0 ")

                Else
                    ' Adds a summary message on top of any section message. A document that failed
                    ' only on payments therefore produces two entries in arrDocNonSincronizzati.
                    bitSincrInvio_RicezioneDatiOK = False
                    arrDocNonSincronizzati.Add("Doc. non ricevuto correttamente : " & value_DescrizioneDoc & vbCrLf & "----------------------------------------------------------------------------------------------------")
                End If

                ' Incremented for every row, whatever its outcome, so the value reported always
                ' equals the number of rows handled so far.
                countr += 1

                ' Passes the raw count, not a percentage: the third document reports 3.
                ' BackgroundWorker raises ProgressChanged with that value, and ReportProgress
                ' throws InvalidOperationException if WorkerReportsProgress is False, which would
                ' reach the Catch.
                Thread_SincRicezDatiDocumenti.ReportProgress(countr)

            Next

        Catch ex As Exception
            ' The global flag is cleared before rethrowing, so the run is marked failed even if
            ' only the exception is looked at.
            bitSincrInvio_RicezioneDatiOK = False
            ' Wraps the error with a fixed prefix plus the original message and keeps the original
            ' as InnerException. Because it is thrown from DoWork, BackgroundWorker captures it
            ' and exposes it as Error in the RunWorkerCompleted event arguments.
            Throw New InvalidOperationException("Errore durante la ricezione dei documenti. " & ex.Message, ex)

        End Try
    End Sub

#End Region

End Class
