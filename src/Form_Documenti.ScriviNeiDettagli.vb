Imports System.Web
Imports System.Math
Imports ClosedXML.Excel
Imports System.Management
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Private intIDAnagrafica As Integer
    'dichiaro delle variabili a cui assegno il valore corrispondente ai numeri delle colonne all'interno della DataGrid dgdettagli
    ' ---------------------------------
    Public Sub ScriviNeiDettagli(intIDDoc As Integer)

        ' Each local is filled from the current grid row and then passed, in this exact set, to
        ' SQL_RegistraDettagliDoc.
        Dim strCodArticolo, strCategoria, strDescrizione, strUnMisura As String
        Dim sngQuantità As Single
        Dim intListino As Integer
        Dim SngSconto1, SngSconto2, SngSconto3 As Single
        Dim decPrezzoLordo As Decimal   ' Prezzo al lordo degli sconti
        Dim decTotImposta As Decimal
        Dim intIDarticolo, intAnno, intIDCodIva, intIDCategorie As Integer
        Dim decAliqIva As Decimal
        Dim sngProvv, sngPercentRic As Single
        Dim decPrezzoAcquisto As Decimal
        Dim blnCalcRitAcconto, blnScaricaMagazzino As Boolean
        Dim blnDDTConsegnato As Boolean
        Dim intIDDicIntento As Integer
        Dim strNumProtocollo As String
        Dim intIDTipoConto As Integer
        Dim intIDDocIncluso, intIDTipoDocIncluso As Integer
        Dim blnInNotaPerGG13 As Boolean
        Dim strNumSerialeLotto As String
        Dim datScadLotto As Date?
        Dim datScadProd As Date?
        Dim datDataRicevuta As Date?
        Dim intIDFornitoreRif, intIDTipoArticolo, intIDMagazzino, intIDTaglia, intIDColore As Integer
        Dim sngQtaConsegnata, sngQtaDaConsegnare As Single
        Dim sngColliConsegnati As Single
        Dim strNomeFornRif, strTaglia, strColore As String
        Dim intIDCentroDiCosto As Integer
        ' ---------------------------------
        Dim intIDRiga, intnPos As Integer
        ' ---------------------------------
        Dim CodTipoContattoCorr As Integer
        Dim decTotImponibile As Decimal
        Dim strNumDoc As String
        Dim IDUtenteCorr As Integer
        Dim strTipoDoc As String
        Dim strTipoMovimento As String
        Dim DataDocumento As Date

        ' Only the date part is kept, so the time of the picker doesn't reach the movement
        ' records.
        DataDocumento = DataDoc.Value.Date
        IDUtenteCorr = VariabiliGlobali.intIDUtenteConnesso
        strTipoDoc = Trim(txtNomInModifica.Text)
        ' Readable label, for example strNomeDocumento "Fattura", number "15", year suffix "/24"
        ' and empty cmbNr2 give "Fattura N° 15/24 del " followed by the date as dd/MM/yyyy; it
        ' goes only to the movement procedure.
        strNumDoc = strNomeDocumento & " N° " & Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " del " & DataDoc.Value.ToString("dd/MM/yyyy")
        'carica o assegna il codice del fornitore
        If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then
            intIDAnagrafica = 0
        Else
            intIDAnagrafica = Convert.ToInt32(txtIDAnagrafica.Text)
        End If
        ' verifica il codice tipo contatto della ditta
        If intIDAnagrafica = 0 Then
            CodTipoContattoCorr = 0
        Else
            ' The contact type is looked up only for a real counterparty and is used only by the
            ' movement step after the loop.
            CodTipoContattoCorr = SQL_RicavaTipoContatto(intIDAnagrafica)
        End If
        ' carica il numero del documento
        Dim strNumDocOrdine As String
        ' The bare number, without name or date, is stored on every saved line; for the values
        ' above it would be "15/24".
        strNumDocOrdine = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text)

        ' Each pass reads one grid row and issues one SQL_RegistraDettagliDoc call, so the number
        ' of calls equals dgDettagli.RowCount.
        For nRiga = 0 To dgDettagli.RowCount - 1
            'carica o assegna il codice dell'articolo
            If Not IsDBNull(dgDettagli.Item("IDRiga", nRiga).Value) Then
                intIDRiga = dgDettagli.Item("IDRiga", nRiga).Value
            Else
                intIDRiga = 0
            End If
            If Not IsDBNull(dgDettagli.Item("Col_nPos", nRiga).Value) Then
                intnPos = dgDettagli.Item("Col_nPos", nRiga).Value
            Else
                intnPos = 0
            End If

            ' Pattern used for most cells: a blank value (Len2 of zero) gets a default, otherwise
            ' the cell value is assigned with late-bound conversion, so text that can't convert to
            ' the target type throws.
            If Len2(dgDettagli.Item(nCol_CodArticolo, nRiga).Value) = 0 Then
                strCodArticolo = ""
            Else
                strCodArticolo = dgDettagli.Item(nCol_CodArticolo, nRiga).Value
            End If
            'carica o assegna la categoria merceologica
            If Len2(dgDettagli.Item(nCol_categoria, nRiga).Value) = 0 Then
                strCategoria = ""
            Else
                strCategoria = dgDettagli.Item(nCol_categoria, nRiga).Value
            End If
            'carica o assegna la descrizione dell'articolo
            If Len2(dgDettagli.Item(nCol_Descrizione, nRiga).Value) = 0 Then
                strDescrizione = ""
            Else
                strDescrizione = dgDettagli.Item(nCol_Descrizione, nRiga).Value
            End If
            'carica o assegna la unità di misura
            If Len2(dgDettagli.Item(nCol_UnitàM, nRiga).Value) = 0 Then
                strUnMisura = ""
            Else
                strUnMisura = dgDettagli.Item(nCol_UnitàM, nRiga).Value
            End If
            'carica o assegna la quantita
            If Len2(dgDettagli.Item(nCol_Quantità, nRiga).Value) = 0 Then
                sngQuantità = 0
            Else
                sngQuantità = dgDettagli.Item(nCol_Quantità, nRiga).Value
            End If
            'carica o assegna il listino
            If Len2(dgDettagli.Item(nCol_Listino, nRiga).Value) = 0 Then
                ' A blank price list defaults to 1, not 0, unlike the other numeric cells.
                intListino = 1
            Else
                intListino = dgDettagli.Item(nCol_Listino, nRiga).Value
            End If
            'carica o assegna il prezzo di listino
            If Len2(dgDettagli.Item(nCol_PrzUnit4dec, nRiga).Value) = 0 Then
                ' Price before discounts; it is saved together with the three discounts and the
                ' precomputed taxable and tax totals, which are stored as read rather than
                ' recomputed here.
                decPrezzoLordo = 0
            Else
                decPrezzoLordo = dgDettagli.Item(nCol_PrzUnit4dec, nRiga).Value
            End If
            'carica o assegna lo sconto 1
            If Len2(dgDettagli.Item(nCol_Sconto1, nRiga).Value) = 0 Then
                SngSconto1 = 0
            Else
                SngSconto1 = dgDettagli.Item(nCol_Sconto1, nRiga).Value
            End If
            'carica o assegna lo sconto 2
            If Len2(dgDettagli.Item(nCol_Sconto2, nRiga).Value) = 0 Then
                SngSconto2 = 0
            Else
                SngSconto2 = dgDettagli.Item(nCol_Sconto2, nRiga).Value
            End If
            'carica o assegna lo sconto 3
            If Len2(dgDettagli.Item(nCol_Sconto3, nRiga).Value) = 0 Then
                SngSconto3 = 0
            Else
                SngSconto3 = dgDettagli.Item(nCol_Sconto3, nRiga).Value
            End If
            'carica o assegna il totale imponibile
            If Len2(dgDettagli.Item(nCol_TotImponibile, nRiga).Value) = 0 Then
                decTotImponibile = 0
            Else
                decTotImponibile = dgDettagli.Item(nCol_TotImponibile, nRiga).Value
            End If
            'carica o assegna il totale imposta
            If Len2(dgDettagli.Item(nCol_TotImposta, nRiga).Value) = 0 Then
                decTotImposta = 0
            Else
                decTotImposta = dgDettagli.Item(nCol_TotImposta, nRiga).Value
            End If
            'carica o assegna l'ID dell'articolo
            If Len2(dgDettagli.Item(nCol_IDarticolo, nRiga).Value) = 0 Then
                intIDarticolo = 0
            Else
                intIDarticolo = dgDettagli.Item(nCol_IDarticolo, nRiga).Value
            End If
            'carica o assegna l'anno
            intAnno = dgDettagli.Item(nCol_Anno, nRiga).Value
            'carica o assegna il codice della categoria
            If Len2(dgDettagli.Item(nCol_IDCategorie, nRiga).Value) = 0 Then
                intIDCategorie = 0
            Else
                intIDCategorie = dgDettagli.Item(nCol_IDCategorie, nRiga).Value
            End If
            'carica o assegna la percentuale di iva dell'articolo
            intIDCodIva = dgDettagli.Item(nCol_IDCodIva, nRiga).Value
            ' The VAT rate is looked up from the VAT code ID once per row, so a grid of n rows
            ' makes n lookups.
            decAliqIva = SQL_RicavaAliqIva(intIDCodIva)
            'carica o assegna la percentuale di provvigione
            If Len2(dgDettagli.Item(nCol_Provv, nRiga).Value) = 0 Then
                sngProvv = 0
            Else
                sngProvv = dgDettagli.Item(nCol_Provv, nRiga).Value
            End If
            'carica o assegna la percentuale di ricarico
            If Len2(dgDettagli.Item(nCol_percentRic, nRiga).Value) = 0 Then
                sngPercentRic = 0
            Else
                sngPercentRic = dgDettagli.Item(nCol_percentRic, nRiga).Value
            End If
            'carica o assegna il prezzo di acquisto
            If Len2(dgDettagli.Item(nCol_prezzoAcquisto, nRiga).Value) = 0 Then
                decPrezzoAcquisto = 0
            Else
                decPrezzoAcquisto = dgDettagli.Item(nCol_prezzoAcquisto, nRiga).Value
            End If
            'carica o assegna il flag per il calcolo della ritenuta d'acconto
            If Len2(dgDettagli.Item(nCol_CalcRitAcconto, nRiga).Value) = 0 Then
                blnCalcRitAcconto = False
            Else
                blnCalcRitAcconto = dgDettagli.Item(nCol_CalcRitAcconto, nRiga).Value
            End If
            ' ---------------------------------
            If Len2(dgDettagli.Item("colIDMagazzino", nRiga).Value) = 0 Then
                intIDMagazzino = 0
            Else
                intIDMagazzino = dgDettagli.Item("colIDMagazzino", nRiga).Value
            End If
            ' ---------------------------------
            'carica l'ID del tipo conto di riferimento
            If Len2(dgDettagli.Item(nCol_IDTipoConto, nRiga).Value) = 0 Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, nRiga).Value
            End If
            'carica o assegna l'ID dell'eventuale doc incluso in questo
            If Len2(dgDettagli.Item(nCol_IDDocIncluso, nRiga).Value) = 0 Then
                intIDDocIncluso = 0
            Else
                intIDDocIncluso = dgDettagli.Item(nCol_IDDocIncluso, nRiga).Value
            End If

            'carica o assegna l'ID dell'eventuale tipo doc incluso in questo
            If Len2(dgDettagli.Item(nCol_IDTipoDocIncluso, nRiga).Value) = 0 Then
                intIDTipoDocIncluso = 0
            Else
                intIDTipoDocIncluso = dgDettagli.Item(nCol_IDTipoDocIncluso, nRiga).Value
            End If
            'carica o assegna il flag se il documento va a scaricare il magazzino
            If Len2(dgDettagli.Item(nCol_ScaricaMagazzino, nRiga).Value) = 0 Then
                blnScaricaMagazzino = False
            Else
                blnScaricaMagazzino = dgDettagli.Item(nCol_ScaricaMagazzino, nRiga).Value
            End If
            'carica o assegna il flag se il DDT è stato consegnato
            If Len2(dgDettagli.Item("colDDTConsegnato", nRiga).Value) = 0 Then
                blnDDTConsegnato = False
            Else
                blnDDTConsegnato = dgDettagli.Item("colDDTConsegnato", nRiga).Value
            End If
            'carica o assegna l'ID della dichiarazione di intento
            If Not IsDBNull(dgDettagli.Item("colIDDicIntento", nRiga).Value) Then
                intIDDicIntento = dgDettagli.Item("colIDDicIntento", nRiga).Value
            Else
                intIDDicIntento = 0
            End If
            'carica o assegna il numero di protocollo
            If Not IsDBNull(dgDettagli.Item("colNumProtocollo", nRiga).Value) Then
                strNumProtocollo = dgDettagli.Item("colNumProtocollo", nRiga).Value
            Else
                strNumProtocollo = ""
            End If
            'Carica o assegna il Nr. Seriale del lotto
            If Not IsDBNull(dgDettagli.Item(ncol_SerialeLotto, nRiga).Value) Then
                strNumSerialeLotto = dgDettagli.Item(ncol_SerialeLotto, nRiga).Value
            Else
                strNumSerialeLotto = Nothing
            End If
            'Carica o assegna la data di scadenza del lotto
            datScadLotto = ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, nRiga).Value)
            'Carica o assegna la data di produzione del prodotto scadenza del lotto
            datScadProd = ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, nRiga).Value)
            'Carica o assegna la data di ricevuta
            datDataRicevuta = ToNullableDate(dgDettagli.Item("colDataRicevuta", nRiga).Value)
            'carica o assegna il num. colli consegnati
            If Not IsDBNull(dgDettagli.Item(ncol_NumColli, nRiga).Value) Then
                sngColliConsegnati = dgDettagli.Item(ncol_NumColli, nRiga).Value
            Else
                sngColliConsegnati = 0
            End If
            'carica l'ID dell'eventuale azienda a cui chiedere riparazione
            If Len2(dgDettagli.Item(ncol_IdFornRif, nRiga).Value) Then
                intIDFornitoreRif = dgDettagli.Item(ncol_IdFornRif, nRiga).Value
            Else
                intIDFornitoreRif = 0
            End If
            'carica il nome dell'eventuale azienda a cui chiedere riparazione
            If Not IsDBNull(dgDettagli.Item(ncol_NomeFornRif, nRiga).Value) Then
                strNomeFornRif = dgDettagli.Item(ncol_NomeFornRif, nRiga).Value
            Else
                strNomeFornRif = ""
            End If
            'carica l'ID del tipo articolo
            If Len2(dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value) = 0 Then
                intIDTipoArticolo = 0
            Else
                intIDTipoArticolo = dgDettagli.Item(ncol_IDTipologiaArt, nRiga).Value
            End If
            'carica la Tipologia Articolo se variantizzato
            If Not IsDBNull(dgDettagli(ncol_Taglia, nRiga).Value) Then
                strTaglia = dgDettagli.Item(ncol_Taglia, nRiga).Value
            Else
                strTaglia = ""
            End If
            'carica lo Colore se variantizzato
            If Not IsDBNull(dgDettagli(ncol_Colore, nRiga).Value) Then
                strColore = dgDettagli.Item(ncol_Colore, nRiga).Value
            Else
                strColore = ""
            End If
            'carica l'ID della tipologia Articolo se variantizzato
            If Len2(dgDettagli.Item(ncol_IDTaglia, nRiga).Value) = 0 Then
                intIDTaglia = 0
            Else
                intIDTaglia = dgDettagli.Item(ncol_IDTaglia, nRiga).Value
            End If
            'carica l'ID Colore se variantizzato
            If Len2(dgDettagli.Item(ncol_IDColore, nRiga).Value) = 0 Then
                intIDColore = 0
            Else
                intIDColore = dgDettagli.Item(ncol_IDColore, nRiga).Value
            End If
            'carica Quantita Consegnata
            If Len2(dgDettagli.Item(ncol_QtaConsegnata, nRiga).Value) = 0 Then
                sngQtaConsegnata = 0
            Else
                sngQtaConsegnata = dgDettagli.Item(ncol_QtaConsegnata, nRiga).Value
            End If
            'carica Quantita da Consegnare
            If Len2(dgDettagli.Item(ncol_QtaDaConsegnare, nRiga).Value) = 0 Then
                sngQtaDaConsegnare = 0
            Else
                sngQtaDaConsegnare = dgDettagli.Item(ncol_QtaDaConsegnare, nRiga).Value
            End If
            'carica l'ID del centro di costo
            If Len2(dgDettagli.Item(ncol_IDCentroDiCosto, nRiga).Value) = 0 Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = dgDettagli.Item(ncol_IDCentroDiCosto, nRiga).Value
            End If
            '------------------------------------
            Dim blnDDTfiscale As Boolean
            Dim blnDescrNonStampaDoc As Boolean

            ' For a credit note the row's unload flag is moved into blnInNotaPerGG13 and then
            ' cleared, for example a row read with ScaricaMagazzino True is saved with
            ' ScaricaMagazzino False and InNotaPerGG13 True; the movement after the loop is then a
            ' CARICO.
            If intTipoDocumento = 12 Then   ' SE è UNA NOTA DI CREDITO
                blnInNotaPerGG13 = blnScaricaMagazzino
                blnScaricaMagazzino = False
                blnDDTfiscale = False
                blnDescrNonStampaDoc = False

            ElseIf intTipoDocumento = 14 Then   'se è uno scarico interno
                ' For an internal unload the description flag is set to True, and ScaricaMagazzino
                ' keeps the value read from the grid.
                blnDescrNonStampaDoc = True
                blnInNotaPerGG13 = False
                blnDDTfiscale = False
            Else
                ' Every other type keeps ScaricaMagazzino as read; blnDDTfiscale is False in all
                ' three branches.
                blnDescrNonStampaDoc = False
                blnInNotaPerGG13 = False
                blnDDTfiscale = False

            End If

            Dim decTotImponibileRicavo As Decimal

            ' The revenue taxable amount and the two origin IDs are read by column name; blank or
            ' DBNull becomes 0.
            If Len2(dgDettagli("TotImponibileRicavo", nRiga).Value) = 0 Then
                decTotImponibileRicavo = 0
            Else
                decTotImponibileRicavo = dgDettagli("TotImponibileRicavo", nRiga).Value
            End If
            Dim IDOrigineDDT As Integer
            Dim IDOrigineOrdine As Integer
            If Not IsDBNull(dgDettagli("IDOrigineDDT", nRiga).Value) Then
                IDOrigineDDT = dgDettagli("IDOrigineDDT", nRiga).Value
            Else
                IDOrigineDDT = 0
            End If
            If Not IsDBNull(dgDettagli("IDOrigineOrdine", nRiga).Value) Then
                IDOrigineOrdine = dgDettagli("IDOrigineOrdine", nRiga).Value
            Else
                IDOrigineOrdine = 0
            End If

            ' The plate is appended before the write, so the saved description and the grid cell
            ' end up with the same text.
            If Registra = True Then
                strDescrizione = AppendTargaToDescrizione(strDescrizione, nRiga)
            End If

            ' Arguments are positional, including the two literal 0 slots, so any change here must
            ' follow the parameter order of SQL_RegistraDettagliDoc exactly.
            SQL_RegistraDettagliDoc(intIDDoc, intTipoDocumento, strNumDocOrdine, strCodArticolo, strDescrizione,
                                    strCategoria, strUnMisura, decAliqIva, sngQuantità, intListino, decPrezzoLordo,
                                    0, SngSconto1, SngSconto2, SngSconto3, decTotImposta, decTotImponibile, intIDarticolo,
                                    intIDCodIva, intAnno, intIDCategorie, sngPercentRic, decPrezzoAcquisto, sngProvv,
                                    blnCalcRitAcconto, intIDMagazzino, intIDTipoConto, intIDDocIncluso, intIDTipoDocIncluso,
                                    blnScaricaMagazzino, blnInNotaPerGG13, strNumSerialeLotto, datScadLotto,
                                    intIDTipoArticolo, 0, intIDTaglia, intIDColore, strTaglia, strColore,
                                    intIDFornitoreRif, strNomeFornRif, datScadProd, sngQtaConsegnata,
                                    sngQtaDaConsegnare, intIDCentroDiCosto, blnDescrNonStampaDoc, sngColliConsegnati,
                                    blnDDTfiscale, decTotImponibileRicavo, intIDAnagrafica, intIDDicIntento,
                                    strNumProtocollo, datDataRicevuta, IDOrigineDDT, IDOrigineOrdine, intIDRiga, intnPos,
                                    blnDDTConsegnato)

        Next
        'aggiorna le note nel campo IDRiga dei dettagli
        AggiornaIDRiga()

        ' Runs after every row is written, so the movement step works on the full set of lines;
        ' only the credit note loads stock, all other types unload it.
        If intTipoDocumento = 12 Then
            strTipoMovimento = "CARICO"
        Else
            strTipoMovimento = "SCARICO"
        End If

        ' Only these types record movements and refresh stock; other types only save their lines.
        ' The order matters: movements are written first, then total stock is recomputed, then
        ' negative quantities are set to zero on the fresh totals.
        Select Case intTipoDocumento
            Case 1, 2, 8, 9, 12, 14
                procedAggMovimenti_Form_Documenti(intIDDoc, strTipoMovimento, intIDAnagrafica, strTipoDoc, strNumDoc, IDUtenteCorr, CodTipoContattoCorr, DataDocumento, intTipoDocumento)
                SQL_AggiornaGiacenzaTotale()
                SQL_AggiornaaZeroArticoliConQtaNegativa()
        End Select

    End Sub

    ''' <summary>
    ''' Returns the description unchanged unless the option checkbox is on, the row index is in
    ''' range, the plate column is visible and its cell is not blank; otherwise it appends " Targa:
    ''' " and the plate, for example "Tagliando" with plate "AB123CD" becomes "Tagliando Targa:
    ''' AB123CD", and also writes that text back to the grid's Descrizione cell when that column
    ''' exists. Any exception is logged and the input description is returned, so the caller's save
    ''' goes on.
    ''' </summary>
    Public Function AppendTargaToDescrizione(strDescrizione As String, rowIndex As Integer) As String
        Try
            ' The option state comes from _VisStatoCheckBox; only a True result lets the plate be
            ' appended.
            If _VisStatoCheckBox("chkAvvisaSeTargaNonInserita", "") = False Then Return strDescrizione
            If rowIndex < 0 OrElse rowIndex >= dgDettagli.Rows.Count Then Return strDescrizione
            If Not dgDettagli.Columns("colTarga").Visible Then Return strDescrizione
            ' Convert.ToString turns Nothing and DBNull into an empty string, so Trim doesn't
            ' throw on an empty cell.
            Dim strTarga As String = Convert.ToString(dgDettagli.Rows(rowIndex).Cells("colTarga").Value).Trim()
            If Not String.IsNullOrEmpty(strTarga) Then
                strDescrizione = strDescrizione & " Targa: " & strTarga
                ' Writing back keeps the visible grid in step with what is saved; the Contains
                ' check avoids an error if the Descrizione column is absent.
                If dgDettagli.Columns.Contains("Descrizione") Then dgDettagli.Rows(rowIndex).Cells("Descrizione").Value = strDescrizione
            End If
            Return strDescrizione
        Catch ex As Exception
            LogErrore(ex)
            Return strDescrizione
        End Try
    End Function

    ' ------------------------------------------------------------------------------------------------

End Class
