Imports ClosedXML.Excel
Imports ObveVik.Modulo_AggQtaDisp
Imports ObveVik.Mod_SqlDataHelper
Imports System.Management
Imports System.Runtime.InteropServices
Imports Saraff.Twain
Imports Zen.Barcode
Imports System.Drawing
Imports System.Linq
Imports System.Data.SqlClient


Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni variabili"
    Private strDescrizioneDoc As String
    ''' <summary>
    ''' Forms part of the cash-book description. Inside ScriviNeiDettagli a local of the same name
    ''' hides this field.
    ''' </summary>
    Private strNomeDocumento As String

    Dim nCol_categoria As Integer
#End Region


#Region "Registra  Documento"
    ''' <summary>
    ''' Saves through Registra_ModificaDocumento with argument 0, then returns focus to the barcode
    ''' box so the next scan goes straight into it.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        Registra_ModificaDocumento(0)
        txtBarcode.Focus()
    End Sub

#End Region


#Region "Registrazione rate pagamenti e aggiornamento storico partite"
    ''' <summary>
    ''' Writes one payment record per row of dgRatePagamenti, tied to document intIDDoc. Every row
    ''' marked settled also gets a cash-book entry linked to that payment's new ID. The document
    ''' number, date, total and customer come from the form, not from the grid, so they are the same
    ''' for all instalments.
    ''' </summary>
    Sub ScriviNeiPagamenti(intIDDoc As Integer, intIDTipoDoc As Integer, strDescrDoc As String)
        ' Variables to hold values from the DataGridView
        Dim strNumRata As String
        Dim strDescrPagam As String
        Dim dtDataRata As Date?
        Dim intIDClientePag As Integer = Convert.ToInt32(txtIDCliente.Text)
        Dim decImportoRata As Decimal
        Dim strNumDocumento As String
        Dim strTipoDocumento As String
        Dim decTotDocumento As Decimal
        Dim strCliente As String
        Dim bolSaldato As Boolean
        Dim strAccreditoInConto As String
        Dim strNote As String
        Dim dtDataPagamento As Date?
        Dim decImportoResiduo As Decimal
        Dim decImportoSaldato As Decimal
        Dim intTipoConto As Integer
        Dim boolBloccato As Boolean
        Dim intIDBancaAzienda As Integer
        Dim intIDBancaNominativo As Integer
        Dim strDescrBancaAzienda As String
        Dim strDescrBancaNominativo As String
        Dim decImportoAgg1 As Decimal
        Dim decImportoAgg2 As Decimal
        ' Trimmed once here because the last part of the document number does not change between
        ' instalments.
        strNumDocumento = Trim(cmbNr2.Text)
        Dim intTipoContatto As Integer
        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = txtTipoContatto.Text
        End If
        ' Loop through each row in the DataGridView
        For nRiga As Integer = 0 To dgRatePagamenti.RowCount - 1 Step 1
            ' The numeric cells are converted without a DBNull check, so each instalment row must
            ' carry these values. CInt and implicit conversion of DBNull throw.
            Dim intIDModRataPagam As Integer = Convert.ToInt32(dgRatePagamenti.Item("dgIDModPagamento", nRiga).Value)
            decImportoRata = dgRatePagamenti.Item("dgImportoRata", nRiga).Value
            strDescrPagam = Convert.ToString(dgRatePagamenti.Item("dgDescrizionePagamento", nRiga).Value)
            bolSaldato = dgRatePagamenti.Item("dgSaldato", nRiga).Value
            Dim bolEntrata As Boolean = dgRatePagamenti.Item("dgEntrata", nRiga).Value
            Dim bolUscita As Boolean = dgRatePagamenti.Item("dgUscita", nRiga).Value

            ' Writes the form-level field, not a local variable. After the loop it keeps the last
            ' row's document type.
            intTipoDocumento = CInt(dgRatePagamenti.Item("dgTipoDocumento", nRiga).Value)
            strAccreditoInConto = dgRatePagamenti.Item("dgAccreditoInConto", nRiga).Value
            intTipoConto = CInt(dgRatePagamenti.Item("dgTipoConto", nRiga).Value)
            boolBloccato = dgRatePagamenti.Item("dgBloccato", nRiga).Value
            decImportoSaldato = dgRatePagamenti.Item("dgImportoSaldato", nRiga).Value
            decImportoResiduo = dgRatePagamenti.Item("dgImportoResiduo", nRiga).Value
            intIDBancaNominativo = CInt(dgRatePagamenti.Item("dgIDBancaNominativo", nRiga).Value)
            intIDBancaAzienda = CInt(dgRatePagamenti.Item("dgIDBancaAzienda", nRiga).Value)


            ' Bank descriptions may be DBNull in the grid and fall back to an empty string before
            ' being stored.
            If Not IsDBNull(dgRatePagamenti.Item("dgDescrBancaAzienda", nRiga).Value) Then strDescrBancaAzienda = dgRatePagamenti.Item("dgDescrBancaAzienda", nRiga).Value Else strDescrBancaAzienda = ""
            If Not IsDBNull(dgRatePagamenti.Item("dgDescrbancaNominativo", nRiga).Value) Then strDescrBancaNominativo = dgRatePagamenti.Item("dgDescrbancaNominativo", nRiga).Value Else strDescrBancaNominativo = ""

            'Carica da tabelle impostazioni
            decImportoResiduo = decImportoRata - decImportoSaldato

            ' Call the subroutine to register payment details
            Dim strNumDocCompleto As String = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & strNumDocumento
            ' Passed as the raw picker text, not as a Date, so the format follows the control's
            ' display settings.
            Dim dtDataDocCOmpleto As String = DataDoc.Text
            Dim decTotDocCompleto As Decimal = Convert.ToDecimal(txtTotImportoPagamento.Text)
            Dim strClienteDOc As String = Trim(txtCliente.Text)
            Dim bolAcconto As Boolean

            ' CBool accepts a DBNull-free true/false cell. The flag controls both the stored
            ' payment and the "Acconto " prefix of the cash-book description.
            bolAcconto = CBool(dgRatePagamenti.Item("dgAcconto", nRiga).Value)
            ' An empty note cell becomes an empty string, so the note sent to the database is
            ' never Nothing.
            If dgRatePagamenti.Item("dgNote", nRiga).Value <> Nothing Then
                strNote = dgRatePagamenti.Item("dgNote", nRiga).Value
            Else
                strNote = ""
            End If
            ' A payment type with no value is stored as "Non definito" rather than left blank.
            If Not IsDBNull(dgRatePagamenti.Item("dgTipoPagamento", nRiga).Value) Then
                strTipoDocumento = dgRatePagamenti.Item("dgTipoPagamento", nRiga).Value
            Else
                strTipoDocumento = "Non definito"
            End If

            Dim strAcc As String


            ' The trailing space lets this prefix sit directly before the document name. Nothing
            ' concatenates as an empty string, so non-deposit rows get no prefix. Example:
            ' "Incasso - Acconto " & name & " N° 12B".
            If bolAcconto = True Then strAcc = "Acconto " Else strAcc = Nothing
            Dim bolAssegnoIncassato As Boolean
            ' DBNull check boxes in these columns count as unchecked.
            If Not IsDBNull(dgRatePagamenti.Item("ColAssegnoIncassato", nRiga).Value) Then bolAssegnoIncassato = dgRatePagamenti.Item("ColAssegnoIncassato", nRiga).Value Else bolAssegnoIncassato = False
            ' The instalment date (dgDataRata) is passed as the first date of the payment and also
            ' dates the cash-book entry. The actual payment date from dgDataPagamento goes only
            ' into the payment record.
            Dim DtDataPagamentoEff As Date? = ToNullableDate(dgRatePagamenti.Item("dgDataRata", nRiga).Value)
            Dim DtDataPagamentoEff2 As Date? = ToNullableDate(dgRatePagamenti.Item("dgDataPagamento", nRiga).Value)
            Dim DtDataVers As Date? = ToNullableDate(dgRatePagamenti.Item("ColDataVersAssegni", nRiga).Value)
            Dim bolRibaEmessa As Boolean
            If Not IsDBNull(dgRatePagamenti.Item("colRibaEmessa", nRiga).Value) Then bolRibaEmessa = dgRatePagamenti.Item("colRibaEmessa", nRiga).Value Else bolRibaEmessa = False
            ' Always false here and passed unchanged to both the payment and the cash-book calls.
            Dim bolDocInseritoInBilEffettuato As Boolean = False

            ' Must run before the ID lookup below, which reads back the payment just inserted for
            ' this document.
            ModSQL_TabPagamenti.SQL_RegistraPagamenti(intIDModRataPagam, strDescrPagam, DtDataPagamentoEff, decImportoRata, bolSaldato, bolEntrata, bolUscita, intTipoDocumento, strDescrDoc, intIDDoc, strNumDocCompleto, dtDataDocCOmpleto, decTotDocCompleto, intIDClientePag, strClienteDOc, strAccreditoInConto, DtDataPagamentoEff2, decImportoResiduo, decImportoSaldato, intTipoConto, boolBloccato, intIDBancaAzienda, intIDBancaNominativo, strDescrBancaAzienda, strDescrBancaNominativo, intTipoContatto, bolAcconto, strNote, strTipoDocumento, bolDocInseritoInBilEffettuato, DtDataVers, bolAssegnoIncassato, bolRibaEmessa)

            ' Registrazione prima nota  contabile
            Dim intIDPagamentoAppenaRegistrato As Integer = ModSQL_TabPagamenti.SQL_UltimoIDPagamRegistrato(intIDTipoDoc, intIDDoc)
            ' Only settled instalments reach the cash book. Unsettled ones are recorded as
            ' payments alone.
            If bolSaldato = True Then

                Dim intIDRiconciliazEC As Integer = 0
                Dim strTipoMovimAgg As String
                Dim strCausaleAgg As String
                ' Any row not flagged as income, including one with neither flag set, is booked as
                ' an outgoing "Pagamento".
                If bolEntrata = True Then
                    strTipoMovimAgg = "Entrata"
                    strCausaleAgg = "Incasso - "
                Else
                    strTipoMovimAgg = "Uscita"
                    strCausaleAgg = "Pagamento - "
                End If
                ' The amount argument is the whole document total from txtTotImportoPagamento,
                ' while decImportoSaldato is passed separately. decImportoAgg1 and decImportoAgg2
                ' are never assigned, so they pass the Decimal default of 0.
                ModSQL_TabPrimaNotaContabile.SQL_RegistraPrimaNOtaContabile(strTipoMovimAgg, DtDataPagamentoEff, strCausaleAgg & strAcc & strNomeDocumento & " N° " & strNumDocCompleto, Convert.ToDecimal(txtTotImportoPagamento.Text), strDescrPagam, intIDUtenteConnesso, intIDBancaAzienda, strDescrBancaAzienda, intAnnoDocumento, intIDDoc, strAccreditoInConto, intIDPagamentoAppenaRegistrato, intIDTipoDoc, intIDCliente, Trim(txtCliente.Text), intTipoConto, decImportoSaldato, strTipoDocumento, strNote, intIDRiconciliazEC, decImportoAgg1, decImportoAgg2, bolDocInseritoInBilEffettuato)
            End If
        Next
    End Sub


#End Region

#Region "Registrazione corpo Documento"
    ''' <summary>
    ''' Writes every line of dgDettagli as a document detail. Lines flagged as returns are first
    ''' loaded back into stock as a "CARICO" movement. After all lines it calls procedAggMovimenti
    ''' and then refreshes stock totals and zeroes negative quantities. intIDTipoDoc goes only to
    ''' the warehouse movement, while the detail rows take the form field intTipoDocumento.
    ''' </summary>
    Sub ScriviNeiDettagli(intIDDoc As Integer, intIDTipoDoc As Integer)
        Dim strNumDocMagazzino As String
        Dim strCodArticolo As String
        Dim strDescrizione As String
        Dim strUnitaMis As String
        Dim intIDListino As Integer
        Dim strNote As String
        Dim strCodIvaPerc As String
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim strParzialeScontoVal As String
        Dim strParzialeSconto1 As String
        Dim strParzialeSconto2 As String
        Dim strParzialeSconto3 As String
        Dim strImponibile As String
        Dim strImposta As String
        Dim strimportoTot As String
        Dim strNumDocAcquisto As String
        Dim strDescrClienteFornitore As String
        Dim selectedImageData As Byte()
        Dim decProvvRiv As Decimal
        Dim strNomeDocumento As String
        Dim intIDArticolo As Integer
        Dim strCategoria As String
        Dim intIDCategoria As Integer
        Dim intIDCodIva As Integer
        Dim strPerc As String
        Dim decAliq As Decimal
        Dim decPercRicarico As Decimal
        Dim strQuantità As String
        Dim decQuantità As Decimal
        Dim strPrzUnit As String
        Dim decPrzUnit As Decimal
        Dim strSconto1 As String
        Dim decSconto1 As Decimal
        Dim strSconto2 As String
        Dim decSconto2 As Decimal
        Dim strSconto3 As String
        Dim decSconto3 As Decimal
        Dim strTotImponibile As String
        Dim decTotImponibile As Decimal
        Dim strTotImposta As String
        Dim decTotImposta As Decimal
        Dim strprzAcquisto As String
        Dim decprzAcquisto As Decimal
        Dim bolCalcRitAcconto As Boolean
        Dim bolIncluso As Boolean
        Dim bolScaricaMagaz As Boolean
        Dim bolScaricaMagazz As Boolean
        Dim strCodiceLotto As String
        Dim dtDataScadLotto As Date?
        Dim dtDataProdLotto As Date?
        Dim dtDataRifDoc As Date?
        Dim sngQtaAgg As Single
        Dim intIDGruppoTel As Integer
        Dim strGruppoTel As String
        Dim intIDNewsLatters As Integer
        Dim strIDNewsLetters As String
        ' CDate parses the picker text using the current culture, so the picker's display format
        ' must be one CDate can read.
        Dim dtDataDoc As Date = CDate(DataDoc.Text)
        Dim strCliente As String = Trim(txtCliente.Text)
        Dim intTipoContatto As Integer
        Dim intIDNominativo As Integer
        Dim intIDRiga As Integer
        Dim intAnnoDoc As Integer
        ' Human-readable document name shared by every warehouse movement and by
        ' procedAggMovimenti. It has the form: description, " N° ", the joined number, " del ",
        ' the date text.
        Dim strNomeDoc As String = strDescrizioneDoc & " N° " & Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " del " & DataDoc.Text
        Dim decPrzAcq As Decimal = 0
        Dim intIDUtente As Integer = intIDUtenteConnesso
        Dim strNoteMovMagazzino As String
        Dim strTaglia As String
        Dim strColore As String
        Dim strIDFornitoreRif As Integer
        Dim strNomeFornitoreRifDocMagazz As String
        '-------------------------------------------------------------------------------------------------------------
        Dim decQtaChiusura As Decimal = 0
        Dim intIDTipologiaArt As Integer
        Dim IDAzione As Integer
        Dim intIDTaglia As Integer
        Dim intIDColore As Integer
        Dim intIDMagaz As Integer
        Dim strNotaCassa As String
        '-------------------------------------------------------------------------------------------------------------

        If Len2(txtIDCliente.Text) = 0 Or txtIDCliente.Text = "0" Then
            intIDNominativo = 0
        Else
            intIDNominativo = Convert.ToInt32(txtIDCliente.Text)
        End If
        If intIDNominativo = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = Mod_FunzioniSQL.SQL_RicavaTipoContatto(intIDNominativo)
        End If


        Dim intTipoConto As Integer
        ' Same concatenation as the payment document number, so detail rows and payments carry the
        ' same number string.
        strNumDocMagazzino = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)
        For nRiga As Integer = 0 To dgDettagli.RowCount - 1 Step 1

            Dim nPosRiga As Integer

            ' DBNull row ID and position both become 0 before being passed to the detail insert. A
            ' new document's rows, also those copied from a saved one, always get new IDs.
            If Not Registra AndAlso Not IsDBNull(dgDettagli.Item("IDRiga", nRiga).Value) Then intIDRiga = CInt(dgDettagli.Item("IDRiga", nRiga).Value) Else intIDRiga = 0
            If Not IsDBNull(dgDettagli.Item("Col_nPos", nRiga).Value) Then nPosRiga = CInt(dgDettagli.Item("Col_nPos", nRiga).Value) Else nPosRiga = 0

            If Len2(CStr(dgDettagli.Item(nCol_CodArticolo, nRiga).Value)) = 0 Then strCodArticolo = "" Else strCodArticolo = CStr(dgDettagli.Item(nCol_CodArticolo, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_Descrizione, nRiga).Value)) = 0 Then strDescrizione = "" Else strDescrizione = CStr(dgDettagli.Item(nCol_Descrizione, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_categoria, nRiga).Value)) = 0 Then strCategoria = "" Else strCategoria = CStr(dgDettagli.Item(nCol_categoria, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_UnitàM, nRiga).Value)) = 0 Then strUnitaMis = "" Else strUnitaMis = CStr(dgDettagli.Item(nCol_UnitàM, nRiga).Value)
            ' Empty cells fall back to neutral values: 0 for amounts and IDs, False for flags, and
            ' price list 1 for the listino.
            If Len2(CStr(dgDettagli.Item(nCol_Quantità, nRiga).Value)) = 0 Then decQuantità = 0 Else decQuantità = CDec(CDec(dgDettagli.Item(nCol_Quantità, nRiga).Value))
            If Len2(CStr(dgDettagli.Item(nCol_Listino, nRiga).Value)) = 0 Then intIDListino = 1 Else intIDListino = CInt(dgDettagli.Item(nCol_Listino, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_PrzUnit4dec, nRiga).Value)) = 0 Then decPrzUnit = 0 Else decPrzUnit = CDec(dgDettagli.Item(nCol_PrzUnit4dec, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_Sconto1, nRiga).Value)) = 0 Then decSconto1 = 0 Else decSconto1 = CDec(dgDettagli.Item(nCol_Sconto1, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_Sconto2, nRiga).Value)) = 0 Then decSconto2 = 0 Else decSconto2 = CDec(dgDettagli.Item(nCol_Sconto2, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_Sconto3, nRiga).Value)) = 0 Then decSconto3 = 0 Else decSconto3 = CDec(dgDettagli.Item(nCol_Sconto3, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_TotImponibile, nRiga).Value)) = 0 Then decTotImponibile = 0 Else decTotImponibile = CDec(dgDettagli.Item(nCol_TotImponibile, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_TotImposta, nRiga).Value)) = 0 Then decTotImposta = 0 Else decTotImposta = CDec(dgDettagli.Item(nCol_TotImposta, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_IDarticolo, nRiga).Value)) = 0 Then intIDArticolo = 0 Else intIDArticolo = CInt(dgDettagli.Item(nCol_IDarticolo, nRiga).Value)
            ' Year and VAT code have no empty-cell fallback, so every line must carry them. The
            ' VAT code is also needed to look up the rate used for decAliq.
            intAnnoDoc = CInt(dgDettagli.Item(nCol_Anno, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_IDCategorie, nRiga).Value)) = 0 Then intIDCategoria = 0 Else intIDCategoria = CInt(dgDettagli.Item(nCol_IDCategorie, nRiga).Value)
            intIDCodIva = CInt(dgDettagli.Item(nCol_IDCodIva, nRiga).Value)
            decAliq = Mod_TabCodiciIva.SQL_RicavaAliqIva(intIDCodIva)
            If Len2(CStr(dgDettagli.Item(nCol_Provv, nRiga).Value)) = 0 Then decProvvRiv = 0 Else decProvvRiv = CDec(dgDettagli.Item(nCol_Provv, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_percentRic, nRiga).Value)) = 0 Then decPercRicarico = 0 Else decPercRicarico = CDec(dgDettagli.Item(nCol_percentRic, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_prezzoAcquisto, nRiga).Value)) = 0 Then decprzAcquisto = 0 Else decprzAcquisto = CDec(dgDettagli.Item(nCol_prezzoAcquisto, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_CalcRitAcconto, nRiga).Value)) = 0 Then bolCalcRitAcconto = False Else bolCalcRitAcconto = CBool(dgDettagli.Item(nCol_CalcRitAcconto, nRiga).Value)
            ' The warehouse ID comes from a named column and is used both for the detail row and,
            ' on returns, for the stock movement and warehouse name lookup.
            If Len2(CStr(dgDettagli.Item("colIDMagazzino", nRiga).Value)) = 0 Then intIDMagaz = 0 Else intIDMagaz = CInt(dgDettagli.Item("colIDMagazzino", nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_IDTipoConto, nRiga).Value)) = 0 Then intTipoConto = 0 Else intTipoConto = CInt(dgDettagli.Item(nCol_IDTipoConto, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_IDDocIncluso, nRiga).Value)) = 0 Then intIDDocIncluso = 0 Else intIDDocIncluso = CInt(dgDettagli.Item(nCol_IDDocIncluso, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_IDTipoDocIncluso, nRiga).Value)) = 0 Then intIDTipoDocIncluso = 0 Else intIDTipoDocIncluso = CInt(dgDettagli.Item(nCol_IDTipoDocIncluso, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(nCol_ScaricaMagazzino, nRiga).Value)) = 0 Then bolScaricaMagaz = False Else bolScaricaMagaz = CBool(dgDettagli.Item(nCol_ScaricaMagazzino, nRiga).Value)

            Dim ClasseEner As Integer
            If Not IsDBNull(dgDettagli.Item(ncol_SerialeLotto, nRiga).Value) Then strCodiceLotto = CStr(dgDettagli.Item(ncol_SerialeLotto, nRiga).Value) Else strCodiceLotto = ""

            dtDataScadLotto = ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, nRiga).Value)
            dtDataProdLotto = ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, nRiga).Value)

            ' A missing reference-supplier ID falls back to 0. The supplier name is copied as it
            ' stands.
            If Len2(CStr(dgDettagli.Item(ncol_IdFornRif, nRiga).Value)) <> 0 Then strIDFornitoreRif = CInt(dgDettagli.Item(ncol_IdFornRif, nRiga).Value) Else strIDFornitoreRif = 0
            strNomeFornitoreRifDocMagazz = CStr(dgDettagli.Item(ncol_NomeFornRif, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value)) = 0 Then intIDTipologiaArt = 0 Else intIDTipologiaArt = CInt(dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value)
            ' The value from the NumReparto column is stored in ClasseEner and passed to the
            ' detail insert under that name.
            If Not IsDBNull(dgDettagli.Item(ncol_NumReparto, nRiga).Value) Then ClasseEner = CInt(dgDettagli.Item(ncol_NumReparto, nRiga).Value) Else ClasseEner = 0

            If Not IsDBNull(dgDettagli.Item(ncol_Taglia, nRiga).Value) Then strTaglia = CStr(dgDettagli.Item(ncol_Taglia, nRiga).Value) Else strTaglia = ""
            If Not IsDBNull(dgDettagli.Item(ncol_Colore, nRiga).Value) Then strColore = CStr(dgDettagli.Item(ncol_Colore, nRiga).Value) Else strColore = ""
            If Len2(CStr(dgDettagli.Item(ncol_IDTaglia, nRiga).Value)) = 0 Then intIDTaglia = 0 Else intIDTaglia = CInt(dgDettagli.Item(ncol_IDTaglia, nRiga).Value)
            If Len2(CStr(dgDettagli.Item(ncol_IDColore, nRiga).Value)) = 0 Then intIDColore = 0 Else intIDColore = CInt(dgDettagli.Item(ncol_IDColore, nRiga).Value)

            '-------------------------------------------------------------------------------------------------------------
            decQtaChiusura = decQuantità
            Dim decQtaResa As Decimal = 0
            Dim intIDCorrispettivo As Integer = 0
            Dim strNomeMovimentoCassaEC As String
            Dim intIDRiconcEc As Integer = 0
            Dim strCodPagamentoSIA As String = Nothing
            Dim bolMovimAutofatt As Boolean = False
            '-------------------------------------------------------------------------------------------------------------

            Dim strNomeMagazz As String
            Dim strPagamenColleg As String
            Dim TotImponibileRicavo As Decimal

            ' Return lines are marked as included and force bolScaricaMagaz to False, overriding
            ' the grid's own discharge flag. bolScaricaMagazz is set to True only here. Ordinary
            ' lines write no stock movement in this loop.
            If dgDettagli(ncol_reso, nRiga).Value = True Then
                bolIncluso = True
                bolScaricaMagaz = False
                ' The sign is flipped before loading. For example, a return line with quantity -3
                ' gives 3 units "CARICO". Conversion to Integer rounds any fractional quantity to
                ' a whole number.
                Dim intQtaReso As Integer = -1 * decQuantità
                Dim NDocMagazz As Integer = 0
                Dim ProgressivoDoc As Integer = 0
                '-------------------------------------------------------------------------------------------------------------
                Dim intIDCassa As Integer = 0

                ' Warehouse name and account-type description are looked up per return line
                ' because the movement stores them as text alongside the IDs.
                strNomeMagazz = Mod_FunzioniSQL.SQL_RicavaNomeMagazzino(intIDMagaz)
                strPagamenColleg = Mod_FunzioniSQL.SQL_RicavaTipologiaConto(intTipoConto)

                bolScaricaMagazz = True

                ' Registrazione movimenti di magazzino
                SQL_InserisciMovimentiInMagazzino(dtDataDoc, intIDCategoria, strCategoria, intIDArticolo, strCodArticolo, strDescrizione, intIDNominativo, strCliente, intQtaReso, NDocMagazz, decPrzUnit, strNomeDoc, intAnnoDoc, decPercRicarico, intIDListino, intIDDoc, intIDTipoDoc, ProgressivoDoc, intIDMagaz, intIDUtente, intIDCodIva, decAliq, intTipoConto, "CARICO", strCodiceLotto, dtDataScadLotto, intIDTipologiaArt, decSconto1, decSconto2, decSconto3, decPrzAcq, Nothing, Nothing, 0, strNomeMagazz, intTipoContatto, strPagamenColleg, intIDCassa, intIDTaglia, intIDColore, strTaglia, strColore, strIDFornitoreRif, strNomeFornitoreRifDocMagazz, dtDataProdLotto, bolScaricaMagazz, "", 0, 0, bolMovimAutofatt, 0)
            Else
                bolIncluso = False
                bolScaricaMagazz = False
            End If

            ' The revenue total comes from its named column and falls back to 0 when empty.
            If Len2(CStr(dgDettagli.Item("TotImponibileRicavo", nRiga).Value)) = 0 Then TotImponibileRicavo = 0 Else TotImponibileRicavo = CDec(dgDettagli.Item("TotImponibileRicavo", nRiga).Value)
            ' Runs for every line, return or not, after any stock movement for that line. The
            ' second argument is the form field intTipoDocumento, whose value may have been set by
            ' ScriviNeiPagamenti.
            ModSQL_TabDocumentoDettaglio.SQL_RegistraDettagliDoc(intIDDoc, intTipoDocumento, strNumDocMagazzino, strCodArticolo, strDescrizione, strCategoria, strUnitaMis, decAliq, decQuantità, intIDListino, decPrzUnit, Nothing, decSconto1, decSconto2, decSconto3, decTotImposta, decTotImponibile, intIDArticolo, intIDCodIva, intAnnoDoc, intIDCategoria, decPercRicarico, decprzAcquisto, decProvvRiv, bolCalcRitAcconto, intIDMagaz, intTipoConto, intIDDocIncluso, intIDTipoDocIncluso, bolScaricaMagaz, bolIncluso, strCodiceLotto, dtDataScadLotto, intIDTipologiaArt, ClasseEner, intIDTaglia, intIDColore, strTaglia, strColore, strIDFornitoreRif, strNomeFornitoreRifDocMagazz, dtDataProdLotto, decQtaChiusura, decQtaResa, intIDCorrispettivo, bolScaricaMagazz, sngQtaAgg, bolMovimAutofatt, TotImponibileRicavo, intIDNominativo, intIDRiconcEc, strCodPagamentoSIA, dtDataRifDoc, 0, 0, intIDRiga, nPosRiga, False)

        Next
        ' Called once after all lines, with the customer, document name and date computed before
        ' the loop.
        procedAggMovimenti(intIDDoc, intIDNominativo, strCliente, strNomeDoc, intIDUtente, intTipoContatto, dtDataDoc)

        ' Aggiorna giacenza totale articoli
        Mod_FunzioniSQL.SQL_AggiornaGiacenzaTotale()
        Mod_FunzioniSQL.SQL_AggiornaaZeroArticoliConQtaNegativa()

    End Sub

#End Region
End Class
