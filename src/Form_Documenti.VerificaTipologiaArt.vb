Imports ObveVik.ModSQL_TabPagamenti
Imports DataGridViewAutoFilter
Imports ObveVik.ModuloFunzioniVarie2
Imports ObveVik.Mod_LeggiFileConfig
Imports ObveVik.Mod_SqlDataHelper

Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When nonzero, NuovoDocumento reads the numbering prefix from NumFattPA in TAB_PARAMETRI for
    ''' the current company and locks the prefix box. When zero, it uses the default numbering that
    ''' SQL_NumerazionePredef returns for the document type.
    ''' </summary>
    Public DocFattElettronica As Integer
    ''' <summary>
    ''' When True, every insertion branch in VerificaTipologiaArt adds a new grid row and never
    ''' calls the merge check in VerificaArticoloInDatagrid.
    ''' </summary>
    Public bitmodificaInRiga As Boolean


    Private Sub cmbNazione_D2_LostFocus(sender As Object, e As EventArgs) Handles cmbNazione_D2.LostFocus
        WhiteColor(cmbNazione_D2)
    End Sub
    ''' <summary>
    ''' Returns False only when the type is not 8 and no customer is selected. For type 8 it always
    ''' returns True, and an empty name is first turned into the generic customer with the default
    ''' payment method.
    ''' </summary>
    Public Function VerificaInserimentoNominativo() As Boolean
        If intTipoDocumento <> 8 Then ' 08 = NOTE SPESE
            ' An empty ID box and the literal "0" both count as no customer chosen.
            If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then

                MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
                Return False  'esco se non è inserito nessun nominativo

            End If
        Else
            ' On expense notes a customer is optional. An empty name becomes "CLIENTE GENERICO"
            ' with customer ID 0 instead of blocking the document.
            If Len2(txtNomInModifica.Text) = 0 Then
                intIDCliente = 0
                txtNomInModifica.Text = "CLIENTE GENERICO"

                Dim Predefinito As Boolean = True
                Dim int_IDModPagam As Integer
                ' Concatenating the Boolean gives its text form, so the filter sent to
                ' SQL_DSTabPagamenti reads Predefinito = 'True'.
                Dim sWhere As String = "AND Predefinito = '" & Predefinito & "'"
                Dim sOrderBy As String = Nothing
                Dim DsTab_PagCliente = SQL_DSTabPagamenti(sWhere, sOrderBy)

                ' Each row overwrites int_IDModPagam, so when several default methods exist the
                ' last row returned is the one selected. No rows leaves 0, and a DBNull ID also
                ' gives 0.
                For i = 0 To DsTab_PagCliente.Tables(0).Rows.Count - 1
                    If DsTab_PagCliente.Tables(0).Rows(i)("IDModPagamento") Is DBNull.Value Then
                        int_IDModPagam = 0
                    Else
                        int_IDModPagam = DsTab_PagCliente.Tables(0).Rows(i)("IDModPagamento")
                    End If
                Next

                cmbPagamento.SelectedValue = int_IDModPagam

            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Resets the form for a blank document in a fixed order. It clears the rows and fields, sets
    ''' date and year, shows the panels for the document type, picks the numbering prefix, computes
    ''' the next number from year and prefix, moves focus, and finally adds the stored default
    ''' charge. Each later step depends on values set by the earlier ones.
    ''' </summary>
    Public Sub NuovoDocumento()

        Dim Str_numdoc As String
        Dim intSpesaPredef As Integer

        Registra = True

        btnRegistra.Text = "Registra"
        BtnFatturaEmessa.Visible = False
        lblFatturaEmessa.Visible = False

        ' These options belong only to an already registered immediate invoice, so a new document
        ' starts with them hidden.
        opzStampaPagamentiAggiornati.Visible = False    'nascondo le opzioni di stampa incassi-causali-movimenti-ecc relativi alla fatturazione immediata
        opzStampaPagPrimaRegistrazione.Visible = False

        'Svuoto il Datagrid.
        CollectionArtInDoc.Clear()

        ' CollectionArtInDoc is emptied before PulisciCampi, so the rows of the previous document
        ' are gone before the fields are reset.
        PulisciCampi()
        ' Only the date part is kept, so the document date never carries the current time.
        DataDocumento = DataNow.Date
        DataDoc.Text = DataDocumento 'mette la data in 31/12/2015 usato il format impostaro, gia la prima volta

        ' Must follow the date assignment, because the year feeds both the next-number query and
        ' the suffix further down.
        intAnnoDocumento = Convert.ToInt32(Me.DataDocumento.Year)

        'visualizza/nasconde i dati per un documento in base al Tipo di Documento: es Ordine,Fattura[immediata],DDT,ecc
        Select Case intTipoDocumento
            Case 1 'ORDINE CLIENTE

                cmbCausale.Text = "Vendita"

                'Pulisco la Scheda Di Trasporto
                PulisciSkTrasporto()
                opzStampaSchedaTrasporto.Checked = False

                AbilitaDisabilitaSkrasporti()
                panStatoDoc.Visible = False

            Case 2 'FATTURA IMMEDIATA(OPPURE UNA FATTURA DA TRASFORMARE DA PREVENTIVO A SCONTRINO) '-----

                ' Only accompanying invoices reset and re-enable the transport card; other
                ' immediate invoices leave it as it is.
                If strTipoFatt = "FACC" Then 'FATTURA ACCOMPAGNATORIA
                    cmbCausale.Text = "Vendita"
                    'Pulisco la Scheda Di Trasporto
                    PulisciSkTrasporto()
                    opzStampaSchedaTrasporto.Checked = False
                    AbilitaDisabilitaSkrasporti()
                End If

                ' The lot production-date option appears, unchecked, only when
                ' _DataProdLottoUgualeADataDoc returns True.
                If _DataProdLottoUgualeADataDoc() = True Then
                    'Abilito form generico per la modifica della data di lotti/seriali!
                    opzDataProduzLotto.Visible = True
                    opzDataProduzLotto.Checked = False
                End If

                panStatoDoc.Visible = True
                InizializzaSchedaFatturazioneElettronica()

            Case 12 'FATTURA ELETTRONICA

                InizializzaSchedaFatturazioneElettronica()

            Case 4 'PREVENTIVO

                panStatoDoc.Visible = False

            Case 5 'DDT

                panStatoDoc.Visible = False

            Case 6 'CARICO

                panStatoDoc.Visible = False

        End Select


        ' Chooses where the numbering prefix comes from. The electronic-invoice path also hides
        ' the numbering history button, so the user cannot switch the prefix.
        If DocFattElettronica = 0 Then

            cmbNr2.Text = SQL_NumerazionePredef(intTipoDocumento)

        Else
            'solo per le fatture elettroniche prendo il numero dalla linea comandi
            Dim Num_Fat_Predif As String = cl.sqlScalar_str("SELECT NumFattPA FROM TAB_PARAMETRI WHERE IDAzienda= '" & intIDAziendaCorrente & "'")

            cmbNr2.Text = Num_Fat_Predif  'recupero il numero predefinito delle fatture eletttroniche
            cmbNr2.Enabled = False
            btnNumerazione.Visible = False  'il tasto apre lo storico delle numerazione usate, nascondialolo

        End If

        ' An empty prefix is passed as "", otherwise the trimmed text. For example, " A " becomes
        ' "A" before the next-number lookup.
        If Len2(cmbNr2.Text) = 0 Then
            Str_numdoc = ""
        Else

            Str_numdoc = Trim(cmbNr2.Text)

        End If

        'trova il prossimo numero lasciando però il txtNumDoc editabile
        txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, Str_numdoc, intTipoDocumento)
        ' The suffix is "/" followed by the four-digit document year. It is shown beside the
        ' editable number box.
        txtNumerazAnno.Text = Trim("/" & intAnnoDocumento)

        ' Expense notes skip customer entry: ImpostaXClienteGenerico runs and focus goes straight
        ' to the barcode box for scanning items.
        If intTipoDocumento <> 8 Then
            txtNomInModifica.Focus()
        Else
            ImpostaXClienteGenerico()
            txtBarcode.Focus()
        End If

        'SPESA PREDEFINITA ****************************************
        Dim Str_Key_SpesaPredef, strValoreSpesaPredefinita As String
        ' The default-charge setting is keyed per document type. For type 2, the setting read is
        ' "lblSpesapredefinita2" for this form's name.
        Str_Key_SpesaPredef = CStr(intTipoDocumento)

        'leggo lo stato dei campi all'apertura della form e carico i valori
        strValoreSpesaPredefinita = If(Len2(_VisStatoCampoTesto("lblSpesapredefinita" & Str_Key_SpesaPredef, Me.Name)) = 0, "0", _VisStatoCampoTesto("lblSpesapredefinita" & Str_Key_SpesaPredef, Me.Name))

        ' Empty stored text was already replaced by "0", so it adds nothing. The comparison
        ' converts the text to a number, so the stored value must be numeric. For example, "15"
        ' gives intSpesaPredef 15 and CalcInserisciSpesa(15).
        If strValoreSpesaPredefinita <> 0 Then
            intSpesaPredef = strValoreSpesaPredefinita
            CalcInserisciSpesa(intSpesaPredef)

        End If
        '******************************************************************


    End Sub

    ''' <summary>
    ''' Opens the destination picker for the current customer, then fills the second address block
    ''' from the destination it leaves in intElementoSel.
    ''' </summary>
    Private Sub LinkAltriIndirizzi_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAltriIndirizzi.LinkClicked

        If txtIDAnagrafica.Text = String.Empty Then
            MessageBoxAutoClose.Show("Selezionare o Registrare prima il cliente!", "attenzione")
            Exit Sub
        End If

        ' Convert.ToUInt32 raises an exception on non-numeric or negative text. Only an empty box
        ' is caught by the check above.
        intIDCliente = CInt(Convert.ToUInt32(txtIDAnagrafica.Text))
        ' Reset before the picker opens, so a value left from an earlier selection cannot fill the
        ' fields if nothing new is chosen.
        intElementoSel = 0
        AperturaForm.ApriDestinazioneMerce(intIDCliente)

        If Not (intElementoSel = 0 Or intElementoSel = 0) Then
            ' Looks up the chosen destination by ID. If several rows come back, the last row's
            ' values remain in the fields.
            Dim DsDestinazione As DataSet = SQL_DSDestinazioneMerce("WHERE IDDestinazione    = '" & intElementoSel & "'", "Order by SocietàCL2")

            For i = 0 To DsDestinazione.Tables(0).Rows.Count - 1
                txtRagSociale_D2.Text = DsDestinazione.Tables(0).Rows(i)("SocietàCL2").ToString
                txtIndirizzo_D2.Text = DsDestinazione.Tables(0).Rows(i)("Indirizzo2").ToString
                txtCittà_D2.Text = DsDestinazione.Tables(0).Rows(i)("Città2").ToString
                txtProvincia_D2.Text = DsDestinazione.Tables(0).Rows(i)("Provincia2").ToString
                txtCap_D2.Text = DsDestinazione.Tables(0).Rows(i)("CAP2").ToString
                cmbNazione_D2.Text = DsDestinazione.Tables(0).Rows(i)("Nazione2").ToString
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies the first destination block, trimmed, into the second. Without a customer ID it does
    ''' nothing and gives no message.
    ''' </summary>
    Private Sub LinkUgualeAlDestinatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkUgualeAlDestinatario.LinkClicked

        If txtIDAnagrafica.Text <> String.Empty Then
            txtRagSociale_D2.Text = Trim(txtRagSoc_D.Text)
            txtIndirizzo_D2.Text = Trim(txtIndirizzo_D.Text)
            txtCittà_D2.Text = Trim(txtCittà_D.Text)
            txtProvincia_D2.Text = Trim(txtProvincia_D.Text)
            txtCap_D2.Text = Trim(txtCap_D.Text)
            cmbNazione_D2.Text = Trim(cmbNazione_D.Text)
        End If

    End Sub

    ''' <summary>
    ''' Validates article and quantity, reads the article type, and routes the insertion. Spare
    ''' parts and type 3 items on stock-tracked documents go through lots or the load forms; every
    ''' other case adds or merges a plain grid row.
    ''' </summary>
    Public Sub VerificaTipologiaArt(intIDArt As Integer, intIDMagazzino As Integer, QtaInsArticolo As Decimal)
        Dim intIDTipologiaArt As Integer
        ' Both stay Nothing. In the InserisciArticoloInRiga call they sit where
        ' InserisciLottiConScadImmediata passes the lot expiry and production date, so rows added
        ' here carry no lot dates.
        Dim Importo As Nullable(Of Date) = Nothing
        Dim sNumcommessa As Nullable(Of Date) = Nothing

        Dim strFornitore As String

        Try
            Me.Cursor = Cursors.WaitCursor

            If intIDArt = 0 Then

                MessageBoxAutoClose.Show("Inserire l'Articolo correttamente!", "attenzione")
                txtDescrArticolo.Focus()
                Exit Sub

            End If

            ' Zero and negative quantities are rejected before any database lookup.
            If QtaInsArticolo <= 0 Then

                MessageBoxAutoClose.Show("Inserire una quantità valida.", "attenzione")
                Exit Sub

            End If

            'verifica se l'articolo inserito nel documento è un Articolo/Accessorio
            intIDTipologiaArt = DbDecimal(SQL_RicavaIDTipologiaArticolo(intIDArt))

            'Verifica se il datagrid è aggiornabile.
            Dim Aggiornabile As Boolean
            ' Only document types 1, 2, 5, 9 and 12 take stock from lots. Other types, such as
            ' quotes, fall through to direct row insertion.
            Aggiornabile = If(intTipoDocumento = 1 OrElse intTipoDocumento = 2 OrElse intTipoDocumento = 5 OrElse intTipoDocumento = 9 OrElse intTipoDocumento = 12, True, False)

            'per ora inibisco le giacenze per gli articoli 
            Select Case intIDTipologiaArt

                ' Spare parts on stock-tracked documents must be backed by lots. With no lots, the
                ' only way forward is loading stock.
                Case 2 'l'articolo inserito è un ricambio

                    'Verifica se esistono lotti nel magazzino per l'articolo relativo.
                    'Se non è così, la giacenza sarà sicuramente zero.

                    'Aggiornabile?
                    If Aggiornabile = True Then

                        'Verifica se esistono seriali/lotti
                        'relativamente all'articolo inserito.
                        If VerifcaEsistenzaLottiDisponibili(intIDArt) = False Then

                            'Se non esistono seriali/lotti, ma la
                            'quantità da inserire non è zero, allora
                            'avverto l'utente che non è possibile avere
                            'giacenza maggione di zero.

                            'avverto l'utente che ora deve inserire un seriale/lotto.
                            If MessageBox.Show("Nessun lotto disponibile per questo articolo." & vbNewLine & "Si desidera caricare un nuovo lotto?" & vbNewLine & vbNewLine & "(Scegliere 'NO' per uscire)", "Attenzione: lotto/seriale non disponibile", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                                'Apro la maschera del carico.
                                'Articoli/Oggetto/Lotto/Fornitore/Magazzino.
                                'Lo faccio nel caso la giacenza fosse diversa da zero.

                                AperturaForm.visCarico(DirectCast(Me, Form),
                                                       intIDArt,
                                                       0,
                                                       DbDecimal(SQL_RecuperaIDFornitoreInTabArticoli(intIDArt)), intIDMagazzino)

                                ' After the load form opens, the sub exits. Nothing is added to
                                ' the document in this pass.
                                Exit Sub

                            Else

                                Exit Sub

                            End If

                        Else 'se esistono seriali/lotti nel magazzino

                            'esco le articolo non ha lotti con scadenza 01/01/0001
                            If verificaProponiLottoConScadImmed() = False Then

                                'richiamo la form del carica lotto
                                AperturaForm.visCaricaSerialiLotto(DirectCast(Me, Form), intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)

                                ' The serial/lot picker form takes over the insertion with the
                                ' same article, warehouse and quantity.
                                Exit Sub

                            Else

                                'se la qta da inserire è superiore a zero
                                If DbDecimal(SQL_RicavaGiacenzaArticolo(intIDArt, intIDMagazzino)) < QtaInsArticolo Then

                                    ' Reached when the warehouse stock is below the requested
                                    ' quantity. With stock 3 and a request of 5: Yes continues,
                                    ' and InserisciLottiConScadImmediata caps the total at 3. No
                                    ' opens the load form and exits. Cancel exits without changes.
                                    Select Case MessageBox.Show(
                                           "Attenzione: la quantità inserita è superiore alla giacenza." & vbCrLf &
                                           "Verrà inserita la quantità disponibile in magazzino." & vbCrLf & vbCrLf &
                                           "Selezionare:" & vbCrLf &
                                           "SI -> Continua" & vbCrLf &
                                           "NO -> Carica lotti in magazzino" & vbCrLf &
                                           "ANNULLA -> Annulla l'operazione",
                                           My.Application.Info.Title,
                                           MessageBoxButtons.YesNoCancel,
                                           MessageBoxIcon.Question
                                       )
                                        Case DialogResult.Cancel
                                            Exit Sub

                                        Case DialogResult.No
                                            AperturaForm.visCarico(DirectCast(Me, Form),
                                                                   intIDArt,
                                                                   0,
                                                                   DbDecimal(SQL_RecuperaIDFornitoreInTabArticoli(intIDArt)),
                                                                   intIDMagazzino)
                                            Exit Sub
                                    End Select

                                End If

                                ' Runs when stock covers the quantity or the user answered Yes,
                                ' spreading the quantity over the available lots.
                                InserisciLottiConScadImmediata(intIDArt, intIDTipologiaArt, QtaInsArticolo, intIDMagazzino)

                            End If

                        End If

                    Else

                        ' With an empty grid there is nothing to merge with, so a new row is
                        ' always added.
                        If Me.dgDettagli.RowCount = 0 Then

                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                    0, "", Importo)

                        Else

                            If Not bitmodificaInRiga Then

                                ' When verificaIncremQtaNeiDoc is True, an article already in the
                                ' grid has its quantity increased by VerificaArticoloInDatagrid;
                                ' otherwise each insertion is a separate row.
                                If verificaIncremQtaNeiDoc() = True Then
                                    'verifica se l'articolo inserito è già presente nel datagrid
                                    VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")

                                Else

                                    'Inserisco in ogni caso una nuova riga anche in presenza di articoli uguali.
                                    InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                            0, "", Importo)
                                End If

                            Else
                                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                        0, "", Importo)
                            End If
                        End If


                    End If

                ' On stock-tracked documents, type 3 articles always open the lot picker, with no
                ' lot-existence check and no automatic fill.
                Case 3 'loctite

                    'Aggiornabile?
                    If Aggiornabile = True Then

                        'richiamo la form del carica lotto
                        AperturaForm.visCaricaSerialiLotto(DirectCast(Me, Form), intIDArt, intIDTipologiaArt, intTipoDocumento, intIDMagazzino, QtaInsArticolo)

                    Else

                        If Me.dgDettagli.RowCount = 0 Then

                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                    0, "", Importo)

                        Else

                            If Not bitmodificaInRiga Then

                                If verificaIncremQtaNeiDoc() = True Then
                                    'verifica se l'articolo inserito è già presente nel datagrid
                                    VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")

                                Else

                                    'Inserisco in ogni caso una nuova riga anche in presenza di articoli uguali.
                                    InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                            0, "", Importo)
                                End If

                            Else
                                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                        0, "", Importo)
                            End If
                        End If

                    End If

                ' Services and labour never check stock, whatever the document type.
                Case 5 'Servizio/Manodopera

                    If Me.dgDettagli.RowCount = 0 Then

                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                0, "", Importo)

                    Else

                        If Not bitmodificaInRiga Then

                            If verificaIncremQtaNeiDoc() = True Then
                                'verifica se l'articolo inserito è già presente nel datagrid
                                VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, 0, "")

                            Else

                                'Inserisco in ogni caso una nuova riga anche in presenza di articoli uguali.
                                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                        0, "", Importo)
                            End If

                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                    0, "", Importo)
                        End If
                    End If


                ' Other article types carry the supplier ID and the last supplier's name from
                ' ARTICOLI onto the row, so the row has a supplier name even when the ID is 0.
                Case Else

                    Dim int_IDAnagraficaFornit As Integer
                    ' The article ID is an Integer, so the concatenated query only ever holds a
                    ' number.
                    int_IDAnagraficaFornit = cl._sqlScalar_int("SELECT IDAnagraficaFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString, Nothing)
                    'se non esiste quel Fornitore nell'anagrafica recupero solo il Nome del fornitore e lo scrivo nel DocDett
                    strFornitore = SafeText(cl.sqlScalar_str("SELECT UltimoFornitore FROM ARTICOLI WHERE IDArticolo = " & intIDArt.ToString)).Trim

                    If Me.dgDettagli.RowCount = 0 Then

                        InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                int_IDAnagraficaFornit, strFornitore, Importo)

                    Else

                        If Not bitmodificaInRiga Then

                            If verificaIncremQtaNeiDoc() = True Then
                                'verifica se l'articolo inserito è già presente nel datagrid
                                VerificaArticoloInDatagrid(intIDArt, QtaInsArticolo, intIDMagazzino, int_IDAnagraficaFornit, strFornitore)

                            Else

                                'Inserisco in ogni caso una nuova riga anche in presenza di articoli uguali.
                                InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                        int_IDAnagraficaFornit, strFornitore, Importo)
                            End If

                        Else
                            InserisciArticoloInRiga(QtaInsArticolo, intIDMagazzino, intIDArt, "", sNumcommessa, 0, 0, "", "",
                                                    int_IDAnagraficaFornit, strFornitore, Importo)
                        End If
                    End If

            End Select

        Catch ex As Exception
            ' Errors are shown with the article and warehouse IDs and are not rethrown, so the
            ' caller carries on as if the insertion ended.
            MessageBox.Show(
                "Si è verificato un errore durante la verifica della tipologia articolo." & Environment.NewLine &
                Environment.NewLine &
                "ID articolo: " & intIDArt.ToString() & Environment.NewLine &
                "ID magazzino: " & intIDMagazzino.ToString() & Environment.NewLine &
                "Dettaglio tecnico: " & ex.Message,
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        Finally
            ' Runs on every Exit Sub inside the Try as well, so the wait cursor is always cleared.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    'Procedura che verifica l'esistenza o meno di lotti per un determinato articolo
    Public Function VerifcaEsistenzaLottiDisponibili(intIDArt As Integer) As Boolean

        Dim DsSerialeLotto As DataSet

        ' Uses the same grouped lot query, with the last argument 1, as
        ' InserisciLottiConScadImmediata. The existence check and the automatic fill therefore see
        ' the same set of lots.
        DsSerialeLotto = DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, 1)

        If DsSerialeLotto.Tables(0).Rows.Count = 0 Then 'se non riesce ad identificare un lotto per quell'articolo allora restituisci False
            Return CBool(False)
        End If

        Return CBool(True)

    End Function
    ''' <summary>
    ''' Fills the requested quantity lot by lot, each lot contributing at most its own stock, until
    ''' the request is met or the lots run out. It then reports whether nothing, part or all of the
    ''' quantity went in.
    ''' </summary>
    Public Sub InserisciLottiConScadImmediata(intIDArt As Integer, intIDTipologiaArt As Integer, QtaInsDaUtente As Decimal, intIDMagazzino As Integer)
        Try
            'Evralix – Utilità di inserimento lotti a scadenza immediata
            'Non utilizza VerificaRiempDataGrid().
            'Modifica l'interfaccia tramite InserisciArticoloInRiga() oppure VerificaArticoloSerialeLottoInDatagrid().

            Me.Cursor = Cursors.WaitCursor

            If intIDArt = 0 Then
                MessageBox.Show("Impossibile inserire i lotti: articolo non valido.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If QtaInsDaUtente <= 0 Then
                MessageBox.Show("La quantità da inserire non è valida.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' QtaRimanente keeps the requested total throughout. Progress is tracked only in
            ' QtaInseritaTot, and the remainder is recomputed for each lot.
            Dim QtaRimanente As Decimal = QtaInsDaUtente
            Dim QtaInseritaTot As Decimal = 0
            Dim QtaInserita As Decimal = 0
            Dim TipoOp As Integer = 1
            ' Read once before the loops, so every lot in this call follows the same
            ' merge-or-new-row rule.
            Dim bolIncremQtaNeiDoc As Boolean = verificaIncremQtaNeiDoc()

            'Leggo i lotti validi senza VerificaRiempDataGrid()
            Using DsLotti As DataSet = DSLOttiSerialiRaggr(intIDArt, "", False, "", "", Nothing, 2, 0, False, TipoOp)

                ' A null dataset, a missing table and zero rows all lead to the same message and
                ' exit, with nothing inserted.
                If DsLotti Is Nothing OrElse DsLotti.Tables.Count = 0 OrElse DsLotti.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("Non sono stati trovati lotti disponibili per l'articolo selezionato.", "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The outer loop walks the grouped lot codes; the inner loop walks the detail rows
                ' for each code. Lots are consumed in the order the queries return them.
                For i = 0 To DsLotti.Tables(0).Rows.Count - 1

                    ' Stops before querying further lot codes once the request is covered.
                    If QtaInseritaTot >= QtaRimanente Then
                        Exit For
                    End If

                    Dim strLottoRic As String = SafeText(DsLotti.Tables(0).Rows(i)("SerialeLotto"))

                    ' Fetches the detail rows for one lot code. A code with no rows is skipped,
                    ' not reported.
                    Using DsSeriale As DataSet = DSLOttiSeriali(intIDArt, "", False, strLottoRic, "", Nothing, 2, 0, False, 0)

                        If DsSeriale Is Nothing OrElse DsSeriale.Tables.Count = 0 OrElse DsSeriale.Tables(0).Rows.Count = 0 Then
                            Continue For
                        End If

                        For j = 0 To DsSeriale.Tables(0).Rows.Count - 1

                            If QtaInseritaTot >= QtaRimanente Then
                                Exit For
                            End If

                            Dim rowLotto As DataRow = DsSeriale.Tables(0).Rows(j)

                            ' The code is re-read from the detail row, so the inserted row carries
                            ' that row's own value.
                            strLottoRic = SafeText(rowLotto("SerialeLotto"))

                            Dim dataprodLotto As Nullable(Of Date) = ToNullableDate(rowLotto("DataProduzioneLotto"))
                            Dim Scadenza As Nullable(Of Date) = ToNullableDate(rowLotto("Scadenza"))
                            ' The supplier ID goes through DbDecimal and then CInt. A fractional
                            ' value would be rounded by CInt.
                            Dim intIDFornitore As Integer = CInt(DbDecimal(rowLotto("IdFornitoreRiferimento")))
                            Dim strNomeFornitore As String = SafeText(rowLotto("NomeFornitoreRiferimento"))

                            Dim GiacLotto As Decimal = DbDecimal(rowLotto("Giacenza"))

                            ' Lots with zero or negative stock are skipped and do not reduce the
                            ' remainder.
                            If GiacLotto <= 0 Then
                                Continue For
                            End If

                            ' Example: a request of 10 with lot stocks 4, 0 and 8. The first lot
                            ' takes 4, the second is skipped, and the third takes Min(6, 8) = 6.
                            ' The total reaches 10 and the loops stop.
                            Dim QtaRimanenteLotto As Decimal = QtaRimanente - QtaInseritaTot

                            If QtaRimanenteLotto <= 0 Then
                                Exit For
                            End If

                            '*** Calcolo la quantità effettivamente collocabile
                            '*** nel lotto corrente.
                            QtaInserita = Math.Min(QtaRimanenteLotto, GiacLotto)

                            If QtaInserita <= 0 Then
                                Continue For
                            End If

                            ' Only the first lot can meet an empty grid; later lots find at least
                            ' that row already present.
                            If dgDettagli.RowCount = 0 Then

                                InserisciArticoloInRiga(
                                    QtaInserita,
                                    intIDMagazzino,
                                    intIDArt,
                                    strLottoRic,
                                    Scadenza,
                                    0, 0, "", "",
                                    intIDFornitore, strNomeFornitore, dataprodLotto)

                            Else

                                ' When increasing quantities is enabled,
                                ' VerificaArticoloSerialeLottoInDatagrid handles rows for the same
                                ' article and lot; otherwise each lot portion becomes its own row.
                                If bolIncremQtaNeiDoc = True Then

                                    VerificaArticoloSerialeLottoInDatagrid(intIDArt,
                                                                           QtaInserita,
                                                                           intIDMagazzino,
                                                                           strLottoRic,
                                                                           Scadenza,
                                                                           intIDTipologiaArt,
                                                                           intTipoDocumento, intIDFornitore, strNomeFornitore, dataprodLotto)

                                Else

                                    InserisciArticoloInRiga(
                                        QtaInserita,
                                        intIDMagazzino, intIDArt, strLottoRic, Scadenza, 0, 0, "", "",
                                        intIDFornitore, strNomeFornitore, dataprodLotto)

                                End If

                            End If

                            'Aggiorno il progressivo.
                            QtaInseritaTot = QtaInseritaTot + QtaInserita

                        Next

                    End Using

                Next

            End Using

            ' Zero inserted and a partial fill each give a message; a full fill is silent. For a
            ' partial fill of 7 out of 10, both numbers are shown with SQL_intNumDecQta decimals.
            If QtaInseritaTot = 0 Then
                MessageBox.Show(
                    "Non è stato possibile inserire alcun lotto disponibile per l'articolo selezionato.",
                    "Evralix",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information
                )
            ElseIf QtaInseritaTot < QtaRimanente Then
                MessageBox.Show(
                    "Sono stati inseriti solo i lotti disponibili." & Environment.NewLine &
                    Environment.NewLine &
                    "Quantità richiesta: " & FormatNumber(QtaRimanente, SQL_intNumDecQta) & Environment.NewLine &
                    "Quantità inserita: " & FormatNumber(QtaInseritaTot, SQL_intNumDecQta),
                    "Evralix",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information
                )
            End If

        Catch ex As Exception
            MessageBox.Show(
                "Si è verificato un errore durante l'inserimento automatico dei lotti con scadenza immediata." & Environment.NewLine &
                Environment.NewLine &
                "ID articolo: " & intIDArt.ToString() & Environment.NewLine &
                "ID magazzino: " & intIDMagazzino.ToString() & Environment.NewLine &
                "Dettaglio tecnico: " & ex.Message,
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
        Finally
            ' Restores the cursor on every path, including the early exits and the error branch.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
End Class
