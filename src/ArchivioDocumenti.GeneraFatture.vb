Partial Public Class ArchivioDocumenti
    Inherits Form

#Region "Documenti - Genera Fatture"

#Region "Singolo Documento"

    ''' <summary>
    ''' Genera Fattura
    ''' </summary>
    ''' <param name="strTipoFatt"></param>
    ''' <param name="bitRggr"></param>
    ''' <remarks></remarks>
    Public Sub GeneraFatturaConPiuDoc(strTipoFatt As String, bitRggr As Boolean, CollectionDoc As Collection)

        ''(Case 2 ' FATTURA DIFFERITA - FATTURA IMMEDIATA - NOTA DI CREDITO) - DDT  
        ''(Case 3 ' FATTURA DIFFERITA - FATTURA IMMEDIATA - NOTA DI CREDITO) - PREVENTIVO 
        ''(Case 4 'ORDINE CLIENTE) - PREVENTIVO 
        ''(Case 10 ' FATTURA DI ACQUISTO) - PREVENTIVO 
        ''(Case 11 ' DDT DI ACQUISTO) - PREVENTIVO 

        Dim IDDocumento As Integer
        Dim IDTipoDoc As Integer
        Dim RagSociale_Nominativo As String
        Dim NumDoc As String
        Dim DataDoc As String
        Dim IDAnagrafica As Integer
        Dim TotaleIvato As Decimal
        Dim Acconto As Decimal
        Dim IDVeicoloAlCliente As Integer
        Dim Marca As String
        Dim Modello As String
        Dim Targa As String
        Dim ContaKm As String
        Dim Telaio As String
        Dim strDescrTipoDocumento As String
        Dim riferimentoDocIncluso As String

        ' With an empty grid the method does nothing at all: no message is shown, no form is
        ' opened and CollectionDocSelect is left exactly as it was.
        If dgElenco.RowCount <> 0 Then

            Dim intRigaSelezionataConUnDoc As Integer
            ' The current row is read up front, but only the single-document branch uses it: to
            ' take the customer and to run the already-converted check on that row.
            intRigaSelezionataConUnDoc = dgElenco.CurrentRow.Index

            ''****************************************
            ''INIZIO Controllo Anagrafica ***********
            ''***************************************
            If CollectionDoc.Count > 1 Then
                ''PIù DI UN DOCUMENTO SELEZIONATO
                If VerificaLunghezzaNulla.Len2(txtCercaXNominativo.Text) = 0 Then
                    ' The selection is cleared before leaving, so after choosing a customer in the
                    ' name search box the user has to select the documents again.
                    CollectionDocSelect.Clear()
                    MessageBox.Show("Selezionare un Nominativo per l'inclusione multipla", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Focus goes to the name search box so that the missing customer can be
                    ' entered straight away.
                    txtCercaXNominativo.Focus()
                    Exit Sub
                End If
                ' With several documents the customer id comes from txtIDAnagr rather than from a
                ' grid row, so the text must hold an integer or Convert.ToInt32 throws. This is
                ' the value FiltraDatiCliente receives below; inside the loops IDAnagrafica is
                ' overwritten from each document's header and only reaches InserisciRifDocIncluso.
                IDAnagrafica = Convert.ToInt32(txtIDAnagr.Text)

            Else
                ' A single selection takes the customer straight from the current grid row, and no
                ' name filter is required.
                IDAnagrafica = dgElenco("IDAnagrafica", intRigaSelezionataConUnDoc).Value

                Dim DatoIDDoc As Integer = dgElenco("IDDocumento", intRigaSelezionataConUnDoc).Value

                Dim bitEvaso As Boolean
                ' A null col_Evaso is treated as not fulfilled, so reading the cell never fails on
                ' a missing value.
                If dgElenco("col_Evaso", intRigaSelezionataConUnDoc).Value Is DBNull.Value Then
                    bitEvaso = False
                Else
                    bitEvaso = dgElenco("col_Evaso", intRigaSelezionataConUnDoc).Value
                End If

                Dim TipoDocum As Integer = dgElenco("TipoDocumento", intRigaSelezionataConUnDoc).Value

                ' Types 4 and 5 skip the lookup in the Else branch. Every other type is refused
                ' when SQL_RicavaIDDocGenerato, queried with the selected document id, returns a
                ' value that tests true.
                If TipoDocum = 4 Or TipoDocum = 5 Then
                    If bitEvaso = False Then
                        ''Solo Ordini che non sono stati evasi
                    End If
                Else
                    Dim IDDoc As Integer = DatoIDDoc
                    Dim idDocGenerato = ModuloFunzioniVarie2.SQL_RicavaIDDocGenerato(IDDoc)
                    If idDocGenerato Then
                        ' The type of the generated document is fetched only on refusal, so the
                        ' message can tell the user which document already holds the conversion.
                        Dim TipoDocGenerato = ModuloFunzioniVarie2.SQL_RicavaTipoDocGenerato(IDDoc)
                        MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbNewLine & vbNewLine & TipoDocGenerato, "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

            End If

            Dim rispRiep As DialogResult
            ' A single confirmation covers every path below. Answering No clears the selection at
            ' the end of the method, and nothing is created.
            rispRiep = MessageBox.Show("Procedere l'operazione?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If rispRiep = Windows.Forms.DialogResult.Yes Then

                ' "VBTS" routes to the touch-screen counter sale; every other code opens
                ' Form_Documenti, which handles DDT, invoices, credit notes and ordinary counter
                ' sales.
                If strTipoFatt <> "VBTS" Then
                    '' *********************************************************
                    '' **** INIZIO OPERAZIONI PER GESTIONE DOCUMENTI ESTERNI
                    '' *********************************************************


                    Dim FormDoc As Form_Documenti
                    ' A new Form_Documenti is built on every call, and the archive is set as its
                    ' Owner before it is filled and shown modally.
                    FormDoc = New Form_Documenti
                    FormDoc.Owner = Me

                    ' "VB" selects document type 8; any other code gets type 2. In both cases
                    ' strTipoFatt is passed along to SelezionaTipoDoc with the type.
                    If strTipoFatt = "VB" Then
                        FormDoc.SelezionaTipoDoc(8, strTipoFatt) '' VENDITA A BANCO
                    Else
                        FormDoc.SelezionaTipoDoc(2, strTipoFatt) '' DDT - FATTURA - NOTA CREDITO
                    End If

                    ' The form is cleared and switched to a new document before any customer,
                    ' vehicle, reference or line data is written, so the loops below fill an empty
                    ' new document.
                    FormDoc.PulisciCampi()
                    FormDoc.NuovoDocumento()

                    ' FiltraDatiCliente runs with bitAvviaFiltro turned off, and the flag is set
                    ' back to True straight after. Whatever Form_Documenti gates on that flag is
                    ' therefore suspended for this one call only.
                    FormDoc.bitAvviaFiltro = False
                    FormDoc.FiltraDatiCliente(IDAnagrafica)
                    FormDoc.bitAvviaFiltro = True

                    ''vuol dire che è entrato qui con  Nota di credito dal Form Rif Ricerca da Riepilogo Giornaliero Senza Riscontro...
                    ''quindi non prende i dettagli del documento da rifatturare parzialmente  senza riscontro.......
                    ''per cui deve per forza essere rggr a false.

                    If bitRggr = False Then
                        ''************************************
                        '' Raggruppamento non attivato
                        ''************************************

                        Attendere.Show()
                        ' The wait window and the wait cursor stay up for the whole loop. They are
                        ' restored before the modal form opens.
                        Cursor = Cursors.WaitCursor
                        ' Each selected id is handled in full, first its header and then its
                        ' lines, before the next one starts. References and line blocks therefore
                        ' appear in the order of CollectionDocSelect.
                        For Each elemento In CollectionDocSelect
                            IDDocumento = CInt(elemento)  '********************************************************************

                            ' These are the header rows of one document. If the query returns more
                            ' than one row, the values of the last row are the ones used below.
                            Dim DsDocum As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(IDDocumento)

                            For i As Integer = 0 To DsDocum.Tables(0).Rows.Count - 1 Step 1
                                IDTipoDoc = DsDocum.Tables(0).Rows(i)("TipoDocumento")
                                RagSociale_Nominativo = DsDocum.Tables(0).Rows(i)("RagSociale_Nominativo")
                                ' The number and date quoted in the reference depend on the source
                                ' type. Type 10 (purchase invoice) uses the supplier's invoice
                                ' number and date, type 11 (purchase DDT) uses the DDT number and
                                ' date, and every other type uses the internal Numerazione and
                                ' DataDocumento.
                                If IDTipoDoc = 10 Then
                                    NumDoc = DsDocum.Tables(0).Rows(i)("NumFattFornitore")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataFattFornitore")
                                ElseIf IDTipoDoc = 11 Then
                                    NumDoc = DsDocum.Tables(0).Rows(i)("NumDDT")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataDDT")
                                Else
                                    NumDoc = DsDocum.Tables(0).Rows(i)("Numerazione")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataDocumento")
                                End If
                                ' The customer is overwritten from the header of each document.
                                ' The form's customer was already set from the value taken before
                                ' the loop.
                                IDAnagrafica = DsDocum.Tables(0).Rows(i)("IDAnagrafica")
                                TotaleIvato = DsDocum.Tables(0).Rows(i)("TotaleIvato")
                                If DsDocum.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                    Acconto = 0
                                Else
                                    Acconto = Acconto + DsDocum.Tables(0).Rows(i)("Acconto")
                                End If
                                ' Each nullable vehicle column resets its variable to 0 or Nothing
                                ' when it is null. Because these variables live for the whole
                                ' method, a document without vehicle data never carries over the
                                ' plate or chassis of the document handled before it.
                                If DsDocum.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                    IDVeicoloAlCliente = DsDocum.Tables(0).Rows(i)("IDVeicoloCliente")
                                Else
                                    IDVeicoloAlCliente = 0
                                End If
                                If DsDocum.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                    Marca = DsDocum.Tables(0).Rows(i)("Marca")
                                Else
                                    Marca = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                    Modello = DsDocum.Tables(0).Rows(i)("ModelloAutomezzo")
                                Else
                                    Modello = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                    Targa = DsDocum.Tables(0).Rows(i)("Targa")
                                Else
                                    Targa = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                    ContaKm = DsDocum.Tables(0).Rows(i)("KmPercorsi")
                                Else
                                    ContaKm = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                    Telaio = DsDocum.Tables(0).Rows(i)("Telaio")
                                Else
                                    Telaio = Nothing
                                End If
                            Next

                            ' The type description is looked up from the type of the last header
                            ' row read. The same description is used both in the reference entry
                            ' and in the reference text.
                            strDescrTipoDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(IDTipoDoc)

                            ''*** FiltraDatiAuto()
                            FormDoc.FiltraDatiAuto(IDVeicoloAlCliente, Marca, Modello, Targa, ContaKm, Telaio)

                            ' One reference entry is added per source document, carrying its type,
                            ' customer, number, date, total and deposit. FiltraDatiAuto has just
                            ' loaded this document's vehicle into the form.
                            FormDoc.InserisciRifDocIncluso(0, IDDocumento, IDTipoDoc, RagSociale_Nominativo,
                                                           strDescrTipoDocumento, NumDoc, DataDoc, IDAnagrafica,
                                                           TotaleIvato, Acconto)

                            Dim dsDatiDoc As DataSet

                            ''**************************
                            ''Inserimento Ordini
                            ''*****************************
                            If IDTipoDoc = 5 Then
                                ' For type 5 the lines come from DS_DettagliOrdiniNonEvasi. Every
                                ' other type copies all of its detail rows, sorted by nPos.
                                dsDatiDoc = Mod_FunzioniSQL.DS_DettagliOrdiniNonEvasi(IDDocumento, False)
                            Else
                                dsDatiDoc = ModSQL_TabDocumentoDettaglio.SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & IDDocumento & "'", "nPos")
                            End If

                            Dim stringaTarga As String = ""
                            ' The vehicle suffix lists both plate and chassis, or only the one
                            ' that is present. Example: Targa "X1" with an empty Telaio gives a
                            ' new line followed by "Dati veicolo - Targa: X1".
                            If (VerificaLunghezzaNulla.Len2(Targa) <> 0) And (VerificaLunghezzaNulla.Len2(Telaio) <> 0) Then
                                stringaTarga = vbNewLine & "Dati veicolo - Targa: " & Targa & " - Telaio: " & Telaio
                            ElseIf (VerificaLunghezzaNulla.Len2(Targa) <> 0) And (VerificaLunghezzaNulla.Len2(Telaio) = 0) Then
                                stringaTarga = vbNewLine & "Dati veicolo - Targa: " & Targa
                            ElseIf (VerificaLunghezzaNulla.Len2(Targa) = 0) And (VerificaLunghezzaNulla.Len2(Telaio) <> 0) Then
                                stringaTarga = vbNewLine & "Dati veicolo - Telaio: " & Telaio
                            End If

                            ' Example: description D, NumDoc "12" and DataDoc d give "Rif. - D N°
                            ' 12 del d ", followed by the vehicle suffix on its own line.
                            riferimentoDocIncluso = "Rif. - " & strDescrTipoDocumento & " N° " & NumDoc & " del " & DataDoc & " " & stringaTarga

                            ''***********************************************************************
                            ''Inserisce intestazione alla riga da documento precedente
                            ''**********************************************************************
                            FormDoc.InsIntestazInDettagli(IDDocumento, IDTipoDoc, riferimentoDocIncluso)
                            ' The header line is inserted first so that it sits above this
                            ' document's copied lines. The same reference text goes to both calls.
                            FormDoc.SQL_InsDettagliDocIncluso(dsDatiDoc, IDDocumento, IDTipoDoc, riferimentoDocIncluso, False)
                        Next

                        ' These are restored here because ShowDialog blocks until the user closes
                        ' the new document.
                        Attendere.Close()
                        Cursor = Cursors.Default

                        ''*********************
                        '' **** Visualizza FORM
                        ''*********************
                        FormDoc.ShowDialog()
                        FormDoc.Dispose()

                    Else

                        ''**********************
                        '' INIZIO RAGGRUPPAMENTO
                        ''**********************
                        Attendere.Show()
                        ' In grouped mode this first pass only loads vehicle data and one
                        ' reference entry per document. No detail lines are inserted until the
                        ' single summed query after the loop has run.
                        Cursor = Cursors.WaitCursor
                        For Each elemento In CollectionDocSelect
                            IDDocumento = CInt(elemento)  '**************************************

                            ' The header is read exactly as in the non-grouped path, with the same
                            ' per-type choice of number and date and the same null resets for the
                            ' vehicle.
                            Dim DsDocum As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(IDDocumento)

                            For i As Integer = 0 To DsDocum.Tables(0).Rows.Count - 1 Step 1
                                IDTipoDoc = DsDocum.Tables(0).Rows(i)("TipoDocumento")
                                RagSociale_Nominativo = DsDocum.Tables(0).Rows(i)("RagSociale_Nominativo")
                                If IDTipoDoc = 10 Then
                                    NumDoc = DsDocum.Tables(0).Rows(i)("NumFattFornitore")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataFattFornitore")
                                ElseIf IDTipoDoc = 11 Then
                                    NumDoc = DsDocum.Tables(0).Rows(i)("NumDDT")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataDDT")
                                Else
                                    NumDoc = DsDocum.Tables(0).Rows(i)("Numerazione")
                                    DataDoc = DsDocum.Tables(0).Rows(i)("DataDocumento")
                                End If
                                IDAnagrafica = DsDocum.Tables(0).Rows(i)("IDAnagrafica")
                                TotaleIvato = DsDocum.Tables(0).Rows(i)("TotaleIvato")
                                If DsDocum.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                    Acconto = 0
                                Else
                                    Acconto = Acconto + DsDocum.Tables(0).Rows(i)("Acconto")
                                End If
                                If DsDocum.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                    IDVeicoloAlCliente = DsDocum.Tables(0).Rows(i)("IDVeicoloCliente")
                                Else
                                    IDVeicoloAlCliente = 0
                                End If
                                If DsDocum.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                    Marca = DsDocum.Tables(0).Rows(i)("Marca")
                                Else
                                    Marca = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                    Modello = DsDocum.Tables(0).Rows(i)("ModelloAutomezzo")
                                Else
                                    Modello = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                    Targa = DsDocum.Tables(0).Rows(i)("Targa")
                                Else
                                    Targa = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                    ContaKm = DsDocum.Tables(0).Rows(i)("KmPercorsi")
                                Else
                                    ContaKm = Nothing
                                End If
                                If DsDocum.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                    Telaio = DsDocum.Tables(0).Rows(i)("Telaio")
                                Else
                                    Telaio = Nothing
                                End If
                            Next
                            ' The description follows the last header read. Only the reference
                            ' entry uses it, because grouped lines get no per-document header.
                            strDescrTipoDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(IDTipoDoc)

                            ''*** FiltraDatiAuto()
                            FormDoc.FiltraDatiAuto(IDVeicoloAlCliente, Marca, Modello, Targa, ContaKm, Telaio)

                            ' The reference entries keep each source document traceable on the new
                            ' document, even though its lines are merged with those of the other
                            ' documents.
                            FormDoc.InserisciRifDocIncluso(0, IDDocumento, IDTipoDoc, RagSociale_Nominativo,
                                                           strDescrTipoDocumento, NumDoc, DataDoc, IDAnagrafica,
                                                           TotaleIvato, Acconto)
                        Next

                        ' The filter is built from the selection. The first id (Collection indexes
                        ' start at 1) becomes IDPrimoDoc in the main WHERE clause. Every other id
                        ' is appended as an OR clause that also excludes IDTipologiaArticolo 99.
                        Dim sbFilData2 As New Text.StringBuilder()
                        Dim IDPrimoDoc As Integer

                        For Each elemento In CollectionDocSelect
                            ' The comparison is by value, so an id equal to the first one is
                            ' folded into IDPrimoDoc rather than added again. With ids 7, 9 and
                            ' 12, id 7 sits in the WHERE clause and ids 9 and 12 get one OR clause
                            ' each.
                            If elemento = CollectionDocSelect(1) Then
                                IDPrimoDoc = CInt(CollectionDocSelect(1))
                            Else
                                IDDocumento = CInt(elemento)
                                sbFilData2.Append(" OR (IDDocumento = '" & IDDocumento & "') AND  (IDTipologiaArticolo <> '99') ")
                            End If
                        Next

                        ' IDTipoDoc still holds the type of the last document read above. When
                        ' that type is 5, a QtaDaConsegnare <> 0 condition is appended at the end
                        ' of the filter.
                        sbFilData2.Append(") ")
                        If IDTipoDoc = 5 Then
                            sbFilData2.Append(" AND QtaDaConsegnare <> 0 ")
                        End If

                        Dim strSQL5 As String
                        Dim dsListinoClienti As DataSet

                        ' Lines whose article, description, price, three discounts and every other
                        ' grouped column all match are merged into one, with quantities and totals
                        ' summed. Example: two documents that each hold 2 pieces of one article at
                        ' 10.00, with a taxable total of 20.00, give one line of 4 pieces and
                        ' 40.00. TotaleImponibile and TotaleIvato are converted to DECIMAL(10, n),
                        ' where n comes from SQL_intNumDecPrz: with n = 2, a sum of 12.345 comes
                        ' back as 12.35. TotaleImposta is summed without conversion.
                        strSQL5 = " SELECT CodiceArticolo, Descrizione, SUM(Quantità) AS Quantità, " &
                                               "SUM(QtaDaConsegnare) AS QtaDaConsegnare, PrezzoUnitario, Sconto1, Sconto2, Sconto3, " &
                                               "CONVERT(DECIMAL(10," & ModSQL_TabParametri.SQL_intNumDecPrz() & "), SUM(TotaleImponibile)) AS TotaleImponibile , " &
                                               " SUM(TotaleImposta) AS TotaleImposta, " &
                                               " CONVERT(DECIMAL(10," & ModSQL_TabParametri.SQL_intNumDecPrz() & "), SUM(TotaleImponibile) + SUM(TotaleImposta)) AS TotaleIvato, " &
                                               "Scarica, SUM (TotImponibileRicavo) AS TotImponibileRicavo , Categoria," &
                                               "IDarticolo,UnitàMisura,IDCodiceIva,AliquotaIVA,Listino,PrezzoAcquisto, Provvigione," &
                                               " CalcRitAcconto, IDMagazzino, IDCategorie, IDTipoConto , IDTipologiaArticolo, SerialeLotto,Scadenza,DataProduzioneLotto,IDCentroDicosto,NumColli,IDTaglia,IDColore,Taglia,Colore,IDOrigineOrdine,IDOrigineDDT " &
                                               " FROM TabDocumenti_Dettaglio " &
                                               " WHERE ((IDDocumento = '" & IDPrimoDoc & "') AND (IDTipologiaArticolo <> '99') " & sbFilData2.ToString.Substring(0) &
                                               " GROUP BY CodiceArticolo, Descrizione, PrezzoUnitario, Sconto1, Sconto2, Sconto3, " &
                                               "Scarica, Categoria,IDarticolo,UnitàMisura,IDCodiceIva,AliquotaIVA  , Listino, PrezzoAcquisto, Provvigione," &
                                               " CalcRitAcconto, IDMagazzino, IDCategorie, IDTipoConto, IDTipologiaArticolo, SerialeLotto,Scadenza,DataProduzioneLotto,IDCentroDicosto,NumColli,IDTaglia,IDColore,Taglia,Colore,IDOrigineOrdine,IDOrigineDDT"

                        dsListinoClienti = cl._DataSet(strSQL5, "TabDocumenti_Dettaglio")

                        ' The whole summed set goes in with one call. It passes 0 and an empty
                        ' string where the non-grouped call passes the document id and the
                        ' reference text.
                        FormDoc.SQL_InsDettagliDocInclusoRaggr(dsListinoClienti, 0, IDTipoDoc, "")
                        Attendere.Close()
                        Cursor = Cursors.Default

                        ''***********************
                        ' ****   Visualizza
                        ''***************************
                        FormDoc.ShowDialog()

                    End If
                        '' ***********************************************************
                        '' **** FINE  OPERAZIONI PER GESTIONE DOCUMENTI ESTERNI
                        '' ***********************************************************

                Else


                    '' ***********************************************************
                    '' **** INIZIO OPERAZIONI PER GESTIONE SCONTRINI CON LA CHIAVETTA
                    '' ******************************************************************

                    ''******************************************************
                    ''    INIZIO CONTROLLO Ritorno Vendita a Banco 
                    ''******************************************************
                    Dim TipoLicenza As String
                    Dim bitEsegui As Boolean

                    ' The licence code is read and trimmed before _GenCod runs. Only the trimmed
                    ' code takes part in the Select Case below.
                    TipoLicenza = Trim(ModuloAttivaLicenza._LeggiCodAttivazLicenza)
                    ModuloAttivaLicenza._GenCod()

                    ' The privilege check uses this archive's own intTipoDocumento, not the
                    ' counter-sale type being created. When the check fails, the method ends
                    ' without a message.
                    If AperturaForm.VerificaPrivilegiAperturaDocVendita(Me.intTipoDocumento) = True Then
                        '' PERMESSA APERTURA REGISTRAZIONE IN BASE AL PRIVILEGIO
                        Select Case TipoLicenza

                            ' These four licence versions turn the touch-screen module off. Any
                            ' other code, including one that matches none of the named versions,
                            ' turns it on.
                            Case ModuloAttivaLicenza.VersioneFullSenzaModuli

                                bitEsegui = False

                            Case ModuloAttivaLicenza.VersioneFullConModuloSV

                                bitEsegui = False

                            Case ModuloAttivaLicenza.VersioneSmartSenzaModuli

                                bitEsegui = False

                            Case ModuloAttivaLicenza.VersioneSmartConModuloSV

                                bitEsegui = False

                            Case Else
                                bitEsegui = True

                        End Select


                        If bitEsegui = True Then

                            ' Only one VBTouch_Screen may be open at a time. If one already is,
                            ' the method stops here after resetting the wait window and cursor.
                            If VerificaFormAperto(VBTouch_Screen.Name) Then
                                Attendere.Close()
                                Cursor = Cursors.Default
                                MessageBox.Show("Form Reg. Vendita a Banco già aperto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If

                            ''***********************************************
                            ''************** INIZIO Visualizza FORM
                            ''************************************************

                            Dim frmBanco As New VBTouch_Screen
                            ' The setup runs in order: column count, initialisation as type 8,
                            ' cleared fields and a new document, then the title and the customer.
                            ' Lines are inserted only after this.
                            frmBanco.Owner = Me
                            frmBanco.ValorizzaNumCol()
                            frmBanco.Inizializza(8)
                            frmBanco.PulisciCampi()
                            frmBanco.NuovoDocumento()
                            ' The year in the title comes from DataNow, not from any source
                            ' document.
                            frmBanco.Text = My.Application.Info.Title & " - Documento di Vendita al Banco - Anno:" & Convert.ToInt32(DataNow.Year)
                            frmBanco.FiltraDatiCliente(IDAnagrafica)

                            ' The non-grouped touch-screen path follows the invoice path per
                            ' document, but inserts no header line and always passes an empty
                            ' reference with the lines.
                            If bitRggr = False Then

                                Attendere.Show()
                                Cursor = Cursors.WaitCursor

                                ' The documents are processed in collection order, one complete
                                ' document at a time, as in the invoice path.
                                For Each elemento In CollectionDocSelect

                                    IDDocumento = CInt(elemento)   '*************************************** 

                                    ' The header read is identical to the invoice path, including
                                    ' the per-type number and date and the null resets for the
                                    ' vehicle.
                                    Dim DsDocum As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(IDDocumento)

                                    For i As Integer = 0 To DsDocum.Tables(0).Rows.Count - 1 Step 1
                                        IDTipoDoc = DsDocum.Tables(0).Rows(i)("TipoDocumento")
                                        RagSociale_Nominativo = DsDocum.Tables(0).Rows(i)("RagSociale_Nominativo")
                                        If IDTipoDoc = 10 Then
                                            NumDoc = DsDocum.Tables(0).Rows(i)("NumFattFornitore")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataFattFornitore")
                                        ElseIf IDTipoDoc = 11 Then
                                            NumDoc = DsDocum.Tables(0).Rows(i)("NumDDT")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataDDT")
                                        Else
                                            NumDoc = DsDocum.Tables(0).Rows(i)("Numerazione")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataDocumento")
                                        End If
                                        IDAnagrafica = DsDocum.Tables(0).Rows(i)("IDAnagrafica")
                                        TotaleIvato = DsDocum.Tables(0).Rows(i)("TotaleIvato")
                                        If DsDocum.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                            Acconto = 0
                                        Else
                                            Acconto = Acconto + DsDocum.Tables(0).Rows(i)("Acconto")
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                            IDVeicoloAlCliente = DsDocum.Tables(0).Rows(i)("IDVeicoloCliente")
                                        Else
                                            IDVeicoloAlCliente = 0
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                            Marca = DsDocum.Tables(0).Rows(i)("Marca")
                                        Else
                                            Marca = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                            Modello = DsDocum.Tables(0).Rows(i)("ModelloAutomezzo")
                                        Else
                                            Modello = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                            Targa = DsDocum.Tables(0).Rows(i)("Targa")
                                        Else
                                            Targa = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                            ContaKm = DsDocum.Tables(0).Rows(i)("KmPercorsi")
                                        Else
                                            ContaKm = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                            Telaio = DsDocum.Tables(0).Rows(i)("Telaio")
                                        Else
                                            Telaio = Nothing
                                        End If
                                    Next
                                    ' The description is taken from the last header row and is
                                    ' used only for the reference entry.
                                    strDescrTipoDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(IDTipoDoc)

                                    ''*** FiltraDatiAuto()
                                    frmBanco.FiltraDatiAuto(IDVeicoloAlCliente, Marca, Modello, Targa, ContaKm, Telaio)

                                    ' Each source document still gets its own reference entry,
                                    ' even though its lines carry no reference text.
                                    frmBanco.InserisciRifDocIncluso(0, IDDocumento, IDTipoDoc, RagSociale_Nominativo,
                                                                        strDescrTipoDocumento, NumDoc, DataDoc, IDAnagrafica,
                                                                        TotaleIvato, Acconto)

                                    ''**************************
                                    ''Inserimento Ordini
                                    ''*****************************
                                    Dim dsDatiDoc As DataSet

                                    ' Details here are always read in full and sorted by IDRiga.
                                    ' Unlike the invoice path, type 5 is not routed through
                                    ' DS_DettagliOrdiniNonEvasi.
                                    dsDatiDoc = ModSQL_TabDocumentoDettaglio.SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & IDDocumento & "'", "IDRiga")

                                    If (VerificaLunghezzaNulla.Len2(Targa) <> 0) And (VerificaLunghezzaNulla.Len2(Telaio) <> 0) Then
                                        Dim stringaTarga As String
                                        stringaTarga = vbNewLine & "Dati veicolo - Targa: " & Targa & " - Telaio: " & Telaio
                                    ElseIf (VerificaLunghezzaNulla.Len2(Targa) <> 0) And (VerificaLunghezzaNulla.Len2(Telaio) = 0) Then
                                        Dim stringaTarga As String
                                        stringaTarga = vbNewLine & "Dati veicolo - Targa: " & Targa
                                    ElseIf (VerificaLunghezzaNulla.Len2(Targa) = 0) And (VerificaLunghezzaNulla.Len2(Telaio) <> 0) Then
                                        Dim stringaTarga As String
                                        stringaTarga = vbNewLine & "Dati veicolo - Telaio: " & Telaio
                                    End If

                                    ' riferimentoBanco stays empty, so SQL_InsDettagliDocIncluso
                                    ' receives no reference text. InsIntestazInDettagli is not
                                    ' called on this path.
                                    Dim riferimentoBanco As String
                                    riferimentoBanco = ""

                                    ''***********************************************************************
                                    ''Inserisce intestazione alla riga da documento precedente
                                    ''**********************************************************************
                                    frmBanco.SQL_InsDettagliDocIncluso(dsDatiDoc, IDDocumento, IDTipoDoc, riferimentoBanco)
                                Next


                                ' The wait window and cursor are reset before ShowDialog, which
                                ' blocks until the touch-screen form is closed.
                                Attendere.Close()
                                Cursor = Cursors.Default

                                frmBanco.ShowDialog()

                            Else

                                ''************************
                                '' INIZIO RAGGRUPPAMENTO
                                ''*************************

                                Attendere.Show()
                                ' Grouped touch-screen path: vehicle data and reference entries
                                ' are loaded first, and the lines are then inserted in one go from
                                ' a summed query.
                                Cursor = Cursors.WaitCursor

                                ' This first pass mirrors the invoice grouping: it loads vehicle
                                ' data and one reference entry per document, and inserts no lines
                                ' yet.
                                For Each elemento In CollectionDocSelect


                                    IDDocumento = CInt(elemento)  '*********************************************************************

                                    Dim DsDocum As DataSet = MosSQL_tabelle.SQL_DSTabDocumenti(IDDocumento)

                                    For i As Integer = 0 To DsDocum.Tables(0).Rows.Count - 1 Step 1
                                        IDTipoDoc = DsDocum.Tables(0).Rows(i)("TipoDocumento")
                                        RagSociale_Nominativo = DsDocum.Tables(0).Rows(i)("RagSociale_Nominativo")
                                        If IDTipoDoc = 10 Then
                                            NumDoc = DsDocum.Tables(0).Rows(i)("NumFattFornitore")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataFattFornitore")
                                        ElseIf IDTipoDoc = 11 Then
                                            NumDoc = DsDocum.Tables(0).Rows(i)("NumDDT")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataDDT")
                                        Else
                                            NumDoc = DsDocum.Tables(0).Rows(i)("Numerazione")
                                            DataDoc = DsDocum.Tables(0).Rows(i)("DataDocumento")
                                        End If
                                        IDAnagrafica = DsDocum.Tables(0).Rows(i)("IDAnagrafica")
                                        TotaleIvato = DsDocum.Tables(0).Rows(i)("TotaleIvato")
                                        If DsDocum.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                            Acconto = 0
                                        Else
                                            Acconto = Acconto + DsDocum.Tables(0).Rows(i)("Acconto")
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                            IDVeicoloAlCliente = DsDocum.Tables(0).Rows(i)("IDVeicoloCliente")
                                        Else
                                            IDVeicoloAlCliente = 0
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                            Marca = DsDocum.Tables(0).Rows(i)("Marca")
                                        Else
                                            Marca = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                            Modello = DsDocum.Tables(0).Rows(i)("ModelloAutomezzo")
                                        Else
                                            Modello = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                            Targa = DsDocum.Tables(0).Rows(i)("Targa")
                                        Else
                                            Targa = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                            ContaKm = DsDocum.Tables(0).Rows(i)("KmPercorsi")
                                        Else
                                            ContaKm = Nothing
                                        End If
                                        If DsDocum.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                            Telaio = DsDocum.Tables(0).Rows(i)("Telaio")
                                        Else
                                            Telaio = Nothing
                                        End If
                                    Next
                                    ' The description comes from the last header row, as in the
                                    ' other paths.
                                    strDescrTipoDocumento = ModSQL_AggDocumenti.DSFiltraDescrDocumento(IDTipoDoc)

                                    ''*** FiltraDatiAuto()
                                    frmBanco.FiltraDatiAuto(IDVeicoloAlCliente, Marca, Modello, Targa, ContaKm, Telaio)

                                    ' The reference entries keep every source document listed on
                                    ' the counter sale, while its lines are merged.
                                    frmBanco.InserisciRifDocIncluso(0, IDDocumento, IDTipoDoc, RagSociale_Nominativo,
                                                                        strDescrTipoDocumento, NumDoc, DataDoc, IDAnagrafica,
                                                                        TotaleIvato, Acconto)
                                Next

                                Dim sbFilData2 As New Text.StringBuilder()
                                Dim IDPrimoDoc As Integer

                                ' The filter is built as in the invoice path, with the first id in
                                ' the main clause and the rest as OR clauses. The QtaDaConsegnare
                                ' condition for type 5 is not added here.
                                For Each elemento In CollectionDocSelect
                                    If elemento = CollectionDocSelect(1) Then
                                        IDPrimoDoc = CInt(CollectionDocSelect(1))
                                    Else
                                        IDDocumento = CInt(elemento)
                                        sbFilData2.Append(" OR (IDDocumento = '" & IDDocumento & "') AND  (IDTipologiaArticolo <> '99') ")
                                    End If
                                Next

                                Dim strSQL5 As String
                                Dim dsListinoClienti As DataSet

                                ' This is the same aggregation as the invoice query, except that
                                ' IDOrigineOrdine and IDOrigineDDT are neither selected nor
                                ' grouped by. Lines that differ only in those columns are
                                ' therefore merged here.
                                strSQL5 = " SELECT CodiceArticolo, Descrizione, SUM(Quantità) AS Quantità, " &
                                                   "SUM(QtaDaConsegnare) AS QtaDaConsegnare, PrezzoUnitario, Sconto1, Sconto2, Sconto3, " &
                                                   "CONVERT(DECIMAL(10," & ModSQL_TabParametri.SQL_intNumDecPrz() & "), SUM(TotaleImponibile)) AS TotaleImponibile , " &
                                                   " SUM(TotaleImposta) AS TotaleImposta, " &
                                                   " CONVERT(DECIMAL(10," & ModSQL_TabParametri.SQL_intNumDecPrz() & "), SUM(TotaleImponibile) + SUM(TotaleImposta)) AS TotaleIvato, " &
                                                   "Scarica, SUM (TotImponibileRicavo) AS TotImponibileRicavo , Categoria," &
                                                   "IDarticolo,UnitàMisura,IDCodiceIva,AliquotaIVA,Listino,PrezzoAcquisto, Provvigione," &
                                                   " CalcRitAcconto, IDMagazzino, IDCategorie, IDTipoConto , IDTipologiaArticolo, SerialeLotto,Scadenza,DataProduzioneLotto,IDCentroDicosto,NumColli,IDTaglia,IDColore,Taglia,Colore " &
                                                   " FROM TabDocumenti_Dettaglio " &
                                                   " WHERE (IDDocumento = '" & IDPrimoDoc & "') AND (IDTipologiaArticolo <> '99') " & sbFilData2.ToString.Substring(0) &
                                                   " GROUP BY CodiceArticolo, Descrizione, PrezzoUnitario, Sconto1, Sconto2, Sconto3, " &
                                                   "Scarica, Categoria,IDarticolo,UnitàMisura,IDCodiceIva,AliquotaIVA  , Listino, PrezzoAcquisto, Provvigione," &
                                                   " CalcRitAcconto, IDMagazzino, IDCategorie, IDTipoConto, IDTipologiaArticolo, SerialeLotto,Scadenza,DataProduzioneLotto,IDCentroDicosto,NumColli,IDTaglia,IDColore,Taglia,Colore"

                                dsListinoClienti = cl._DataSet(strSQL5, "TabDocumenti_Dettaglio")

                                ' The summed lines go in with one call, with 0 and an empty string
                                ' in place of a document id and a reference.
                                frmBanco.SQL_InsDettagliDocInclusoRaggr(dsListinoClienti, 0, IDTipoDoc, "")
                                Attendere.Close()
                                Cursor = Cursors.Default

                                ' ShowDialog blocks until the touch-screen form is closed. The
                                ' wait state was already reset just above.
                                frmBanco.ShowDialog()
                                frmBanco.Dispose()
                            End If

                        Else

                            ' A licence without the module resets the wait window and cursor
                            ' before the message, so the user is not left with a busy cursor.
                            Attendere.Close()
                            Cursor = Cursors.Default

                            MessageBox.Show("Modulo Vendita a Banco touch screen non acquistato, contattare l'assistenza.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If

                    End If

                        '' ***********************************************************
                        '' ****  FINE  OPERAZIONI PER GESTIONE SCONTRINI CON LA CHIAVETTA
                        '' ***********************************************************

                End If

            Else

                ' Answering No discards the selection, so the next operation starts from an empty
                ' CollectionDocSelect.
                CollectionDocSelect.Clear()

            End If

        End If

    End Sub

#End Region


#End Region

End Class
