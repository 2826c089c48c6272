''' <summary>
''' Una scrittura della prima nota di cassa e banca: data, entrata o uscita, cassa o banca, conto del
''' piano dei conti, nominativo, descrizione, importo, modalità di pagamento, IVA (codice, imponibile
''' e imposta, scorporati dall'importo e correggibili) e note. visMovimContabile chiama
''' popolaComboBox e poi NuovoMovimento o VisualizzaMovimentocontabile. Salva registra con
''' SQL_RegistraPrimaNOtaContabile o riscrive con SQL_ModificaPrimaNotaContabileManuale; un
''' movimento con IVA compare anche nella prima nota IVA. Dopo ogni registrazione la prima nota che
''' ha aperto la finestra si aggiorna.
''' </summary>
Public Class NuovoMovimentoContabile

    ''' <summary>Finestra che ha aperto la scrittura; se è la prima nota si rilegge dopo il salvataggio.</summary>
    Private FormChiamante As Form
    ''' <summary>True: Salva inserisce; False: Salva riscrive il movimento intIDPrimaNotaC.</summary>
    Private Registra As Boolean = True
    ''' <summary>
    ''' ID of the movement being edited, 0 for a new one. btnElimina does nothing while it is 0.
    ''' </summary>
    Private intIDPrimaNotaC As Integer
    ' Valori del movimento letto che la finestra non mostra: la modifica li riscrive com'erano.
    Private intIDDocumento As Integer
    ''' <summary>
    ''' Nonzero marks a movement created from a document. On save it decides whether the stored
    ''' document amount or the typed amount is written.
    ''' </summary>
    Private intTipoDocumento As Integer
    ''' <summary>
    ''' Nonzero when the movement was recorded from a document payment. It is shown in lblInfo and
    ''' written back unchanged.
    ''' </summary>
    Private intIDPagamento As Integer
    Private decImportoDoc As Decimal
    Private strDescrizionePagamento As String
    ''' <summary>False mentre i campi si riempiono da codice: l'IVA non si ricalcola.</summary>
    Private bitCalcolaIva As Boolean

    Private Sub NuovoMovimentoContabile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Turns on IVA recalculation, so that later user changes to the amount or the code
        ' recompute imponibile and imposta.
        bitCalcolaIva = True
    End Sub

    ''' <summary>Casse e banche, piano dei conti, nominativi, codici IVA e modalità di pagamento.</summary>
    Public Sub popolaComboBox()
        ' Selecting the first entry means a cash or bank account is preselected for new movements.
        PopolaCombo(cmbCassaBanca, TabellaCasseBanche(False), "Descrizione", "Chiave")
        cmbCassaBanca.SelectedIndex = 0
        PopolaComboConti(cmbConto)

        ' Works on a copy so that inserting the blank row does not alter the table returned from
        ' the dataset. The row with ID 0 at the top means no nominativo, and on save an ID of 0
        ' gives an empty name.
        Dim dtNom As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA WHERE ISNULL(bitDisabilita, 0) = 0 ORDER BY DescrizioneNominativo", "ANAGRAFICA")).Copy()
        Dim rwNessuno As DataRow = dtNom.NewRow()
        rwNessuno("IDAnagrafica") = 0
        rwNessuno("DescrizioneNominativo") = ""
        dtNom.Rows.InsertAt(rwNessuno, 0)
        PopolaCombo(cmbNominativo, dtNom, "DescrizioneNominativo", "IDAnagrafica")
        cmbNominativo.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        cmbNominativo.AutoCompleteSource = AutoCompleteSource.ListItems

        PopolaComboCodiciIva(cmbCodIva, True)
        cmbCodIva.SelectedIndex = 0

        ' Payment modes are loaded as plain strings, not bound values. The saved value is the
        ' combo's text, so a mode typed by hand is saved as well.
        cmbTipoPagamento.Items.Clear()
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT descrizione FROM TabModalitaPagamento ORDER BY descrizione", "TabModalitaPagamento")).Rows
            cmbTipoPagamento.Items.Add(SafeText(rw("descrizione")).Trim)
        Next
    End Sub

    ''' <summary>Campi vuoti per una nuova scrittura di oggi.</summary>
    Public Sub NuovoMovimento(ByVal frm As Form)
        FormChiamante = frm
        ' Every hidden value from a previous edit is reset, so document links cannot carry over
        ' into the insert.
        Registra = True
        intIDPrimaNotaC = 0
        intIDDocumento = 0 : intTipoDocumento = 0 : intIDPagamento = 0
        decImportoDoc = 0D : strDescrizionePagamento = ""
        ' Recalculation is off while the fields are reset, so selecting code index 0 does not run
        ' CalcolaIva. AbilitaIva afterwards sets whether the IVA fields are enabled.
        bitCalcolaIva = False
        dteData.Value = DataNow.Date
        opzEntrata.Checked = True
        cmbConto.SelectedIndex = -1
        cmbNominativo.SelectedIndex = 0
        txtOperazione.Text = "" : txtImporto.Text = "" : txtNote.Text = ""
        cmbTipoPagamento.Text = ""
        cmbCodIva.SelectedIndex = 0
        txtImponibile.Text = "" : txtIva.Text = ""
        lblInfo.Text = ""
        btnElimina.Visible = False
        bitCalcolaIva = True
        AbilitaIva()
    End Sub

    ''' <summary>Mostra il movimento intID per correggerlo o eliminarlo.</summary>
    Public Sub VisualizzaMovimentocontabile(ByVal intID As Integer, ByVal frm As Form)
        FormChiamante = frm
        Dim ds As DataSet = SQL_DSPrimaNotaContabile(intID)
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("Movimento non trovato.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' If the movement is missing, the window falls back to an empty new movement instead
            ' of staying half filled.
            NuovoMovimento(frm)
            Exit Sub
        End If
        Dim rw As DataRow = ds.Tables(0).Rows(0)
        ' Recalculation is off while loading, so the cmbCodIva change does not overwrite the
        ' stored imponibile and imposta with recomputed figures.
        bitCalcolaIva = False
        Registra = False
        intIDPrimaNotaC = intID
        intIDDocumento = DbInteger(rw("IDDocumento"))
        intTipoDocumento = DbInteger(rw("TipoDocumento"))
        intIDPagamento = DbInteger(rw("IDPagamento"))
        decImportoDoc = DbDecimal(rw("ImportoDoc"))
        strDescrizionePagamento = SafeText(rw("DescrizionePagamento"))

        ImpostaDateTimePickerSicura(dteData, rw("Data"))
        Dim decUscite As Decimal = DbDecimal(rw("Uscite"))
        ' The direction comes from Uscite. A nonzero Uscite means an outgoing movement whose
        ' amount is Uscite; otherwise it is incoming and shows Entrate. For example, Uscite 0 and
        ' Entrate 120.5 select Entrata and show 120.50 with two decimals.
        opzUscita.Checked = decUscite <> 0D
        opzEntrata.Checked = decUscite = 0D
        txtImporto.Text = If(decUscite <> 0D, decUscite, DbDecimal(rw("Entrate"))).ToString("0.00")
        ' The combo key is rebuilt from AccreditoIn and IDBanca. If no entry matches, the first
        ' cash or bank account is used.
        ScegliInCombo(cmbCassaBanca, ChiaveCassaBanca(SafeText(rw("AccreditoIn")), DbInteger(rw("IDBanca"))))
        If cmbCassaBanca.SelectedIndex < 0 Then cmbCassaBanca.SelectedIndex = 0
        ScegliInCombo(cmbConto, DbInteger(rw("IDTipoConto")))
        ScegliInCombo(cmbNominativo, DbInteger(rw("IDAnagrafica")))
        If cmbNominativo.SelectedIndex < 0 Then cmbNominativo.SelectedIndex = 0
        txtOperazione.Text = SafeText(rw("Operazione")).Trim
        cmbTipoPagamento.Text = SafeText(rw("TipoPagamento")).Trim
        txtNote.Text = SafeText(rw("Note"))
        ScegliInCombo(cmbCodIva, DbInteger(rw("IDCodiceIva")))
        If cmbCodIva.SelectedIndex < 0 Then cmbCodIva.SelectedIndex = 0
        txtImponibile.Text = DbDecimal(rw("ImportoImponibile")).ToString("0.00")
        txtIva.Text = DbDecimal(rw("ImportoIva")).ToString("0.00")

        Dim info As New System.Text.StringBuilder
        ' The document line appears only for movements linked to a document with a type, and the
        ' payment note only when a payment ID is stored.
        If intIDDocumento > 0 AndAlso intTipoDocumento <> 0 Then info.Append("Movimento del documento: " & SafeText(rw("DescrizionePagamento")).Trim & " ")
        If intIDPagamento <> 0 Then info.Append("(registrato dal pagamento del documento)")
        lblInfo.Text = info.ToString
        btnElimina.Visible = True
        bitCalcolaIva = True
        AbilitaIva()
    End Sub

    ''' <summary>Imponibile e imposta si scrivono solo con un codice IVA scelto.</summary>
    Private Sub AbilitaIva()
        ' A selected value of 0 means no IVA code. The fields are then disabled and cleared, and
        ' btnSalva also forces both amounts to 0.
        Dim bitIva As Boolean = DbInteger(cmbCodIva.SelectedValue) <> 0
        txtImponibile.Enabled = bitIva
        txtIva.Enabled = bitIva
        If Not bitIva Then
            txtImponibile.Text = ""
            txtIva.Text = ""
        End If
    End Sub

    ''' <summary>Scorpora l'IVA dall'importo con l'aliquota del codice scelto.</summary>
    Private Sub CalcolaIva()
        If Not bitCalcolaIva Then Exit Sub
        ' Runs before the code check, so switching to no code still clears and disables the fields
        ' even though no calculation follows.
        AbilitaIva()
        Dim drv As DataRowView = RigaCombo(cmbCodIva)
        If drv Is Nothing OrElse DbInteger(drv("IDCodiceIva")) = 0 Then Exit Sub
        Dim decImponibile, decIva As Decimal
        ' Treats the amount as IVA-inclusive and splits it by the code's rate, for example 122 at
        ' rate 22 into 100 and 22. Both results stay editable.
        ScorporaIva(ImportoDaTesto(txtImporto.Text), DbDecimal(drv("AliquotaIva")), decImponibile, decIva)
        txtImponibile.Text = decImponibile.ToString("0.00")
        txtIva.Text = decIva.ToString("0.00")
    End Sub

    Private Sub cmbCodIva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCodIva.SelectedIndexChanged
        CalcolaIva()
    End Sub

    ''' <summary>
    ''' Uses Validated rather than TextChanged, so the split is recomputed only when the user leaves
    ''' the amount field.
    ''' </summary>
    Private Sub txtImporto_Validated(sender As Object, e As EventArgs) Handles txtImporto.Validated
        CalcolaIva()
    End Sub

    ''' <summary>Il piano dei conti: il conto scelto lì torna nella combo.</summary>
    Private Sub btnPianoConti_Click(sender As Object, e As EventArgs) Handles btnPianoConti.Click
        Dim intIDConto As Integer = DbInteger(cmbConto.SelectedValue)
        ' The shared selection is reset before the chart of accounts opens, so a stale selection
        ' is not taken. If nothing is chosen there, the previous account is restored after the
        ' combo reloads, because the chart may have changed.
        intElementoSel = 0
        visTipoConto(Nothing, Me)
        If intElementoSel <> 0 Then intIDConto = intElementoSel
        PopolaComboConti(cmbConto)
        ScegliInCombo(cmbConto, intIDConto)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim decImporto As Decimal = ImportoDaTesto(txtImporto.Text)
        ' The amount must be positive; whether it is an entry or an exit comes only from the
        ' Entrata/Uscita option.
        If decImporto <= 0D Then
            MessageBox.Show("Inserire l'importo del movimento.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtImporto.Focus()
            Exit Sub
        End If
        If Len2(txtOperazione.Text) = 0 AndAlso cmbConto.SelectedIndex < 0 Then
            MessageBox.Show("Inserire la descrizione o scegliere il conto del movimento.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtOperazione.Focus()
            Exit Sub
        End If
        Dim cassa As DataRowView = RigaCombo(cmbCassaBanca)
        If cassa Is Nothing Then
            MessageBox.Show("Scegliere la cassa o la banca del movimento.", "Prima nota contabile", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strTipoMov As String = If(opzEntrata.Checked, "Entrata", "Uscita")
        Dim dataMov As Date = dteData.Value.Date
        Dim strOperazione As String = Trim(txtOperazione.Text)
        ' An empty description falls back to the account's description. The check above guarantees
        ' an account is selected on this path.
        If strOperazione.Length = 0 Then strOperazione = SafeText(RigaCombo(cmbConto)("Descrizione")).Trim
        Dim intIDConto As Integer = DbInteger(cmbConto.SelectedValue)
        Dim intIDAnagrafica As Integer = DbInteger(cmbNominativo.SelectedValue)
        ' A name is written only when a real nominativo is chosen, never the blank first row.
        Dim strNominativo As String = If(intIDAnagrafica = 0, "", Trim(cmbNominativo.Text))
        Dim intIDCodIva As Integer = DbInteger(cmbCodIva.SelectedValue)
        ' Without an IVA code, imponibile and imposta are saved as 0 whatever the fields show.
        Dim decImponibile As Decimal = If(intIDCodIva = 0, 0D, ImportoDaTesto(txtImponibile.Text))
        Dim decIva As Decimal = If(intIDCodIva = 0, 0D, ImportoDaTesto(txtIva.Text))

        If Registra Then
            ' A new manual movement has no document link, so the document fields are 0 or empty
            ' and the typed amount is passed both as the movement amount and as the document
            ' amount.
            SQL_RegistraPrimaNOtaContabile(strTipoMov, dataMov, strOperazione, decImporto, "", intIDUtenteConnesso,
                                           DbInteger(cassa("IDBanca")), SafeText(cassa("NomeBanca")), dataMov.Year, 0, SafeText(cassa("AccreditoIn")), 0, 0,
                                           intIDAnagrafica, strNominativo, intIDConto, decImporto, Trim(cmbTipoPagamento.Text), txtNote.Text,
                                           intIDCodIva, decIva, decImponibile, False)
        Else
            ' Per i movimenti nati da un documento l'importo del documento resta quello registrato.
            Dim decImpDoc As Decimal = If(intTipoDocumento = 0, decImporto, decImportoDoc)
            ' Writes back the document ID, type, payment ID and payment description exactly as
            ' they were loaded, so editing does not detach the movement from its document.
            SQL_ModificaPrimaNotaContabileManuale(strTipoMov, dataMov, strOperazione, decImpDoc, strDescrizionePagamento, intIDUtenteConnesso,
                                                  DbInteger(cassa("IDBanca")), SafeText(cassa("NomeBanca")), dataMov.Year, intIDDocumento, SafeText(cassa("AccreditoIn")),
                                                  intIDPrimaNotaC, intTipoDocumento, intIDAnagrafica, strNominativo, intIDConto, decImporto,
                                                  Trim(cmbTipoPagamento.Text), txtNote.Text, intIDCodIva, decIva, decImponibile, intIDPagamento)
        End If
        ' Refreshes the calling list before closing, so the change is visible there at once.
        AggiornaChiamante()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If intIDPrimaNotaC = 0 Then Exit Sub
        If MessageBox.Show("Eliminare il movimento?", "Prima nota contabile", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ' Deletes by movement ID only; the three other arguments are passed as Nothing.
        SQL_DeleteInTabPrimaNotaCont(intIDPrimaNotaC, Nothing, Nothing, Nothing)
        AggiornaChiamante()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub AggiornaChiamante()
        ' Only a PrimaNotaContabile caller is refreshed; any other calling form is left as it is.
        If TypeOf FormChiamante Is PrimaNotaContabile Then DirectCast(FormChiamante, PrimaNotaContabile).Filtra()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Highlights the field being edited; Campo_LostFocus restores the normal colour.
    ''' </summary>
    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtOperazione.GotFocus, txtImporto.GotFocus, txtImponibile.GotFocus, txtIva.GotFocus, txtNote.GotFocus
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtOperazione.LostFocus, txtImporto.LostFocus, txtImponibile.LostFocus, txtIva.LostFocus, txtNote.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class
