Imports System.Data.SqlClient
Imports System.Text

Partial Public Class Form_FattCaricoMagazzino
    Inherits System.Windows.Forms.Form

    'Colonne DataGridView *********************************************************
    Dim nCol_CodArticolo As Integer
    Dim nCol_UnitàM As Integer
    Dim nCol_Quantità As Integer
    Dim nCol_PrzUnit4dec As Integer
    Dim nCol_Sconto1 As Integer
    Dim nCol_Sconto2 As Integer
    Dim nCol_Sconto3 As Integer
    Dim nCol_TotImponibile As Integer
    Dim nCol_TotImposta As Integer
    Dim nCol_IDarticolo As Integer
    Dim nCol_IDCodIva As Integer
    Dim nCol_Anno As Integer
    Dim nCol_IDCategorie As Integer
    Dim nCol_IDTipoConto As Integer
    Dim nCol_IDDocIncluso As Integer
    Dim nCol_IDTipoDocIncluso As Integer
    Dim nCol_CaricaMagazzino As Integer
    Dim nCol_SerialeLotto As Integer
    Dim ncol_DataScadLotto As Integer
    Dim nCol_IDTipologiaArt As Integer
    Dim ncol_Taglia As Integer
    Dim ncol_Colore As Integer
    Dim ncol_IDTaglia As Integer
    Dim ncol_IDColore As Integer
    Dim nCol_DataProdLotto As Integer

    ''' <summary>
    ''' Index of the cost centre column; an empty cell gives 0.
    ''' </summary>
    Dim ncol_IDCentroDiCosto As Integer

    ''' <summary>
    ''' Saves every grid row of document intIDFatt. Empty cells become 0, "" or False, and each row
    ''' is written with SQL_RegistraDettagliDoc; supplier and list prices may then be updated, and a
    ''' colour variant added for type 4 articles. Only after all rows are saved are the movements
    ''' recorded once for the whole document and stock levels refreshed, so the header must already
    ''' exist with ID intIDFatt.
    ''' </summary>
    Public Sub ScriviNeiDettagli(intIDFatt As Integer)
        Dim rowStart As Integer
        Dim strCACCODICE As String
        Dim strCADESART As String
        Dim strCAUNIMIS As String

        Dim sngQtaMov As Single 'Quantità della Riga
        Dim sngSconto1 As Single
        Dim sngSconto2 As Single
        Dim sngSconto3 As Single
        ' These stay at zero or False, since nothing assigns them, and are passed as such for
        ' every row.
        Dim sngRicarico As Single
        Dim sngProvvigione As Single
        Dim sngPeso As Single
        Dim sngVolume As Single
        Dim sngScontoExtra As Single
        Dim boolCarica As Boolean
        Dim boolOmaggio As Boolean


        Dim intIDArticolo As Integer
        Dim intAnnoRiga As Integer
        Dim intiDCategoria As Integer
        Dim intIDCodIva As Integer
        Dim decPerIva As Decimal
        Dim intIDMagazzino As Integer
        Dim intIDTipoConto As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        ' Always 0 here, so no row is saved with an already fulfilled quantity.
        Dim intQtaEvasa As Integer
        ' Document number joined to its suffix with no separator; for example "12" and "B" give
        ' "12B". It is passed to every row.
        Dim strSqlWhere As String = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)
        Dim StrCategoria As String

        Dim decPrezzoArt As Decimal
        Dim decImportoIva As Decimal
        Dim decImportoRiga As Decimal
        Dim strSerialeLotto As String
        Dim dteDataScadLotto As Nullable(Of Date)
        Dim dteDataProdLotto As Nullable(Of Date)
        Dim intIDTipologiaArt As Integer
        Dim IDTaglia As Integer
        Dim IDColore As Integer
        Dim strTaglia As String
        Dim strColore As String
        Dim intIDCentroDiCosto As Integer
        ' The picker's display text is converted to a Date for the movement records.
        Dim dataDoc As Date = dteDataRegDoc.Text

        Dim dteDataFatt As String = dteDataFattura.Text 'Data Fattura
        Dim StrNumeroFatt As String = Trim(txtNumFatt.Text)

        Dim strDescMov As String = "CARICO" 'Valore di Default

        Dim IDUtente As Integer
        Dim cntTipoAnag As Integer

        Dim IDCliente As Integer

        Dim NomeFornitore As String

        Dim strDescrDoc As String

        ' Recomputed just below; the result is 0 when the supplier box is empty or "0".
        IDCliente = DbInteger(txtIDFornitore.Text)
        intQtaEvasa = 0

        NomeFornitore = Trim(txtNomInModifica.Text)
        ' Supplier orders (15) and type 21 show the internal number, while other types show the
        ' supplier invoice number; for example "Ordine", 7 and the invoice date give "Ordine N° 7
        ' del " plus the date text. The date always comes from dteDataFattura.
        If intTipoDocumento = 15 Or intTipoDocumento = 21 Then 'ORDINE FORNITORE

            strDescrDoc = strNomeDocumento & " N° " & txtNumDoc.Text & " del " & DataPerDescrizione(dteDataFattura.Value)
        Else

            strDescrDoc = strNomeDocumento & " N° " & txtNumFatt.Text & " del " & DataPerDescrizione(dteDataFattura.Value)

        End If
        ' The connected user is stored with the movements.
        IDUtente = VariabiliGlobali.intIDUtenteConnesso

        If Len2(txtIDFornitore.Text) = 0 _
        Or txtIDFornitore.Text = "0" Then
            IDCliente = 0
        Else
            IDCliente = DbInteger(txtIDFornitore.Text)
        End If

        ' With no supplier, the contact type is 0 and no lookup is made.
        If IDCliente = 0 Then
            cntTipoAnag = 0
        Else
            cntTipoAnag = SQL_RicavaTipoContatto(IDCliente)
        End If

        ' Grid row index. The loop stops when it reaches RowCount, so with zero rows no detail is
        ' written, but movements and stock are still refreshed after the loop.
        rowStart = 0 'Posizione riga griglia

        Do Until rowStart = dgDettagli.RowCount

            ' Each cell whose Len2 is 0 gets a neutral default (empty text, zero or False) before
            ' conversion, so blank cells do not reach CSng, CDec or CInt.
            If Len2(dgDettagli(nCol_CodArticolo, rowStart).Value) = 0 Then
                strCACCODICE = ""
            Else
                strCACCODICE = dgDettagli(nCol_CodArticolo, rowStart).Value
            End If

            If Len2(dgDettagli(nCol_Descrizione, rowStart).Value) = 0 Then
                strCADESART = ""
            Else
                strCADESART = dgDettagli(nCol_Descrizione, rowStart).Value
            End If

            If Len2(dgDettagli(nCol_UnitàM, rowStart).Value) = 0 Then
                strCAUNIMIS = ""
            Else
                strCAUNIMIS = dgDettagli(nCol_UnitàM, rowStart).Value
            End If

            If Len2(dgDettagli(nCol_Quantità, rowStart).Value) = 0 Then
                sngQtaMov = 0
            Else
                sngQtaMov = CSng(dgDettagli(nCol_Quantità, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_PrzUnit4dec, rowStart).Value) = 0 Then
                decPrezzoArt = 0
            Else
                decPrezzoArt = CDec(dgDettagli(nCol_PrzUnit4dec, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_Sconto1, rowStart).Value) = 0 Then
                sngSconto1 = 0
            Else
                sngSconto1 = CSng(dgDettagli(nCol_Sconto1, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_Sconto2, rowStart).Value) = 0 Then
                sngSconto2 = 0
            Else
                sngSconto2 = CSng(dgDettagli(nCol_Sconto2, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_Sconto3, rowStart).Value) = 0 Then
                sngSconto3 = 0
            Else
                sngSconto3 = CSng(dgDettagli(nCol_Sconto3, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_TotImponibile, rowStart).Value) = 0 Then
                decImportoRiga = 0
            Else
                decImportoRiga = CDec(dgDettagli(nCol_TotImponibile, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_TotImposta, rowStart).Value) = 0 Then
                decImportoIva = 0
            Else
                decImportoIva = CDec(dgDettagli(nCol_TotImposta, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_IDarticolo, rowStart).Value) = 0 Then
                intIDArticolo = 0
            Else
                intIDArticolo = CInt(dgDettagli(nCol_IDarticolo, rowStart).Value)
            End If

            ' Every row takes the document year, and the grid cell is overwritten so it shows the
            ' same value that is saved.
            intAnnoRiga = intAnnoDocumento
            dgDettagli(nCol_Anno, rowStart).Value = intAnnoDocumento 'Aggiornamento riga griglia

            If Len2(dgDettagli(nCol_IDCategorie, rowStart).Value) = 0 Then
                intiDCategoria = 0
            Else
                intiDCategoria = CInt(dgDettagli(nCol_IDCategorie, rowStart).Value) 'IDCATEGORIA
            End If

            intIDCodIva = CInt(dgDettagli(nCol_IDCodIva, rowStart).Value) 'IDCODICEIVA
            ' The VAT rate is looked up from the database once per row, from that row's VAT code
            ' ID.
            decPerIva = SQL_RicavaAliqIva(intIDCodIva)

            ' The warehouse column is read by name rather than through an index field.
            If Len2(dgDettagli("colIDMagazzino", rowStart).Value) = 0 Then
                intIDMagazzino = 0
            Else
                intIDMagazzino = CInt(dgDettagli("colIDMagazzino", rowStart).Value) 'IDMAGAZZINO
            End If

            If Len2(dgDettagli(nCol_IDTipoConto, rowStart).Value) = 0 Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = CInt(dgDettagli(nCol_IDTipoConto, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_IDDocIncluso, rowStart).Value) = 0 Then
                intIDDocIncluso = 0
            Else
                intIDDocIncluso = CInt(dgDettagli(nCol_IDDocIncluso, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_IDTipoDocIncluso, rowStart).Value) = 0 Then
                intIDTipoDocIncluso = 0
            Else
                intIDTipoDocIncluso = CInt(dgDettagli(nCol_IDTipoDocIncluso, rowStart).Value)
            End If

            If Len2(dgDettagli(nCol_CaricaMagazzino, rowStart).Value) = 0 Then
                boolCarica = False
            Else
                boolCarica = CBool(dgDettagli(nCol_CaricaMagazzino, rowStart).Value)
            End If

            ' A DBNull serial becomes Nothing, unlike size and colour, which become empty strings.
            If Not IsDBNull(dgDettagli(nCol_SerialeLotto, rowStart).Value) Then
                strSerialeLotto = dgDettagli(nCol_SerialeLotto, rowStart).Value
            Else
                strSerialeLotto = Nothing
            End If

            dteDataScadLotto = ToNullableDate(dgDettagli(ncol_DataScadLotto, rowStart).Value)
            dteDataProdLotto = ToNullableDate(dgDettagli(nCol_DataProdLotto, rowStart).Value)

            If Len2(dgDettagli(nCol_IDTipologiaArt, rowStart).Value) = 0 Then
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = CInt(dgDettagli(nCol_IDTipologiaArt, rowStart).Value)
            End If

            ' Category name looked up from its ID; a missing name is stored as "".
            StrCategoria = SQL_RicavacategoriaXID(intiDCategoria)
            If StrCategoria Is Nothing Then
                StrCategoria = ""
            End If

            ' DBNull size or colour text is saved as "".
            If Not IsDBNull(dgDettagli(ncol_Taglia, rowStart).Value) Then
                strTaglia = dgDettagli(ncol_Taglia, rowStart).Value
            Else
                strTaglia = ""
            End If

            If Not IsDBNull(dgDettagli(ncol_Colore, rowStart).Value) Then
                strColore = dgDettagli(ncol_Colore, rowStart).Value
            Else
                strColore = ""
            End If

            If Len2(dgDettagli(ncol_IDTaglia, rowStart).Value) = 0 Then
                IDTaglia = 0
            Else
                IDTaglia = CInt(dgDettagli(ncol_IDTaglia, rowStart).Value)
            End If

            If Len2(dgDettagli(ncol_IDColore, rowStart).Value) = 0 Then
                IDColore = 0
            Else
                IDColore = CInt(dgDettagli(ncol_IDColore, rowStart).Value)
            End If

            If Len2(dgDettagli(ncol_IDCentroDiCosto, rowStart).Value) = 0 Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = CInt(dgDettagli(ncol_IDCentroDiCosto, rowStart).Value)
            End If

            Dim TotImponibileCostoUnitario As Decimal
            Dim TotImpostaCostoUnitario As Decimal

            ' Both unit costs are read by column name and converted implicitly to Decimal.
            TotImponibileCostoUnitario = dgDettagli("PrzUnitarioAcquisto", rowStart).Value
            TotImpostaCostoUnitario = dgDettagli("PrzUnitarioAcquistoivato", rowStart).Value

            Dim boolCaricaInMagazzino As Boolean
            Dim boolScaricaMagazzino As Boolean

            ' The row's load flag is mapped by document type: 10 and 15 turn it into a load, and
            ' 21 into an unload. For any other type neither flag is assigned, so both stay False.
            If intTipoDocumento = 10 Or intTipoDocumento = 15 Then
                boolCaricaInMagazzino = boolCarica
                boolScaricaMagazzino = False
            ElseIf intTipoDocumento = 21 Then
                boolCaricaInMagazzino = False
                boolScaricaMagazzino = boolCarica

            End If
            ' Rows from this screen are never descriptive, have no grouping (0) and carry no note.
            Dim boolRigaDescrittiva As Boolean = False
            Dim intCntGruppoCorr As Integer = 0
            Dim strNoteRiga As String = Nothing

            ' The arguments are positional, so their order must match SQL_RegistraDettagliDoc
            ' exactly. The literal 0, False and Nothing values fill fields this screen does not
            ' set, and IDCliente is passed in two positions.
            SQL_RegistraDettagliDoc(intIDFatt, intTipoDocumento, strSqlWhere, strCACCODICE, strCADESART, StrCategoria,
            strCAUNIMIS, decPerIva, sngQtaMov, intQtaEvasa, decPrezzoArt, 0, sngSconto1, sngSconto2, sngSconto3,
            decImportoIva, decImportoRiga, intIDArticolo, intIDCodIva, intAnnoRiga,
            intiDCategoria, sngRicarico, TotImponibileCostoUnitario, sngProvvigione, boolOmaggio, intIDMagazzino, intIDTipoConto, intIDDocIncluso, intIDTipoDocIncluso,
            boolScaricaMagazzino, boolCaricaInMagazzino, strSerialeLotto, dteDataScadLotto, intIDTipologiaArt, 0, IDTaglia, IDColore, strTaglia, strColore, IDCliente, NomeFornitore,
            dteDataProdLotto, sngPeso, sngVolume, intIDCentroDiCosto, False, sngScontoExtra, boolRigaDescrittiva, 0, IDCliente, intCntGruppoCorr, strNoteRiga, Nothing, 0, 0, 0, 0, False)


            Dim dteDataUltCarico As String

            ' Price updates happen only when the option is ticked.
            If opzAggPrzForn.Checked Then

                ' Latest supplier invoice date among loaded rows (Carica = 1) of this article,
                ' compared below with this invoice's date.
                Dim strSqlUltCarico As String = "SELECT  MAX(TabDocumenti.DataFattFornitore) AS MAXData " &
                                      "FROM TabDocumenti_Dettaglio INNER JOIN TabDocumenti ON TabDocumenti_Dettaglio.IDDocumento = TabDocumenti.IDDocumento " &
                                      "WHERE (TabDocumenti_Dettaglio.Carica = 1) AND (IDarticolo = " & intIDArticolo & ")"

                dteDataUltCarico = cl.sqlScalar_str(strSqlUltCarico)

                Dim dteNuovaDataCaricoDoc As Date

                ' When an earlier load exists, prices are updated only if this invoice is dated on
                ' or after it, so an older invoice entered late does not overwrite newer prices.
                ' When no load date is found, the update always runs.
                If dteDataUltCarico <> "" Then
                    dteNuovaDataCaricoDoc = FormattaDataISO(CDate(dteDataUltCarico))
                    If FormattaDataISO(CDate(dteDataFattura.Text)) >= dteNuovaDataCaricoDoc Then
                        ' Rows ticked in the price-list column also go through
                        ' VerificaModificaPrezzo, and the tick is then cleared.
                        If dgDettagli("colCheckListino", rowStart).Value = True Then
                            VerificaModificaPrezzo(intIDArticolo, TotImponibileCostoUnitario, decPrezzoArt)

                            dgDettagli("colCheckListino", rowStart).Value = False
                        End If

                        AggiornaPrzListinoCostruttore(intIDArticolo, decPrezzoArt, strCACCODICE, strCADESART, intiDCategoria, intIDTipologiaArt)

                        ' The supplier ID is read again from the text box before the supplier
                        ' price update.
                        IDCliente = DbInteger(txtIDFornitore.Text)

                        ' Stores the supplier's net and VAT-inclusive unit costs and the row's
                        ' three discounts for this article.
                        SQL_AggPrzAcqScontatoESconti(intIDArticolo, IDCliente, TotImponibileCostoUnitario, TotImpostaCostoUnitario, sngSconto1, sngSconto2, sngSconto3)

                    End If
                Else
                    If dgDettagli("colCheckListino", rowStart).Value = True Then
                        VerificaModificaPrezzo(intIDArticolo, TotImponibileCostoUnitario, decPrezzoArt)

                        dgDettagli("colCheckListino", rowStart).Value = False
                    End If

                    AggiornaPrzListinoCostruttore(intIDArticolo, decPrezzoArt, strCACCODICE, strCADESART, intiDCategoria, intIDTipologiaArt)

                    IDCliente = DbInteger(txtIDFornitore.Text)

                    SQL_AggPrzAcqScontatoESconti(intIDArticolo, IDCliente, TotImponibileCostoUnitario, TotImpostaCostoUnitario, sngSconto1, sngSconto2, sngSconto3)

                End If

            End If

            ' The index moves on before the variant step, which only uses this row's locals, so it
            ' still applies to the row just saved.
            rowStart = rowStart + 1


            'Inserimento Varianti Senza Qta se Carico MErce
            If intIDTipologiaArt = 4 Then
                ' For type 4 articles, a colour not yet recorded for the article is added as a
                ' variant with this row's size and colour IDs. This runs for every document type,
                ' whether or not prices are updated.
                If VerificaEsistenzaCOloreInTab(intIDArticolo, IDColore) = False Then
                    InserisciVarianteColoreDopoCaricoMerce(IDColore, IDTaglia, intIDArticolo)
                End If
            End If

        Loop

        ' Sets the movement description from the document type; any other type keeps the default
        ' "CARICO".
        If intTipoDocumento = 10 Then
            strDescMov = "CARICO"
        ElseIf intTipoDocumento = 15 Then 'ORDINE FORNITORE
            strDescMov = "CARICO"
        ElseIf intTipoDocumento = 21 Then
            strDescMov = "SCARICO"
        End If

        StrNumeroFatt = Trim(txtNumFatt.Text)

        Dim strDataFattura As String = dteDataFattura.Text

        ' Called once, after all rows are saved, with the document-level data gathered above.
        procedAggMovimenti_FormFattCaricoMag(intIDFatt, strDescMov, IDCliente, NomeFornitore, strDescrDoc, IDUtente, cntTipoAnag, dataDoc, StrNumeroFatt, strDataFattura, intTipoDocumento)

        ' Runs after the movements are recorded, so the recalculation includes this document.
        If opzAggPrzForn.Checked Then
            SQL_AggiornaGiacenzaECostoMedio()
        Else
            SQL_AggiornaGiacenzaTotale()
        End If


    End Sub

    ''' <summary>
    ''' Returns True only when an edited document's number is already taken, after showing a message
    ''' and focusing the number box. On a new document a taken number is silently replaced with the
    ''' next number, and the function returns False. If the number is free, no value is assigned in
    ''' the new-document case, so the Boolean default False is returned.
    ''' </summary>
    Public Function VerificaEsistNumDoc() As Boolean
        Dim IDDocumento As Integer
        Dim Num2 As String
        Dim NumDoc As String


        If Len2(txtIDFattura.Text) = 0 Then
            IDDocumento = 0
        Else
            IDDocumento = DbInteger(txtIDFattura.Text)
        End If

        If Len2(cmbNr2.Text) = 0 Then
            Num2 = Nothing
        Else
            Num2 = Trim(cmbNr2.Text)
        End If

        ' A missing suffix trims to "", so "12" with no suffix gives "12", and with "B" it gives
        ' "12B".
        NumDoc = Trim(txtNumDoc.Text) & "" & Trim(Num2)

        If Registra Then

            Dim intCountVal As Integer
            ' A new document has no ID yet, so 0 is passed.
            intCountVal = _VerificaNumerazioneEsistente(NumDoc, 0, intTipoDocumento, True, intAnnoDocumento)

            If intCountVal > 0 Then 'Stesso num presente sia in precedenza che in altri rec.

                ' The year is reset to the current one before a new number is requested, so a
                ' taken number on a document from an earlier year is replaced by the next number
                ' in this year's sequence.
                DataDocumento = DataNow.Date
                intAnnoDocumento = DbInteger(DataDocumento.Year)

                If Len2(cmbNr2.Text) = 0 Then
                    Num2 = ""
                Else
                    Num2 = Trim(cmbNr2.Text)
                End If

                ' The replacement number is written into the box; nothing in this method asks the
                ' user.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, Num2, intTipoDocumento)

                VerificaEsistNumDoc = False
            End If


        Else

            Dim intCountVal As Integer
            ' An edited document passes its own ID, together with False, to the numbering check.
            intCountVal = _VerificaNumerazioneEsistente(NumDoc, IDDocumento, intTipoDocumento, False, intAnnoDocumento)

            If intCountVal > 0 Then 'Stesso num presente sia in precedenza che in altri rec.
                MessageBoxAutoClose.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(cmbNr2.Text) &
                         " è già esistente!" & vbCrLf &
                         vbCrLf & "È necessario assegnare un altro numero" & vbCrLf & "", "attenzione")

                txtNumDoc.Focus()
                VerificaEsistNumDoc = True
            Else
                VerificaEsistNumDoc = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Counts documents of the same type with the same supplier invoice number, invoice date and
    ''' supplier. When an ID exists it excludes the document being edited. It returns True on a
    ''' duplicate, showing the message only if VisMsgBox is set, and False otherwise. Desktop mode
    ''' queries SQL Server directly, while web mode sends the query through the web service.
    ''' </summary>
    Public Function SQL_VerifEsistFatturaFornitore(VisMsgBox As Boolean) As Boolean
        Dim sqlquery As String
        Dim builder As New StringBuilder
        Dim intCount As Integer
        Dim IDFatturaMod As Integer
        Dim IDFornitore As Integer
        Dim strNumeroFatt As String
        Dim dteDataFatt As String
        Dim NumeroDocumento As Integer
        Dim AnnoDocumento As Integer

        dteDataFatt = Convert.ToString(dteDataFattura.Text)

        If Len2(txtIDFattura.Text) = 0 Then
            IDFatturaMod = 0
        Else
            IDFatturaMod = Convert.ToInt32(txtIDFattura.Text)
        End If

        If Len2(txtIDFornitore.Text) = 0 Then
            IDFornitore = 0
        Else
            IDFornitore = Convert.ToInt32(txtIDFornitore.Text)
        End If

        strNumeroFatt = Trim(txtNumFatt.Text)

        ' An empty date text ends the check with the Boolean default False, before any query is
        ' run.
        If Len2(dteDataFatt) = 0 Then Exit Function 'Se stringa data vuota

        If Not bitModalitàWeb Then

            ' When editing, the current document is excluded so that it does not count as its own
            ' duplicate.
            If IDFatturaMod <> 0 Or IDFatturaMod <> 0 Then
                builder.Append(" AND IDDocumento" & " <> '" & IDFatturaMod & "'")
            End If

            ' The supplier invoice number is sent as a parameter, and the other values are
            ' concatenated into the text.
            sqlquery = " SELECT COUNT(*) " & "FROM TabDocumenti " &
                       "WHERE NumFattFornitore = @NumFattFornitore" &
                       " AND DataFattFornitore = '" & dteDataFatt & "'" &
                       " AND IDAnagrafica = '" & IDFornitore & "'" &
                       " AND TipoDocumento = '" & intTipoDocumento & "'" &
                        " " & builder.ToString.Substring(0)
        Else

            ' In web mode the date is taken from the picker's Value and formatted by
            ' FormattaDataSqlAruba, and quotes in the invoice number are doubled.
            Dim strDataDoc = dteDataFattura.Value

            Dim str_DataDocumentoFatt = strDataDoc.ToShortDateString
            AnnoDocumento = strDataDoc.Year
            NumeroDocumento = DbInteger(txtNumDoc.Text)

            If IDFatturaMod <> 0 Or IDFatturaMod <> 0 Then
                builder.Append(" AND NOT (NumeroDocumento" & " = '" & NumeroDocumento & "' AND AnnoDocumento" & " = '" & AnnoDocumento & "')")
            End If

            sqlquery = " SELECT COUNT(*) " & "FROM TabNumerazioneDoc " &
                       "WHERE NumFattFornitore = '" & Replace(strNumeroFatt, "'", "''") & "'" &
                       " AND DataFattFornitore = '" & FormattaDataSqlAruba(str_DataDocumentoFatt, "TabNumerazioneDoc") & "'" &
                       " AND IDAnagrafica = '" & IDFornitore & "'" &
                       " AND TipoDocumento = '" & intTipoDocumento & "'" &
                        " " & builder.ToString.Substring(0)
        End If

        If Not bitModalitàWeb Then
            ' The Using block closes the connection when the block is left, including on return or
            ' exception.
            Using Connection As SqlConnection = New SqlConnection(strConnServer)
                Dim command As SqlCommand = New SqlCommand(sqlquery, Connection)
                command.Parameters.AddWithValue("@NumFattFornitore", strNumeroFatt)
                Try

                    Connection.Open()

                    If command.ExecuteScalar = Nothing Then
                        intCount = 0
                    Else
                        intCount = Convert.ToInt32(command.ExecuteScalar)
                    End If
                    Connection.Close()

                    If intCount > 0 Then 'Stesso num presente sia in precedenza che in altri rec.

                        If VisMsgBox Then
                            MessageBoxAutoClose.Show("La Fattura N° " & Trim(txtNumFatt.Text) & " Data: " & dteDataFatt & " del Fornitore: " & Trim(txtNomInModifica.Text) & " già risulta registrata!" & vbCrLf & vbCrLf & "È necessario assegnare un altro numero" & vbCrLf & "", "attenzione")
                        End If

                        ' Focus moves to the invoice number whenever a duplicate is found, even
                        ' when the message is suppressed.
                        txtNumFatt.Focus()
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return True
                End Try
            End Using
        Else
            ' The web service returns the count directly as an integer.
            intCount = myServiceEvraLix._sqlScalar_int(sqlquery)

            If intCount > 0 Then 'Stesso num presente sia in precedenza che in altri rec.

                If VisMsgBox Then
                    MessageBoxAutoClose.Show("La Fattura N° " & Trim(txtNumFatt.Text) & " Data: " & dteDataFatt & " del Fornitore: " & Trim(txtNomInModifica.Text) & " già risulta registrata!" & vbCrLf & vbCrLf & "È necessario assegnare un altro numero" & vbCrLf & "", "attenzione")
                End If

                txtNumFatt.Focus()
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' Saves the document in a fixed order. It first makes sure a number exists, then checks the
    ''' supplier and the payment type, then checks for a duplicate supplier invoice (except for type
    ''' 15). Finally it inserts a new document or updates the existing one, and any failed step
    ''' stops the save.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click


        ' An empty number or "0" prompts the user: Yes fills in the next number for
        ' intAnnoDocumento and the suffix, while No focuses the box and cancels the save.
        If Len2(txtNumDoc.Text) = 0 Or txtNumDoc.Text = "0" Then
            Dim myResult As DialogResult
            myResult = MessageBox.Show("Attenzione Numero documento non specificato! " & vbCrLf &
                                       "Selezionare Si per inserire in automatico il numero progressivo?" & vbCrLf &
                                       "Selezionare No per inserire manualmente",
                   My.Application.Info.Title,
                   MessageBoxButtons.YesNo,
                   MessageBoxIcon.Question)

            If myResult = DialogResult.Yes Then

                Dim Num2 As String
                If Len2(cmbNr2.Text) = 0 Then
                    Num2 = ""
                Else
                    Num2 = Trim(cmbNr2.Text)
                End If

                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, Num2, intTipoDocumento)

            Else
                txtNumDoc.Focus()
                Exit Sub
            End If
        End If

        Dim NumeroDocumento As Integer = Convert.ToInt32(txtNumDoc.Text)

        Dim IDDocumento As Integer
        If Len2(txtIDFattura.Text) = 0 Then
            IDDocumento = 0
        Else
            IDDocumento = Convert.ToInt32(txtIDFattura.Text)
        End If

        ' Each check returns False to stop the save.
        If VerificaInserimentoFornitore() = False Then Exit Sub
        If TipologiaPagamenti_Inserita() = False Then Exit Sub

        'Inserimento Documento se inesistente come Ordine Fornitore
        If intTipoDocumento <> 15 Then
            ' A duplicate invoice for the same supplier, date and type shows the message and stops
            ' the save.
            If SQL_VerifEsistFatturaFornitore(True) Then Exit Sub
        End If

        ' Registra decides between insert and update; an edit uses the ID read from txtIDFattura,
        ' which is 0 when the box is empty.
        If Registra Then

            RegistraNuovoDoc()
        Else
            SQL_ModificaDocumento(IDDocumento)
        End If

    End Sub

End Class
