Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form



#Region "GENERAZIONE ORDINE"

    ''' <summary>
    ''' Generazione Ordine
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click

        ' Grid row indexes of the ticked articles. These go to the registration method, which
        ' hands them to ScriviNeiDettagli to build the detail lines.
        Dim collection As New Collection
        ' Col_nPos values of the same rows, kept separately because the owner form finds its
        ' articles by position rather than by grid index.
        Dim collectionArtSelezionati As New Collection
        ' intPosizione is reused later as the print position, and intIDFornitore holds each row's
        ' supplier while grouping.
        Dim intRighe, intPosizione, intIDFornitore As Integer
        Dim blnPrimoForn As Boolean

        ' Customer-order path: every ticked row goes into a single document with supplier ID 0.
        ' The Else path registers one quote request per distinct supplier.
        If Me.opzOrdineCliente.Checked = True Then
            'Cerco quali articoli sono in SottoScorta e che hanno "SelezionaInDg=True":               

            intTipoDocumento = 5       '(tipo documento =5 = ordine)
            strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)

            'Ciclo tutte le righe per vedere se ci sono articoli da trasferire nel doc.vendita:
            intRighe = 0
            ' Walks rows 0 to RowCount - 1. An empty grid gives no iterations and leaves both
            ' collections empty.
            Do Until intRighe = dgDettagli.RowCount

                ' The cell value is compared late-bound against True, so only ticked rows are
                ' collected.
                If dgDettagli.Item("Col_SelezionaInDg", intRighe).Value = True Then

                    'Memorizzo tutte le righe (quindi tutti gli articoli) che devono essere trasferiti nel doc. vendita:
                    'In seguito li cercherò andando proprio a cercare il loro n. posizione
                    intPosizione = dgDettagli.Item("Col_nPos", intRighe).Value
                    ' The position and the row index are added in the same pass, so the nth entry
                    ' of each collection describes the same grid row.
                    collectionArtSelezionati.Add(intPosizione)


                    'Memorizzo la riga di cui prendere gli articoli da inserire nel doc. vendita:
                    collection.Add(intRighe)

                End If

                intRighe = intRighe + 1                 'passo alla riga successiva
            Loop

            If collection.Count = 0 Then
                Me.Close()
                Exit Sub
            End If

            ' Totals are recomputed once before registration; in the supplier branch they are
            ' recomputed for each supplier.
            Call CalcoloTotali()

            ' The wait cursor and the Attendere window stay up for the whole registration and are
            ' removed before the confirmation message.
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()

            ' Only these three parent names lead to a registration in this branch. Each method
            ' reads the customer data from its own owner form, and supplier ID 0 tells the
            ' FormSkIntervento version to take the customer from the intervention sheet.
            If FormPadre = "Form_Documenti" Then
                Call RegistraNuovoDoc_FormDocumenti(collection, 0, intTipoDocumento)
            ElseIf FormPadre = "FormSkIntervento" Then
                Call RegistraNuovoDoc_FormSkIntervento(collection, 0, intTipoDocumento)
            ElseIf FormPadre = "VBTouch_Screen" Then
                Call RegistraNuovoDoc_VBTouch_Screen(collection, 0, intTipoDocumento)
            End If

            Me.Cursor = Cursors.Default
            Attendere.Close()

            MessageBox.Show("L'ordine è stato registrato correttamente.")
            ' Printing uses intIDDocumentoOrdine, which the registration call has just set.
            If Me.chkStampaOrdineDopoCrezione.Checked = True Then

                ' intPosizione no longer holds an article position here; it is reset to 0 and
                ' passed as the print position.
                intPosizione = 0                'variabile che memorizza la posizione della riga che dovrò stampare
                ' blnPrimoForn carries the state of chkStampaPrezziIvati into StampaDocumento.
                blnPrimoForn = Me.chkStampaPrezziIvati.Checked

                ' The preview path loads the new document into StampaDoc and shows it modally, so
                ' this method continues only after the preview closes. The other path goes
                ' straight to printer selection with a one-item collection holding the same ID.
                If Me.opzMostraAnteprimaOrdine.Checked = True Then
                    If intTipoDocumento = 5 Then
                        'apro la form stampante
                        Dim f17 As New StampaDoc
                        ' StampaDocumento runs before ShowDialog so the form already has the
                        ' document loaded when it appears.
                        Call f17.StampaDocumento(Me.intIDDocumentoOrdine, "", blnPrimoForn, intPosizione, intTipoDocumento, Nothing, True, 0)
                        f17.ShowDialog()
                    End If
                Else
                    If intTipoDocumento = 5 Then

                        'APRO DIRETTAMENTE LA SCELTA STAMPANTE SENZA PASSARE DA ANTEPRIMA:
                        Call AperturaForm.ApriSceltaStampante(Me, intTipoDocumento, New Collection From {Me.intIDDocumentoOrdine}, intPosizione, "")

                    End If
                End If

            End If

            'Chiudo la maschera lasciata aperta OpzioneNuovoDoc e ELIMINO gli articoli presenti in dgdettagli
            If FormPadre = "Form_Documenti" Then
                ' The owner gets the delete flag and the Col_nPos list so it can remove those
                ' articles from its own grid. The cast requires Owner to really be a
                ' Form_Documenti, as in the two branches below.
                CType(Me.Owner, Form_Documenti).ConfermaCreazioneOrdine(Me.chkEliminaArtSottoscDalDocVendita.Checked, collectionArtSelezionati)
            ElseIf FormPadre = "FormSkIntervento" Then
                CType(Me.Owner, FormSkIntervento).ConfermaCreazioneOrdine(Me.chkEliminaArtSottoscDalDocVendita.Checked, collectionArtSelezionati)
            ElseIf FormPadre = "VBTouch_Screen" Then
                CType(Me.Owner, VBTouch_Screen).ConfermaCreazioneOrdine(Me.chkEliminaArtSottoscDalDocVendita.Checked, collectionArtSelezionati)
            End If

        Else  'ESEGUO DELLE OPERAZIONI PER RIORDINO A FORNITORE

            ' Quote-request path: ticked rows are grouped by IdFornRiferimento, and one document
            ' is registered per supplier.
            intTipoDocumento = 4       '(tipo documento =4 = richiesta preventivo)
            strNomeDocumento = DSFiltraDescrDocumento(intTipoDocumento)

            'Ciclo tutte le righe per vedere se ci sono articoli da trasferire nell'ordine:

            'Carico gli IdDisponibile su di una collection
            Dim collectionIDDispSelez As New Collection
            collectionIDDispSelez.Clear()

            'Variabile che uso per vedere se è stata selezionata una riga senza fornitore.
            Dim blnFornitoreSelez As Boolean = False

            intRighe = 0
            ' First pass over the grid only collects the distinct suppliers and checks that every
            ' ticked row has one.
            Do Until intRighe = dgDettagli.RowCount

                If dgDettagli.Item("Col_SelezionaInDg", intRighe).Value = True Then

                    'Verifico se il fornitore di riferimento è già presente nella collection,
                    'altrimenti lo aggiungo:
                    intIDFornitore = dgDettagli.Item("IdFornRiferimento", intRighe).Value

                    ' A ticked row with supplier 0 cannot be grouped. The flag stops the method
                    ' after the loop, and selecting the row highlights it so the user can see
                    ' which article lacks a supplier.
                    If intIDFornitore = 0 Then
                        blnFornitoreSelez = True
                        dgDettagli.Rows(intRighe).Selected = True        'seleziono la riga dove è stato cliccato e non c'è il fornitore di riferimento
                    Else
                        ' The supplier ID doubles as the Collection key, as a string. Checking
                        ' Contains first avoids the ArgumentException that Add raises for a
                        ' duplicate key, so each supplier appears once, in order of first
                        ' appearance.
                        If collectionIDDispSelez.Contains(intIDFornitore) = False Then
                            collectionIDDispSelez.Add(intIDFornitore, intIDFornitore)
                        End If
                    End If


                End If

                intRighe = intRighe + 1                 'passo alla riga successiva
            Loop

            'Verifico se è stato selezionato un fornitore valido:
            If blnFornitoreSelez = True Then
                ' The exit comes before the wait window appears and before anything is registered.
                ' The form stays open so the selection can be corrected.
                MessageBox.Show("Selezionare un fornitore valido per poter effettuare l'ordine!", "Attenzione!")
                Exit Sub
            End If



            ' The wait UI is shown only once validation has passed, so the early exit above never
            ' leaves it open.
            Me.Cursor = Cursors.WaitCursor
            Attendere.Show()


            ' Reused for every supplier: filled with that supplier's row indexes, passed to the
            ' registration, then cleared.
            Dim collArtSelezionaipIDforn As New Collection

            'Contiene l'id del fornitore per cui sono stati ordinati gli articoli necessari:
            Dim intIDForn As Integer
            Dim intPosNewOrdine As Integer

            intPosNewOrdine = 0
            ' Example: rows 0 and 2 with supplier 12 and row 1 with supplier 7 give the keys 12
            ' then 7. The first pass collects rows 0 and 2 and the second pass row 1, so two quote
            ' requests are registered.
            For Each IDDisp As Object In collectionIDDispSelez
                ' Turns the stored item back into an Integer supplier ID for the row comparison
                ' and the registration call.
                intIDForn = CInt(System.Convert.ToUInt32(IDDisp))

                'Eseguo il ciclo per cercare gli articoli che hanno l'ID fornitore uguale ad intIDforn:
                intRighe = 0
                ' The whole grid is rescanned for each supplier, so the work grows with the number
                ' of suppliers times the number of rows.
                Do Until intRighe = dgDettagli.RowCount

                    ' And (not AndAlso) evaluates both cells on every row. A row joins only if it
                    ' is ticked and its supplier equals the current one.
                    If dgDettagli.Item("Col_SelezionaInDg", intRighe).Value = True And dgDettagli.Item("IdFornRiferimento", intRighe).Value = intIDForn Then

                        'Memorizzo la riga di cui prendere gli articoli da inserire nel doc. vendita:
                        collArtSelezionaipIDforn.Add(intRighe)

                    End If

                    intRighe = intRighe + 1                 'passo alla riga successiva
                Loop

                ' Called again for each supplier, right before that supplier's document is
                ' registered.
                Call CalcoloTotali()

                ' The FormSkIntervento method sees a non-zero ID and takes the supplier's registry
                ' data instead of the customer's. Form_SituazioniScorte is handled only in this
                ' branch.
                If FormPadre = "Form_Documenti" Then
                    Call RegistraNuovoDoc_FormDocumenti(collArtSelezionaipIDforn, intIDForn, intTipoDocumento)
                ElseIf FormPadre = "FormSkIntervento" Then
                    Call RegistraNuovoDoc_FormSkIntervento(collArtSelezionaipIDforn, intIDForn, intTipoDocumento)
                ElseIf FormPadre = "VBTouch_Screen" Then
                    Call RegistraNuovoDoc_VBTouch_Screen(collArtSelezionaipIDforn, intIDForn, intTipoDocumento)
                ElseIf FormPadre = "Form_SituazioniScorte" Then
                    Call RegistraNuovoDoc_Form_SituazioniScorte(collArtSelezionaipIDforn, intIDForn, intTipoDocumento)
                End If

                'Ogni volta che aggiungo un n.doc.acquisto, svuoto la Collezione:
                collArtSelezionaipIDforn.Clear()

                'Aggiungo alle posizioni (per l'aggiunta del nuovo ordine) +1
                intPosNewOrdine = intPosNewOrdine + 1

            Next

            ' Restored only after every supplier's document has been registered.
            Me.Cursor = Cursors.Default
            Attendere.Close()

            ' The message is singular or plural by supplier count. With no ticked rows the
            ' collection is empty, so no document is registered, no message appears and the form
            ' simply closes.
            If collectionIDDispSelez.Count = 1 Then
                MessageBox.Show("L'ordine è stato registrato correttamente.")
            Else
                If collectionIDDispSelez.Count > 1 Then
                    MessageBox.Show("Gli ordini sono stati registrati correttamente.")
                End If
            End If

        End If

        ' Reached by both branches after registration; the supplier-validation exit returns
        ' earlier and leaves the form open.
        Me.Close()


    End Sub


    ''' <summary>
    ''' DOPO CREAZIONE ORDINE
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkStampaOrdineDopoCrezione_Click(sender As System.Object, e As System.EventArgs) Handles chkStampaOrdineDopoCrezione.Click

        Dim blnStato As Boolean

        ' With the default AutoCheck, Checked already holds the new state when Click fires, so the
        ' panel's visibility follows the box directly.
        If Me.chkStampaOrdineDopoCrezione.Checked = True Then
            Me.panOpzStampa.Visible = True
            blnStato = True
        Else
            Me.panOpzStampa.Visible = False
            blnStato = False
        End If

        'SCRIVO LO STATO DELLO STATO DEL CHECK NEL FILE INI:
        Call _Agg_StatoCheckBox("chkStampaOrdineDopoCrezione", "", blnStato)

    End Sub


    ''' <summary>
    ''' Only persists the state. Its effect comes at confirmation, when btnConferma_Click passes
    ''' Checked to the owner's ConfermaCreazioneOrdine.
    ''' </summary>
    Private Sub chkEliminaArtSottoscDalDocVendita_Click(sender As System.Object, e As System.EventArgs) Handles chkEliminaArtSottoscDalDocVendita.Click

        Dim blnStato As Boolean
        If Me.chkEliminaArtSottoscDalDocVendita.Checked = True Then
            blnStato = True
        Else
            blnStato = False
        End If
        'SCRIVO LO STATO DELLO STATO DEL CHECK NEL FILE INI:
        Call _Agg_StatoCheckBox("chkEliminaArtSottoscDalDocVendita", "", blnStato)

    End Sub

    ''' <summary>
    ''' Se l'ordine viene lanciato da SituazioneScorte viene passato
    ''' intTipoDocumento=4 (Preventivo) e viene passato un IdFornitore
    ''' </summary>
    ''' <param name="collectionArtSelezionati"></param>
    ''' <param name="intIdFornitoreRif"></param>
    ''' <remarks></remarks>
    Public Sub RegistraNuovoDoc_Form_SituazioniScorte(collectionArtSelezionati As Collection, intIDFornitoreRif As Integer, intIDtipoDoc As Integer)
        ' Registers one header for the supplier in intIDFornitoreRif, dated today, then writes
        ' detail lines for the given grid rows and refreshes the owner's stock list. Most header
        ' values are fixed defaults; only the numbering, the date and the supplier's registry data
        ' are computed. The type comes from the field intTipoDocumento, so the caller must set it
        ' first.
        Dim mtxTestoRiferimento As String
        Dim datDataDoc As Date
        Dim strDataDoc, strDataConsegna, strNumerazAnno, strNumSecondaria, NumeroDoc, mtxNotaDocumento As String
        Dim intPosizione, TotImponibileDaDettagli, lngColOrdinePrimerForn, intScontoRipartito As Integer
        Dim intIDTipologia, intTipoContatto As Integer

        Dim sngImp1, sngImp2, sngImp3 As Decimal
        Dim sngIva1, sngIva2, sngIva3 As Decimal
        Dim sngTotFatturaEuro, sngTotAcconto, sngTotAcconto2, sngTotRitenuta, TotDocumento As Decimal

        Dim sngCambioFissoEuro, sngCambioValutaAttuali, sngCambioValutaDelGiorno, sngRitenuta_Perc, sngPercentualeListino As Single
        Dim sngArrScontoIncondizionato As Single
        Dim blnGeneraDatabaseFatture As Boolean

        Dim strRagSoc_D, strIndirizzo_D, strCitta_D, strProvincia_D, strCap_D, strNazione_D, strPIVA_D, strCodiceFiscale_D As String
        Dim strSoggFatt_ragSoc, strSoggFatt_Indirizzo, strSoggFatt_Città, strSoggFatt_Provincia, strSoggFatt_Cap, strSoggFatt_Nazione As String
        Dim dsAnagrafica As DataSet

        Dim strOraUltimaModDoc As String  'ORARIO ULTIMA MOD.DOC.
        Dim intIdSottogruppoCliente As Integer
        Dim blnIvaSospesa, blnIvaPerCassa As Boolean   'Se il documento ha l'iva sospesa o in cassa
        Dim intIDCentroDiCosto As Integer
        Dim strNoteLibere As String
        Dim lngTotCapriSospeso As Decimal
        Dim mtxCentroMedico, strDueID, strNomeProgetto As String
        Dim strTelCellulare_D, strTelefono_D, strFax_D, strEmail_D, strPEC_D As String
        Dim intIDVeicolo As Integer
        Dim blnStampaDocInPdf As Boolean
        Dim strMarca, strModello, strTarga_D, strNumChilometri, strNumTelaio As String
        Dim intNumeroRigheDoc As Integer

        'CONTROLLO PER LIMITE MASSIMO DI INSERIMENTO CONSENTITO USER DEMO:
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            ' When the demo insertion limit for this type is reached, the user is told, a web page
            ' is opened, and the method returns before any numbering or registration, leaving
            ' intIDDocumentoOrdine unchanged.
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine & "Per acquistare la versione completa contattare Contoso Gestionali " & vbNewLine & "email: info@contoso-gestionali.example" & "sito web: http://www.contoso-gestionali.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any failure to start the browser is swallowed, so the early return still happens.
            Try
                Dim Myprocess As Diagnostics.Process = Diagnostics.Process.Start("http://www.contoso-gestionali.example")        'Apro il sito Web
            Catch ex As Exception
            End Try
            Exit Sub
        End If

        mtxTestoRiferimento = ""                            '**** NA campo mtxTestoRiferimento

        '****************************************************************************
        'Attuale data del sistema:
        datDataDoc = DataNow.Date

        ' The date becomes a short date string and is later turned back with CDate, both under the
        ' current culture, so the round trip yields the same day.
        strDataDoc = datDataDoc.ToShortDateString           'Data formattata come mtxData
        strDataConsegna = strDataDoc                        'DI DEFAULT LA data di consegna è uguale alla data del documento

        ' The year is taken from the document date, not typed by the user, so the year part and
        ' the number query always agree here.
        intAnnoDocumento = System.Convert.ToInt32(datDataDoc.Year)                 'va messo qua prima di essere inserito nella query

        'Numerazione secondaria:
        strNumSecondaria = SQL_NumerazionePredef(intTipoDocumento)
        ' An empty configured secondary numbering becomes Nothing. Trim(Nothing) returns an empty
        ' string, so the document number then has no suffix.
        If VerificaLunghezzaNulla.Len2(strNumSecondaria) = 0 Then strNumSecondaria = Nothing     'vuol dire che il campo è vuoto

        'Numerazione Anno:
        strNumerazAnno = Trim("/" & Convert.ToString(intAnnoDocumento))

        ' Next number for this year, secondary numbering and type. It depends on intAnnoDocumento
        ' and strNumSecondaria being set above.
        NumeroDoc = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumSecondaria, intTipoDocumento)
        ' Example: number "15", year part "/" followed by the year, and secondary "B" give "15/",
        ' the year, then "B".
        Dim strNumerazDoc As String = Trim(NumeroDoc) & strNumerazAnno & Trim(strNumSecondaria)
        '****************************************************************************

        mtxNotaDocumento = ""

        ' Nothing on a numeric variable means its default, so all these totals and rates start at
        ' 0. Only the list percentage is set to 100.
        sngTotFatturaEuro = Nothing
        intPosizione = 0
        TotImponibileDaDettagli = 0
        sngCambioValutaDelGiorno = Nothing
        sngIva2 = Nothing
        sngIva3 = Nothing
        sngRitenuta_Perc = Nothing
        sngPercentualeListino = 100
        TotDocumento = Nothing
        sngTotRitenuta = System.Convert.ToDecimal(0)
        lngColOrdinePrimerForn = Nothing
        sngImp1 = Nothing
        sngImp2 = Nothing
        sngImp3 = Nothing
        sngIva1 = Nothing
        sngTotAcconto = Nothing
        sngTotAcconto2 = Nothing
        sngCambioFissoEuro = Nothing
        sngCambioValutaAttuali = Nothing
        sngArrScontoIncondizionato = Nothing

        ' TotDocumento was just set to 0, so this branch always sets blnGeneraDatabaseFatture to
        ' True here.
        If TotDocumento <= 0 Then
            blnGeneraDatabaseFatture = True
        Else
            blnGeneraDatabaseFatture = False
        End If

        '*****************************************
        'DESTINAZIONE DIVERSA MERCE (RIF. DDT):

        strRagSoc_D = ""
        strIndirizzo_D = ""
        strCitta_D = ""
        strProvincia_D = ""
        strCap_D = ""
        strNazione_D = ""
        strPIVA_D = ""
        strCodiceFiscale_D = ""

        'Dati DEL DOCUMENTO Destinatario Merce E di FATTURAZIONE:
        strSoggFatt_ragSoc = ""
        strSoggFatt_Indirizzo = ""
        strSoggFatt_Città = ""
        strSoggFatt_Provincia = ""
        strSoggFatt_Cap = ""
        strSoggFatt_Nazione = ""

        '****************************************************************************************************
        'Cerco la ragsoc. del Fornitore:
        intIDCliente = intIDFornitoreRif

        'Recupero alcuni dati anagrafici del Fornitore:
        dsAnagrafica = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitoreRif & "'")
        ' If the lookup returns several rows, the last one wins. If it returns none, names and
        ' addresses stay empty and intIDTipologia and intTipoContatto stay 0.
        For intx As Integer = 0 To dsAnagrafica.Tables(0).Rows.Count - 1
            intIDTipologia = dsAnagrafica.Tables(0).Rows(intx).Item("IDTipologia")
            ' The column is read as a string and converted implicitly to Integer, so a non-numeric
            ' value throws InvalidCastException.
            intTipoContatto = dsAnagrafica.Tables(0).Rows(intx).Item("TipoContatto").ToString

            strRagSoc_D = dsAnagrafica.Tables(0).Rows(intx).Item("DescrizioneNominativo").ToString
            strIndirizzo_D = dsAnagrafica.Tables(0).Rows(intx).Item("Indirizzo").ToString
            strCitta_D = dsAnagrafica.Tables(0).Rows(intx).Item("Città").ToString
            strProvincia_D = dsAnagrafica.Tables(0).Rows(intx).Item("Provincia").ToString
            strCap_D = dsAnagrafica.Tables(0).Rows(intx).Item("Cap").ToString
            strNazione_D = dsAnagrafica.Tables(0).Rows(intx).Item("Nazione").ToString
            strPIVA_D = dsAnagrafica.Tables(0).Rows(intx).Item("Piva").ToString
            strCodiceFiscale_D = dsAnagrafica.Tables(0).Rows(intx).Item("CodiceFiscale").ToString

            ' The billing recipient is copied from the goods recipient, so for a supplier both
            ' address blocks on the header are identical.
            strSoggFatt_ragSoc = strRagSoc_D                                'Compilo il destinatario di F.te con quello del D.D.T.
            strSoggFatt_Indirizzo = strIndirizzo_D                          'Compilo il destinatario di F.te con quello del D.D.T.
            strSoggFatt_Città = strCitta_D                                  'Compilo il destinatario di F.te con quello del D.D.T.
            strSoggFatt_Provincia = strProvincia_D                          'Compilo il destinatario di F.te con quello del D.D.T.
            strSoggFatt_Cap = strCap_D                                      'Compilo il destinatario di F.te con quello del D.D.T.
            strSoggFatt_Nazione = strNazione_D
        Next

        '************************************************************************************
        'Compilo il campo Descrizione Estesa
        ' "NomeDocumentoNumeroDoc(AnnoDoc) IntestazDoc"
        Dim strIntestazione_DocNew As String = strNomeDocumento & " N° " & strNumerazDoc & " (" & strRagSoc_D & ")  - del " & strDataDoc
        '************************************************************************************

        'ORA ATTUALE:
        Dim datOraAttuale As Date = Now
        Dim strOraDoc As String = datOraAttuale.Hour.ToString
        Dim strMinutiDoc As String = datOraAttuale.Minute.ToString
        Dim strSecondiDoc As String = datOraAttuale.Second.ToString

        ' Unlike the intervention-sheet version, no last-modified time is recorded here.
        strOraUltimaModDoc = ""

        ' The register identifier, held as a trimmed string, goes both into the header and into
        ' SQL_UltimoIDDocRegistrato. Finding the new ID depends on both calls using the same
        ' value.
        Dim intIDCassa As String = Trim(_IdentificativoCASSA())                        'IDCassaRegistratore

        ' intIDCliente is not declared in this method. The supplier ID written into it above is
        ' what this category lookup, the header and ScriviNeiDettagli receive, and other code
        ' reading it sees that value too.
        intIdSottogruppoCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)    'Contiene il Gruppo Cliente (dati_cliente)      'Questo campo è in TestataDoc

        blnIvaSospesa = False
        blnIvaPerCassa = False
        intIDCentroDiCosto = 0

        strNoteLibere = ""
        lngTotCapriSospeso = Nothing

        mtxCentroMedico = ""
        strDueID = ""
        strNomeProgetto = ""

        strTelCellulare_D = ""
        strTelefono_D = ""
        strFax_D = ""
        strEmail_D = ""
        strPEC_D = ""

        ' No PDF output and no vehicle data are set for a document created from the stock
        ' situation.
        blnStampaDocInPdf = False

        'DATI DEI VEICOLI:
        intIDVeicolo = 0
        strMarca = ""
        strModello = ""
        strTarga_D = ""
        strNumChilometri = ""
        strNumTelaio = ""

        ' The header declares zero lines; the detail rows are written afterwards by
        ' ScriviNeiDettagli.
        intNumeroRigheDoc = 0       'Tot.numero di righe della tabella DocumentiDett_

        '----------------------------------------------------

        'Registrazione di TESTATA del documento:
        Call SQL_RegistraNuovoDoc(intTipoDocumento, mtxTestoRiferimento, intIDCliente, intTipoContatto, intIDTipologia,
                     strRagSoc_D, strIndirizzo_D, strCitta_D, strProvincia_D, strCap_D, strNazione_D, strPIVA_D, strCodiceFiscale_D,
                     strSoggFatt_ragSoc, strSoggFatt_Indirizzo, strSoggFatt_Città, strSoggFatt_Provincia, strSoggFatt_Cap, strSoggFatt_Nazione,
                     intScontoRipartito, System.Convert.ToInt32(NumeroDoc), strNumSecondaria, strNumerazDoc, intAnnoDocumento, CDate(strDataDoc),
                     "", "", strNoteLibere, "", "", "", "", sngCambioValutaDelGiorno, sngImp1, sngImp2, sngImp3, sngIva1, "", "",
                     CDate(strDataConsegna), "", intPosizione, intIDUtenteConnesso, TotImponibileDaDettagli, "", sngIva2, sngIva3, "",
                     sngTotAcconto, sngTotAcconto2, sngRitenuta_Perc, sngPercentualeListino, sngArrScontoIncondizionato, sngCambioFissoEuro, sngCambioValutaAttuali,
                     sngTotRitenuta, TotDocumento, sngTotFatturaEuro, blnGeneraDatabaseFatture, "", Nothing, "", Nothing,
                     intIDCassa, strOraUltimaModDoc, False, intIdSottogruppoCliente, blnIvaSospesa, blnIvaPerCassa, intIDCentroDiCosto,
                     mtxNotaDocumento, strTelCellulare_D, strTelefono_D, strFax_D, strEmail_D, strPEC_D, intIDVeicolo,
                     strMarca, strModello, strTarga_D, strNumChilometri, strNumTelaio, lngColOrdinePrimerForn, Nothing, Nothing,
                     blnStampaDocInPdf, lngTotCapriSospeso, 0D, False, "", "", "", "", "",
                     mtxCentroMedico, strDueID, strNomeProgetto, intNumeroRigheDoc, "")

        'Trovo l'ID appena registrato:
        intIDDocumentoOrdine = SQL_UltimoIDDocRegistrato(intTipoDocumento, intIDCassa)

        ' Must come after the ID lookup, because the details are attached to intIDDocumentoOrdine.
        ' The next call reloads the owner's stock list, which requires Owner to be a
        ' Form_SituazioniScorte.
        Call ScriviNeiDettagli(intIDDocumentoOrdine, collectionArtSelezionati, intIDCliente)

        'Aggiorno la lista dei capi che erano a SottoScorta:
        Call CType(Me.Owner, Form_SituazioniScorte).FiltraSituazioneScorte()

    End Sub


    '********************************************************************************
    '           PER LE SCHEDE DI CORPO DI SCHEDAINTERVENTO            *
    '********************************************************************************

    ''' <summary>
    ''' RICHIAMATA SOLO SE PROVIENE DA FormSkIntervento
    ''' </summary>
    ''' <param name="collectionArtSelezionati"></param>
    ''' <param name="intIDFornitoreRif"></param>
    ''' <param name="intIDtipoDoc"></param>
    ''' <remarks></remarks>
    Public Sub RegistraNuovoDoc_FormSkIntervento(collectionArtSelezionati As Collection, intIDFornitoreRif As Integer, intIDtipoDoc As Integer)
        '****************************REGISTRO UN NUOVO DOCUMENTO********************************************************
        Dim mtxTestoRiferimento As String
        ' Follows the same header-then-details sequence as the stock-situation version, but the
        ' date, delivery date, year part and last-modified time come from the owning intervention
        ' sheet. intIDFornitoreRif 0 means a customer order using the sheet's customer and
        ' addresses; any other value takes the supplier's registry data. Customer orders also
        ' carry VAT mode, cost centre and vehicle data from the sheet.
        Dim datDataDoc, datDataConsegna As Date
        Dim strDataDoc, strDataConsegna, strNumerazAnno, strNumSecondaria, NumeroDoc, mtxNotaDocumento As String
        Dim intPosizione, TotImponibileDaDettagli, lngColOrdinePrimerForn, intScontoRipartito As Integer
        Dim intIDTipologia, intTipoContatto As Integer

        Dim sngImp1, sngImp2, sngImp3 As Decimal
        Dim sngIva1, sngIva2, sngIva3 As Decimal
        Dim sngTotFatturaEuro, sngTotAcconto, sngTotAcconto2, sngTotRitenuta, TotDocumento As Decimal

        Dim sngCambioFissoEuro, sngCambioValutaAttuali, sngCambioValutaDelGiorno, sngRitenuta_Perc, sngPercentualeListino As Single
        Dim sngArrScontoIncondizionato As Single
        Dim blnGeneraDatabaseFatture As Boolean

        Dim strDestDiversaRagSoc_D, strDestDiversaIndirizzo_D, strDestDiversaCitta_D, strDestDiversaProvincia_D, strDestDiversaCap_D, strDestDiversaNazione_D As String
        Dim strPIVA_D, strCodiceFiscale_D As String
        Dim strSoggFatt_ragSoc, strSoggFatt_Indirizzo, strSoggFatt_Città, strSoggFatt_Provincia, strSoggFatt_Cap, strSoggFatt_Nazione As String

        Dim strOraUltimaModDoc As String  'ORARIO ULTIMA MOD.DOC.
        Dim intIdSottogruppoCliente As Integer
        Dim blnIvaSospesa, blnIvaPerCassa As Boolean
        Dim intIDCentroDiCosto, intIDMagazzino As Integer
        Dim strNoteLibere As String
        Dim lngTotCapriSospeso As Decimal
        Dim mtxCentroMedico, strDueID, strNomeProgetto As String
        Dim strTelCellulare_D, strTelefono_D, strFax_D, strEmail_D, strPEC_D As String
        Dim intIDVeicolo As Integer
        Dim blnStampaDocInPdf As Boolean
        Dim strMarca, strModello, strTarga_D, strNumChilometri, strNumTelaio As String
        Dim intNumeroRigheDoc As Integer

        'CONTROLLO PER LIMITE MASSIMO DI INSERIMENTO CONSENTITO USER DEMO:
        If LimiteMaxInserimentoSuperato(intTipoDocumento) = True Then
            ' Same demo-limit guard as the stock-situation version; nothing is numbered or
            ' registered when it trips.
            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine & "Per acquistare la versione completa contattare Contoso Gestionali " & vbNewLine & "email: info@contoso-gestionali.example" & "sito web: http://www.contoso-gestionali.example", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                Dim Myprocess As Diagnostics.Process = Diagnostics.Process.Start("http://www.contoso-gestionali.example")        'Apro il sito Web
            Catch ex As Exception
            End Try
            Exit Sub
        End If

        '****************************************************************************
        mtxTestoRiferimento = ""                          '**** NA campo mtxTestoRiferimento

        ' CDate parses the sheet's date text under the current culture. An empty or invalid text
        ' throws InvalidCastException before anything is written.
        datDataDoc = CDate(CType(Me.Owner, FormSkIntervento).DataDoc.Text)
        ' The delivery date comes from the sheet's transport-start picker instead of defaulting to
        ' the document date.
        datDataConsegna = CType(Me.Owner, FormSkIntervento).dteInizioTrasporto.Value
        strDataDoc = datDataDoc.ToShortDateString           'Data formattata come mtxData
        strDataConsegna = datDataConsegna.ToShortDateString
        intAnnoDocumento = System.Convert.ToInt32(datDataDoc.Year)                 'va messo qua prima di essere inserito nella query

        'Numerazione secondaria:
        strNumSecondaria = SQL_NumerazionePredef(intTipoDocumento)
        ' An empty secondary numbering becomes Nothing, so Trim below adds no suffix.
        If VerificaLunghezzaNulla.Len2(strNumSecondaria) = 0 Then strNumSecondaria = Nothing     'vuol dire che il campo è vuoto

        'Numerazione Anno:
        strNumerazAnno = Trim(CType(Me.Owner, FormSkIntervento).txtNumerazAnno.Text)

        ' The year part is taken as typed on the sheet, while the number query still uses
        ' intAnnoDocumento derived from the document date.
        NumeroDoc = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumSecondaria, intTipoDocumento)
        Dim strNumerazDoc As String = Trim(NumeroDoc) & strNumerazAnno & Trim(strNumSecondaria)
        '****************************************************************************

        mtxNotaDocumento = ""

        intPosizione = 0
        TotImponibileDaDettagli = 0
        sngCambioValutaDelGiorno = Nothing
        sngTotFatturaEuro = Nothing
        sngIva2 = Nothing
        sngIva3 = Nothing
        sngRitenuta_Perc = Nothing
        ' The same defaults as the stock-situation version: every total 0, list percentage 100.
        sngPercentualeListino = 100
        TotDocumento = Nothing
        sngTotRitenuta = System.Convert.ToDecimal(0)
        lngColOrdinePrimerForn = Nothing
        sngImp1 = Nothing
        sngImp2 = Nothing
        sngImp3 = Nothing
        sngIva1 = Nothing
        sngTotAcconto = Nothing
        sngTotAcconto2 = Nothing
        sngCambioFissoEuro = Nothing
        sngCambioValutaAttuali = Nothing
        sngArrScontoIncondizionato = Nothing

        ' TotDocumento was just zeroed, so blnGeneraDatabaseFatture is always True here as well.
        If TotDocumento <= 0 Then
            blnGeneraDatabaseFatture = True
        Else
            blnGeneraDatabaseFatture = False
        End If


        '*****************************************
        'DESTINAZIONE DIVERSA MERCE (RIF. DDT):

        strDestDiversaRagSoc_D = ""
        strDestDiversaIndirizzo_D = ""
        strDestDiversaCitta_D = ""
        strDestDiversaProvincia_D = ""
        strDestDiversaCap_D = ""
        strDestDiversaNazione_D = ""
        strPIVA_D = ""
        strCodiceFiscale_D = ""

        'Dati DEL DOCUMENTO Destinatario Merce E di FATTURAZIONE:
        strSoggFatt_ragSoc = ""
        strSoggFatt_Indirizzo = ""
        strSoggFatt_Città = ""
        strSoggFatt_Provincia = ""
        strSoggFatt_Cap = ""
        strSoggFatt_Nazione = ""

        '***************************************************************************
        If intIDFornitoreRif = 0 Then

            ' Convert.ToInt32 throws FormatException if the sheet's customer ID box is empty or
            ' not numeric.
            intIDCliente = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).txtIDAnagrafica.Text)

            'Recupero però alcuni dati anagrafici del Cliente:
            If VerificaLunghezzaNulla.Len2(CType(Me.Owner, FormSkIntervento).txtIDTipologiaSoggetto.Text) = 0 Then
                ' An empty type or contact box yields 0 through Nothing; a filled box must be
                ' numeric.
                intIDTipologia = Nothing
            Else
                intIDTipologia = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).txtIDTipologiaSoggetto.Text)
            End If

            If VerificaLunghezzaNulla.Len2(CType(Me.Owner, FormSkIntervento).txtTipoContatto.Text) = 0 Then
                intTipoContatto = Nothing
            Else
                intTipoContatto = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).txtTipoContatto.Text)
            End If


            ' The destination and billing blocks are copied separately from the sheet's two
            ' address groups, so unlike the supplier path they can differ.
            strDestDiversaRagSoc_D = Trim(CType(Me.Owner, FormSkIntervento).txtRagSoc_D.Text)                   'mtxDestDiversa
            strDestDiversaIndirizzo_D = Trim(CType(Me.Owner, FormSkIntervento).txtIndirizzo_D.Text)       'mtxIndirizzoDestDiversaDoc
            strDestDiversaCitta_D = Trim(CType(Me.Owner, FormSkIntervento).txtCittà_D.Text)               'mtxCittaDestDiversaDoc
            strDestDiversaProvincia_D = Trim(CType(Me.Owner, FormSkIntervento).txtProvincia_D.Text)
            strDestDiversaCap_D = Trim(CType(Me.Owner, FormSkIntervento).txtCap_D.Text)
            strDestDiversaNazione_D = Trim(CType(Me.Owner, FormSkIntervento).cmbNazione_D.Text)

            strPIVA_D = Trim(CType(Me.Owner, FormSkIntervento).txtPIVA_D.Text)
            strCodiceFiscale_D = Trim(CType(Me.Owner, FormSkIntervento).txtCF_D.Text)

            '************************************
            'DATI DEL DOCUMENTO Destinatario Merce E di FATTURAZIONE:
            strSoggFatt_ragSoc = Trim(CType(Me.Owner, FormSkIntervento).txtRagSociale_D2.Text)
            strSoggFatt_Indirizzo = Trim(CType(Me.Owner, FormSkIntervento).txtIndirizzo_D2.Text)
            strSoggFatt_Città = Trim(CType(Me.Owner, FormSkIntervento).txtCittà_D2.Text)
            strSoggFatt_Provincia = Trim(CType(Me.Owner, FormSkIntervento).txtProvincia_D2.Text)
            strSoggFatt_Cap = Trim(CType(Me.Owner, FormSkIntervento).txtCap_D2.Text)
            strSoggFatt_Nazione = Trim(CType(Me.Owner, FormSkIntervento).cmbNazione_D2.Text)
        Else
            'Cerco la ragsoc. del Fornitore:
            intIDCliente = intIDFornitoreRif

            'Recupero alcuni dati anagrafici del Fornitore:
            Dim dsAnagrafica As DataSet
            ' Same lookup as the stock-situation version: the last row wins, and no rows leave
            ' empty strings and zero codes.
            dsAnagrafica = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDFornitoreRif & "'")
            For intx As Integer = 0 To dsAnagrafica.Tables(0).Rows.Count - 1
                intIDTipologia = dsAnagrafica.Tables(0).Rows(intx).Item("IDTipologia")
                ' Implicit string-to-Integer conversion; a non-numeric contact type throws.
                intTipoContatto = dsAnagrafica.Tables(0).Rows(intx).Item("TipoContatto").ToString

                strDestDiversaRagSoc_D = dsAnagrafica.Tables(0).Rows(intx).Item("DescrizioneNominativo").ToString                   'mtxDestDiversa
                strDestDiversaIndirizzo_D = dsAnagrafica.Tables(0).Rows(intx).Item("Indirizzo").ToString
                strDestDiversaCitta_D = dsAnagrafica.Tables(0).Rows(intx).Item("Città").ToString
                strDestDiversaProvincia_D = dsAnagrafica.Tables(0).Rows(intx).Item("Provincia").ToString
                strDestDiversaCap_D = dsAnagrafica.Tables(0).Rows(intx).Item("Cap").ToString
                strDestDiversaNazione_D = dsAnagrafica.Tables(0).Rows(intx).Item("Nazione").ToString
                strPIVA_D = dsAnagrafica.Tables(0).Rows(intx).Item("Piva").ToString
                strCodiceFiscale_D = dsAnagrafica.Tables(0).Rows(intx).Item("CodiceFiscale").ToString

                ' For a supplier, the billing block mirrors the goods recipient.
                strSoggFatt_ragSoc = strDestDiversaRagSoc_D                                'Compilo il destinatario di F.te con quello del D.D.T.
                strSoggFatt_Indirizzo = strDestDiversaIndirizzo_D                         'Compilo il destinatario di F.te con quello del D.D.T.
                strSoggFatt_Città = strDestDiversaCitta_D                                         'Compilo il destinatario di F.te con quello del D.D.T.
                strSoggFatt_Provincia = strDestDiversaProvincia_D                         'Compilo il destinatario di F.te con quello del D.D.T.
                strSoggFatt_Cap = strDestDiversaCap_D                                             'Compilo il destinatario di F.te con quello del D.D.T.
                strSoggFatt_Nazione = strDestDiversaNazione_D
            Next
        End If


        'Compilo il campo Descrizione Estesa
        ' "NomeDocumentoNumeroDoc(AnnoDoc) IntestazDoc"
        Dim strIntestazione_DocNew As String
        If intIDtipoDoc = 5 Then
            strIntestazione_DocNew = strNomeDocumento & " N° " & strNumerazDoc & " (" & Trim(CType(Me.Owner, FormSkIntervento).txtNomInModifica.Text) & ")  - del " & strDataDoc
        Else
            strIntestazione_DocNew = strNomeDocumento & " N° " & strNumerazDoc & " (" & strDestDiversaRagSoc_D & ")  - del " & strDataDoc
        End If


        'ORA ATTUALE:
        Dim datOraAttuale As Date = Now
        'ORARIO ULTIMA MOD.DOC.
        Dim strOraDoc As String = datOraAttuale.Hour.ToString("00")
        Dim strMinutiDoc As String = datOraAttuale.Minute.ToString("00")
        Dim strSecondiDoc As String = datOraAttuale.Second.ToString("00")

        ' Writes the current time back into the owner's dteOra, zero-padded as Mono's DateTimePicker
        ' parses exactly; for example 9 h 5 min 7 s gives "09:05:07". That same text becomes the
        ' last-modified time passed to the header.
        CType(Me.Owner, FormSkIntervento).dteOra.Text = strOraDoc & ":" & strMinutiDoc & ":" & strSecondiDoc

        strOraUltimaModDoc = CType(Me.Owner, FormSkIntervento).dteOra.Text      'serve per aggiornare l'ora dell'ultima modifica del doc.
        Dim intIDCassa As String = Trim(_IdentificativoCASSA())                        'IDCassaRegistratore

        ' intIDCliente now holds either the sheet's customer or the supplier, and the category
        ' lookup follows that choice.
        intIdSottogruppoCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)  'Contiene il Gruppo Cliente (dati_cliente)      'Questo campo è in TestataDoc


        ' VAT suspension, VAT-for-cash and the cost centre come from the sheet only for a customer
        ' order; quote requests get False, False and 0.
        If intIDtipoDoc = 5 Then
            blnIvaSospesa = CType(Me.Owner, FormSkIntervento).opzIvaSospesa.Checked
            blnIvaPerCassa = CType(Me.Owner, FormSkIntervento).opzIvaPerCassa.Checked

            If VerificaLunghezzaNulla.Len2(CType(Me.Owner, FormSkIntervento).cmbCentriDiCosto.Text) = 0 Then
                intIDCentroDiCosto = Nothing
            Else
                ' The text check only guards an empty combo; the ID stored is the converted
                ' SelectedValue.
                intIDCentroDiCosto = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).cmbCentriDiCosto.SelectedValue)
            End If
        Else            'Preventivo SCORTE
            blnIvaSospesa = False
            blnIvaPerCassa = False
            intIDCentroDiCosto = Nothing
        End If

        If VerificaLunghezzaNulla.Len2(CType(Me.Owner, FormSkIntervento).cmbMagazzino.Text) <> 0 Then
            intIDMagazzino = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).cmbMagazzino.SelectedValue)
        End If


        strNoteLibere = ""
        lngTotCapriSospeso = Nothing

        mtxCentroMedico = ""
        strDueID = ""
        strNomeProgetto = ""

        strTelCellulare_D = ""
        strTelefono_D = ""
        strFax_D = ""
        strEmail_D = ""
        strPEC_D = ""

        blnStampaDocInPdf = False


        ' Vehicle fields are copied only for customer orders. A blank vehicle ID gives 0, and a
        ' non-numeric one throws FormatException.
        If intIDtipoDoc = 5 Then
            'carico gli elementi del chilometraggio:
            If VerificaLunghezzaNulla.Len2(CType(Me.Owner, FormSkIntervento).txtIDVeicoloCliente.Text) = 0 Then
                intIDVeicolo = Nothing
            Else
                intIDVeicolo = System.Convert.ToInt32(CType(Me.Owner, FormSkIntervento).txtIDVeicoloCliente.Text)
            End If

            ' Trimmed sheet values are passed as-is, with no validation of plate, mileage or
            ' chassis text.
            strMarca = Trim(CType(Me.Owner, FormSkIntervento).cmbMarca.Text)
            strModello = Trim(CType(Me.Owner, FormSkIntervento).txtModelloAuto.Text)
            strTarga_D = Trim(CType(Me.Owner, FormSkIntervento).txtTarga.Text)
            strNumChilometri = Trim(CType(Me.Owner, FormSkIntervento).txtKMPercorsi.Text)
            strNumTelaio = Trim(CType(Me.Owner, FormSkIntervento).txtTelaio.Text)
        Else    'Preventivo SCORTE
            intIDVeicolo = Nothing
            strMarca = ""
            strModello = ""
            strTarga_D = ""
            strNumChilometri = ""
            strNumTelaio = ""
        End If

        ' The header declares zero lines; ScriviNeiDettagli adds them after the header exists.
        intNumeroRigheDoc = 0       'Tot.numero di righe della tabella DocumentiDett_

        '----------------------------------------------------

        'Registrazione di TESTATA del documento:
        Call SQL_RegistraNuovoDoc(intTipoDocumento, mtxTestoRiferimento, intIDCliente, intTipoContatto, intIDTipologia,
                     strDestDiversaRagSoc_D, strDestDiversaIndirizzo_D, strDestDiversaCitta_D, strDestDiversaProvincia_D, strDestDiversaCap_D, strDestDiversaNazione_D, strPIVA_D, strCodiceFiscale_D,
                     strSoggFatt_ragSoc, strSoggFatt_Indirizzo, strSoggFatt_Città, strSoggFatt_Provincia, strSoggFatt_Cap, strSoggFatt_Nazione,
                     intScontoRipartito, System.Convert.ToInt32(NumeroDoc), strNumSecondaria, strNumerazDoc, intAnnoDocumento, CDate(strDataDoc),
                     "", "", strNoteLibere, "", "", "", "", sngCambioValutaDelGiorno, sngImp1, sngImp2, sngImp3, sngIva1, "", "",
                     CDate(strDataConsegna), "", intPosizione, intIDUtenteConnesso, TotImponibileDaDettagli, "", sngIva2, sngIva3, "",
                     sngTotAcconto, sngTotAcconto2, sngRitenuta_Perc, sngPercentualeListino, sngArrScontoIncondizionato, sngCambioFissoEuro, sngCambioValutaAttuali,
                     sngTotRitenuta, TotDocumento, sngTotFatturaEuro, blnGeneraDatabaseFatture, "", Nothing, "", Nothing,
                     intIDCassa, strOraUltimaModDoc, False, intIdSottogruppoCliente, blnIvaSospesa, blnIvaPerCassa, intIDCentroDiCosto,
                     mtxNotaDocumento, strTelCellulare_D, strTelefono_D, strFax_D, strEmail_D, strPEC_D, intIDVeicolo,
                     strMarca, strModello, strTarga_D, strNumChilometri, strNumTelaio, lngColOrdinePrimerForn, Nothing, Nothing,
                     blnStampaDocInPdf, lngTotCapriSospeso, 0D, False, "", "", "", "", "",
                     mtxCentroMedico, strDueID, strNomeProgetto, intNumeroRigheDoc, "")

        'Trovo l'ID appena registrato:
        intIDDocumentoOrdine = SQL_UltimoIDDocRegistrato(intTipoDocumento, intIDCassa)


        ' The details are written against the ID just found. Unlike the stock-situation version,
        ' the owner is not refreshed here; btnConferma_Click later calls its
        ' ConfermaCreazioneOrdine instead.
        Call ScriviNeiDettagli(intIDDocumentoOrdine, collectionArtSelezionati, intIDCliente)


    End Sub

#End Region

End Class
