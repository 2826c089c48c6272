Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ClosedXML.Excel
Imports System.Drawing.Printing
Imports ObveVik.AllDocList_Table
Imports ObveVik.ModSQL_TabDocumento
Imports ObveVik.ModSQL_TabDocumentoDettaglio

Partial Public Class ArchivioDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new document from one or more archive documents. It checks the selection, asks for
    ''' confirmation, then opens the editor form that matches intIDTipoDocDaGenerare and seeds it
    ''' with the customer or supplier. For each id in the form-level CollectionDocSelect it reads
    ''' the source header, adds a reference line and copies the detail rows, then shows the form
    ''' modally. CollectionDoc is used only for its Count, so the caller must fill
    ''' CollectionDocSelect before calling. The shown caller passes that same collection.
    ''' </summary>
    Public Sub GeneraDocDaAltroDoc(intIDTipoDocDaGenerare As Int32, CollectionDoc As Collection, strTipoFatt As String, bitRggr As Boolean)

        'CollectionDoc: sono le righe di documenti selezionati utili per dare la possibilità di generare più documenti 
        'alla volta (ad esempio 4 ddt) in 1 sola fattura



        'Controlli utili al corretto flusso di generazione di un documento
        Dim intIDTipoDocOld, IDDocScelto As Integer

        Dim intIDDocGenerato As Int32
        ' These header and vehicle values are overwritten for every source document and every
        ' header row read. Each call into F_Form receives the values from the last row processed.
        Dim strRagSocNominativo As String
        Dim strNumDoc As String
        Dim strDataDoc As String
        Dim intIDAnagr As Int32
        Dim decTotaleDoc, decAcco As Decimal
        'x l'auto di assistenza
        Dim intIDVeic As Int32
        Dim strMarca As String
        Dim strModAuto As String
        Dim strTarga As String
        Dim strKmPercorsi As String
        Dim strTelaio As String

        'controllo riga selezionata (guardo se in essa è già presente il documento generato)
        Dim intRigaSel As Integer
        Dim bitEvaso As Boolean
        Dim intTipoDocRowSel As Integer

        ' CurrentRow must exist; the shown caller returns early when the grid has no rows, so this
        ' index is valid there.
        intRigaSel = dgElenco.CurrentRow.Index


        ' With several documents selected, the customer comes from the search filter rather than
        ' from a grid row. With exactly one, it comes from the current row.
        If CollectionDoc.Count > 1 Then
            'se la collezione selezionata contiene più documenti è obbligatorio 
            'che io sia filtrato per un cliente valido
            Dim strNominativo As String = txtCercaXNominativo.Text
            ' Aborting here empties CollectionDocSelect, so the next action starts with no
            ' leftover ids.
            If VerificaLunghezzaNulla.Len2(strNominativo) = 0 Then

                CollectionDocSelect.Clear()

                MessageBox.Show("Selezionare un Nominativo per l'inclusione multipla", "Attenzione", 0, MessageBoxIcon.Information)
                txtCercaXNominativo.Focus()
                Exit Sub
            End If

            ' txtIDAnagr must hold a numeric id. Convert.ToInt32 throws on any other text. The
            ' value only seeds FiltraDatiCliente or FiltraDatiFornitore, because the loops below
            ' reassign intIDAnagr from each source header.
            intIDAnagr = Convert.ToInt32(txtIDAnagr.Text)

        Else
            ' IDDocScelto is assigned only on this single-selection path. In the multi-document
            ' case it keeps its default of 0.
            intIDAnagr = dgElenco.Item("IDAnagrafica", intRigaSel).Value
            IDDocScelto = CInt(dgElenco.Item("IDDocumento", intRigaSel).Value)

            ' A null col_Evaso is read as not evaded, so rows without that flag behave like open
            ' documents.
            If (dgElenco.Item("col_Evaso", intRigaSel).Value) Is DBNull.Value Then
                bitEvaso = False
            Else
                bitEvaso = CBool(dgElenco.Item("col_Evaso", intRigaSel).Value)
            End If

            intTipoDocRowSel = dgElenco.Item("TipoDocumento", intRigaSel).Value


            ' Document types 4 and 5 skip the already-converted check below. An order can
            ' therefore be selected again after it has produced a document.
            If intTipoDocRowSel = 4 Or intTipoDocRowSel = 5 Then 'ordine
                If bitEvaso Then
                    'se l'ordine risulta tutto evaso chiedo se si vuole lo stesso
                    'lavorare questo ordine


                End If
            Else

                ' A non-zero id means the row already produced another document. The message names
                ' that document's type and the method exits without building anything. The shown
                ' caller clears the collection after the method returns.
                If SQL_RicavaIDDocGenerato(IDDocScelto) <> 0 Then

                    MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " &
                                vbNewLine & vbNewLine &
                                SQL_RicavaTipoDocGenerato(IDDocScelto), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)


                    Exit Sub
                End If
            End If

        End If

        ' Answering No skips all generation and only clears CollectionDocSelect.
        If MessageBox.Show("Procedere l'operazione?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim DS As DataSet
            Dim DSDett As DataSet

            'Se il documento selezionato è un Fattura 1P Gomme
            'se il doc da generare è FattA1P
            Dim stQueryWhere As String

            ' The target type decides the form: 16 opens FormSkIntervento, 1 and 12 open
            ' Form_Documenti, and the last branch uses a late-bound form.
            If intIDTipoDocDaGenerare = 16 Then

                Dim F_Form As New FormSkIntervento
                F_Form.Owner = Me
                ' Every branch follows the same sequence before inserting data: set the document
                ' type, clear the fields, start a new document, then load the customer or
                ' supplier.
                F_Form.SelezionaTipoDoc(intIDTipoDocDaGenerare)
                F_Form.PulisciCampi()
                F_Form.NuovoDocumento()

                'applico il filtro neutro disabilitando momentaneamente l'avvio filtro x il metodo FiltraDatiCliente
                F_Form.bitAvviaFiltro = False

                F_Form.FiltraDatiCliente(intIDAnagr)

                F_Form.bitAvviaFiltro = True


                ' s is the IDDocumento of each selected grid row, in the order the rows were added
                ' to CollectionDocSelect.
                For Each s As Int32 In CollectionDocSelect

                    'se il documento selezionato ancora non risulta convertito lo converto istantaneamente   
                    If SQL_RicavaIDDocGenerato(s) = 0 Then

                        ' If the header query returns several rows, the loop keeps overwriting the
                        ' same variables, so the last row's values win.
                        DS = SQL_DSTabDocumenti(s)
                        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                            intIDTipoDocOld = DS.Tables(0).Rows(i)("TipoDocumento")
                            strRagSocNominativo = DS.Tables(0).Rows(i)("RagSociale_Nominativo")
                            ' The number and date shown in the reference depend on the source
                            ' type. Type 10 uses the supplier invoice number and date, type 11
                            ' uses the DDT number and date, and every other type uses the internal
                            ' numbering and the document date.
                            If intIDTipoDocOld = 10 Then
                                strNumDoc = DS.Tables(0).Rows(i)("NumFattFornitore")
                                strDataDoc = DS.Tables(0).Rows(i)("DataFattFornitore")
                            ElseIf intIDTipoDocOld = 11 Then
                                strNumDoc = DS.Tables(0).Rows(i)("NumDDT")
                                strDataDoc = DS.Tables(0).Rows(i)("DataDDT")
                            Else
                                strNumDoc = DS.Tables(0).Rows(i)("Numerazione")
                                strDataDoc = DS.Tables(0).Rows(i)("DataDocumento")
                            End If

                            intIDAnagr = DS.Tables(0).Rows(i)("IDAnagrafica")
                            decTotaleDoc = DS.Tables(0).Rows(i)("TotaleIvato")
                            ' A null Acconto resets decAcco to 0. A value is added to what is
                            ' already there, because decAcco is not cleared between source
                            ' documents. For example, advances of 50 then 30 pass 50 and then 80
                            ' to InserisciRifDocIncluso.
                            If DS.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                decAcco = 0
                            Else
                                decAcco += DS.Tables(0).Rows(i)("Acconto")
                            End If

                            'dati auto
                            If DS.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                ' Without a vehicle the id is 0, and it reaches FiltraDatiAuto as
                                ' the string "0".
                                intIDVeic = CInt(DS.Tables(0).Rows(i)("IDVeicoloCliente"))
                            Else
                                intIDVeic = 0
                            End If
                            If DS.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                strMarca = CStr(DS.Tables(0).Rows(i)("Marca"))
                            Else
                                ' Missing vehicle fields become Nothing rather than DBNull, so
                                ' they can be passed as plain strings and tested with Len2.
                                strMarca = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                strModAuto = CStr(DS.Tables(0).Rows(i)("ModelloAutomezzo"))
                            Else
                                strModAuto = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                strTarga = CStr(DS.Tables(0).Rows(i)("Targa"))
                            Else
                                strTarga = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                strKmPercorsi = CStr(DS.Tables(0).Rows(i)("KmPercorsi"))
                            Else
                                strKmPercorsi = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                strTelaio = CStr(DS.Tables(0).Rows(i)("Telaio"))
                            Else
                                strTelaio = Nothing
                            End If

                        Next

                        'Nuovo documento: vengono assegnati tutti i dati
                        'idanagr,ragSoc,Nomin,rifind/est,ecc
                        F_Form.FiltraDatiAuto(CStr(intIDVeic), strMarca, strModAuto, strTarga, strKmPercorsi, strTelaio)

                        'descrizione nuovo documento (da inserire nel testo diverse linee + sotto)
                        Dim strTipoDoc As String = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intIDTipoDocOld)

                        'inserisco tag intestazione
                        '(in n°) del  xxxxx
                        'riportando idDocOrig e idTipoDoc
                        F_Form.InserisciRifDocIncluso(0, s, intIDTipoDocOld, strRagSocNominativo,
                                                      strTipoDoc, strNumDoc, strDataDoc, intIDAnagr, decTotaleDoc, decAcco)

                        ' Type 5 sources take their rows from DS_DettagliOrdiniNonEvasi. Every
                        ' other type copies all of its detail rows.
                        Dim strSQLquery As String

                        'Dettaglio
                        If intIDTipoDocOld = 5 Then
                            'extra per ordini
                            DSDett = DS_DettagliOrdiniNonEvasi(s, False)
                        Else
                            ' The clause is built from the integer id and sorted by nPos, so the
                            ' copied lines keep the source's position order.
                            strSQLquery = "WHERE IDDocumento = '" & s & "'"
                            DSDett = SQL_DSTabDocumentoDettaglio(strSQLquery, "nPos")
                        End If

                        'Note nell'aggiornamento DDL

                        'intestazione n° x DOCX del
                        Dim strNoteStaffa As String = ""
                        ' Builds the optional vehicle line. With plate AB123 and chassis X9 it
                        ' reads "Dati veicolo - Targa: AB123 - Telaio: X9". With only one of them,
                        ' only that field appears. With neither, strNoteStaffa stays empty.
                        If VerificaLunghezzaNulla.Len2(strTarga) <> 0 And VerificaLunghezzaNulla.Len2(strTelaio) <> 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Targa: " & strTarga & " - Telaio: " & strTelaio
                        ElseIf VerificaLunghezzaNulla.Len2(strTarga) <> 0 And VerificaLunghezzaNulla.Len2(strTelaio) = 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Targa: " & strTarga
                        ElseIf VerificaLunghezzaNulla.Len2(strTarga) = 0 And VerificaLunghezzaNulla.Len2(strTelaio) <> 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Telaio: " & strTelaio
                        End If
                        Dim strTestoIntestazDest As String
                        ' For example, a source labelled DDT with number 15 gives "Rif. - DDT N°
                        ' 15 del " followed by strDataDoc, a space and then the vehicle line, if
                        ' there is one.
                        strTestoIntestazDest = "Rif. - " & strTipoDoc & " N° " & strNumDoc & " del " & strDataDoc & " " & strNoteStaffa

                        ' For each source document the header is inserted before its detail rows
                        ' are copied. Both calls receive the same reference text and the source id
                        ' and type.
                        F_Form.InsIntestazInDettagli(s, intIDTipoDocOld, strTestoIntestazDest)
                        ' The detail copy gets the fetched rows, the source id and type, the same
                        ' reference text, and False as the last argument.
                        F_Form.SQL_InsDettagliDocIncluso(DSDett, s, intIDTipoDocOld, strTestoIntestazDest, False)

                    End If


                Next
                ' The form opens only after every selected document has been copied in. The user
                ' reviews and saves the new document there.
                F_Form.ShowDialog()

            ElseIf intIDTipoDocDaGenerare = 1 Or intIDTipoDocDaGenerare = 12 Then  'fattura vendita o nota d'accredito

                ' This branch mirrors the type 16 branch but uses Form_Documenti. It forwards
                ' strTipoFatt, which the shown caller passes as Nothing.
                Dim F_Form As New Form_Documenti
                F_Form.Owner = Me
                F_Form.SelezionaTipoDoc(intIDTipoDocDaGenerare, strTipoFatt)
                F_Form.PulisciCampi()
                F_Form.NuovoDocumento()

                'applico il filtro neutro disabilitando momentaneamente l'avvio filtro x il metodo FiltraDatiCliente
                F_Form.bitAvviaFiltro = False

                ' Loads the customer once from the filter or the row. Each loop iteration then
                ' adds that source's own header data.
                F_Form.FiltraDatiCliente(intIDAnagr)

                F_Form.bitAvviaFiltro = True

                ' Same per-document copy as above, with the same overwrite of header values.
                For Each s As Int32 In CollectionDocSelect

                    'se il documento selezionato ancora non risulta convertito lo converto istantaneamente   
                    If SQL_RicavaIDDocGenerato(s) = 0 Then

                        DS = SQL_DSTabDocumenti(s)
                        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                            intIDTipoDocOld = DS.Tables(0).Rows(i)("TipoDocumento")
                            strRagSocNominativo = DS.Tables(0).Rows(i)("RagSociale_Nominativo")
                            ' The same number and date column choice as the other branches: the
                            ' supplier fields for type 10, the DDT fields for type 11, and the
                            ' internal numbering otherwise.
                            If intIDTipoDocOld = 10 Then 'caso molto particolare, se la conversione avviene da un copy-paste nel caso peggiore) lo faccio chiam				
                                strNumDoc = DS.Tables(0).Rows(i)("NumFattFornitore")
                                strDataDoc = DS.Tables(0).Rows(i)("DataFattFornitore")
                            ElseIf intIDTipoDocOld = 11 Then
                                strNumDoc = DS.Tables(0).Rows(i)("NumDDT")
                                strDataDoc = DS.Tables(0).Rows(i)("DataDDT")
                            Else
                                strNumDoc = DS.Tables(0).Rows(i)("Numerazione")
                                strDataDoc = DS.Tables(0).Rows(i)("DataDocumento")
                            End If

                            intIDAnagr = DS.Tables(0).Rows(i)("IDAnagrafica")
                            decTotaleDoc = DS.Tables(0).Rows(i)("TotaleIvato")
                            If DS.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                                decAcco = 0
                            Else
                                ' The same running total as the other loops: a null Acconto resets
                                ' decAcco to 0, and any other value is added to it.
                                decAcco += DS.Tables(0).Rows(i)("Acconto")
                            End If

                            'dati auto
                            If DS.Tables(0).Rows(i)("IDVeicoloCliente") IsNot DBNull.Value Then
                                intIDVeic = CInt(DS.Tables(0).Rows(i)("IDVeicoloCliente"))
                            Else
                                intIDVeic = 0
                            End If
                            If DS.Tables(0).Rows(i)("Marca") IsNot DBNull.Value Then
                                strMarca = CStr(DS.Tables(0).Rows(i)("Marca"))
                            Else
                                strMarca = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("ModelloAutomezzo") IsNot DBNull.Value Then
                                strModAuto = CStr(DS.Tables(0).Rows(i)("ModelloAutomezzo"))
                            Else
                                strModAuto = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("Targa") IsNot DBNull.Value Then
                                strTarga = CStr(DS.Tables(0).Rows(i)("Targa"))
                            Else
                                strTarga = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("KmPercorsi") IsNot DBNull.Value Then
                                strKmPercorsi = CStr(DS.Tables(0).Rows(i)("KmPercorsi"))
                            Else
                                strKmPercorsi = Nothing
                            End If
                            If DS.Tables(0).Rows(i)("Telaio") IsNot DBNull.Value Then
                                strTelaio = CStr(DS.Tables(0).Rows(i)("Telaio"))
                            Else
                                strTelaio = Nothing
                            End If

                        Next

                        'Nuovo documento: vengono assegnati tutti i dati
                        'idanagr,ragSoc,Nomin,rifind/est,ecc
                        F_Form.FiltraDatiAuto(CStr(intIDVeic), strMarca, strModAuto, strTarga, strKmPercorsi, strTelaio)

                        'descrizione nuovo documento (da inserire nel testo diverse linee + sotto)
                        Dim strTipoDoc As String
                        ' Type 2 sources are labelled with the literal "Fattura". Every other type
                        ' gets its label from DSFiltraDescrDocumento.
                        If intIDTipoDocOld = 2 Then
                            strTipoDoc = "Fattura"
                        Else
                            strTipoDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intIDTipoDocOld)
                        End If

                        ' The header reference receives the source id and type, the name, the
                        ' label, number and date, the anagraphic id, the gross total and the
                        ' advance accumulated so far.
                        F_Form.InserisciRifDocIncluso(0, s, intIDTipoDocOld, strRagSocNominativo,
                                                      strTipoDoc, strNumDoc, strDataDoc, intIDAnagr, decTotaleDoc, decAcco)

                        ' In this branch type 4 sources are routed to DS_DettagliOrdiniNonEvasi,
                        ' where the type 16 branch tests for type 5.
                        Dim strSQLquery As String

                        'Dettaglio
                        If intIDTipoDocOld = 4 Then
                            'extra per ordini
                            DSDett = DS_DettagliOrdiniNonEvasi(s, False)
                        Else
                            ' Copies all detail rows of the source, sorted by nPos.
                            strSQLquery = "WHERE IDDocumento = '" & s & "'"
                            DSDett = SQL_DSTabDocumentoDettaglio(strSQLquery, "nPos")
                        End If

                        'Note nell'aggiornamento DDL

                        'intestazione n° x DOCX del
                        Dim strNoteStaffa As String = ""
                        ' Same vehicle line rules as in the type 16 branch.
                        If VerificaLunghezzaNulla.Len2(strTarga) <> 0 And VerificaLunghezzaNulla.Len2(strTelaio) <> 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Targa: " & strTarga & " - Telaio: " & strTelaio
                        ElseIf VerificaLunghezzaNulla.Len2(strTarga) <> 0 And VerificaLunghezzaNulla.Len2(strTelaio) = 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Targa: " & strTarga
                        ElseIf VerificaLunghezzaNulla.Len2(strTarga) = 0 And VerificaLunghezzaNulla.Len2(strTelaio) <> 0 Then
                            strNoteStaffa = vbNewLine & "Dati veicolo - Telaio: " & strTelaio
                        End If
                        Dim strTestoIntestazDest As String
                        strTestoIntestazDest = "Rif. - " & strTipoDoc & " N° " & strNumDoc & " del " & strDataDoc & " " & strNoteStaffa

                        ' Header first, then detail rows, for each source, as in the type 16
                        ' branch.
                        F_Form.InsIntestazInDettagli(s, intIDTipoDocOld, strTestoIntestazDest)
                        F_Form.SQL_InsDettagliDocIncluso(DSDett, s, intIDTipoDocOld, strTestoIntestazDest, False)

                    End If


                Next
                ' Modal display after all inserts; control returns here only when the form closes.
                F_Form.ShowDialog()

            Else 'gli altri documenti dipendenti da un ordine

                'qui vengono elencti i vari documenti generabili dagli ordini


                Dim F_Form As New Object ' Form_Documenti
                If intIDTipoDocDaGenerare = 10 Then 'fattura acquisto
                    ' Sets intTipoDocumento to 10 before SelezionaTipoDoc, which is called without
                    ' arguments here.
                    F_Form = Form_FattCaricoMagazzino
                    F_Form.Owner = Me
                    F_Form.intTipoDocumento = 10 'gestione fattura da caricare a magazzino!
                    F_Form.SelezionaTipoDoc()
                    F_Form.PulisciCampi()
                    F_Form.NuovoDocumento()

                    'inizio x la Fattura di Acquisto filtro solo i dati Fornitore
                    F_Form.FiltraDatiFornitore(intIDAnagr) 'cerco solo di Fornitore1


                ElseIf intIDTipoDocDaGenerare = 11 Then 'ddt fornitori caricati magazzino nello stesso momento

                    ' Form_DDTFornitori takes its type through TipoDoc(11) instead of
                    ' SelezionaTipoDoc.
                    F_Form = Form_DDTFornitori 'vado direttamente a generare DDT fornitori
                    F_Form.Owner = Me

                    F_Form.TipoDoc(11)
                    F_Form.PulisciCampi()
                    F_Form.NuovoDocumento()

                    F_Form.FiltraDatiFornitore(intIDAnagr)

                End If

                ' Attendere stays open during the whole copy loop and is closed just before the
                ' dialog opens.
                Attendere.Show()
                Me.Cursor = Cursors.WaitCursor

                'trovo il documento associato al documento selezionato
                For Each s As Int32 In CollectionDocSelect
                    'recupero le info del documento associato all'ordine (descrizione)
                    Dim DSTemp As DataSet = SQL_DSTabDocumenti(CStr(s))

                    'recupero il documento che ha generato il documento selezionato
                    For i As Integer = 0 To DSTemp.Tables(0).Rows.Count - 1
                        ' The same header reads as the other branches, but no vehicle data is
                        ' collected, so the reference text has no vehicle line.
                        intIDTipoDocOld = DSTemp.Tables(0).Rows(i)("TipoDocumento")
                        strRagSocNominativo = DSTemp.Tables(0).Rows(i)("RagSociale_Nominativo")
                        If intIDTipoDocOld = 10 Then
                            strNumDoc = DSTemp.Tables(0).Rows(i)("NumFattFornitore")
                            strDataDoc = DSTemp.Tables(0).Rows(i)("DataFattFornitore")
                        ElseIf intIDTipoDocOld = 11 Then
                            strNumDoc = DSTemp.Tables(0).Rows(i)("NumDDT")
                            ' For type 11 the DDT date goes through ToString before it is stored
                            ' in strDataDoc.
                            strDataDoc = DSTemp.Tables(0).Rows(i)("DataDDT").ToString
                        Else
                            strNumDoc = DSTemp.Tables(0).Rows(i)("Numerazione")
                            strDataDoc = DSTemp.Tables(0).Rows(i)("DataDocumento")
                        End If

                        intIDAnagr = DSTemp.Tables(0).Rows(i)("IDAnagrafica")
                        decTotaleDoc = DSTemp.Tables(0).Rows(i)("TotaleIvato")
                        If DSTemp.Tables(0).Rows(i)("Acconto") Is DBNull.Value Then
                            decAcco = 0
                        Else
                            ' decAcco follows the same running-total rule as in the other loops.
                            decAcco += DSTemp.Tables(0).Rows(i)("Acconto")
                        End If

                    Next
                    'descrizione nuovo documento (da inserire nel testo diverse linee + sotto)
                    Dim strTipoDoc As String = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intIDTipoDocOld)

                    'GESTIONE CONTRARIA QUI PERCHE' SI GENERA FATTURA ACQUISTO PARTENDO DOALLDOC FATTURA INFORNITORI


                    F_Form.InserisciRifDocIncluso(0, s, intIDTipoDocOld, strRagSocNominativo,
                                                  strTipoDoc, strNumDoc, strDataDoc, intIDAnagr, decTotaleDoc, decAcco)

                    ' This branch always copies every detail row, ordered by IDRiga rather than
                    ' nPos, whatever the source type.
                    Dim strSQLquery As String

                    'Dettaglio	
                    strSQLquery = "WHERE IDDocumento = '" & s & "'"
                    DSDett = SQL_DSTabDocumentoDettaglio(strSQLquery, "IDRiga")

                    'Note nell'aggiornamento DDL

                    'intestazione n° x DOCX del				
                    Dim strNote As String = "Rif. - " & strTipoDoc & " N° " & strNumDoc & " del " & strDataDoc
                    ' The reference text is only "Rif. - type N° number del date". It is inserted
                    ' as a header and then passed along with the copied rows.
                    F_Form.InsIntestazInDettagli(s, intIDTipoDocOld, strNote)
                    F_Form.SQL_InsDettagliDocIncluso(DSDett, s, intIDTipoDocOld, strNote, False)

                Next

                'la nuova procedura all (x ciascun documento selezionato genera un documento x volta)
                'quindi dopo l'inserimento dei dettagli può partire il save automatico

                Attendere.Close()
                ' Restores the default cursor once copying ends and Attendere is closed.
                Me.Cursor = Cursors.Default

                ' The supplier document form opens modally with all references and rows already
                ' inserted.
                F_Form.ShowDialog()

            End If
        Else
            ' Reached only when the user answers No to the confirmation.
            CollectionDocSelect.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Starts a credit note, type 12, from every selected grid row. One credit note can include
    ''' several documents, in which case GeneraDocDaAltroDoc requires a customer filter.
    ''' </summary>
    Private Sub btnGeneraNotaDiCredito_Click(sender As Object, e As EventArgs) Handles btnGeneraNotaDiCredito.Click


        'la nota di credito è una fattura con tipoDocumento diverso

        'Opz2 -PUO' CONTENERE + DI 1 DOCUMENTO
        CollectionDocSelect.Clear()


        ' With no rows there is no CurrentRow, so the method returns before reading it.
        If dgElenco.RowCount = 0 Then Exit Sub

        For Each ROW As DataGridViewRow In dgElenco.SelectedRows

            ' Each selected row adds its IDDocumento. The list is cleared first, so only this
            ' click's selection is used.
            Dim intIDDoc As Integer = CInt(ROW.Cells("IDDocumento").Value)
            CollectionDocSelect.Add(intIDDoc)
        Next

        Dim intRiga As Integer = dgElenco.CurrentRow.Index
        Dim intTipoDocOld As Integer = dgElenco.Item("TipoDocumento", intRiga).Value
        Dim intTipoDocDaGenerare As Integer = 12

        ' strTipoFatt is passed as Nothing, and the form-level collection is passed as
        ' CollectionDoc.
        GeneraDocDaAltroDoc(intTipoDocDaGenerare, CollectionDocSelect, Nothing, False)

        'la collezione di doc viene pulita in ogni caso in cui venga sollecitata la funzione sopra
        CollectionDocSelect.Clear()

    End Sub
    ''' <summary>
    ''' Saves the paging choice to the user settings at once, so it persists across sessions. It
    ''' then rearranges the layout and reloads the records.
    ''' </summary>
    Private Sub chkAttivaPaginazione_Click(sender As Object, e As EventArgs) Handles chkAttivaPaginazione.Click

        Dim bitPaginazione As Boolean = chkAttivaPaginazione.Checked
        My.Settings.paginazioneArchivioDoc = bitPaginazione
        My.Settings.Save()

        If chkAttivaPaginazione.Checked = True Then
            ' The info message appears only when paging is switched on.
            MessageBox.Show("Attivando la paginazione dei record si otterrà  " & vbNewLine &
                            "una visualizzazione più rapida dei dati.", "Info", 0, MessageBoxIcon.Information)
        End If

        ' The layout and page counter are reset before FiltraRecord runs, so the reload starts on
        ' page 1.
        StatoPaginazioneDati()
        FiltraRecord()
    End Sub
    ''' <summary>
    ''' Shows or hides the paging panel and resizes the grid by 30 pixels to fit it. For example, a
    ''' height of 400 becomes 370 when paging is on and returns to 400 when it is off. The handler
    ''' must run once per actual change of state, because every call shifts the height by 30.
    ''' </summary>
    Private Sub StatoPaginazioneDati()
        Dim inth = 30
        If chkAttivaPaginazione.Checked Then
            ' Enabling paging always restarts the page counter at 1.
            lblPageStart.Text = "1"
            panScrollRecord.Visible = True
            dgElenco.Height = dgElenco.Height - inth
        Else
            panScrollRecord.Visible = False
            dgElenco.Height = dgElenco.Height + inth
        End If
    End Sub

    ''' <summary>
    ''' lblPageStart is the page counter that these handlers set before calling FiltraRecord to
    ''' reload.
    ''' </summary>
    Private Sub btnPrimo_Click(sender As Object, e As EventArgs) Handles btnPrimo.Click
        lblPageStart.Text = "1"
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Moves back one page only when the counter is above 1. The text is converted to a number, so
    ''' "3" becomes "2". On page 1 nothing happens and no reload runs.
    ''' </summary>
    Private Sub btnPrecedente_Click(sender As Object, e As EventArgs) Handles btnPrecedente.Click
        If lblPageStart.Text > 1 Then
            lblPageStart.Text = lblPageStart.Text - 1
            FiltraRecord()
        End If
    End Sub


End Class
