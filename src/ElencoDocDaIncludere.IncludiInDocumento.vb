Imports ObveVik.VariabiliGlobali
Partial Public Class ElencoDocDaIncludere
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both date pickers go through SelezionaRicercaDate, so a change at either end of the range
    ''' refilters the list.
    ''' </summary>
    Private Sub dteDataInizio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDataInizio.ValueChanged
        SelezionaRicercaDate()
    End Sub
    Private Sub dteDataFine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dteDataFine.ValueChanged
        SelezionaRicercaDate()
    End Sub
    Sub SelezionaRicercaDate()
        ' Both bounds are read again from the pickers' displayed text on every change, so the
        ' range always matches both controls, not only the one that raised the event. CDate parses
        ' that text with the current culture.
        DataInizio = CDate(dteDataInizio.Text)
        DataFine = CDate(dteDataFine.Text)
        ' The filter is skipped only when both dates equal Nothing, which for Date is its default
        ' value. Any other combination refilters.
        If Not (DataInizio = Nothing And DataFine = Nothing) Then
            FiltraRecord()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the check box by hand, recolours the row and tells SelezionaRigheDettagli to select
    ''' or deselect its lines. The totals are then recomputed. Any exception is shown to the user in
    ''' a message, and a failed step leaves the grid as it stood at that moment.
    ''' </summary>
    Private Sub dgDoc_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDoc.CellClick
        Try
            Dim dgCELL As DataGridViewCell
            Dim intRow As Integer
            Dim intCol As Integer
            'TESTO SU QUALE CELLA DELLA DATAGRID VIEW è STATO FATTO IL CLICK e PRELEVO LA RIGA E COLONNA
            dgCELL = dgDoc.CurrentCell
            ' An empty list has no current cell: a click there changes nothing.
            If dgCELL Is Nothing Then Exit Sub
            intRow = dgCELL.RowIndex
            intCol = dgCELL.ColumnIndex
            ' SE LA COLONNA DEL CLICK COINCIDE CON LA COLONNA DELLA CHECK BOX ESEGUO IL TEST
            If dgDoc.Rows(intRow).Cells("ScegliDoc").ColumnIndex = intCol Then
                ' SE LA CHECKBOX è GIà TRUE ALLORA LA CONTRODCONO (CONTROLLIAMOLO)
                If dgDoc.Rows(intRow).Cells("ScegliDoc").Value = True Then
                    dgDoc.Rows(intRow).Cells("ScegliDoc").Value = False
                    dgDoc.Rows(intRow).DefaultCellStyle.BackColor = Color.White
                    SelezionaRigheDettagli("Deseleziona")
                Else
                    ' ALTRIMENTI LA CONTRODCONO DA FALSE IN TRUE e IN QUESTO CASO LA CONFERMANO
                    dgDoc.Rows(intRow).Cells("ScegliDoc").Value = True
                    dgDoc.Rows(intRow).DefaultCellStyle.BackColor = Color.Lavender
                    SelezionaRigheDettagli("Seleziona")
                End If
            End If
            ' Runs after every click, including clicks outside the check box column, so the totals
            ' always follow the current ticks.
            CalcoloTotaliDocSelezionati()  ' aggiorno i totali

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each ticked document into Owner, which must be a Form_Documenti or a
    ''' FormSkIntervento, whichever VerificaFormAperto reports as open. For each header row it sets
    ''' the vehicle data, inserts the reference, adds a heading line to the details, then adds the
    ''' detail lines. An Exit Sub inside the loop ends the whole run, so documents earlier in the
    ''' collection stay included and later ones are skipped.
    ''' </summary>
    Sub IncludiIn_Form_Documenti()
        ' CInt needs the text box to hold a number. A value of zero means no customer has been
        ' chosen and stops before anything is copied.
        Dim IDAnagrafica As Integer = CInt(txtIDAnagrafica.Text)
        If IDAnagrafica = 0 Or IDAnagrafica = 0 Then
            MessageBox.Show("Selezionare un  cliente dall'Archivio!", "Nessun Nominativo selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If CollectionDocSelezionati.Count = 0 Then
            MessageBox.Show("Selezionare un documento!", "Nessun Documento selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        For Each IDDocSelezionato As Integer In CollectionDocSelezionati
            ' For list type 5, a converted document is still accepted while
            ' SQL_SommaQtaDaConsegnare is nonzero. Example: generated ID 37 with 2 still to
            ' deliver is allowed; generated ID 37 with 0 left is refused. Other types are refused
            ' as soon as any generated ID exists. And evaluates both calls.
            If intIDTipoDocElencoDaIncludere = 5 Then
                If SQL_RicavaIDDocGenerato(IDDocSelezionato) <> 0 And SQL_SommaQtaDaConsegnare(IDDocSelezionato) = 0 Then
                    MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbCrLf & SQL_RicavaTipoDocGenerato(IDDocSelezionato), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                If SQL_RicavaIDDocGenerato(IDDocSelezionato) <> 0 Then
                    MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbCrLf & SQL_RicavaTipoDocGenerato(IDDocSelezionato), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            ' Loops over every row of table 0. With no rows, Count is -1 and the body never runs.
            Dim dstDocSelez As DataSet = DSTabDocumenti(IDDocSelezionato)
            Dim Count As Integer = dstDocSelez.Tables(0).Rows.Count - 1
            For y = 0 To Count
                ' TipoDocumento, RagSociale_Nominativo, Numerazione, DataDocumento, IDAnagrafica,
                ' TotaleIvato and DescrizioneDoc are converted without a DBNull check, so those
                ' columns must be filled. A null in any of them raises an exception that this
                ' method does not catch.
                Dim IDTipoDoc As Integer = dstDocSelez.Tables(0).Rows(y)("TipoDocumento")
                Dim RagSociale_Nominativo As String = dstDocSelez.Tables(0).Rows(y)("RagSociale_Nominativo")
                Dim Numerazione As String = dstDocSelez.Tables(0).Rows(y)("Numerazione")
                Dim NumDDT As String
                If dstDocSelez.Tables(0).Rows(y)("NumDDT") IsNot DBNull.Value Then NumDDT = Trim(dstDocSelez.Tables(0).Rows(y)("NumDDT"))
                Dim DataDDT As String
                If dstDocSelez.Tables(0).Rows(y)("DataDDT") IsNot DBNull.Value Then DataDDT = Trim(dstDocSelez.Tables(0).Rows(y)("DataDDT"))
                Dim DataDocumento As String = dstDocSelez.Tables(0).Rows(y)("DataDocumento")
                ' Replaces the text box value with the document's own IDAnagrafica, so the
                ' inserted reference carries the value stored in the document.
                IDAnagrafica = CInt(dstDocSelez.Tables(0).Rows(y)("IDAnagrafica"))
                Dim TotaleIvato As Decimal = dstDocSelez.Tables(0).Rows(y)("TotaleIvato")
                ' Starts from DescrizioneDoc. The order reference may be appended, and the result
                ' becomes the base of strDescDoc.
                Dim strDataDocumento As String = (dstDocSelez.Tables(0).Rows(y)("DescrizioneDoc"))

                'aggiunto il 22/10/2012
                Dim Acconto As Decimal
                ' A null Acconto becomes 0, so InserisciRifDocIncluso always receives a number.
                If dstDocSelez.Tables(0).Rows(y)("Acconto") IsNot DBNull.Value Then
                    Acconto = dstDocSelez.Tables(0).Rows(y)("Acconto")
                Else
                    Acconto = 0
                End If

                'aggiunto il 17/11/2014
                Dim IDVeicoloCliente As Integer
                ' Null vehicle columns become 0 or Nothing before being handed to FiltraDatiAuto.
                If dstDocSelez.Tables(0).Rows(y)("IDVeicoloCliente") IsNot DBNull.Value Then
                    IDVeicoloCliente = (dstDocSelez.Tables(0).Rows(y)("IDVeicoloCliente"))
                Else
                    IDVeicoloCliente = 0
                End If
                Dim Marca As String
                If dstDocSelez.Tables(0).Rows(y)("Marca") IsNot DBNull.Value Then
                    Marca = dstDocSelez.Tables(0).Rows(y)("Marca")
                Else
                    Marca = Nothing
                End If
                Dim ModelloAutomezzo As String
                If dstDocSelez.Tables(0).Rows(y)("ModelloAutomezzo") IsNot DBNull.Value Then
                    ModelloAutomezzo = dstDocSelez.Tables(0).Rows(y)("ModelloAutomezzo")
                Else
                    ModelloAutomezzo = Nothing
                End If
                Dim Targa As String
                If dstDocSelez.Tables(0).Rows(y)("Targa") IsNot DBNull.Value Then
                    Targa = dstDocSelez.Tables(0).Rows(y)("Targa")
                Else
                    Targa = Nothing
                End If
                Dim KmPercorsi As String
                If dstDocSelez.Tables(0).Rows(y)("KmPercorsi") IsNot DBNull.Value Then
                    KmPercorsi = dstDocSelez.Tables(0).Rows(y)("KmPercorsi")
                Else
                    KmPercorsi = Nothing
                End If
                Dim Telaio As String
                If dstDocSelez.Tables(0).Rows(y)("Telaio") IsNot DBNull.Value Then
                    Telaio = dstDocSelez.Tables(0).Rows(y)("Telaio")
                Else
                    Telaio = Nothing
                End If
                ' Len2's result is used as a Boolean, so any nonzero length counts. AndAlso means
                ' RifOrdine is read only for type 5. The order reference goes on a new line under
                ' the description.
                If IDTipoDoc = 5 AndAlso Len2(dstDocSelez.Tables(0).Rows(y)("RifOrdine")) Then
                    strDataDocumento += vbCrLf & " Con riferimento Ordine: " & dstDocSelez.Tables(0).Rows(y)("RifOrdine").ToString
                End If
                ' Form_Documenti is checked first, so if both forms are open this branch wins.
                ' Owner must really be that form type for the CType casts to succeed.
                If VerificaFormAperto("Form_Documenti") Then
                    ' A document the owner reports as already included is skipped without a
                    ' message, so repeated inclusion does not duplicate it.
                    If Not CBool(CType(Owner, Form_Documenti).VerificaInsDocInDoc(IDDocSelezionato, IDTipoDoc)) Then
                        ' Vehicle data is pushed before the reference and the lines, so the owner
                        ' shows the included document's vehicle.
                        CType(Owner, Form_Documenti).FiltraDatiAuto(IDVeicoloCliente, Marca, ModelloAutomezzo, Targa, KmPercorsi, Telaio)
                        CType(Owner, Form_Documenti).InserisciRifDocIncluso(0, IDDocSelezionato, IDTipoDoc, RagSociale_Nominativo, strDataDocumento, Numerazione, DataDocumento, IDAnagrafica, TotaleIvato, Acconto)

                        Dim strInfoVeicolo As String = Nothing
                        ' Builds a vehicle suffix from whichever of Targa and Telaio are present.
                        ' For example, Targa "AB123CD" with an empty Telaio gives a new line plus
                        ' "Dati veicolo - Targa: AB123CD". With neither present the suffix stays
                        ' Nothing.
                        If Len2(Targa) <> 0 And Len2(Telaio) <> 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Targa: " & Targa & " - " & "Telaio: " & Telaio
                        ElseIf Len2(Targa) <> 0 And Len2(Telaio) = 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Targa: " & Targa
                        ElseIf Len2(Targa) = 0 And Len2(Telaio) <> 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Telaio: " & Telaio
                        End If

                        ' The same text is used for the heading line and passed along with the
                        ' detail lines.
                        Dim strDescDoc As String = "Rif. " & strDataDocumento & " " & strInfoVeicolo

                        CType(Owner, Form_Documenti).InsIntestazInDettagli(IDDocSelezionato, IDTipoDoc, strDescDoc)

                        ' Type 5 copies only the lines still to be delivered, taken from
                        ' DS_DettagliOrdiniNonEvasi. Every other type copies all lines from
                        ' DSTabDocumenti_Dettaglio.
                        Select Case intIDTipoDocElencoDaIncludere
                            Case 5 'PreventiviOrdine
                                Dim dstDaIncludere As DataSet = DS_DettagliOrdiniNonEvasi(IDDocSelezionato, True)
                                CType(Owner, Form_Documenti).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                            Case Else
                                Dim dstDaIncludere As DataSet = DSTabDocumenti_Dettaglio(IDDocSelezionato, True)
                                CType(Owner, Form_Documenti).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        End Select


                    End If

                ElseIf VerificaFormAperto("FormSkIntervento") Then
                    ' Repeats the Form_Documenti steps for FormSkIntervento. A change to one
                    ' branch has to be made in the other as well.
                    If Not CBool(CType(Owner, FormSkIntervento).VerificaInsDocInDoc(IDDocSelezionato, IDTipoDoc)) Then
                        CType(Owner, FormSkIntervento).FiltraDatiAuto(IDVeicoloCliente, Marca, ModelloAutomezzo, Targa, KmPercorsi, Telaio)
                        CType(Owner, FormSkIntervento).InserisciRifDocIncluso(0, IDDocSelezionato, IDTipoDoc, RagSociale_Nominativo, strDataDocumento, Numerazione, DataDocumento, IDAnagrafica, TotaleIvato, Acconto)

                        Dim strInfoVeicolo As String = Nothing
                        If Len2(Targa) <> 0 And Len2(Telaio) <> 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Targa: " & Targa & " - " & "Telaio: " & Telaio
                        ElseIf Len2(Targa) <> 0 And Len2(Telaio) = 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Targa: " & Targa
                        ElseIf Len2(Targa) = 0 And Len2(Telaio) <> 0 Then
                            strInfoVeicolo = vbCrLf & "Dati veicolo - " & "Telaio: " & Telaio
                        End If

                        Dim strDescDoc As String = "Rif. " & strDataDocumento & " " & strInfoVeicolo

                        CType(Owner, FormSkIntervento).InsIntestazInDettagli(IDDocSelezionato, IDTipoDoc, strDescDoc)

                        Select Case intIDTipoDocElencoDaIncludere
                            Case 5 'PreventiviOrdine
                                Dim dstDaIncludere As DataSet = DS_DettagliOrdiniNonEvasi(IDDocSelezionato, True)
                                CType(Owner, FormSkIntervento).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                            Case Else
                                Dim dstDaIncludere As DataSet = DSTabDocumenti_Dettaglio(IDDocSelezionato, True)
                                CType(Owner, FormSkIntervento).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        End Select
                    End If
                End If

            Next

        Next

    End Sub


    ''' <summary>
    ''' Follows the same flow for a Form_FattCaricoMagazzino owner, but without vehicle data or a
    ''' check of which form is open: Owner is cast directly. Here list type 4 is the one that gets
    ''' the partial-delivery exception.
    ''' </summary>
    Sub IncludiIn_Form_FattCaricoMagazzino()
        'ElencoDocDaIncludere
        Dim IDAnagrafica As Integer = CInt(txtIDAnagrafica.Text)
        If IDAnagrafica = 0 Or IDAnagrafica = 0 Then
            MessageBox.Show("Selezionare un  cliente dall'Archivio!", "Nessun Nominativo selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If CollectionDocSelezionati.Count = 0 Then
            MessageBox.Show("Selezionare un documento!", "Nessun Documento selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        For Each IDDocSelezionato As Integer In CollectionDocSelezionati
            ' For list type 4, a converted document is allowed while quantities remain to be
            ' delivered. Other types are refused once a generated ID exists, and Exit Sub stops
            ' the remaining documents.
            If intIDTipoDocElencoDaIncludere = 4 Then
                If SQL_RicavaIDDocGenerato(IDDocSelezionato) <> 0 And SQL_SommaQtaDaConsegnare(IDDocSelezionato) = 0 Then
                    MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbCrLf & SQL_RicavaTipoDocGenerato(IDDocSelezionato), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                If SQL_RicavaIDDocGenerato(IDDocSelezionato) <> 0 Then
                    MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbCrLf & SQL_RicavaTipoDocGenerato(IDDocSelezionato), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If

            Dim dstDocSelez As DataSet = DSTabDocumenti(IDDocSelezionato)
            Dim Count As Integer = dstDocSelez.Tables(0).Rows.Count - 1
            For y = 0 To Count
                Dim IDTipoDoc As Integer = dstDocSelez.Tables(0).Rows(y)("TipoDocumento")
                Dim RagSociale_Nominativo As String = dstDocSelez.Tables(0).Rows(y)("RagSociale_Nominativo")
                Dim Numerazione As String = dstDocSelez.Tables(0).Rows(y)("Numerazione")
                Dim NumDDT As String
                ' Nulls become "" here because, for type 11, these values replace Numerazione and
                ' DataDocumento in the reference.
                If dstDocSelez.Tables(0).Rows(y)("NumDDT") Is DBNull.Value Then
                    NumDDT = ""
                Else
                    NumDDT = Trim(dstDocSelez.Tables(0).Rows(y)("NumDDT"))
                End If

                Dim DataDDT As String
                If dstDocSelez.Tables(0).Rows(y)("DataDDT") Is DBNull.Value Then
                    DataDDT = ""
                Else
                    DataDDT = Trim(dstDocSelez.Tables(0).Rows(y)("DataDDT"))
                End If
                Dim DataDocumento As String = dstDocSelez.Tables(0).Rows(y)("DataDocumento")
                IDAnagrafica = CInt(dstDocSelez.Tables(0).Rows(y)("IDAnagrafica"))
                Dim TotaleIvato As Decimal = dstDocSelez.Tables(0).Rows(y)("TotaleIvato")
                Dim strDataDocumento As String = (dstDocSelez.Tables(0).Rows(y)("DescrizioneDoc"))

                'aggiunto il 22/10/2012
                Dim Acconto As Decimal
                If dstDocSelez.Tables(0).Rows(y)("Acconto") IsNot DBNull.Value Then
                    Acconto = dstDocSelez.Tables(0).Rows(y)("Acconto")
                Else
                    Acconto = 0
                End If

                ' The inclusion check runs before the substitution below, using the document's
                ' real ID and type.
                Dim VerificaDocIncluso As Boolean = CType(Owner, Form_FattCaricoMagazzino).VerificaInsDocInDoc(IDDocSelezionato, IDTipoDoc)
                ' For type 11 the reference shows the delivery note's own number and date instead
                ' of the internal numbering. For example, NumDDT " 245 " is trimmed to "245".
                If IDTipoDoc = 11 Then
                    Numerazione = NumDDT
                    DataDocumento = DataDDT
                End If

                If VerificaDocIncluso = False Then
                    CType(Owner, Form_FattCaricoMagazzino).InserisciRifDocIncluso(0, IDDocSelezionato, IDTipoDoc, RagSociale_Nominativo, strDataDocumento, Numerazione, DataDocumento, IDAnagrafica, TotaleIvato, Acconto)

                    ' No vehicle suffix is added for this owner.
                    Dim strDescDoc As String = "Rif. " & strDataDocumento

                    CType(Owner, Form_FattCaricoMagazzino).InsIntestazInDettagli(IDDocSelezionato, IDTipoDoc, strDescDoc)

                    ' Only type 4 copies just the undelivered lines. Case 11 and Case Else both
                    ' load every line from DSTabDocumenti_Dettaglio.
                    Select Case intIDTipoDocElencoDaIncludere
                        Case 4 'PreventiviOrdine
                            Dim dstDaIncludere As DataSet = DS_DettagliOrdiniNonEvasi(IDDocSelezionato, True)
                            CType(Owner, Form_FattCaricoMagazzino).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        Case 11 'DDTFornitore
                            Dim dstDaIncludere As DataSet = DSTabDocumenti_Dettaglio(IDDocSelezionato, True)
                            CType(Owner, Form_FattCaricoMagazzino).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        Case Else
                            Dim dstDaIncludere As DataSet = DSTabDocumenti_Dettaglio(IDDocSelezionato, True)
                            CType(Owner, Form_FattCaricoMagazzino).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                    End Select
                End If


            Next

        Next
    End Sub

    ''' <summary>
    ''' Fills a Form_DDTFornitori owner. It always applies the partial-delivery rule whatever the
    ''' list type is, and always copies lines from DS_DettagliOrdiniNonEvasi, so only quantities
    ''' still to be delivered reach the delivery note.
    ''' </summary>
    Sub IncludiIn_Form_DDTFornitori()
        Dim IDAnagrafica As Integer = CInt(txtIDAnagrafica.Text)
        If IDAnagrafica = 0 Or IDAnagrafica = 0 Then
            MessageBox.Show("Selezionare un  cliente dall'Archivio!", "Nessun Nominativo selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If CollectionDocSelezionati.Count = 0 Then
            MessageBox.Show("Selezionare un documento!", "Nessun Documento selezionato", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        For Each IDDocSelezionato As Integer In CollectionDocSelezionati

            ' A document is refused only when it has a generated ID and nothing is left to
            ' deliver. Exit Sub abandons the documents that follow.
            If SQL_RicavaIDDocGenerato(IDDocSelezionato) <> 0 And SQL_SommaQtaDaConsegnare(IDDocSelezionato) = 0 Then
                MessageBox.Show("Il documento selezionato è già stato convertito nel documento: " & vbCrLf & SQL_RicavaTipoDocGenerato(IDDocSelezionato), "Operazione non consentita", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim dstDocSelez As DataSet = DSTabDocumenti(IDDocSelezionato)
            Dim Count As Integer = dstDocSelez.Tables(0).Rows.Count - 1
            For y = 0 To Count
                Dim IDTipoDoc As Integer = dstDocSelez.Tables(0).Rows(y)("TipoDocumento")
                Dim RagSociale_Nominativo As String = dstDocSelez.Tables(0).Rows(y)("RagSociale_Nominativo")
                Dim Numerazione As String = dstDocSelez.Tables(0).Rows(y)("Numerazione")
                Dim NumDDT As String
                If dstDocSelez.Tables(0).Rows(y)("NumDDT") IsNot DBNull.Value Then NumDDT = Trim(dstDocSelez.Tables(0).Rows(y)("NumDDT"))
                Dim DataDDT As String
                If dstDocSelez.Tables(0).Rows(y)("DataDDT") IsNot DBNull.Value Then DataDDT = Trim(dstDocSelez.Tables(0).Rows(y)("DataDDT"))
                Dim DataDocumento As String = dstDocSelez.Tables(0).Rows(y)("DataDocumento")
                ' The document's own IDAnagrafica overrides the text box value for the inserted
                ' reference.
                IDAnagrafica = CInt(dstDocSelez.Tables(0).Rows(y)("IDAnagrafica"))
                Dim TotaleIvato As Decimal = dstDocSelez.Tables(0).Rows(y)("TotaleIvato")
                Dim strDataDocumento As String = (dstDocSelez.Tables(0).Rows(y)("DescrizioneDoc"))

                'aggiunto il 22/10/2012
                Dim Acconto As Decimal
                If dstDocSelez.Tables(0).Rows(y)("Acconto") IsNot DBNull.Value Then
                    Acconto = dstDocSelez.Tables(0).Rows(y)("Acconto")
                Else
                    Acconto = 0
                End If

                ' An already included document is skipped silently and its lines are not copied
                ' again.
                Dim VerificaDocIncluso As Boolean = CType(Owner, Form_DDTFornitori).VerificaInsDocInDoc(IDDocSelezionato, IDTipoDoc)

                If VerificaDocIncluso = False Then
                    CType(Owner, Form_DDTFornitori).InserisciRifDocIncluso(0, IDDocSelezionato, IDTipoDoc, RagSociale_Nominativo, strDataDocumento, Numerazione, DataDocumento, IDAnagrafica, TotaleIvato, Acconto)

                    ' The undelivered lines are loaded before the heading line is inserted. All
                    ' three cases below pass this same dataset.
                    Dim dstDaIncludere As DataSet = DS_DettagliOrdiniNonEvasi(IDDocSelezionato, True)
                    Dim strDescDoc As String = "Rif. " & strDataDocumento
                    CType(Owner, Form_DDTFornitori).InsIntestazInDettagli(IDDocSelezionato, IDTipoDoc, strDescDoc)

                    Select Case intIDTipoDocElencoDaIncludere
                        Case 4 'PreventiviOrdine
                            CType(Owner, Form_DDTFornitori).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        Case 11
                            CType(Owner, Form_DDTFornitori).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                        Case Else
                            CType(Owner, Form_DDTFornitori).SQL_InsDettagliDocIncluso(dstDaIncludere, IDDocSelezionato, IDTipoDoc, strDescDoc, False)
                    End Select

                End If

            Next

        Next

    End Sub

    Private Sub dgDoc_MouseClick(sender As Object, e As MouseEventArgs) Handles dgDoc.MouseClick

    End Sub

    ''' <summary>
    ''' Yellow while focused and white again on leaving, matching the serial-number box.
    ''' </summary>
    Private Sub txtNumDDTForn_GotFocus(sender As Object, e As EventArgs) Handles txtNumDDTForn.GotFocus
        YellowColor(txtNumDDTForn)
    End Sub

    Private Sub txtNumDDTForn_LostFocus(sender As Object, e As EventArgs) Handles txtNumDDTForn.LostFocus
        WhiteColor(txtNumDDTForn)
    End Sub

    ''' <summary>
    ''' Every keystroke refilters the list. Enter, handled below, runs the filter once more.
    ''' </summary>
    Private Sub txtNumDDTForn_TextChanged(sender As Object, e As EventArgs) Handles txtNumDDTForn.TextChanged
        FiltraRecord()
    End Sub

    Private Sub txtNumDDTForn_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumDDTForn.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        If dgDoc.RowCount = 0 Then
            Exit Sub
        End If

        Dim ScegliDoc As Boolean

        Try
            If IsDBNull(dgDoc("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString()) = False Then
                ScegliDoc = dgDoc("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value.ToString()
            Else
                ScegliDoc = False
            End If
        Catch ex As Exception
            ScegliDoc = False
        End Try
        dgDoc("ScegliDoc", dgDoc.CurrentCell.RowIndex).Value = True

        MessageBox.Show(ScegliDoc)
    End Sub

    Private Sub txtFiltraDocConNUmSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraDocConNUmSeriale.GotFocus
        YellowColor(txtFiltraDocConNUmSeriale)
    End Sub

    Private Sub txtFiltraDocConNUmSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraDocConNUmSeriale.LostFocus
        WhiteColor(txtFiltraDocConNUmSeriale)
    End Sub

    Private Sub btnCercaSerialeNelDOc_Click(sender As Object, e As EventArgs) Handles btnCercaSerialeNelDOc.Click
        CercaSerialeNelDOc()
    End Sub

    ''' <summary>
    ''' Finds the document that has a detail line with the typed serial and the current list type,
    ''' then binds dgDoc to that document alone. Empty text stops with a message and returns focus
    ''' to the box.
    ''' </summary>
    Sub CercaSerialeNelDOc()
        If Len2(txtFiltraDocConNUmSeriale.Text) = 0 Then
            MessageBox.Show("Specificare il numero seriale", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtFiltraDocConNUmSeriale.Focus()
            Exit Sub
        End If
        ' The serial is trimmed, so surrounding spaces do not prevent a match.
        Dim SerialeDaCercare As String = Trim(txtFiltraDocConNUmSeriale.Text)

        ' Doubling single quotes keeps the serial inside the SQL literal. For example, AB'1 is
        ' sent as 'AB''1'. The list type is compared as quoted text.
        Dim idDocTroviati As Integer = cl._sqlScalar_int("SELECT IDDocumento FROM TabDocumenti_Dettaglio WHERE SerialeLotto ='" & Replace(SerialeDaCercare, "'", "''") & "' AND IDTipoDocumento ='" & intIDTipoDocElencoDaIncludere & "'", Nothing)
        Dim dstDocTrovato As New DataSet
        ' The query uses only the single ID returned by the scalar call, so the grid shows only
        ' rows with that ID.
        dstDocTrovato = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento= '" & idDocTroviati & "'", "TabDocumenti")

        ' With AutoGenerateColumns off, only the designed columns appear, bound through their
        ' DataPropertyName.
        dgDoc.AutoGenerateColumns = False
        dgDoc.DataSource = dstDocTrovato
        dgDoc.DataMember = "TabDocumenti"

        ' Totals follow the new grid contents. When nothing is found, the details grid is cleared
        ' so lines from an earlier document are not left on screen.
        CalcoloTotaliDocSelezionati()
        If dgDoc.RowCount = 0 Then
            dgDettegli.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Emptying the box before FiltraRecord brings back the normal filtered list.
    ''' </summary>
    Private Sub lnkAnnullaFIltroSeriale_Click(sender As Object, e As EventArgs) Handles lnkAnnullaFIltroSeriale.Click
        txtFiltraDocConNUmSeriale.Clear()
        FiltraRecord()
    End Sub

    Private Sub txtFiltraDocConNUmSeriale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFiltraDocConNUmSeriale.KeyDown
        ' KeyData matches only a plain Enter; Enter pressed with a modifier key does not trigger
        ' the search.
        If e.KeyData = Keys.Enter Then
            CercaSerialeNelDOc()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Runs for each cell being painted. Row index -1 is the header row and is skipped. For list
    ''' types 4 and 5, a line whose QtaDaConsegnare is 0 gets an OrangeRed background with white
    ''' text, marking it as fully delivered.
    ''' </summary>
    Private Sub dgDettegli_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgDettegli.CellFormatting
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = dgDettegli.Rows(e.RowIndex)
        ' The cell value is converted implicitly to Decimal, so the QtaDaConsegnare column must
        ' hold a number for every row painted.
        Dim QtaDaConsegnare As Decimal = dgDettegli("QtaDaConsegnare", e.RowIndex).Value
        If intIDTipoDocElencoDaIncludere = 4 Or intIDTipoDocElencoDaIncludere = 5 Then
            If QtaDaConsegnare = 0 Then
                dgDettegli.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OrangeRed
                dgDettegli.Rows(e.RowIndex).DefaultCellStyle.ForeColor = Color.White
            End If
        End If
    End Sub
End Class
