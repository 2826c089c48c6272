Imports System.Linq

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ConsentiInserimento reads this as a yes/no result: 0 refuses the save and any other value
    ''' allows it. It is set to -1 only when no row is short of stock, and it is not reset before
    ''' the list dialog is shown.
    ''' </summary>
    Public InserisciOk As Integer
    ''' <summary>
    ''' Passed to the numbering check and to each ledger entry. VerificaEsistNumDoc resets it to the
    ''' current year when a new document's number is already taken.
    ''' </summary>
    Private intAnnoDocumento As Integer
    ''' <summary>
    ''' Updated together with DataDoc when a new document is renumbered. The local string of the
    ''' same name in ScriviNeiPagamenti hides this field there.
    ''' </summary>
    Private DataDocumento As Date
    ''' <summary>
    ''' Column indexes into dgDettagli that ConsentiInserimento uses to read the article ID, unload
    ''' flag, quantity and description of each row.
    ''' </summary>
    Private nCol_Descrizione, nCol_Quantità, nCol_IDarticolo As Integer, nCol_ScaricaMagazzino As Integer

    Friend WithEvents dgIDModPagamento As DataGridViewTextBoxColumn
    Friend WithEvents dgDataRata As DataGridViewTextBoxColumn
    Friend WithEvents dgDataPagamento As DataGridViewTextBoxColumn
    Friend WithEvents dgImportoRata As DataGridViewTextBoxColumn
    Friend WithEvents dgDescrizionePagamento As DataGridViewTextBoxColumn
    Friend WithEvents dgTipoPagamento As DataGridViewTextBoxColumn
    Friend WithEvents dgAcconto As DataGridViewCheckBoxColumn
    Friend WithEvents dgSaldato As DataGridViewCheckBoxColumn
    Friend WithEvents dgEntrata As DataGridViewCheckBoxColumn
    Friend WithEvents dgUscita As DataGridViewCheckBoxColumn
    Friend WithEvents dgTipoDocumento As DataGridViewTextBoxColumn
    Friend WithEvents dgAccreditoInConto As DataGridViewTextBoxColumn
    Friend WithEvents dgTipoConto As DataGridViewTextBoxColumn
    Friend WithEvents dgBloccato As DataGridViewCheckBoxColumn
    Friend WithEvents dgImportoSaldato As DataGridViewTextBoxColumn
    Friend WithEvents dgImportoResiduo As DataGridViewTextBoxColumn
    Friend WithEvents dgIDBancaNominativo As DataGridViewTextBoxColumn
    Friend WithEvents dgIDBancaAzienda As DataGridViewTextBoxColumn
    Friend WithEvents dgDescrBancaAzienda As DataGridViewTextBoxColumn
    Friend WithEvents dgDescrbancaNominativo As DataGridViewTextBoxColumn
    Friend WithEvents dgNote As DataGridViewTextBoxColumn
    Friend WithEvents ColDataVersAssegni As DataGridViewTextBoxColumn
    Friend WithEvents ColAssegnoIncassato As DataGridViewCheckBoxColumn


#Region "FUNZIONI"


    'recupera le rate di pagamento e richiama la funzione di registrazione per ogni pagamento
    Public Sub ScriviNeiPagamenti(intIDDoc As Integer, strDescrDoc As String)
        Dim idModPag As Integer
        Dim DataRata As String, NumRata As String, ImportoRata As Decimal
        Dim NoteRata As String, IncassoSaldato As Boolean
        Dim AccreditoInConto As String
        Dim intTipoConto As Integer
        Dim intTipoContatto As Integer
        Dim Bloccato As Boolean
        Dim strNumerazione As String, DataDocumento As String, ImportoDocumento As Decimal, Notadocumento As String
        Dim DataPagamento As String
        Dim ImportoSaldato As Decimal, ImportoResiduo As Decimal
        Dim Entrata_Incasso As Boolean, Uscita_Pagamento As Boolean
        Dim IDBanca As Integer, IDBancaAzienda As Integer, DescrBancaAzienda As String, DescrbancaNominativo As String
        ' Convert.ToInt32 throws on empty or non-numeric text, so a contact ID must be present
        ' before payments are written.
        Dim IDAnagra As Integer = Convert.ToInt32(txtIDAnagrafica.Text)
        Dim strOperazione As String, strDescrizione As String
        Dim ImportoRif1 As Decimal, ImportoRif2 As Decimal

        ' The operation and description are chosen once, from the type held before the loop
        ' changes it. For any other type both stay Nothing, and the ledger description is then
        ' built only from the deposit text and strDescrDoc.
        If intTipoDocumento = 2 Then
            strOperazione = "Entrata"
            strDescrizione = "Incasso -"
        ElseIf intTipoDocumento = 7 Then
            strOperazione = "Entrata"
            strDescrizione = "Incasso -"
        ElseIf intTipoDocumento = 12 Then
            strOperazione = "Uscita"
            strDescrizione = "Pagamento -"

        End If

        ' This secondary numbering is appended to every instalment's numbering string.
        NumRata = Trim(cmbNr2.Text)

        If Len2(txtTipoContatto.Text) = 0 Then
            intTipoContatto = 0
        Else
            intTipoContatto = CInt(txtTipoContatto.Text)
        End If

        Dim isAcconto As Boolean
        Dim NoteAggiuntive As String


        ' Each instalment row becomes one payment record and, if settled, one ledger entry. Only
        ' the bank descriptions, payment type, cheque columns, payment date and notes get default
        ' values for empty cells. The other columns are converted straight from their cell values.
        For intRow As Integer = 0 To Me.dgRatePagamenti.RowCount - 1
            idModPag = Convert.ToInt32(Me.dgRatePagamenti.Item("dgIDModPagamento", intRow).Value)
            ' The date is parsed to DateTime and then turned back into a string using the current
            ' culture's format.
            DataRata = Convert.ToDateTime(Me.dgRatePagamenti.Item("dgDataRata", intRow).Value)
            ImportoRata = Me.dgRatePagamenti.Item("dgImportoRata", intRow).Value
            NoteRata = Convert.ToString(Me.dgRatePagamenti.Item("dgDescrizionePagamento", intRow).Value)
            IncassoSaldato = Me.dgRatePagamenti.Item("dgSaldato", intRow).Value
            Entrata_Incasso = Me.dgRatePagamenti.Item("dgEntrata", intRow).Value
            Uscita_Pagamento = Me.dgRatePagamenti.Item("dgUscita", intRow).Value
            intTipoDocumento = Me.dgRatePagamenti.Item("dgTipoDocumento", intRow).Value
            AccreditoInConto = Me.dgRatePagamenti.Item("dgAccreditoInConto", intRow).Value
            intTipoConto = Me.dgRatePagamenti.Item("dgTipoConto", intRow).Value
            Bloccato = Me.dgRatePagamenti.Item("dgBloccato", intRow).Value
            ImportoSaldato = Me.dgRatePagamenti.Item("dgImportoSaldato", intRow).Value
            ImportoResiduo = Me.dgRatePagamenti.Item("dgImportoResiduo", intRow).Value
            IDBanca = Me.dgRatePagamenti.Item("dgIDBancaNominativo", intRow).Value
            IDBancaAzienda = Me.dgRatePagamenti.Item("dgIDBancaAzienda", intRow).Value
            If IsDBNull(Me.dgRatePagamenti.Item("dgDescrBancaAzienda", intRow).Value) = False Then
                DescrBancaAzienda = Me.dgRatePagamenti.Item("dgDescrBancaAzienda", intRow).Value
            Else
                DescrBancaAzienda = ""
            End If
            If IsDBNull(Me.dgRatePagamenti.Item("dgDescrbancaNominativo", intRow).Value) = False Then
                DescrbancaNominativo = Me.dgRatePagamenti.Item("dgDescrbancaNominativo", intRow).Value
            Else
                DescrbancaNominativo = ""
            End If


            ' The residual read from the grid is replaced by a recomputed one. For example, an
            ' instalment of 100 with 40 already paid gives a residual of 60.
            ImportoResiduo = ImportoRata - ImportoSaldato

            ' Number text, year text and secondary number are joined with no separator. The result
            ' is the same for every row, since none of the parts depend on the row.
            strNumerazione = Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & NumRata
            DataDocumento = Me.DataDoc.Text
            ' The total in txtTotImportoPagamento is passed as the document amount for every
            ' instalment. It is also passed again as the amount of each ledger entry.
            ImportoDocumento = Convert.ToDecimal(Me.txtTotImportoPagamento.Text)
            Notadocumento = Trim(Me.txtNomInModifica.Text)

            ' An empty payment date is passed on as Nothing, not as an empty string.
            If Me.dgRatePagamenti.Item("dgDataPagamento", intRow).Value <> Nothing Then
                DataPagamento = Me.dgRatePagamenti.Item("dgDataPagamento", intRow).Value
            Else
                DataPagamento = Nothing
            End If

            ' A deposit row of type 2 gets "Incasso - Acconto ", and strDescrDoc is appended to it
            ' when the ledger entry is written.
            Dim strDescrRata As String = strDescrizione
            isAcconto = Me.dgRatePagamenti.Item("dgAcconto", intRow).Value
            If isAcconto = True Then
                strDescrRata = strDescrizione & " Acconto "
            End If

            If Me.dgRatePagamenti.Item("dgNote", intRow).Value <> Nothing Then
                NoteAggiuntive = Me.dgRatePagamenti.Item("dgNote", intRow).Value
            Else
                NoteAggiuntive = ""
            End If

            Dim strTipoPagamento As String

            If IsDBNull(Me.dgRatePagamenti.Item("dgTipoPagamento", intRow).Value) = False Then
                strTipoPagamento = Me.dgRatePagamenti.Item("dgTipoPagamento", intRow).Value
            Else
                strTipoPagamento = "Non definito"
            End If

            ' This is never set to True here, so both the payment record and the ledger entry are
            ' always written with the cheque not deposited.
            Dim AssegnoVersato As Boolean = False
            Dim bIncassatoAssegno As Boolean
            If IsDBNull(Me.dgRatePagamenti.Item("ColAssegnoIncassato", intRow).Value) = False Then
                bIncassatoAssegno = Me.dgRatePagamenti.Item("ColAssegnoIncassato", intRow).Value
            Else
                bIncassatoAssegno = False
            End If

            ' When the cell is DBNull, the cheque deposit date is sent as an empty string.
            Dim dData_Incasso As String
            If IsDBNull(Me.dgRatePagamenti.Item("ColDataVersAssegni", intRow).Value) = False Then
                dData_Incasso = Me.dgRatePagamenti.Item("ColDataVersAssegni", intRow).Value
            Else
                dData_Incasso = ""
            End If


            'REGISTRA I PAGAMENTI
            SQL_RegistraPagamenti(idModPag, NoteRata, DataRata, ImportoRata,
                              IncassoSaldato, Entrata_Incasso, Uscita_Pagamento, intTipoDocumento, strDescrDoc,
                              intIDDoc, strNumerazione, DataDocumento,
                              ImportoDocumento, IDAnagra, Notadocumento, AccreditoInConto, DataPagamento,
                              ImportoResiduo, ImportoSaldato, intTipoConto, Bloccato, IDBancaAzienda, IDBanca, DescrBancaAzienda, DescrbancaNominativo, intTipoContatto, isAcconto, NoteAggiuntive, strTipoPagamento, AssegnoVersato, dData_Incasso, bIncassatoAssegno, False)
            'FINE REGISTRAZIONE PAGAMENTI

            'INSERISCI PRIMA NOTA AUTO 
            'Verifica se il pagamento è saldato, se si prosegue con la registrazione automatica in prima nota
            'se il pagamento non viene saldato non si ha la visualizzazione in prima nota
            Dim IDPagamento As Integer

            'recupera l'ID dell'ultimo pagamento registrato
            IDPagamento = SQL_UltimoIDPagamRegistrato(intTipoDocumento, intIDDoc)
            ' Only settled instalments reach the ledger. The ID used is the last payment
            ' registered for this type and document, so it must be fetched after
            ' SQL_RegistraPagamenti. Moving that call after this point would link the entry to the
            ' previous instalment.
            If IncassoSaldato = True Then
                Dim IDRiferimento As Integer = 0
                ' IDRiferimento is 0 and ImportoRif1/ImportoRif2 are never assigned, so every
                ' automatic entry carries a zero reference and zero reference amounts.
                SQL_RegistraPrimaNOtaContabile(strOperazione, DataRata, strDescrRata & strDescrDoc, Convert.ToDecimal(Me.txtTotImportoPagamento.Text), NoteRata, intIDUtenteConnesso, IDBancaAzienda, DescrBancaAzienda, intAnnoDocumento, intIDDoc, AccreditoInConto, IDPagamento, intTipoDocumento, IDAnagra, Trim(Me.txtNomInModifica.Text), intTipoConto, ImportoSaldato, strTipoPagamento, NoteAggiuntive, IDRiferimento, ImportoRif1, ImportoRif2, AssegnoVersato)
            End If


        Next

        ' Once all instalments are written, the open summary form is refreshed. The Owner is used
        ' when it is that form; otherwise the open instance is looked up among the open forms.
        If VerificaFormAperto("Form_RiepilogoSaldo") Then
            Dim oRiepilogoSaldo As Form_RiepilogoSaldo = TryCast(Me.Owner, Form_RiepilogoSaldo)
            If oRiepilogoSaldo Is Nothing Then
                oRiepilogoSaldo = System.Windows.Forms.Application.OpenForms.OfType(Of Form_RiepilogoSaldo)().FirstOrDefault()
            End If
            If oRiepilogoSaldo IsNot Nothing Then
                oRiepilogoSaldo.filtra()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: contact, document number, mandatory secondary number, then the
    ''' optional stock check. Only after all of them does it save, either new or modified depending
    ''' on Registra. Any failed check exits before the open items are refreshed.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click
        If VerificaInserimentoNominativo() Then
            Dim IDDoc As Integer
            If Len2(txtIDDoc.Text) = 0 Then
                IDDoc = 0
            Else
                IDDoc = Convert.ToInt32(txtIDDoc.Text)
            End If
            ' An empty number or the literal "0" is rejected. The number's uniqueness is not
            ' checked in this handler.
            If Len2(txtNumDoc.Text) = 0 Or txtNumDoc.Text = "0" Then
                MessageBoxAutoClose.Show("Numero documento non corretto!", "Errore")
                txtNumDoc.Focus()
                Exit Sub
            End If

            ' The secondary number is required only when the "chkNumSecObbligatoria" setting is
            ' on.
            If _VisStatoCheckBox("chkNumSecObbligatoria", "") Then
                If Len2(cmbNr2.Text) = 0 Then
                    Dim strMsg As String = "La numerazione secondaria è stata impostata come obbligatoria!"
                    Dim msg2 As String = "Per disabilitare la condizione modificare lo stato nel pannello Impostazioni"
                    MessageBox.Show(strMsg & vbNewLine & vbNewLine & msg2, "Attenzione: Numerazione secondaria non specificata.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    cmbNr2.Focus()
                    Exit Sub
                End If
            End If

            ' The TAB_PARAMETRI flag decides whether the stock check runs at all. When it is off,
            ' the document is saved even if quantities exceed stock.
            If cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI") Then
                If ConsentiInserimento() Then
                    If Registra Then
                        RegistraNuovoDoc()
                    Else
                        ModificaDoc(IDDoc)
                    End If

                Else
                    ' This is also reached when ConsentiInserimento fails with an exception,
                    ' because that path returns False.
                    MessageBoxAutoClose.Show("Inserimento annullato" & vbNewLine & "Eliminare gli articoli sottoscorta dal documento", "attenzione")
                    Exit Sub
                End If
            Else

                If Registra Then
                    RegistraNuovoDoc()
                Else
                    ModificaDoc(IDDoc)
                End If
            End If

            ' Runs after both new and modified saves, so the open items shown for the current
            ' client reflect the saved document.
            FiltraPartiteAperte(intIDCliente, True)

        End If
    End Sub

    'Verifica se il numero documento inserito è già presente in archivio
    Public Function VerificaEsistNumDoc() As Boolean
        ' Returns True only when an edited document's number already exists. A clashing new
        ' document is silently renumbered and returns False, and so does the case with no clash.
        Dim IDdoc As Integer
        If Len2(txtIDDoc.Text) = 0 Then
            IDdoc = 0
        Else
            IDdoc = Convert.ToInt32(txtIDDoc.Text)
        End If
        Dim NSec As String

        If Len2(cmbNr2.Text) = 0 Then
            NSec = Nothing
        Else
            NSec = Trim(cmbNr2.Text)
        End If

        Dim Anno1 As String = Trim(txtNumerazAnno.Text)
        ' With number 15, the year text written by the line setting txtNumerazAnno, and secondary
        ' B, the check uses "15", then that year text, then "B". With no secondary number, Trim of
        ' Nothing adds nothing.
        Dim strNdoc As String = Trim(txtNumDoc.Text) & Anno1 & Trim(NSec)

        If Registra = True Then
            ' A new document is checked with ID 0. An edit passes its own ID and False instead.
            If _VerificaNumerazioneEsistente(strNdoc, 0, intTipoDocumento, True, intAnnoDocumento) > 0 Then
                ' The date is reset to today, the year comes from that date, and a fresh number is
                ' requested for that year and secondary series. The year label is rewritten as "/"
                ' followed by the year.
                DataDocumento = DataNow.Date
                DataDoc.Text = DataDocumento
                intAnnoDocumento = DataDocumento.Year
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, NSec, intTipoDocumento)
                txtNumerazAnno.Text = Trim("/" & intAnnoDocumento)
                Return False
            End If
        Else
            If _VerificaNumerazioneEsistente(strNdoc, IDdoc, intTipoDocumento, False, intAnnoDocumento) > 0 Then
                MessageBoxAutoClose.Show("Il Numero Documento " & Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(cmbNr2.Text) & " è già esistente!" & vbNewLine & vbNewLine & "È necessario assegnare un altro numero" & vbNewLine, "ATTENZIONE")
                txtNumDoc.Focus()
                Return True
            End If
        End If
    End Function

#End Region


#Region "VERIFICA PONDERATA"
    ''' <summary>
    ''' Builds the list of rows that unload stock and ask for more than the stock of that article in
    ''' that warehouse. Only if the list is non-empty does it show the modal confirmation list. On
    ''' any exception it shows the message and returns False, which cancels the save.
    ''' </summary>
    Public Function ConsentiInserimento() As Boolean
        Try
            Dim CollectRef As New Collection
            Dim nColIDart As Integer, nColScaricalo As Boolean
            Dim ValQtaMagg As Single,
                DescrizioneBreve As String, IDMagazzino As Integer, nRw As Integer

            CollectRef.Clear()

            ' Walks every grid row by index, starting at 0.
            While nRw <> Me.dgDettagli.RowCount()
                nColIDart = Convert.ToInt32(Me.dgDettagli.Item(nCol_IDarticolo, nRw).Value)  'cella IDarticolo 

                nColScaricalo = Me.dgDettagli.Item(nCol_ScaricaMagazzino, nRw).Value  'cella ScaricaMagazzino
                ' Quantities are compared as Single, so fractional amounts are kept.
                ValQtaMagg = Me.dgDettagli.Item(nCol_Quantità, nRw).Value
                IDMagazzino = Me.dgDettagli.Item("colIDMagazzino", nRw).Value
                DescrizioneBreve = Me.dgDettagli.Item(nCol_Descrizione, nRw).Value

                If nColScaricalo = True Then
                    ' Comparison is strictly greater: quantity 5 against stock 3 is listed, while
                    ' 3 against 3 is not. The stock query runs before the article-ID test, so it
                    ' is called even for rows with ID 0. Those rows are then never listed.
                    If ValQtaMagg > SQL_RicavaGiacenzaArticolo(nColIDart, IDMagazzino) AndAlso nColIDart <> 0 Then
                        CollectRef.Add(DescrizioneBreve)
                    End If
                End If
                nRw += 1
            End While

            If CollectRef.Count > 0 Then
                Dim ls As New frmMsgListaArticoli
                ls.Owner = Me
                ls._nomeFormPadre = Me.Name
                ls.strTipoLista.Text = "I seguenti articoli hanno una giacenza inferiore a quella inserita:"
                ls.lblMsgConferma.Visible = True
                ls.lblMsgConferma.Text = "Cliccare su Continua per proseguire" & vbNewLine & _
                    "oppure cliccare su Chiudi per annullare."
                ls._collectionElementi = CollectRef
                ls.ShowDialog()
            Else
                InserisciOk = -1
            End If

            ' With no short rows, InserisciOk is -1 and the save goes ahead. Otherwise the result
            ' depends on the value InserisciOk holds when the dialog closes.
            Return Not (InserisciOk = 0)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Nothing

    End Function

    ''' <summary>
    ''' Writes a 0-based position into Col_nPos, so three rows get 0, 1 and 2. idxRow always equals
    ''' nRw.
    ''' </summary>
    Private Sub Update_nPos_inRow()
        Dim nRw As Integer
        Dim idxRow As Integer = 0
        While nRw <> Me.dgDettagli.RowCount()
            Me.dgDettagli.Item("Col_nPos", nRw).Value = idxRow
            idxRow += 1
            nRw += 1
        End While
    End Sub

#End Region

End Class
