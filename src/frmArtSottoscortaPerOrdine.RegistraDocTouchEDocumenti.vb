Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmArtSottoscortaPerOrdine
    Inherits Form

    ''' <summary>
    ''' The owner must be a VBTouch_Screen, since every CType(Me.Owner, VBTouch_Screen) throws
    ''' InvalidCastException otherwise. collectionArtSelezionati is passed on untouched to
    ''' ScriviNeiDettagli. intIDFornitoreRif = 0 means the party is read from the screen; any other
    ''' value is treated as a registry ID. intIDtipoDoc only decides whether the PrimaNota-specific
    ''' fields are read.
    ''' </summary>
    Public Sub RegistraNuovoDoc_VBTouch_Screen(ByVal collectionArtSelezionati As Collection, ByVal intIDFornitoreRif As Integer, ByVal intIDtipoDoc As Integer)


        ' When the limit is reached, nothing is saved and no lines are written; the method only
        ' warns and ends.
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf & "Per acquistare la versione completa contattare ExampleVendor " & vbCrLf & "email: info@examplevendor.examplesito web: http://www.examplevendor.example",
                             "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any exception from opening the site is swallowed, so a missing browser does not
            ' break the flow after the warning.
            Try
                Process.Start("http://www.examplevendor.example")
            Catch ex As Exception
            End Try
        Else
            Dim strNote As String = ""


            ' CDate parses the owner's text with the current culture and throws
            ' InvalidCastException if it is not a valid date.
            Dim dteDataDoc As Date = CDate(CType(Me.Owner, VBTouch_Screen).DataDoc.Text)
            ' The touch screen has no separate transport date, so the second date passed to the
            ' insert is the document date itself.
            Dim dteDatGlobale As Date = dteDataDoc


            ' Both dates are turned into short date strings and parsed back with CDate in the
            ' insert call, so only the date part, at midnight, is stored.
            Dim strDataDoc_IT As String = dteDataDoc.ToShortDateString
            Dim strDatGlobale_IT As String = dteDatGlobale.ToShortDateString

            intAnnoDocumento = Convert.ToInt32(dteDataDoc.Year)

            ' An empty default-numbering suffix becomes Nothing before it reaches
            ' SQL_NuovoNumeroDoc and the insert; Trim(Nothing) yields an empty string, so the
            ' concatenation below still works.
            Dim strSuff As String = SQL_NumerazionePredef(intTipoDocumento)
            If Len2(strSuff) = 0 Then strSuff = Nothing
            Dim strSuffix As String = Trim(CType(Me.Owner, VBTouch_Screen).txtNumerazAnno.Text)
            Dim strNumDoc As String = SQL_NuovoNumeroDoc(intAnnoDocumento, strSuff, intTipoDocumento)
            ' Example: strNumDoc "15", strSuffix "A", strSuff "B" gives "15AB"; with strSuff
            ' Nothing it gives "15A". strNumDoc must also be all digits, because the insert call
            ' converts it with Convert.ToInt32 and a FormatException would stop the save.
            Dim strNumFatt As String = Trim(strNumDoc) & strSuffix & Trim(strSuff)
            ' Every amount, discount and rate starts at zero, except the down-payment percentage
            ' at 100, so the order header is saved with no totals.
            Dim strSpeseViveri As String = ""
            Dim intRagguppaSpeseViveri As Integer = 0
            Dim intIDModPagamento As Integer = 0
            Dim sngSconto As Single = 0
            Dim dblImportoAcconto As Decimal = CDec(0)
            Dim dblTotAccontoSconto As Decimal = CDec(0)
            Dim dblTotAccontoCassa As Decimal = CDec(0)
            Dim sngScontoCassa As Single = 0
            Dim sngPercentualeAcconto As Single = 100
            Dim sngImportoResiduo As Decimal = CDec(0)
            Dim dblImportoPagato As Decimal = Convert.ToDecimal(0)
            Dim intIDStatoAvanzamentopreventivo As Integer = 0
            Dim sngEuro As Decimal = CDec(0)
            Dim sngSpeseAll As Decimal = CDec(0)
            Dim sngIVASpAll As Decimal = CDec(0)
            Dim sngImportoTotSpeseAll As Decimal = CDec(0)
            Dim dblTotAccontoLordo As Decimal = CDec(0)
            Dim dblTotDeposito As Decimal = CDec(0)
            Dim dblPercentualeRitenuta_Acconto As Single = 0
            Dim dblPercentualeEnasarco As Single = 0
            Dim dblAliquotaIVA As Single = 0

            Dim bolSaldato As Boolean
            ' sngImportoResiduo is fixed at zero just above, so bolSaldato is always True here.
            If sngImportoResiduo <= 0 Then
                bolSaldato = True
            Else
                bolSaldato = False
            End If

            Dim intIDTipologiaSoggetto As Integer
            Dim intIDTipoContatto As Integer
            ' Never assigned, so the insert always receives 0 for it.
            Dim sintTipo_RagSoc As Integer

            Dim strRagioneSociale As String = ""
            Dim strIndirizzo As String = ""

            Dim strCitta As String = ""
            Dim strProvincia As String = ""
            Dim strCap As String = ""
            Dim strNazione As String = ""
            Dim strPIVA As String = ""
            Dim strCodiceFisc As String = ""


            ' Second address block; in this method both branches fill it with the same data as the
            ' main address.
            Dim strRagSocSLega As String = ""
            Dim strIndirizzoSLega As String = ""
            Dim strCittaSLega As String = ""
            Dim strProvinciaSLega As String = ""
            Dim strCapSLega As String = ""
            Dim strNazioneSLega As String = ""


            ' Declared without a value; each of these is assigned on every path below before the
            ' insert uses it.
            Dim strIdentificatvoCassa As String
            Dim intRecuperaIDCategoria As Integer
            Dim bolApplicaRitenuta As Boolean
            Dim bolIvaSospesa As Boolean

            Dim intIDRagioneAcquisto As Integer

            Dim strDteOra_IT As String
            Dim intIDMagazzino As Integer

            Dim strNoteSuDocumento As String
            Dim dblTotRitenutaEnasarco As Decimal
            Dim bolAddebitaEnasarco As Boolean
            Dim strSiglaStatoRicevuto As String
            Dim strSiglaStatoRicevutoVia As String
            Dim strSiglaStatoSpedito As String
            Dim strSiglaStatoTransito As String
            Dim strSiglaStatoSpedizione As String
            Dim strSiglaStatoArrivato As String
            Dim strSiglaStatoConsegnato As String
            Dim strSiglaStatoInttConf As String

            '''''''
            ''Per Autofficina
            Dim intIDVeicoloCliente As Integer
            Dim strMarca As String
            Dim strModello As String
            Dim strTarga As String
            Dim StratxtKMAuto As String
            Dim strTelaio As String
            '
            '''''''''


            Dim intTipoRitenuta As Integer


            ' Zero selects the party shown on the touch screen; any other value loads that
            ' registry entry instead.
            If intIDFornitoreRif = 0 Then

                ' Unlike the two IDs after it, this conversion has no empty-text fallback and
                ' throws if txtIDCliente is empty or not numeric.
                intIDCliente = Convert.ToInt32(CType(Me.Owner, VBTouch_Screen).txtIDCliente.Text)
                ' Both IDs fall back to 0 when Len2 reports an empty field.
                If Len2(CType(Me.Owner, VBTouch_Screen).txtIDTipologiaSoggetto.Text) = 0 Then intIDTipologiaSoggetto = 0 Else intIDTipologiaSoggetto = Convert.ToInt32(CType(Me.Owner, VBTouch_Screen).txtIDTipologiaSoggetto.Text)
                If Len2(CType(Me.Owner, VBTouch_Screen).txtTipoContatto.Text) = 0 Then intIDTipoContatto = 0 Else intIDTipoContatto = Convert.ToInt32(CType(Me.Owner, VBTouch_Screen).txtTipoContatto.Text)

                strRagioneSociale = Trim(CType(Me.Owner, VBTouch_Screen).txtRagSoc_D.Text)
                strIndirizzo = Trim(CType(Me.Owner, VBTouch_Screen).txtIndirizzo_D.Text)
                strCitta = Trim(CType(Me.Owner, VBTouch_Screen).txtCittà_D.Text)
                strProvincia = Trim(CType(Me.Owner, VBTouch_Screen).txtProvincia_D.Text)
                strCap = Trim(CType(Me.Owner, VBTouch_Screen).txtCap_D.Text)
                strNazione = Trim(CType(Me.Owner, VBTouch_Screen).cmbNazione_D.Text)
                strPIVA = Trim(CType(Me.Owner, VBTouch_Screen).txtPIVA_D.Text)
                strCodiceFisc = Trim(CType(Me.Owner, VBTouch_Screen).txtCF_D.Text)
                ' The second address is copied from the same _D controls, so it always equals the
                ' main address in this path.
                strRagSocSLega = Trim(CType(Me.Owner, VBTouch_Screen).txtRagSoc_D.Text)
                strIndirizzoSLega = Trim(CType(Me.Owner, VBTouch_Screen).txtIndirizzo_D.Text)
                strCittaSLega = Trim(CType(Me.Owner, VBTouch_Screen).txtCittà_D.Text)
                strProvinciaSLega = Trim(CType(Me.Owner, VBTouch_Screen).txtProvincia_D.Text)
                strCapSLega = Trim(CType(Me.Owner, VBTouch_Screen).txtCap_D.Text)
                strNazioneSLega = Trim(CType(Me.Owner, VBTouch_Screen).cmbNazione_D.Text)

            Else

                ' The supplier ID replaces the client ID, so the category lookup, the insert and
                ' the detail lines all use the supplier.
                intIDCliente = intIDFornitoreRif

                ' The numeric ID is embedded in quotes inside the filter string handed to
                ' SQL_DSAnagrafica.
                Dim myDataSetCli As DataSet = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitoreRif & "'")

                ' If several rows come back, the last one wins. If none come back, the party texts
                ' stay empty and both IDs stay 0.
                For i = 0 To myDataSetCli.Tables(0).Rows.Count - 1

                    ' CInt throws if IDTipologia is null or not numeric; TipoContatto goes through
                    ' ToString first, so a null there becomes "" and CInt("") throws as well.
                    intIDTipologiaSoggetto = CInt(myDataSetCli.Tables(0).Rows(i).Item("IDTipologia"))
                    intIDTipoContatto = CInt(myDataSetCli.Tables(0).Rows(i).Item("TipoContatto").ToString)
                    strRagioneSociale = myDataSetCli.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
                    strIndirizzo = myDataSetCli.Tables(0).Rows(i).Item("Indirizzo").ToString
                    strCitta = myDataSetCli.Tables(0).Rows(i).Item("Città").ToString
                    strProvincia = myDataSetCli.Tables(0).Rows(i).Item("Provincia").ToString
                    strCap = myDataSetCli.Tables(0).Rows(i).Item("Cap").ToString
                    strNazione = myDataSetCli.Tables(0).Rows(i).Item("Nazione").ToString
                    strPIVA = myDataSetCli.Tables(0).Rows(i).Item("Piva").ToString
                    strCodiceFisc = myDataSetCli.Tables(0).Rows(i).Item("CodiceFiscale").ToString
                    ' The registry holds one address here, so the second address is a copy of the
                    ' first.
                    strRagSocSLega = strRagioneSociale
                    strIndirizzoSLega = strIndirizzo
                    strCittaSLega = strCitta
                    strProvinciaSLega = strProvincia
                    strCapSLega = strCap
                    strNazioneSLega = strNazione
                Next i

            End If

            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                Dim strDescrFattura As String = strNomeDocumento & " N° " & strNumFatt & " (" & Trim(CType(Me.Owner, VBTouch_Screen).txtCliente.Text) & ")  - del " & strDataDoc_IT

            Else

                Dim strDescrFattura As String = strNomeDocumento & " N° " & strNumFatt & " (" & strRagioneSociale & ")  - del " & strDataDoc_IT

            End If


            ' The time string is zero-padded ("09:05:03"): Mono's DateTimePicker parses it exactly. It
            ' is written to the owner's dteOra field first and then read back, so the screen shows
            ' the same time that is stored.
            Dim dteOraCorrente As Date = Now

            Dim dteOra As String = dteOraCorrente.Hour.ToString("00")
            Dim dteMinuti As String = dteOraCorrente.Minute.ToString("00")
            Dim dteSecondi As String = dteOraCorrente.Second.ToString("00")

            CType(Me.Owner, VBTouch_Screen).dteOra.Text = dteOra & ":" & dteMinuti & ":" & dteSecondi

            strDteOra_IT = CType(Me.Owner, VBTouch_Screen).dteOra.Text


            ' The same trimmed identifier goes to both the insert and the ID read-back, which is
            ' how the lookup finds the row just written.
            strIdentificatvoCassa = Trim(_IdentificativoCASSA())

            ' In the supplier path intIDCliente holds the supplier ID, so the category comes from
            ' that registry entry.
            intRecuperaIDCategoria = SQL_RecuperaIDCategoriaCliente(intIDCliente)

            ' Only for PrimaNota does the withholding flag come from the screen's opzIvaSospesa
            ' check box; suspended VAT and the purchase reason stay off or 0 in both branches on
            ' this screen.
            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                bolApplicaRitenuta = CType(Me.Owner, VBTouch_Screen).opzIvaSospesa.Checked
                bolIvaSospesa = False
                intIDRagioneAcquisto = 0

            Else

                bolApplicaRitenuta = False
                bolIvaSospesa = False
                intIDRagioneAcquisto = 0

            End If

            ' Convert.ToInt32 on SelectedValue throws if the combo has text but no value
            ' convertible to an integer; with empty text the ID stays 0.
            If Len2(CType(Me.Owner, VBTouch_Screen).cmbMagazzino.Text) <> 0 Then
                intIDMagazzino = Convert.ToInt32(CType(Me.Owner, VBTouch_Screen).cmbMagazzino.SelectedValue)
            End If


            ' No notes, no Enasarco amount, and every shipping-status code left blank, so the
            ' order starts with no status history.
            strNoteSuDocumento = ""
            dblTotRitenutaEnasarco = CDec(0)


            strSiglaStatoRicevuto = ""
            strSiglaStatoRicevutoVia = ""
            strSiglaStatoSpedito = ""
            strSiglaStatoTransito = ""
            strSiglaStatoSpedizione = ""
            strSiglaStatoArrivato = ""
            strSiglaStatoConsegnato = ""
            strSiglaStatoInttConf = ""
            bolAddebitaEnasarco = False

            ' Vehicle data is read only for PrimaNota; otherwise the insert gets an empty vehicle
            ' with ID 0.
            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                ' An empty vehicle ID field falls back to 0 rather than throwing.
                If Len2(CType(Me.Owner, VBTouch_Screen).txtIDVeicoloCliente.Text) = 0 Then intIDVeicoloCliente = 0 Else intIDVeicoloCliente = Convert.ToInt32(CType(Me.Owner, VBTouch_Screen).txtIDVeicoloCliente.Text)
                strMarca = Trim(CType(Me.Owner, VBTouch_Screen).cmbMarca.Text)
                strModello = Trim(CType(Me.Owner, VBTouch_Screen).txtModelloAuto.Text)
                strTarga = Trim(CType(Me.Owner, VBTouch_Screen).txtTarga.Text)
                StratxtKMAuto = Trim(CType(Me.Owner, VBTouch_Screen).txtKMPercorsi.Text)
                strTelaio = Trim(CType(Me.Owner, VBTouch_Screen).txtTelaio.Text)

            Else

                intIDVeicoloCliente = 0
                strMarca = ""
                strModello = ""
                strTarga = ""
                StratxtKMAuto = ""
                strTelaio = ""

            End If

            ' Withholding type 0 is passed on every call from this method.
            intTipoRitenuta = 0

            ' The argument list is positional, so any change to SQL_RegistraNuovoDoc's parameter
            ' order must be mirrored here and in the other method. This is also where strNumDoc is
            ' converted to an integer and the two date strings are parsed back.
            ModSQL_AggDocumenti.SQL_RegistraNuovoDoc(intTipoDocumento, strNote, intIDCliente, intIDTipoContatto,
                intIDTipologiaSoggetto, strRagioneSociale, strIndirizzo, strCitta, strProvincia,
                strCap, strNazione, strPIVA, strCodiceFisc, strRagSocSLega, strIndirizzoSLega,
                strCittaSLega, strProvinciaSLega, strCapSLega, strNazioneSLega, sintTipo_RagSoc,
                Convert.ToInt32(strNumDoc), strSuff, strNumFatt, intAnnoDocumento, CDate(strDataDoc_IT), "", "", strNoteSuDocumento, "", "", "", "",
                sngSconto, sngEuro, sngSpeseAll, sngIVASpAll, sngImportoTotSpeseAll, "", "", CDate(strDatGlobale_IT), "",
                intRagguppaSpeseViveri, intIDUtenteConnesso, intIDModPagamento, "", dblTotAccontoSconto, dblTotAccontoCassa, "", dblTotAccontoLordo, dblTotDeposito,
                sngScontoCassa, sngPercentualeAcconto, dblAliquotaIVA, dblPercentualeRitenuta_Acconto, dblPercentualeEnasarco, dblImportoPagato, sngImportoResiduo, dblImportoAcconto, bolSaldato,
                "", Nothing, "", Nothing, strIdentificatvoCassa, strDteOra_IT, False, intRecuperaIDCategoria,
                bolApplicaRitenuta, bolIvaSospesa, intIDRagioneAcquisto, strSpeseViveri, strSiglaStatoTransito, strSiglaStatoSpedizione, strSiglaStatoArrivato, strSiglaStatoConsegnato, strSiglaStatoInttConf,
                intIDVeicoloCliente, strMarca, strModello, strTarga, StratxtKMAuto, strTelaio, intIDStatoAvanzamentopreventivo, Nothing, Nothing, bolAddebitaEnasarco, dblTotRitenutaEnasarco, CDec(0), False,
                "", "", "", "", "", strSiglaStatoRicevuto, strSiglaStatoRicevutoVia, strSiglaStatoSpedito, intTipoRitenuta, "")
            ' The insert's ID is not captured from the call, so it is read back by document type
            ' and cash identifier; this must follow the insert directly for the ID to match.
            intIDDocumentoOrdine = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentificatvoCassa)
            ' Writes one detail line set for the new order from the selected articles, using the
            ' same party ID as the header.
            ScriviNeiDettagli(intIDDocumentoOrdine, collectionArtSelezionati, intIDCliente)

        End If

    End Sub

    ''' <summary>
    ''' Same flow as the touch-screen method, but the owner must be a Form_Documenti. It also reads
    ''' a separate transport date, a separate second address, suspended VAT and a cost centre from
    ''' that form.
    ''' </summary>
    Public Sub RegistraNuovoDoc_FormDocumenti(ByVal collectionArtSelezionati As Collection, ByVal intIDFornitoreRif As Integer, ByVal intIDtipoDoc As Integer)


        ' Over the demo limit nothing is saved; the warning is shown and the method ends.
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbCrLf & "Per acquistare la versione completa contattare ExampleVendor " & vbCrLf & "email: info@examplevendor.examplesito web: http://www.examplevendor.example",
                             "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Failures to open the site are ignored so the warning path never throws.
            Try
                Process.Start("http://www.examplevendor.example")
            Catch ex As Exception
            End Try
        Else
            Dim strNote As String = ""


            ' Parsed with the current culture; invalid text throws InvalidCastException.
            Dim dteDataDoc As Date = CDate(CType(Me.Owner, Form_Documenti).DataDoc.Text)
            ' Unlike the touch screen, the second date comes from the transport-start picker, so
            ' it can differ from the document date.
            Dim dteDatGlobale As Date = CType(Me.Owner, Form_Documenti).dteInizioTrasporto.Value


            ' Both dates round-trip through short date strings, so only their date parts reach the
            ' insert.
            Dim strDataDoc_IT As String = dteDataDoc.ToShortDateString
            Dim strDatGlobale_IT As String = dteDatGlobale.ToShortDateString

            intAnnoDocumento = Convert.ToInt32(dteDataDoc.Year)

            ' Same numbering as the touch-screen path: an empty default suffix becomes Nothing,
            ' and Trim turns it back into "" in the number text.
            Dim strSuff As String = SQL_NumerazionePredef(intTipoDocumento)
            If Len2(strSuff) = 0 Then strSuff = Nothing
            Dim strSuffix As String = Trim(CType(Me.Owner, Form_Documenti).txtNumerazAnno.Text)
            Dim strNumDoc As String = SQL_NuovoNumeroDoc(intAnnoDocumento, strSuff, intTipoDocumento)
            ' Example: "7" & "X" & "" gives "7X" when there is no default suffix; strNumDoc itself
            ' must stay numeric for the later Convert.ToInt32.
            Dim strNumFatt As String = Trim(strNumDoc) & strSuffix & Trim(strSuff)
            Dim strSpeseViveri As String = ""
            Dim dblImportoAcconto As Decimal = CDec(0)
            Dim intRagguppaSpeseViveri As Integer = 0
            Dim intIDModPagamento As Integer = 0
            Dim sngSconto As Single = 0
            Dim dblTotAccontoSconto As Decimal = CDec(0)
            Dim dblTotAccontoCassa As Decimal = CDec(0)
            Dim sngScontoCassa As Single = 0
            ' The down-payment percentage is 100 while every amount is zero.
            Dim sngPercentualeAcconto As Single = 100
            Dim sngImportoResiduo As Decimal = CDec(0)
            Dim dblImportoPagato As Decimal = Convert.ToDecimal(0)
            Dim intIDStatoAvanzamentopreventivo As Integer = 0
            Dim sngEuro As Decimal = CDec(0)
            Dim sngSpeseAll As Decimal = CDec(0)
            Dim sngIVASpAll As Decimal = CDec(0)
            Dim sngImportoTotSpeseAll As Decimal = CDec(0)
            Dim dblTotAccontoLordo As Decimal = CDec(0)
            Dim dblTotDeposito As Decimal = CDec(0)
            Dim dblPercentualeRitenuta_Acconto As Single = 0
            Dim dblPercentualeEnasarco As Single = 0
            Dim dblAliquotaIVA As Single = 0

            Dim bolSaldato As Boolean
            ' The residue is zero, so the order is always marked as settled.
            If sngImportoResiduo <= 0 Then
                bolSaldato = True
            Else
                bolSaldato = False
            End If

            Dim intIDTipologiaSoggetto As Integer
            Dim intIDTipoContatto As Integer
            ' Left at 0 and passed unchanged to the insert.
            Dim sintTipo_RagSoc As Integer

            Dim strRagioneSociale As String = ""
            Dim strIndirizzo As String = ""

            Dim strCitta As String = ""
            Dim strProvincia As String = ""
            Dim strCap As String = ""
            Dim strNazione As String = ""
            Dim strPIVA As String = ""
            Dim strCodiceFisc As String = ""


            Dim strRagSocSLega As String = ""
            Dim strIndirizzoSLega As String = ""
            Dim strCittaSLega As String = ""
            Dim strProvinciaSLega As String = ""
            Dim strCapSLega As String = ""
            Dim strNazioneSLega As String = ""


            Dim strIdentificatvoCassa As String
            Dim intRecuperaIDCategoria As Integer
            Dim bolApplicaRitenuta As Boolean
            Dim bolIvaSospesa As Boolean

            Dim intIDRagioneAcquisto As Integer

            Dim strDteOra_IT As String
            Dim intIDMagazzino As Integer

            Dim strNoteSuDocumento As String
            Dim dblTotRitenutaEnasarco As Decimal
            Dim bolAddebitaEnasarco As Boolean
            Dim strSiglaStatoRicevuto As String
            Dim strSiglaStatoRicevutoVia As String
            Dim strSiglaStatoSpedito As String
            Dim strSiglaStatoTransito As String
            Dim strSiglaStatoSpedizione As String
            Dim strSiglaStatoArrivato As String
            Dim strSiglaStatoConsegnato As String
            Dim strSiglaStatoInttConf As String

            '''''''
            ''Per Autofficina
            Dim intIDVeicoloCliente As Integer
            Dim strMarca As String
            Dim strModello As String
            Dim strTarga As String
            Dim StratxtKMAuto As String
            Dim strTelaio As String
            '
            '''''''''


            Dim intTipoRitenuta As Integer


            ' Zero reads the party from the documents form; otherwise the registry entry with that
            ' ID is used.
            If intIDFornitoreRif = 0 Then

                ' The party ID comes from txtIDAnagrafica and throws if that field is empty or not
                ' numeric.
                intIDCliente = Convert.ToInt32(CType(Me.Owner, Form_Documenti).txtIDAnagrafica.Text)
                If Len2(CType(Me.Owner, Form_Documenti).txtIDTipologiaSoggetto.Text) = 0 Then intIDTipologiaSoggetto = 0 Else intIDTipologiaSoggetto = Convert.ToInt32(CType(Me.Owner, Form_Documenti).txtIDTipologiaSoggetto.Text)
                If Len2(CType(Me.Owner, Form_Documenti).txtTipoContatto.Text) = 0 Then intIDTipoContatto = 0 Else intIDTipoContatto = Convert.ToInt32(CType(Me.Owner, Form_Documenti).txtTipoContatto.Text)

                strRagioneSociale = Trim(CType(Me.Owner, Form_Documenti).txtRagSoc_D.Text)
                strIndirizzo = Trim(CType(Me.Owner, Form_Documenti).txtIndirizzo_D.Text)
                strCitta = Trim(CType(Me.Owner, Form_Documenti).txtCittà_D.Text)
                strProvincia = Trim(CType(Me.Owner, Form_Documenti).txtProvincia_D.Text)
                strCap = Trim(CType(Me.Owner, Form_Documenti).txtCap_D.Text)
                strNazione = Trim(CType(Me.Owner, Form_Documenti).cmbNazione_D.Text)
                strPIVA = Trim(CType(Me.Owner, Form_Documenti).txtPIVA_D.Text)
                strCodiceFisc = Trim(CType(Me.Owner, Form_Documenti).txtCF_D.Text)
                ' This form has its own second-address controls (_D2), so the second address can
                ' differ from the main one.
                strRagSocSLega = Trim(CType(Me.Owner, Form_Documenti).txtRagSociale_D2.Text)
                strIndirizzoSLega = Trim(CType(Me.Owner, Form_Documenti).txtIndirizzo_D2.Text)
                strCittaSLega = Trim(CType(Me.Owner, Form_Documenti).txtCittà_D2.Text)
                strProvinciaSLega = Trim(CType(Me.Owner, Form_Documenti).txtProvincia_D2.Text)
                strCapSLega = Trim(CType(Me.Owner, Form_Documenti).txtCap_D2.Text)
                strNazioneSLega = Trim(CType(Me.Owner, Form_Documenti).cmbNazione_D2.Text)

            Else

                ' From here on the supplier ID stands in for the client ID in every later call.
                intIDCliente = intIDFornitoreRif

                Dim myDataSetCli As DataSet = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitoreRif & "'")

                ' With several rows the last one is kept; with none, the texts stay empty and the
                ' IDs stay 0.
                For i = 0 To myDataSetCli.Tables(0).Rows.Count - 1

                    ' A null or non-numeric IDTipologia or TipoContatto makes CInt throw.
                    intIDTipologiaSoggetto = CInt(myDataSetCli.Tables(0).Rows(i).Item("IDTipologia"))
                    intIDTipoContatto = CInt(myDataSetCli.Tables(0).Rows(i).Item("TipoContatto").ToString)
                    strRagioneSociale = myDataSetCli.Tables(0).Rows(i).Item("DescrizioneNominativo").ToString
                    strIndirizzo = myDataSetCli.Tables(0).Rows(i).Item("Indirizzo").ToString
                    strCitta = myDataSetCli.Tables(0).Rows(i).Item("Città").ToString
                    strProvincia = myDataSetCli.Tables(0).Rows(i).Item("Provincia").ToString
                    strCap = myDataSetCli.Tables(0).Rows(i).Item("Cap").ToString
                    strNazione = myDataSetCli.Tables(0).Rows(i).Item("Nazione").ToString
                    strPIVA = myDataSetCli.Tables(0).Rows(i).Item("Piva").ToString
                    strCodiceFisc = myDataSetCli.Tables(0).Rows(i).Item("CodiceFiscale").ToString
                    ' With a registry party there is no separate second address, so the main one
                    ' is copied.
                    strRagSocSLega = strRagioneSociale
                    strIndirizzoSLega = strIndirizzo
                    strCittaSLega = strCitta
                    strProvinciaSLega = strProvincia
                    strCapSLega = strCap
                    strNazioneSLega = strNazione
                Next i

            End If

            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                Dim strDescrFattura As String = strNomeDocumento & " N° " & strNumFatt & " (" & Trim(CType(Me.Owner, Form_Documenti).txtNomInModifica.Text) & ")  - del " & strDataDoc_IT

            Else

                Dim strDescrFattura As String = strNomeDocumento & " N° " & strNumFatt & " (" & strRagioneSociale & ")  - del " & strDataDoc_IT

            End If


            ' Zero-padded ("14:07:09"), as Mono's DateTimePicker parses exactly; the text is stored on
            ' the owner first and the insert uses what is read back.
            Dim dteOraCorrente As Date = Now

            Dim dteOra As String = dteOraCorrente.Hour.ToString("00")
            Dim dteMinuti As String = dteOraCorrente.Minute.ToString("00")
            Dim dteSecondi As String = dteOraCorrente.Second.ToString("00")

            CType(Me.Owner, Form_Documenti).dteOra.Text = dteOra & ":" & dteMinuti & ":" & dteSecondi

            strDteOra_IT = CType(Me.Owner, Form_Documenti).dteOra.Text


            ' The same identifier must reach both the insert and SQL_UltimoIDDocRegistrato for the
            ' read-back to find this order.
            strIdentificatvoCassa = Trim(_IdentificativoCASSA())

            intRecuperaIDCategoria = SQL_RecuperaIDCategoriaCliente(intIDCliente)

            ' For PrimaNota both flags come from the form's check boxes, and the cost centre is
            ' converted from the combo's SelectedValue when its text is not empty.
            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                bolApplicaRitenuta = CType(Me.Owner, Form_Documenti).opzIvaSospesa.Checked
                bolIvaSospesa = CType(Me.Owner, Form_Documenti).opzIvaPerCassa.Checked
                ' SelectedValue must convert to an integer whenever the combo shows text, or
                ' Convert.ToInt32 throws.
                If Len2(CType(Me.Owner, Form_Documenti).cmbCentriDiCosto.Text) = 0 Then intIDRagioneAcquisto = 0 Else intIDRagioneAcquisto = Convert.ToInt32(CType(Me.Owner, Form_Documenti).cmbCentriDiCosto.SelectedValue)

            Else

                bolApplicaRitenuta = False
                bolIvaSospesa = False
                intIDRagioneAcquisto = 0

            End If

            ' Stays 0 when the warehouse combo is empty.
            If Len2(CType(Me.Owner, Form_Documenti).cmbMagazzino.Text) <> 0 Then
                intIDMagazzino = Convert.ToInt32(CType(Me.Owner, Form_Documenti).cmbMagazzino.SelectedValue)
            End If


            ' No notes, no Enasarco, and all shipping-status codes blank.
            strNoteSuDocumento = ""
            dblTotRitenutaEnasarco = CDec(0)


            strSiglaStatoRicevuto = ""
            strSiglaStatoRicevutoVia = ""
            strSiglaStatoSpedito = ""
            strSiglaStatoTransito = ""
            strSiglaStatoSpedizione = ""
            strSiglaStatoArrivato = ""
            strSiglaStatoConsegnato = ""
            strSiglaStatoInttConf = ""
            bolAddebitaEnasarco = False

            ' Vehicle details are taken from the form only for PrimaNota; otherwise they are blank
            ' with vehicle ID 0.
            If intIDtipoDoc = eTipoDocumento.PrimaNota Then

                If Len2(CType(Me.Owner, Form_Documenti).txtIDVeicoloCliente.Text) = 0 Then intIDVeicoloCliente = 0 Else intIDVeicoloCliente = Convert.ToInt32(CType(Me.Owner, Form_Documenti).txtIDVeicoloCliente.Text)
                strMarca = Trim(CType(Me.Owner, Form_Documenti).cmbMarca.Text)
                strModello = Trim(CType(Me.Owner, Form_Documenti).txtModelloAuto.Text)
                strTarga = Trim(CType(Me.Owner, Form_Documenti).txtTarga.Text)
                StratxtKMAuto = Trim(CType(Me.Owner, Form_Documenti).txtKMPercorsi.Text)
                strTelaio = Trim(CType(Me.Owner, Form_Documenti).txtTelaio.Text)

            Else

                intIDVeicoloCliente = 0
                strMarca = ""
                strModello = ""
                strTarga = ""
                StratxtKMAuto = ""
                strTelaio = ""

            End If

            intTipoRitenuta = 0

            ' The argument order must stay in step with SQL_RegistraNuovoDoc and with the
            ' touch-screen method's call.
            ModSQL_AggDocumenti.SQL_RegistraNuovoDoc(intTipoDocumento, strNote, intIDCliente, intIDTipoContatto,
                intIDTipologiaSoggetto, strRagioneSociale, strIndirizzo, strCitta, strProvincia,
                strCap, strNazione, strPIVA, strCodiceFisc, strRagSocSLega, strIndirizzoSLega,
                strCittaSLega, strProvinciaSLega, strCapSLega, strNazioneSLega, sintTipo_RagSoc,
                Convert.ToInt32(strNumDoc), strSuff, strNumFatt, intAnnoDocumento, CDate(strDataDoc_IT), "", "", strNoteSuDocumento, "", "", "", "",
                sngSconto, sngEuro, sngSpeseAll, sngIVASpAll, sngImportoTotSpeseAll, "", "", CDate(strDatGlobale_IT), "",
                intRagguppaSpeseViveri, intIDUtenteConnesso, intIDModPagamento, "", dblTotAccontoSconto, dblTotAccontoCassa, "", dblTotAccontoLordo, dblTotDeposito,
                sngScontoCassa, sngPercentualeAcconto, dblAliquotaIVA, dblPercentualeRitenuta_Acconto, dblPercentualeEnasarco, dblImportoPagato, sngImportoResiduo, dblImportoAcconto, bolSaldato,
                "", Nothing, "", Nothing, strIdentificatvoCassa, strDteOra_IT, False, intRecuperaIDCategoria,
                bolApplicaRitenuta, bolIvaSospesa, intIDRagioneAcquisto, strSpeseViveri, strSiglaStatoTransito, strSiglaStatoSpedizione, strSiglaStatoArrivato, strSiglaStatoConsegnato, strSiglaStatoInttConf,
                intIDVeicoloCliente, strMarca, strModello, strTarga, StratxtKMAuto, strTelaio, intIDStatoAvanzamentopreventivo, Nothing, Nothing, bolAddebitaEnasarco, dblTotRitenutaEnasarco, CDec(0), False,
                "", "", "", "", "", strSiglaStatoRicevuto, strSiglaStatoRicevutoVia, strSiglaStatoSpedito, intTipoRitenuta, "")
            ' Reads back the ID of the order just inserted, by type and cash identifier, since the
            ' insert call returns nothing that is used.
            intIDDocumentoOrdine = SQL_UltimoIDDocRegistrato(intTipoDocumento, strIdentificatvoCassa)
            ' The detail lines are linked to the read-back ID, so they attach to the header saved
            ' just above.
            ScriviNeiDettagli(intIDDocumentoOrdine, collectionArtSelezionati, intIDCliente)

        End If

    End Sub


End Class
