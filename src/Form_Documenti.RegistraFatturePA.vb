Imports System.Data.SqlClient
Imports ObveVik.NM_FattPA

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form


    Public Delegate Sub _VerSottoScorta()

    '*** GESTIONE FATTURE ELETTRONICHE ***

    ''' <summary>
    ''' Collects the header values from the form controls, then inserts or updates the PA record for
    ''' the current document. It then saves each row of dgDocInclusiFattPA as a referenced-document
    ''' detail tied to the same document ID.
    ''' </summary>
    Private Sub RegistraInTabElencoFatturePA()
        '*** Se è una Fattura
        If intTipoDocumento <> 2 And intTipoDocumento <> 12 Then Exit Sub
        If intTipoDocumento = 2 Then

            If strTipoFatt <> "FIMM" And strTipoFatt <> "FACC" And strTipoFatt <> "FNDA" Then Exit Sub
        End If


        Dim strRagSocCliente As String = Trim(txtRagSoc_D.Text)
        ' Today's date is turned into a short date string and parsed back, which drops the time
        ' part. The four variables all hold the same midnight value, and only dateNow and
        ' dateNow_3 are passed on.
        Dim strData_Dummy As String = Now.ToShortDateString
        Dim dateNow As Date = CDate(strData_Dummy)
        Dim dateNow_2 As Date = CDate(strData_Dummy)
        Dim dateNow_3 As Date = CDate(strData_Dummy)
        Dim dateNow_4 As Date = CDate(strData_Dummy)

        Dim intEsito As Integer   'ID restituito da Riga appena inserita
        Dim strNomeFile_FPR As String = cmbFormatoTrasmissione.Text
        ' An empty transmission format falls back to "FPR12", so the record never gets a blank
        ' format.
        If VerificaLunghezzaNulla.Len2(strNomeFile_FPR) = 0 Then strNomeFile_FPR = "FPR12"


        Dim natura As String 'Codice del Nodo Natura 
        Dim riferimentoNormativo As String 'descrizione del nodo RiferimentoNormativo
        Dim intProgUnivoco As Integer  'ProgressivoUnivoco

        Dim strTesto_CausaleDoc As String = Trim(txtCausaleDocumento.Text)
        Dim strCausale_2 As String = ""
        Dim strCausale_3 As String = ""
        Dim strDatiCondizPagamento As String = Trim(lblCondizioniPagamento.Text)
        Dim strRiferimentoSCTE As String = ""
        Dim strRifOrdAcquisto As String = ""
        Dim strRifContratto As String = ""
        Dim strEsigibilitaIVA As String = Trim(cmbEsigibilitàIVA.Text)
        Dim qSplitSplitPayment As String = "" 'Scissione dei Pagamenti
        Dim qBeneficiario As String
        Dim stridRitenuta As String = Trim(cmbCodiceRit.Text)
        Dim str_TipoRitenuta As String = Trim(cmbTipoRItenuta.Text)
        ' Despite its prefix this is a String, and it is passed on empty to both the insert and
        ' the update call.
        Dim intIDDocDaRif As String = ""   'Inserito il 24/06/2020

        ''*** Gestione Bolli Virtuali
        Dim dateData_Bollo As Date = DataDoc.Value.Date
        Dim intProgBolloVirtuale As Integer = 0
        ' CInt throws here if txtIDDoc is empty or not numeric, so nothing is written without a
        ' document ID.
        Dim intIDDoc As Integer = CInt(txtIDDoc.Text)

        Dim IDDocFile As Boolean = False
        Dim DesDocFile As Boolean = False
        Dim strTextDoc As String = cmbCodiceValuta.Text
        Dim strBollaVirtuale As String = txtBollaVirtuale.Text
        Dim dimportoBolloVirtuale As Decimal
        ' An empty stamp amount becomes 0; any other text is converted to Decimal implicitly, and
        ' non-numeric text throws.
        If VerificaLunghezzaNulla.Len2(txtImportoBollo.Text) = 0 Then
            dimportoBolloVirtuale = 0
        Else
            dimportoBolloVirtuale = txtImportoBollo.Text
        End If

        Dim nAliquotaIVA As Decimal

        '******************************************************
        '************ Dati Cassa Previdenza *******************
        '******************************************************
        Dim alqContribCassaApp As Decimal        'Se sono Fatture e non ci sono rit.cass ce lo rimette l'utente
        ' The four cassa fields below follow the same rule: empty text gives 0, otherwise CDec
        ' converts it and throws on non-numeric input.
        If VerificaLunghezzaNulla.Len2(txtAliqCassaAppart.Text) = 0 Then
            alqContribCassaApp = 0
        Else
            alqContribCassaApp = CDec(txtAliqCassaAppart.Text)
        End If

        Dim nImportoContrCassa As Decimal        'Se sono Fatture e non ci sono rit.cass ce lo rimette l'utente
        If VerificaLunghezzaNulla.Len2(txtImportoCOntrCassa.Text) = 0 Then
            nImportoContrCassa = 0
        Else
            nImportoContrCassa = CDec(txtImportoCOntrCassa.Text)
        End If

        Dim alqContribCassa As Decimal
        If VerificaLunghezzaNulla.Len2(txtAliqContribCassa.Text) = 0 Then
            alqContribCassa = 0
        Else
            alqContribCassa = CDec(txtAliqContribCassa.Text)
        End If

        Dim impContribCass As Decimal
        If VerificaLunghezzaNulla.Len2(txtImponibileCassa.Text) = 0 Then
            impContribCass = 0
        Else
            impContribCass = CDec(txtImponibileCassa.Text)
        End If
        Dim strTipoCassa As String = Trim(txtTipoCassa.Text)
        Dim imponibileCassa As String
        Dim impRitenuta As String = txtRitenutaCassa.Text

        ' imponibileCassa takes its text from txtRifAmmininstraz, while txtImponibileCassa feeds
        ' impContribCass above.
        imponibileCassa = Trim(txtRifAmmininstraz.Text)

        Dim strRifRitenuAmm As String = ""
        Dim strCondizionePagam As String = Trim(txtRiferimentoAmministrazione.Text)
        Dim strRifAmminstraz As String = Trim(txtCodificaTipoDoc_FattPA.Text)

        ' In insert mode a new record is always created, even if one already exists for this
        ' document.
        If Registra = True Then
            intEsito = clFatt.RegistrafatturaPA(intIDDoc, Trim(strNomeDocumento), dateData_Bollo, txtNumDoc.Text, DesDocFile, IDDocFile, dateNow, dateNow_3, intProgBolloVirtuale, intIDDocDaRif, strTesto_CausaleDoc, strCausale_2, strCausale_3, strDatiCondizPagamento, strRiferimentoSCTE, strEsigibilitaIVA, qSplitSplitPayment, stridRitenuta, str_TipoRitenuta, strRifOrdAcquisto, strRifContratto, strNomeFile_FPR, strTextDoc, strBollaVirtuale, dimportoBolloVirtuale, strTipoCassa, alqContribCassaApp, nImportoContrCassa, impContribCass, alqContribCassa, impRitenuta, strRifRitenuAmm, imponibileCassa, strCondizionePagam, strRifAmminstraz)
            ' Anno is filled on the database side from the DataDoc of the row whose ID
            ' RegistrafatturaPA returned, so the year always matches the stored date.
            cl._sql_comando("UPDATE TabElencoFatturePA SET [Anno] = YEAR(DataDoc) WHERE ID = " & intEsito)
        Else
            ' The COUNT result is read as a bit. Any existing row for this IDDocumento sends the
            ' code to the update path, and a count of 0 inserts a new record, as in insert mode.
            If cl.sqlScalar_bit("SELECT COUNT(*) AS CONTA FROM TabElencoFatturePA WHERE IDDocumento = " & intIDDoc) Then
                clFatt.ModificafatturaPA(intIDDoc, Trim(strNomeDocumento), dateData_Bollo, txtNumDoc.Text, intIDDocDaRif, strTesto_CausaleDoc, strCausale_2, strCausale_3, strDatiCondizPagamento, strRiferimentoSCTE, strEsigibilitaIVA, qSplitSplitPayment, stridRitenuta, str_TipoRitenuta, strRifOrdAcquisto, strRifContratto, strNomeFile_FPR, strTextDoc, strBollaVirtuale, dimportoBolloVirtuale, strTipoCassa, alqContribCassaApp, nImportoContrCassa, impContribCass, alqContribCassa, impRitenuta, strRifRitenuAmm, imponibileCassa, strCondizionePagam, strRifAmminstraz)


            Else
                intEsito = clFatt.RegistrafatturaPA(intIDDoc, Trim(strNomeDocumento), dateData_Bollo, txtNumDoc.Text, DesDocFile, IDDocFile, dateNow, dateNow_3, intProgBolloVirtuale, intIDDocDaRif, strTesto_CausaleDoc, strCausale_2, strCausale_3, strDatiCondizPagamento, strRiferimentoSCTE, strEsigibilitaIVA, qSplitSplitPayment, stridRitenuta, str_TipoRitenuta, strRifOrdAcquisto, strRifContratto, strNomeFile_FPR, strTextDoc, strBollaVirtuale, dimportoBolloVirtuale, strTipoCassa, alqContribCassaApp, nImportoContrCassa, impContribCass, alqContribCassa, impRitenuta, strRifRitenuAmm, imponibileCassa, strCondizionePagam, strRifAmminstraz)
                cl._sql_comando("UPDATE TabElencoFatturePA SET [Anno] = YEAR(DataDoc) WHERE ID = " & intEsito)
            End If
        End If

        Dim intIDPA As Integer
        Dim intIDDocIncluso As Integer
        Dim intIDTipoDoc As Integer
        Dim strDescrizioneDoc As String
        Dim strNumDoc As String
        Dim dateDataDoc As Date
        Dim strNumItem As String
        Dim strCodCommessa As String
        Dim strCodiceCup As String
        Dim strCodiceCig As String


        ' Every grid row is saved, whether new or old, and cells are read by column name, so
        ' renaming a column breaks this loop.
        For i As Integer = 0 To dgDocInclusiFattPA.RowCount - 1
            intIDPA = dgDocInclusiFattPA.Item("PA_ID", i).Value
            intIDDocIncluso = dgDocInclusiFattPA.Item("PA_IDDocIncluso", i).Value


            intIDTipoDoc = dgDocInclusiFattPA.Item("PA_IDTipoDoc", i).Value
            strDescrizioneDoc = dgDocInclusiFattPA.Item("PA_DescrizioneDoc", i).Value
            strNumDoc = dgDocInclusiFattPA.Item("PA_NumDoc", i).Value
            strNumItem = dgDocInclusiFattPA.Item("PA_NumItem", i).Value
            strCodiceCup = dgDocInclusiFattPA.Item("PA_CodiceCup", i).Value
            strCodiceCig = dgDocInclusiFattPA.Item("PA_CodiceCIG", i).Value
            strCodCommessa = dgDocInclusiFattPA.Item("PA_CodCommessa", i).Value

            ' A DBNull date cell is passed as Nothing, which for a Date is its minimum value.
            If Not IsDBNull(dgDocInclusiFattPA.Item("PA_DataDoc", i).Value) Then
                dateDataDoc = CDate(dgDocInclusiFattPA.Item("PA_DataDoc", i).Value)
            Else
                dateDataDoc = Nothing
            End If

            ' A PA_ID of 0 marks a row that is not saved yet. The new ID and the document ID are
            ' written back into the grid, so the next save updates this row instead of inserting
            ' it again.
            If intIDPA = 0 Then

                intIDPA = clFatt.Registra_DettagliFatturaPA(intIDDoc, intIDDocIncluso, intIDTipoDoc, strDescrizioneDoc, strNumDoc,
                                                        dateDataDoc, strNumItem, strCodCommessa, strCodiceCup,
                                                        strCodiceCig)
                dgDocInclusiFattPA.Item("PA_IDDocumento", i).Value = intIDDoc
                dgDocInclusiFattPA.Item("PA_ID", i).Value = intIDPA
            Else
                clFatt.Modifica_DettagliFatturaPA(intIDDoc, intIDDocIncluso, intIDTipoDoc, strDescrizioneDoc, strNumDoc,
                                              dateDataDoc, strNumItem, strCodCommessa, strCodiceCup,
                                              strCodiceCig, intIDPA)



            End If
        Next


    End Sub

    ''' <summary>
    ''' Reads the detail rows of the current document from the database in npos order and copies
    ''' their IDRiga values into dgDettagli by position. The grid rows must be in the same order and
    ''' at least as many as the records, or the index goes out of range.
    ''' </summary>
    Public Sub AggiornaIDRiga()
        Dim intIDDoc As Integer
        Dim intIDRiga As Integer
        Dim i As Integer
        ' Len2 is used as a Boolean here, so any non-zero length counts as True. An empty ID skips
        ' the refresh.
        If VerificaLunghezzaNulla.Len2(txtIDDoc.Text) Then
            intIDDoc = Convert.ToInt32(txtIDDoc.Text)
            Dim qSql_Id As String = "SELECT IDRiga FROM TabDocumenti_Dettaglio WHERE IDDocumento = '" & intIDDoc & "' Order By npos"
            Dim cmd3 As SqlCommand = cl._command_for_SqlDataReader(qSql_Id)
            ' CloseConnection ties the connection to the reader, so the dr3.Close call below also
            ' releases the connection.
            Dim dr3 As SqlDataReader = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
            Try
                While dr3.Read
                    intIDRiga = dr3("IDRiga")
                    dgDettagli.Item(nCol_IDRiga, i).Value = intIDRiga
                    i += 1
                End While
            Finally
                dr3.Close()
            End Try

        End If
    End Sub

    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click
        ' The bank list form reports its choice through intElementoSel, so it is cleared first to
        ' tell a real pick apart from a stale one.
        intElementoSel = Nothing

        AperturaForm.visElencoBanche(Me, Nothing)
        ' For an Integer, Nothing equals 0, so both tests check the same thing: no bank was
        ' picked.
        If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
        Dim strBancaNs = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")

        Dim strIBAN_banca = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")
        Dim strIbanLunghezza As String

        ' With an empty IBAN the label text ends with "Iban: " and nothing after it.
        If strIBAN_banca.Length = 0 Then
            strIbanLunghezza = "Iban: "
        Else
            strIbanLunghezza = "Iban: " & strIBAN_banca
        End If

        txtIDBancaNs.Text = intElementoSel
        txtBancaAzienda.Text = Trim(strBancaNs)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & strIbanLunghezza
        ' Name and IBAN text are joined without a separator; a bank named "X" gives "XIban: "
        ' followed by the IBAN.
        Dim strCompletoBanca As String = strBancaNs + strIbanLunghezza
        ' Only in insert mode are the installment rows rewritten. Rows credited to "Banca" get the
        ' chosen bank's ID and description, and all others are reset to ID 0 and an empty
        ' description.
        If Registra = True Then
            For i As Integer = 0 To dgRatePagamenti.RowCount - 1
                If CStr(dgRatePagamenti.Item("dgAccreditoInConto", i).Value) = "Banca" Then
                    dgRatePagamenti.Item("dgIDBancaAzienda", i).Value = intElementoSel
                    dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value = strCompletoBanca
                Else
                    dgRatePagamenti.Item("dgIDBancaAzienda", i).Value = 0
                    dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value = ""

                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Fills the company bank fields from the bank linked to the payment method. When the method
    ''' has no bank, the read gives 0 and the company's default bank is used instead.
    ''' </summary>
    Private Sub SelezionaBancaAssociataModalità(intModPag As Integer)
        Dim idBanca As Integer = cl._sqlScalar_int("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento ='" & intModPag & "'",
                                                     Nothing)
        'Cerca la Banca Selezionata con Primo Intestatario Titolare Effettivo MIO
        'Se NULLO mette la banca Predefinita
        If idBanca = Nothing Then
            'ATTENZIONE SERVE PER FATTURE PA
            BancaPredefinitaAzienda()
        Else
            DatiBancaPerIDBanca(idBanca)
        End If

    End Sub

    ''' <summary>
    ''' The default bank is the one with IDAnagrafica '0' and Predefinito set. Whatever ID the query
    ''' yields, even 0, is passed straight on.
    ''' </summary>
    Private Sub BancaPredefinitaAzienda()
        Dim idBanca As Integer = cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = 'True'", Nothing)
        DatiBancaPerIDBanca(idBanca)
    End Sub

    ''' <summary>
    ''' Fills txtIDBancaNs, txtBancaAzienda and the label from three separate lookups on TabBanche
    ''' by bank ID. Unlike btnBanca_Click, it never touches the installment grid.
    ''' </summary>
    Private Sub DatiBancaPerIDBanca(intIDBanca As Integer)
        Dim strBancaNs As String = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'")

        Dim strIBAN_banca As String = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'")

        Dim idConto As Integer = cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'", Nothing)
        txtIDBancaNs.Text = intIDBanca
        txtBancaAzienda.Text = Trim(strBancaNs)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & Trim(strIBAN_banca)

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user changes the selection, so setting the
    ''' combo from code does not set the bank again.
    ''' </summary>
    Private Sub cmbPagamento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPagamento.SelectionChangeCommitted
        Dim intModPag As Integer = cmbPagamento.SelectedValue
        SelezionaBancaAssociataModalità(intModPag)
    End Sub

    ''' <summary>
    ''' Opens the payment-method form, then reloads the combo because the list may have changed
    ''' there. If nothing was chosen, the previous text is put back.
    ''' </summary>
    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Try
            intElementoSel = Nothing

            Dim strPagamento = cmbPagamento.Text
            AperturaForm.visModPagamento(Me)

            PopolaModPagamenti()

            If intElementoSel = Nothing Or intElementoSel = 0 Then

                If VerificaLunghezzaNulla.Len2(strPagamento) = 0 Then
                    cmbPagamento.Text = Nothing
                Else
                    cmbPagamento.Text = strPagamento
                End If

                Exit Sub
            End If
            ' Setting SelectedValue from code does not raise SelectionChangeCommitted, so the bank
            ' for the new method is selected explicitly on the next line.
            cmbPagamento.SelectedValue = intElementoSel

            SelezionaBancaAssociataModalità(intElementoSel)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the ledger account for a payment method, chosen by its AccreditoIn value. "Banca"
    ''' gives the account of the bank in txtIDBancaNs, or of the default bank when that field is
    ''' empty or 0. "Cassa" gives the default cash account, and any other value gives 0. An
    ''' exception shows a message and also returns 0.
    ''' </summary>
    Private Function IDContoPerModalitàPag(intModPag As Integer) As Integer
        Try
            Dim strAccreditoIn As String = cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento='" & intModPag & "'")
            Dim idConto As Integer
            If strAccreditoIn = "Banca" Then

                Dim intIDBancaNS As Integer
                ' An empty txtIDBancaNs leaves intIDBancaNS at 0. For example, with no bank
                ' chosen, the next test falls through to idContoBancaPredefinito.
                If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) Then intIDBancaNS = Convert.ToInt32(txtIDBancaNs.Text)
                If intIDBancaNS = Nothing Then
                    idConto = cl.idContoBancaPredefinito()
                Else
                    idConto = cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca='" & intIDBancaNS & "'",
                                                     Nothing)

                End If
                Return idConto


            ElseIf strAccreditoIn = "Cassa" Then
                Return cl.idContoCassaPredefinito()
            Else
                Return 0
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 0

        End Try
    End Function

End Class
