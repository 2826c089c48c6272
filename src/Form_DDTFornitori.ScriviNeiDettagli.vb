Imports System.Data.SqlClient

Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'Variabile che contiene il tipo del documento (fattura,ddt, preventivo) dato dal DB
    '------------------------------------------
    'Variabile utilizzata quando si sta in modifica
    'Quando la variabile è 1 Raccoglie le informazioni nei campi e le inserisce nuove righe nelle tabelle [TabDocumenti] e [TabDocumenti_Dettaglio] nel DB
    'Quando la variabile è 0 Aggiorna le tabelle [TabDocumenti] e [TabDocumenti_Dettaglio] nel DB
    '------------------------------------------
    '-------------------------------------
    'Dichiarazioni delle variabili per la verifica delle colonne del datagrid
    'e raccogliere le informazioni per registrarle nel database
    '----------------------------------------------------

    ''' <summary>
    ''' Writes one detail record per grid row, linked to document intIDFatt, and optionally updates
    ''' that article's prices. It then records a single CARICO movement for the whole document and
    ''' recalculates stock. intIDFatt must identify a document header that already exists, and the
    ''' nCol_ indexes must point at the right grid columns.
    ''' </summary>
    Public Sub ScriviNeiDettagli(intIDFatt As Integer)
        'Raccoglie le informazioni presenti nelle textbox e le inserisce in questa tabella
        Dim bnFlagDettaglio As Boolean
        Dim bnCaricaMAGAZZINO As Boolean
        Dim bnStampaCodArt As Boolean
        Dim bnNon_Caricare_in_Stampa_Fatture As Boolean
        Dim sglPrzUnitario As Single
        Dim sngPrzUnitarioScontato As Single
        Dim sqlNumDoc As String
        Dim sngSconto1 As Single, sngSconto2 As Single, sngSconto3 As Single
        Dim sqlCodArt As String
        Dim sqlDescrizione As String
        Dim sqlUnitàM As String
        Dim sqlQuantità As Single
        Dim curPrzUnit4dec As Decimal
        Dim curTotImposta As Decimal
        Dim curTotImponibile As Decimal
        Dim sqlIDarticolo As Integer
        Dim bnStampaDescrArt As Boolean
        Dim intIDCodIva As Integer
        Dim sqlAnnoDoc As Integer
        Dim sqlIDCategorie As Integer
        Dim sngAliqIva As Decimal
        Dim intIDMagazzino As Integer
        Dim intIDTipoConto As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDocIncluso As Integer
        Dim intIDTipologiaArt As Integer
        Dim intIDTaglia As Integer
        Dim intIDColore As Integer
        Dim intIDCentroDiCosto As Integer
        Dim sngPercentualePrezzoListino As Single
        Dim sngPercentualeAggiung_PrezzoAcquisto As Single
        Dim IDFornitore As Integer
        Dim Note As String
        Dim strTipoContatto As Integer
        Dim IDUtente As Integer
        Dim NomeDitta As String
        Dim strCategoria As String


        ' The document number stored on every line is the trimmed number followed by the trimmed
        ' suffix.
        sqlNumDoc = Trim(txtNumDoc.Text) & Trim(cmbNr2.Text)
        ' The picker's text is converted to Date implicitly, so the conversion follows the current
        ' culture's date format.
        Dim DataRegistrazDoc As Date = dteDataRegDoc.Text

        ' Read from Value: the picker is hidden for type 17, and Mono's hidden picker has no Text.
        Dim DataDDT As String = dteDataDDT.Value.ToShortDateString()
        Dim NumDDT As String = Trim(txtNumDDT.Text)
        'ricerca IDFornitore dalla textbox

        If Len2(txtIDFornitore.Text) = 0 Or txtIDFornitore.Text = "0" Then
            IDFornitore = 0
        Else
            IDFornitore = DbInteger(txtIDFornitore.Text)
        End If

        If IDFornitore = 0 Then
            strTipoContatto = 0
        Else
            strTipoContatto = SQL_RicavaTipoContatto(IDFornitore)
        End If

        ' Detail rows are always written with user 0; the connected user ID is passed only to the
        ' movement update after the loop.
        IDUtente = 0

        Note = Trim(txtNomInModifica.Text)
        ' Type 17 describes the movement with the document name, its own number and the
        ' registration date. Every other type uses the supplier's DDT number plus suffix and the
        ' DDT date, for example "Reg. D.D.T da Fornitore N° 45/A del " followed by the date.
        If intTipoDocumento = 17 Then
            'RICERCA Nome documento 
            NomeDitta = strNomeDocumento & " N° " & Trim(txtNumDoc.Text) & " del " & dteDataRegDoc.Text
        Else
            NomeDitta = "Reg. D.D.T da Fornitore N° " & Trim(txtNumDDT.Text) & Trim(cmbNr2.Text) & " del " & dteDataDDT.Text
        End If

        Dim IDUtenteConnesso As Integer = VariabiliGlobali.intIDUtenteConnesso
        For i = 0 To dgDettagli.RowCount - 1


            ' Each cell follows the same pattern: an empty value becomes "" or 0, and anything
            ' else is converted implicitly to the variable's type, so non-numeric text in a
            ' numeric column raises a conversion error.
            If Len2(dgDettagli.Item(nCol_CodArticolo, i).Value) = 0 Then
                sqlCodArt = ""
            Else
                sqlCodArt = dgDettagli.Item(nCol_CodArticolo, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_Descrizione, i).Value) = 0 Then
                sqlDescrizione = ""
            Else
                sqlDescrizione = dgDettagli.Item(nCol_Descrizione, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_UnitàM, i).Value) = 0 Then
                sqlUnitàM = ""
            Else
                sqlUnitàM = dgDettagli.Item(nCol_UnitàM, i).Value
            End If
            'controlla anche  se è uguale a stringa vuota 
            If Len2(dgDettagli.Item(nCol_Quantità, i).Value) = 0 Then
                sqlQuantità = 0
            Else
                sqlQuantità = dgDettagli.Item(nCol_Quantità, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_PrzUnit4dec, i).Value) = 0 Then
                curPrzUnit4dec = 0
            Else
                curPrzUnit4dec = dgDettagli.Item(nCol_PrzUnit4dec, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_Sconto1, i).Value) = 0 Then
                sngSconto1 = 0
            Else
                sngSconto1 = dgDettagli.Item(nCol_Sconto1, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_Sconto2, i).Value) = 0 Then
                sngSconto2 = 0
            Else
                sngSconto2 = dgDettagli.Item(nCol_Sconto2, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_Sconto3, i).Value) = 0 Then
                sngSconto3 = 0
            Else
                sngSconto3 = dgDettagli.Item(nCol_Sconto3, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_TotImponibile, i).Value) = 0 Then
                curTotImponibile = 0
            Else
                curTotImponibile = dgDettagli.Item(nCol_TotImponibile, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_TotImposta, i).Value) = 0 Then
                curTotImposta = 0
            Else
                curTotImposta = dgDettagli.Item(nCol_TotImposta, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_IDarticolo, i).Value) = 0 Then
                sqlIDarticolo = 0
            Else
                sqlIDarticolo = dgDettagli.Item(nCol_IDarticolo, i).Value
            End If
            ' The year is written back into the grid as well, so the grid shows the same year that
            ' was saved.
            sqlAnnoDoc = intAnnoDocumento
            dgDettagli.Item(nCol_Anno, i).Value = intAnnoDocumento
            If Len2(dgDettagli.Item(nCol_IDCategorie, i).Value) = 0 Then
                sqlIDCategorie = 0
            Else
                sqlIDCategorie = dgDettagli.Item(nCol_IDCategorie, i).Value
            End If

            ' The VAT code ID is read without an empty check, so every row needs a value that
            ' converts to Integer; the rate is looked up once per row.
            intIDCodIva = dgDettagli.Item(nCol_IDCodIva, i).Value
            sngAliqIva = SQL_RicavaAliqIva(intIDCodIva)

            If Len2(dgDettagli.Item("colIDMagazzino", i).Value) = 0 Then
                intIDMagazzino = 0
            Else
                intIDMagazzino = dgDettagli.Item("colIDMagazzino", i).Value
            End If

            If Len2(dgDettagli.Item(nCol_IDTipoConto, i).Value) = 0 Then
                intIDTipoConto = 0
            Else
                intIDTipoConto = dgDettagli.Item(nCol_IDTipoConto, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_IDDocIncluso, i).Value) = 0 Then
                intIDDocIncluso = 0
            Else
                intIDDocIncluso = dgDettagli.Item(nCol_IDDocIncluso, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value) = 0 Then
                intIDTipoDocIncluso = 0
            Else
                intIDTipoDocIncluso = dgDettagli.Item(nCol_IDTipoDocIncluso, i).Value
            End If
            If Len2(dgDettagli.Item(nCol_CaricaMagazzino, i).Value) = 0 Then
                bnCaricaMAGAZZINO = False
            Else
                bnCaricaMAGAZZINO = dgDettagli.Item(nCol_CaricaMagazzino, i).Value
            End If

            ' Only DBNull is mapped to Nothing here; the serial is passed on as Nothing rather
            ' than as an empty string.
            Dim sqlSerialeLotto As String
            If Not (IsDBNull(dgDettagli.Item(nCol_SerialeLotto, i).Value)) Then
                sqlSerialeLotto = dgDettagli.Item(nCol_SerialeLotto, i).Value
            Else
                sqlSerialeLotto = Nothing
            End If

            ' Expiry and production dates are converted to nullable dates so that missing values
            ' can be stored as null.
            Dim dateDataScadLotto = ToNullableDate(dgDettagli.Item(ncol_DataScadLotto, i).Value)
            Dim dateDataProdLotto = ToNullableDate(dgDettagli.Item(nCol_DataProdLotto, i).Value)
            If Len2(dgDettagli.Item(nCol_IDTipologiaArt, i).Value) = 0 Then
                intIDTipologiaArt = 0
            Else
                intIDTipologiaArt = dgDettagli.Item(nCol_IDTipologiaArt, i).Value
            End If
            ' The category name is looked up from the category ID; when the lookup gives Nothing,
            ' the name becomes "".
            strCategoria = SQL_RicavacategoriaXID(sqlIDCategorie)
            If strCategoria Is Nothing Then
                strCategoria = ""

            End If
            ' Size and colour text become "" when the cell holds DBNull, while their IDs below
            ' default to 0 when empty.
            Dim sqlTaglia As String
            If Not (IsDBNull(dgDettagli.Item(ncol_Taglia, i).Value)) Then
                sqlTaglia = dgDettagli.Item(ncol_Taglia, i).Value
            Else
                sqlTaglia = ""
            End If

            Dim sqlColore As String
            If Not (IsDBNull(dgDettagli.Item(ncol_Colore, i).Value)) Then
                sqlColore = dgDettagli.Item(ncol_Colore, i).Value
            Else
                sqlColore = ""
            End If
            If Len2(dgDettagli.Item(ncol_IDTaglia, i).Value) = 0 Then
                intIDTaglia = 0
            Else
                intIDTaglia = dgDettagli.Item(ncol_IDTaglia, i).Value
            End If
            If Len2(dgDettagli.Item(ncol_IDColore, i).Value) = 0 Then
                intIDColore = 0
            Else
                intIDColore = dgDettagli.Item(ncol_IDColore, i).Value
            End If
            If Len2(dgDettagli.Item(ncol_IDCentroDiCosto, i).Value) = 0 Then
                intIDCentroDiCosto = 0
            Else
                intIDCentroDiCosto = dgDettagli.Item(ncol_IDCentroDiCosto, i).Value
            End If

            ' Both purchase prices are read by column name without an empty check, so every row
            ' needs numeric values in these cells.
            Dim sqlPrzUnitarioAcq As Decimal = dgDettagli.Item("PrzUnitarioAcquisto", i).Value
            Dim sqlPrzUnitarioAcqivato As Decimal = dgDettagli.Item("PrzUnitarioAcquistoivato", i).Value


            ' Print flags depend on the document type. Types 11 and 17 print the article code only
            ' when the line is loaded into stock, and only type 17 also prints the description.
            ' For any other type the flags are never assigned, so they stay False.
            If intTipoDocumento = 11 Then
                bnStampaCodArt = bnCaricaMAGAZZINO
                bnNon_Caricare_in_Stampa_Fatture = False
                bnStampaDescrArt = False
            ElseIf intTipoDocumento = 17 Then
                bnStampaCodArt = bnCaricaMAGAZZINO
                bnNon_Caricare_in_Stampa_Fatture = False
                bnStampaDescrArt = True
            End If

            ' Payment-document fields are fixed to empty values, because a supplier delivery line
            ' carries no payment.
            Dim IDDocumentoIncasso As Integer = 0
            Dim NumeroDocIncasso As String = Nothing
            Dim dateancheBollo As Date? = Nothing
            Dim sngQtaOffBase As Single
            Dim bncollegatoinclusione As Boolean = False

            ' Saves the detail line. The supplier ID fills two parameters, and the plain purchase
            ' price, not the VAT-inclusive one, is stored as the purchase price.
            SQL_RegistraDettagliDoc(intIDFatt, intTipoDocumento, sqlNumDoc, sqlCodArt, sqlDescrizione, strCategoria, sqlUnitàM, sngAliqIva, sqlQuantità, IDUtente, curPrzUnit4dec, 0, sngSconto1, sngSconto2, sngSconto3, curTotImposta, curTotImponibile, sqlIDarticolo, intIDCodIva, sqlAnnoDoc, sqlIDCategorie, sglPrzUnitario, sqlPrzUnitarioAcq, sngPrzUnitarioScontato, bnFlagDettaglio, intIDMagazzino, intIDTipoConto, intIDDocIncluso, intIDTipoDocIncluso, bnNon_Caricare_in_Stampa_Fatture, bnStampaCodArt, sqlSerialeLotto, dateDataScadLotto, intIDTipologiaArt, 0, intIDTaglia, intIDColore, sqlTaglia, sqlColore, IDFornitore, Note, dateDataProdLotto, sngPercentualePrezzoListino, sngPercentualeAggiung_PrezzoAcquisto, intIDCentroDiCosto, bnStampaDescrArt, sngQtaOffBase, bncollegatoinclusione, 0, IDFornitore, IDDocumentoIncasso, NumeroDocIncasso, dateancheBollo, 0, 0, 0, 0, False)


            'aggiorna prz listino e prz acq scontato e sconti
            If opzAggPrzForn.Checked = True And intTipoDocumento <> 17 Then

                'ricerca la data della fattura acquisto
                Dim strWhere As String = "SELECT  MAX(TabDocumenti.DataFattFornitore) AS MAXData " & _
                                                "FROM TabDocumenti_Dettaglio INNER JOIN TabDocumenti ON TabDocumenti_Dettaglio.IDDocumento = TabDocumenti.IDDocumento " & _
                                                "WHERE (TabDocumenti_Dettaglio.Carica = 1) AND (IDarticolo = '" & sqlIDarticolo & "')"

                ' The result of comparing the DDT date with the latest supplier-invoice date on
                ' earlier loaded lines for this article. -1 means this DDT is older, and in that
                ' case no price is updated.
                Dim intConfrontoDate As Integer
                ' An empty result means the article has never been loaded, so comparison value 1
                ' lets the prices be updated.
                Dim Data As String = VariabiliGlobali.cl.sqlScalar_str(strWhere)
                If Data <> "" Then
                    ' Both dates are normalised before comparing; if the latest loaded date is
                    ' later than the DDT date, Date.Compare gives -1 and this line's prices are
                    ' left unchanged.
                    Dim ultimaDataReg As Date = FormattaDataISO(CDate(Data))
                    Dim DataNuovo As Date = FormattaDataISO(CDate(dteDataDDT.Text))
                    intConfrontoDate = Date.Compare(DataNuovo, ultimaDataReg)
                Else
                    intConfrontoDate = 1
                End If
                'se la data è minore non aggiorna i prezzi
                If intConfrontoDate <> -1 Then
                    ' The price check runs only for ticked rows; the tick is then cleared in the
                    ' grid so the check does not run again if the same rows are saved again.
                    If dgDettagli.Item("colCheckListino", i).Value = True Then
                        VerificaModificaPrezzo(sqlIDarticolo, sqlPrzUnitarioAcq, curPrzUnit4dec)
                        dgDettagli.Item("colCheckListino", i).Value = False
                    End If
                    ' Once the date check passes, the list price is updated for every line, ticked
                    ' or not.
                    AggiornaPrzListinoCostruttore(sqlIDarticolo, curPrzUnit4dec, sqlCodArt, sqlDescrizione, sqlIDCategorie, intIDTipologiaArt)

                    'aggiorna Prz acq scontato e Sconti
                    IDFornitore = DbInteger(txtIDFornitore.Text)
                    ' Stores this supplier's discounted purchase price, the VAT-inclusive price
                    ' and the three discounts for the article; the supplier ID is first re-read
                    ' from the text box.
                    SQL_AggPrzAcqScontatoESconti(sqlIDarticolo, IDFornitore, sqlPrzUnitarioAcq, sqlPrzUnitarioAcqivato, sngSconto1, sngSconto2, sngSconto3)
                End If

            End If
        Next

        'aggiorna il movimento del documento
        procedAggMovimenti_FormDDTFornitori(intIDFatt, "CARICO", IDFornitore, Note, NomeDitta, IDUtenteConnesso, strTipoContatto, DataRegistrazDoc, NumDDT, DataDDT, intTipoDocumento)

        'aggiorna giacenza 
        If opzAggPrzForn.Checked = True Then
            ' Average cost is recalculated only when prices were updated; otherwise only the total
            ' stock is recalculated.
            SQL_AggiornaGiacenzaECostoMedio()
        Else
            SQL_AggiornaGiacenzaTotale()
        End If

    End Sub

    ''' <summary>
    ''' Checks in order: the document number (generating it if the user agrees), the supplier, and
    ''' for types other than 17 a duplicate supplier DDT. It then creates a new document or updates
    ''' the existing one, depending on Registra.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        Dim intNumDoc As Integer

        ' An empty or "0" number triggers a prompt. Yes fills in the next progressive number for
        ' the year, suffix and type; No returns focus to the number field and stops the save.
        If Len2(txtNumDoc.Text) = 0 Or txtNumDoc.Text = "0" Then
            Dim msg As Integer = MessageBox.Show("Attenzione Numero documento non specificato! " & vbCrLf & "Selezionare Si per inserire in automatico il numero progressivo?" & vbCrLf & "Selezionare No per inserire manualmente", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = DialogResult.Yes Then
                Dim strNrDoc2 As String
                If Len2(cmbNr2.Text) = 0 Then
                    strNrDoc2 = ""
                Else
                    strNrDoc2 = Trim(cmbNr2.Text)
                End If
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNrDoc2, intTipoDocumento)
            Else
                txtNumDoc.Focus()
                Exit Sub
            End If
        End If


        ' Nothing is saved unless the supplier check passes.
        If VerificaInserimentoFornitore() = True Then
            If intTipoDocumento <> 17 Then
                Dim boolVerificaNumDocDDT As Boolean = True
                ' A matching DDT number and date for the same supplier stops the save, and the
                ' function has already shown its message.
                If SQL_VerifEsistNUmerazDDTFornitore(boolVerificaNumDocDDT) = True Then Exit Sub
            End If
            intNumDoc = DbInteger(txtNumDoc.Text)

            Dim intIDBolla As Integer
            ' An empty ID is passed to ModificaDoc as 0.
            If Len2(txtIDBolla.Text) = 0 Then
                intIDBolla = 0
            Else
                intIDBolla = DbInteger(txtIDBolla.Text)
            End If
            If Registra = True Then
                'per la registrazione
                RegistraNuovoDoc()

            Else
                'per la modifica del Documeno
                ModificaDoc(intIDBolla)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns True when another document of the same type from the same supplier already has this
    ''' DDT number and date, excluding the document being edited. The local database is queried
    ''' directly, and in web mode the query goes to TabNumerazioneDoc through the service. VisMsgBox
    ''' only controls the warning message; on a match, focus always moves to the DDT number field.
    ''' </summary>
    Function SQL_VerifEsistNUmerazDDTFornitore(VisMsgBox As Boolean) As Boolean
        Dim strWhere As New System.Text.StringBuilder
        Dim count As Integer
        Dim intIDDocumento As Integer
        Dim intNumDoc As Integer
        Dim IDfornitore As Integer
        Dim NumDDT As String = Trim(txtNumDDT.Text)
        Dim DataDDT As String = System.Convert.ToString(dteDataDDT.Text)

        If Len2(txtIDBolla.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = DbInteger(txtIDBolla.Text)
        End If
        If Len2(txtIDFornitore.Text) = 0 Then
            IDfornitore = 0
        Else
            IDfornitore = DbInteger(txtIDFornitore.Text)
        End If
        ' Without a DDT date the function exits with the default False, so no duplicate is
        ' reported.
        If Len2(DataDDT) = 0 Then
            Exit Function
        End If
        Dim strSQL As String
        ' Local mode connects straight to the server and passes the DDT number and date as
        ' parameters.
        If bitModalitàWeb = False Then

            ' When editing, the current document's own record is excluded from the count so that
            ' it does not match itself.
            If intIDDocumento <> 0 Or intIDDocumento <> 0 Then
                strWhere.Append(" AND IDDocumento <> '" & intIDDocumento & "'")
            End If

            ' The DDT date is sent as the picker's date, so the comparison with DataDDT does not
            ' depend on how the server reads date text.
            strSQL = " SELECT COUNT(*) FROM TabDocumenti WHERE NumDDT = @NumDDT AND DataDDT = @DataDDT AND IDAnagrafica = '" & IDfornitore & "' AND TipoDocumento = '" & intTipoDocumento & "' " & strWhere.ToString.Substring(0)
            Using conn As New Data.SqlClient.SqlConnection(strConnServer())
                Dim cmd As New Data.SqlClient.SqlCommand(strSQL, conn)
                cmd.Parameters.AddWithValue("@NumDDT", NumDDT)
                cmd.Parameters.AddWithValue("@DataDDT", dteDataDDT.Value.Date)

                Try
                    conn.Open()
                    ' A missing scalar result is treated as a count of 0.
                    If cmd.ExecuteScalar = Nothing Then
                        count = 0
                    Else
                        count = Convert.ToInt32(cmd.ExecuteScalar)

                    End If
                    conn.Close()

                    ' On a match, the optional message closes by itself, focus moves to the DDT
                    ' number field, and True stops the caller.
                    If count > 0 Then
                        If VisMsgBox = True Then MessageBoxAutoClose.Show("La Bolla N° " & Trim(txtNumDDT.Text) & " Data: " & DataDDT & " del Fornitore: " & Trim(txtNomInModifica.Text) & " già risulta registrata!" & vbCrLf & vbCrLf & _
                        "È necessario assegnare un altro numero" & vbCrLf, "attenzione")
                        txtNumDDT.Focus()
                        Return True
                    Else
                        Return False
                    End If

                Catch ex As Exception
                    If VisMsgBox = True Then MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Reached only when the query throws. True stops the caller, because the duplicate
                ' check could not be completed.
                Return True
            End Using
        Else

            ' Web mode takes the date from the picker's Value, turns it into a short date string
            ' and reformats it for the query.
            Dim DataDocumento As Date
            DataDocumento = dteDataDDT.Value
            Dim DataStringa As String
            DataStringa = DataDocumento.ToShortDateString


            If intIDDocumento <> 0 Or intIDDocumento <> 0 Then
                ' In web mode the exclusion uses the document's number and year (the form-level
                ' intAnnoDocumento) instead of the document ID.
                intNumDoc = DbInteger(txtNumDoc.Text)
                strWhere.Append(" AND NOT (NumeroDocumento = '" & intNumDoc & "' AND AnnoDocumento = '" & intAnnoDocumento & "')")
            End If

            ' Here the DDT number is embedded in the SQL text, so its single quotes are doubled to
            ' keep the string literal intact.
            strSQL = " SELECT COUNT(*) FROM TabNumerazioneDoc WHERE NumDDT = '" & Replace(NumDDT, "'", "''") & "' AND DataDDT = '" & FormattaDataSqlAruba(CDate(DataStringa), "TabNumerazioneDoc") & "' AND IDAnagrafica = '" & IDfornitore & "' AND TipoDocumento = '" & intTipoDocumento & "' " & strWhere.ToString.Substring(0)
            ' The count comes back from the web service as an integer.
            count = myServiceEvraLix._sqlScalar_int(strSQL)
            If count > 0 Then
                If VisMsgBox = True Then MessageBoxAutoClose.Show("La Bolla N° " & Trim(txtNumDDT.Text) & " Data: " & DataDDT & " del Fornitore: " & Trim(txtNomInModifica.Text) & " già risulta registrata!" & vbCrLf & vbCrLf &
                        "È necessario assegnare un altro numero" & vbCrLf, "attenzione")
                txtNumDDT.Focus()
                Return True
            Else
                Return False
            End If

        End If

    End Function

End Class
