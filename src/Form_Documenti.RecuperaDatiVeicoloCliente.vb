Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    Public _SalvaDocConPrzIvati As Boolean

    ''' <summary>
    ''' Looks the vehicle up by plate or chassis number, then loads its customer and default
    ''' payments and fills the vehicle fields. If no vehicle is found, it clears the vehicle fields
    ''' and leaves the customer fields untouched.
    ''' </summary>
    Public Sub recuperaDatiVeicolo_e_Cliente(strTarga As String, strTelaio As String)
        Dim strSql As String
        Dim strCriteri As String
        ' The plate takes precedence: a non-empty plate means the chassis argument is ignored, so
        ' a call with both values searches by plate only.
        If Len2(strTarga) <> 0 Then
            ' Single quotes are doubled so that a value such as O'B stays inside the SQL string
            ' literal.
            strCriteri = "Targa = '" & Replace(strTarga, "'", "''") & "'"
        Else
            strCriteri = "Telaio = '" & Replace(strTelaio, "'", "''") & "'"
        End If

        strSql = "SELECT IDVeicoloCliente, IDCliente, Marca, ModelloAutomezzo, Targa, Telaio, KmPercorsi  FROM TabVeicoli_SchedaCliente WHERE " & strCriteri

        Dim strMarca, strModAuto, strKM As String
        Dim intIDCliente As Integer

        Dim ds As New DataSet
        ds = cl._DataSet(strSql, "TabVeicoli_SchedaCliente")
        ' Each iteration overwrites the same locals, so when several vehicles match, the last row
        ' returned is the one shown. A NULL IDCliente becomes 0.
        For i = 0 To ds.Tables(0).Rows.Count - 1
            If ds.Tables(0).Rows(i).Item("IDCliente") Is DBNull.Value Then
                intIDCliente = 0
            Else
                intIDCliente = ds.Tables(0).Rows(i).Item("IDCliente")
            End If
            strMarca = Trim(ds.Tables(0).Rows(i).Item("Marca").ToString)
            strModAuto = Trim(ds.Tables(0).Rows(i).Item("ModelloAutomezzo").ToString)
            ' The parameters are overwritten with the stored values, so the boxes later show the
            ' archived plate and chassis rather than what was typed.
            strTarga = Trim(ds.Tables(0).Rows(i).Item("Targa").ToString)
            strTelaio = Trim(ds.Tables(0).Rows(i).Item("Telaio").ToString)
            strKM = Trim(ds.Tables(0).Rows(i).Item("KmPercorsi").ToString)
        Next

        ' When nothing matches, the warning names the key that was searched. Only the searched key
        ' is put back in its own box, so the user can correct it.
        If ds.Tables(0).Rows.Count.ToString = 0 Then
            If Len2(strTarga) <> 0 Then
                MessageBoxAutoClose.Show("Targa non presente in archivio.", "attenzione")
            Else
                MessageBoxAutoClose.Show("Telaio non presente in archivio.", "attenzione")
            End If

            cmbMarca.Text = Nothing
            txtModelloAuto.Text = ""

            If Len2(strTarga) <> 0 Then
                txtTarga.Text = strTarga
                txtTelaio.Text = ""
            Else
                txtTarga.Text = ""
                txtTelaio.Text = strTelaio
            End If

            txtKMPercorsi.Text = ""
            Exit Sub
        End If

        Dim strDescrNom As String
        ' With a NULL IDCliente this looks up registry ID 0.
        strDescrNom = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
        txtNomInModifica.Text = strDescrNom
        txtIDAnagrafica.Text = intIDCliente
        ' The customer is loaded and its default payments are inserted before the vehicle fields
        ' are written from the saved locals.
        FiltraDatiCliente(intIDCliente)
        InserisciPagamentiPredefinitiAutom()

        cmbMarca.Text = strMarca
        txtModelloAuto.Text = strModAuto
        txtTarga.Text = strTarga
        txtTelaio.Text = strTelaio
        txtKMPercorsi.Text = strKM

        ' Focus moves to the article code box once the vehicle and customer are in place.
        txtCodArticolo.Focus()
    End Sub


    ''' <summary>
    ''' Enter in the plate box starts a lookup by plate only.
    ''' </summary>
    Private Sub txtTarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTarga.KeyDown
        Dim strTarga As String
        If e.KeyCode = Keys.Enter Then
            strTarga = txtTarga.Text
            recuperaDatiVeicolo_e_Cliente(strTarga, "")
        End If
    End Sub

    ''' <summary>
    ''' An empty plate is passed, so the lookup takes the chassis branch.
    ''' </summary>
    Private Sub txtTelaio_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtTelaio.KeyDown
        If e.KeyCode = Keys.Enter Then
            recuperaDatiVeicolo_e_Cliente("", txtTelaio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds the document number from the year of the document date, the secondary numbering and
    ''' the document type. It only runs when Registra is true. Setting e.Cancel keeps focus on
    ''' cmbNr2 whenever no number could be produced.
    ''' </summary>
    Private Sub cmbNr2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbNr2.Validating
        Try
            If Not Registra Then Exit Sub

            ' An unreadable date gives no value. No number is generated and the user stays in this
            ' field.
            Dim dataDocumento As Date? = ToNullableDate(DataDoc.Text)
            If Not dataDocumento.HasValue Then
                MessageBox.Show(
                    "La data del documento non è valida." & Environment.NewLine &
                    "Inserire una data corretta prima di generare il numero documento.",
                    "Evralix",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                )
                e.Cancel = True
                Exit Sub
            End If

            ' The year drives both the numbering query and the suffix: a date in year Y gives the
            ' suffix "/Y".
            intAnnoDocumento = dataDocumento.Value.Year
            Dim numSecondario As String = SafeText(cmbNr2.Text).Trim()

            ' SQL_NuovoNumeroDoc receives the year, the trimmed secondary series and
            ' intTipoDocumento. Different series or types can therefore produce independent
            ' sequences within the same year.
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, numSecondario, intTipoDocumento)
            txtNumerazAnno.Text = "/" & intAnnoDocumento.ToString()

        Catch ex As Exception
            MessageBox.Show(
                "Si è verificato un errore durante la generazione del numero documento." & Environment.NewLine &
                Environment.NewLine &
                "Data documento: " & SafeText(DataDoc.Text) & Environment.NewLine &
                "Numerazione secondaria: " & SafeText(cmbNr2.Text) & Environment.NewLine &
                "Dettaglio tecnico: " & ex.Message,
                "Evralix",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
            ' On any failure txtNumDoc keeps its previous value, and cancelling keeps the user
            ' here until a number is generated.
            e.Cancel = True
        End Try
    End Sub

    ''' <summary>
    ''' Copies every value of the current detail row into the ModificaInRiga dialog, shown modally,
    ''' then recalculates that row and selects it again.
    ''' </summary>
    Private Sub MnuModRiga_Click(sender As Object, e As EventArgs) Handles MnuModRiga.Click
        Dim numRiga As Integer = dgDettagli.CurrentCell.RowIndex
        ' The article ID is read by column index nCol_IDarticolo; all other columns are read by
        ' name.
        Dim idArticolo As Integer = dgDettagli.Item(nCol_IDarticolo, numRiga).Value
        Dim idIVA As Integer = dgDettagli.Item("IDCodIva", numRiga).Value
        Dim CodArticolo As String = dgDettagli.Item("CodArticolo", numRiga).Value
        Dim Descr As String = dgDettagli.Item("Descrizione", numRiga).Value
        Dim UnitàM As String = dgDettagli.Item("UnitàM", numRiga).Value
        Dim intIDMagazzino As Integer = dgDettagli.Item("colIDMagazzino", numRiga).Value
        Dim Qta As Decimal = dgDettagli.Item("Quantità", numRiga).Value
        Dim PrzUnit As Decimal = dgDettagli.Item("PrzUnit4dec", numRiga).Value
        Dim PrzIvato As Decimal = dgDettagli.Item("PrzIvaIncl", numRiga).Value
        Dim Sc1 As Decimal = dgDettagli.Item("Sconto1", numRiga).Value
        Dim Sc2 As Decimal = dgDettagli.Item("Sconto2", numRiga).Value
        Dim Sc3 As Decimal = dgDettagli.Item("Sconto3", numRiga).Value
        Dim Listino As Integer = dgDettagli.Item("Listino", numRiga).Value
        Dim TipoConto As Integer = dgDettagli.Item("IDTipoConto", numRiga).Value
        Dim Cat As String = dgDettagli.Item("categoria", numRiga).Value

        ' The dialog receives this form as owner, the row index and the document type before
        ' VisArticolo fills its fields.
        Dim fModRiga As New ModificaInRiga
        Dim intIDTipoDoc As Integer = intTipoDocumento
        fModRiga.Owner = Me
        fModRiga.numRigaDoc = numRiga
        fModRiga.intIDTipoDocAttivo = intIDTipoDoc
        fModRiga.VisArticolo(Descr, CodArticolo, UnitàM, intIDMagazzino, Qta, idIVA, PrzUnit, PrzIvato, Sc1, Sc2, Sc3, TipoConto, Cat)
        fModRiga.ShowDialog()

        ' This runs after the dialog closes no matter how it was closed; the row index taken
        ' before opening it is reused.
        CalcoliInDettagli(numRiga)
        SelezionaRigaInserita(numRiga)
    End Sub
    ''' <summary>
    ''' Decides whether saving may proceed when VAT-inclusive prices are in use. The result is True
    ''' unless three things hold: the type is 2 or 12, opzInsPrzIvato is checked, and the "don't
    ''' show again" flag is off. Only then is msgConferma shown and the result taken from
    ''' _SalvaDocConPrzIvati. Example: type 12, option checked, flag off, _SalvaDocConPrzIvati False
    ''' after the dialog gives False.
    ''' </summary>
    Public Function SalvaDocConPrezziIvati() As Boolean
        Dim blValore As Boolean
        If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
            If opzInsPrzIvato.Checked Then
                If _VisStatoCheckBox("chkNonVisMsgDocPrzIvati", Me.Name) = False Then
                    Dim frm As New msgConferma
                    frm.Owner = Me
                    frm.ShowDialog()

                    If _SalvaDocConPrzIvati Then
                        blValore = True
                    Else
                        blValore = False
                    End If
                Else
                    If _VisStatoCheckBox("chkNonVisMsgDocPrzIvati", Me.Name) = True Then
                        blValore = True
                    End If
                End If
            Else
                blValore = True
            End If
        Else
            blValore = True
        End If
        Return blValore
    End Function

    ''' <summary>
    ''' Writes the destination data shown on the document back to the current customer's ANAGRAFICA
    ''' row after a Yes/No confirmation.
    ''' </summary>
    Private Sub btnAggiornaDatiAnagrafici_Click(sender As Object, e As EventArgs)
        Dim sRisp As DialogResult
        sRisp = MessageBox.Show("Aggiornare i dati nella tabella Anagrafica del nominativo corrente?", "Messaggio di conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If sRisp = DialogResult.No Then
            Exit Sub
        End If

        ' An empty PEC is accepted and saved as empty; only a non-empty PEC must pass ValidaEmail.
        If Len(Trim(txtPEC.Text)) <> 0 And ValidaEmail(Trim(txtPEC.Text)) = False Then
            MessageBoxAutoClose.Show("Indirizzo PEC non corretto!", "errore")
            txtPEC.Focus()
            Exit Sub
        End If

        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        Dim intIDCliente As Integer
        ' An empty customer ID becomes 0, so the update targets registry ID 0.
        If Len2(txtIDAnagrafica.Text) = 0 Then
            intIDCliente = 0
        Else
            intIDCliente = txtIDAnagrafica.Text
        End If

        Dim strSQL As String
        ' Field values travel as parameters. CodUfficioPA is taken from txtCodiceDestinatario, and
        ' Nazione from the cmbNazione_D text box.
        strSQL = "UPDATE ANAGRAFICA SET [Piva] = @Piva" &
            " ,[CodiceFiscale] = @CodiceFiscale" &
            " ,[Indirizzo] = @Indirizzo" &
            " ,[PEC] = @PEC" &
            " ,[Città] = @Città" &
            " ,[Provincia] = @Provincia" &
            " ,[Cap] = @Cap" &
            " ,[Nazione] = @Nazione" &
            " ,[CodUfficioPA] = @CodUfficioPA " &
            " WHERE IDAnagrafica = '" & intIDCliente & "'"

        Using cnTrans = New SqlClient.SqlConnection(strConnServer)
            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, cnTrans)
            cmd.Parameters.AddWithValue("@Piva", Trim(txtPIVA_D.Text))
            cmd.Parameters.AddWithValue("@CodiceFiscale", Trim(txtCF_D.Text))
            cmd.Parameters.AddWithValue("@Indirizzo", Trim(txtIndirizzo_D.Text))
            cmd.Parameters.AddWithValue("@PEC", Trim(txtPEC.Text))
            cmd.Parameters.AddWithValue("@Città", Trim(txtCittà_D.Text))
            cmd.Parameters.AddWithValue("@Provincia", Trim(txtProvincia_D.Text))
            cmd.Parameters.AddWithValue("@Cap", Trim(txtCap_D.Text))
            cmd.Parameters.AddWithValue("@Nazione", Trim(cmbNazione_D.Text))
            cmd.Parameters.AddWithValue("@CodUfficioPA", Trim(txtCodiceDestinatario.Text))

            Try
                cnTrans.Open()
                ' The affected row count only goes to the console. The success message appears
                ' even when no row matched the ID.
                Dim nRows = cmd.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", nRows)
                cnTrans.Close()

                MessageBoxAutoClose.Show("Dati Anagrafici modificati in anagrafica.", "info")
            Catch ex As Exception
                ' Any error opening the connection or executing the update shows the exception
                ' text. The Using block disposes the connection either way.
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' The field is highlighted yellow while it has focus and turned back to white when it loses
    ''' focus.
    ''' </summary>
    Private Sub cmbEsigibilitàIVA_GotFocus(sender As Object, e As EventArgs) Handles cmbEsigibilitàIVA.GotFocus
        YellowColor(cmbEsigibilitàIVA)
    End Sub

    Private Sub cmbEsigibilitàIVA_LostFocus(sender As Object, e As EventArgs) Handles cmbEsigibilitàIVA.LostFocus
        WhiteColor(cmbEsigibilitàIVA)
    End Sub

    ''' <summary>
    ''' Picks the document reason from DlgCausaliDoc. intElementoSel is reset to 0 before the
    ''' dialog, so a dialog closed without a choice leaves 0 and the previous text is restored.
    ''' </summary>
    Private Sub btnCausaliDoc_Click(sender As Object, e As EventArgs) Handles btnCausaliDoc.Click
        Try
            intElementoSel = 0
            Dim strCauDoc As String = Trim(txtCausaleDocumento.Text)

            Dim frm As New DlgCausaliDoc
            frm.Owner = Me
            frm._TipoCodifica = "CAUSALEDOC"
            frm.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                txtCausaleDocumento.Text = strCauDoc
                Exit Sub
            End If

            ' The selected coding ID is turned into its description, which is what the reason box
            ' holds.
            txtCausaleDocumento.Text = cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE IDCodifica = '" & intElementoSel & "'")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtCausaleDocumento_GotFocus(sender As Object, e As EventArgs) Handles txtCausaleDocumento.GotFocus
        YellowColor(txtCausaleDocumento)
    End Sub

    Private Sub txtCausaleDocumento_LostFocus(sender As Object, e As EventArgs) Handles txtCausaleDocumento.LostFocus
        WhiteColor(txtCausaleDocumento)
    End Sub

    ''' <summary>
    ''' Opens the VAT code list for viewing only. The OK button is hidden, and nothing is read back
    ''' into this form.
    ''' </summary>
    Private Sub btnAssociaNatura_Click(sender As Object, e As EventArgs) Handles btnAssociaNatura.Click
        Dim frm As New DlgCodiciIva
        frm.Owner = Me
        frm.Text = My.Application.Info.Title & " - Codici IVA"
        frm.btnOK.Visible = False

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The link empties the document reason, so the e-invoice carries no reason text.
    ''' </summary>
    Private Sub lnkCausaleDoc_Click(sender As Object, e As EventArgs) Handles lnkCausaleDoc.Click
        txtCausaleDocumento.Clear()
    End Sub

    ''' <summary>
    ''' Associates an e-invoice payment type (coding kind MP) with the payment mode selected in
    ''' cmbPagamento. The current type and code are saved first, so they are restored when the
    ''' dialog returns no selection.
    ''' </summary>
    Private Sub lnkAssociaTipoPagamento_Click(sender As Object, e As EventArgs) Handles lnkAssociaTipoPagamento.Click
        Try
            intElementoSel = 0
            Dim strCauDoc As String = Trim(cmbTipoPagamento.Text)
            Dim strCodifica As String = Trim(lblDescrModPag.Text)

            ' The selected ID keys the updates on TabModalitaPagamento and TabPagamenti. The
            ' display text is used to match prima nota rows.
            Dim intIDModPagamento As Integer = cmbPagamento.SelectedValue
            Dim strModPagamento As String = cmbPagamento.Text

            Dim frm As New DlgRegimiFiscali
            frm.Owner = Me
            frm.lblModalitàPagamento.Visible = True
            frm.lblModalitàPagamento.Text = "Associa alla modalità di pagamento:" & vbNewLine & strModPagamento
            ' The dialog's list is restricted to payment-type codings before it is shown.
            frm.clFatt.DSTabCodificaFattPA("WHERE TipoCodifica = 'MP'")
            frm.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                cmbTipoPagamento.Text = strCauDoc
                lblDescrModPag.Text = strCodifica
                Exit Sub
            End If

            Dim strMP, strCodica As String
            clFatt.DSTabCodificaFattPA("WHERE IDCodifica='" & intElementoSel & "'")
            Dim ds As New DataSet
            ds = clFatt.DS_TabCodificaFattPA
            ' If the query returns several rows, the last one supplies the description and code.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                strMP = Trim(ds.Tables(0).Rows(i).Item("Descrizione").ToString)
                strCodica = Trim(ds.Tables(0).Rows(i).Item("Codifica").ToString)
            Next

            Dim sRisp As DialogResult
            sRisp = MessageBox.Show("Confermi l'associazione " & strMP & vbNewLine & "con la modalità di pagamento: " & Trim(cmbPagamento.Text) & " corrente?", "Conferma operazione", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If sRisp = DialogResult.Yes Then
                cmbTipoPagamento.Text = strMP
                lblDescrModPag.Text = strCodica

                ' The payment mode and its payment rows are updated by ID, storing the coding
                ' description, not the code.
                cl._sql_comando("UPDATE TabModalitaPagamento SET TipoPagamento ='" & Replace(strMP, "'", "''") & "' WHERE IDModPagamento = '" & intIDModPagamento & "'")
                ' Every registry row with a NULL bitClientePA is set to False as part of the same
                ' confirmation.
                cl._sql_comando("UPDATE ANAGRAFICA SET bitClientePA = 'False'  WHERE bitClientePA IS NULL")

                cl._sql_comando("UPDATE TabPagamenti SET TipoPagamento ='" & Replace(strMP, "'", "''") & "' WHERE IDModPagamento = '" & intIDModPagamento & "'")
                ' Prima nota rows are matched by payment description text. Rows recorded under a
                ' different description keep their old payment type.
                cl._command_for_SqlCommand("UPDATE TabPrimaNotaContabile  SET TipoPagamento ='" & Replace(strMP, "'", "''") & "' WHERE DescrizionePagamento = '" & Replace(strModPagamento, "'", "''") & "'")

                ' The link is hidden because the mode now has a coding.
                lnkAssociaTipoPagamento.Visible = False

                ' Every installment row in the grid gets the new type; the direction of the loop
                ' does not change the result.
                For i As Integer = dgRatePagamenti.Rows.Count - 1 To 0 Step -1
                    dgRatePagamenti.Item("dgTipoPagamento", i).Value = strMP
                Next

            Else
                ' Declining leaves the database and the fields unchanged.
                MessageBox.Show("Si è scelto di non associare il tipo di pagamento alla modalità corrente!" & vbNewLine & "in questo caso non sarà possibile generare il file xml correttamente", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the cash fund type from the codings of kind TC. Unlike the document reason, the box
    ''' stores the coding code, not its description.
    ''' </summary>
    Private Sub btnTipoCassa_Click(sender As Object, e As EventArgs) Handles btnTipoCassa.Click
        Try
            intElementoSel = 0
            Dim strCauDoc As String = Trim(txtTipoCassa.Text)

            Dim frm As New DlgRegimiFiscali
            frm.Owner = Me
            frm.clFatt.DSTabCodificaFattPA("WHERE TipoCodifica = 'TC'")
            frm.ShowDialog()

            If intElementoSel = 0 Or intElementoSel = Nothing Then
                txtTipoCassa.Text = strCauDoc
                Exit Sub
            End If
            clFatt.DSTabCodificaFattPA("WHERE IDCodifica='" & intElementoSel & "'")
            Dim ds As New DataSet
            ds = clFatt.DS_TabCodificaFattPA
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' When several rows match the selected ID, the last one's Codifica wins.
                txtTipoCassa.Text = ds.Tables(0).Rows(i).Item("Codifica")
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After InfoCodici closes, a non-zero intElementoSel is used directly as the list index of
    ''' cmbCodiceRit; zero keeps the current text.
    ''' </summary>
    Private Sub lblInfoCodici_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblInfoCodici.LinkClicked
        intElementoSel = 0
        Dim fr As New InfoCodici
        fr.Owner = Me
        fr.ShowDialog()
        Dim strCodRit As String = Trim(cmbCodiceRit.Text)

        If intElementoSel = 0 Or intElementoSel = Nothing Then
            cmbCodiceRit.Text = strCodRit
            Exit Sub
        Else
            cmbCodiceRit.SelectedIndex = intElementoSel
        End If
    End Sub

    Private Sub btnConfigParametri_Click(sender As Object, e As EventArgs) Handles btnConfigParametri.Click
        Dim fr As New ImpostazioniFatturaPA
        fr.Owner = Me
        ' The settings dialog receives the document ID as it appears in txtIDDoc.
        fr.intIDDOc = txtIDDoc.Text
        fr.ShowDialog()
    End Sub
    ''' <summary>
    ''' Resets the e-invoice tab to its defaults: the reason from the row marked predefinito, format
    ''' FPR12, currency EUR, no reference document and no payment type. VAT chargeability is list
    ''' index 3 when opzIvaSospesa is checked, otherwise index 1. The document type code is set
    ''' last.
    ''' </summary>
    Public Sub InizializzaSchedaFatturazioneElettronica()
        ' Both coding boxes are cleared first, so any type/kind combination not matched below
        ' leaves them empty.
        txtCodificaTipoDoc_FattPA.Text = ""
        txtDescrizioneDoc_FattPA.Text = ""
        txtCausaleDocumento.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE predefinito = 'True'"))
        cmbFormatoTrasmissione.Text = "FPR12"
        cmbDocRiferimento.Text = ""
        cmbCodiceValuta.Text = "EUR"
        If opzIvaSospesa.Checked Then
            cmbEsigibilitàIVA.SelectedIndex = 3 'esigibilità differita
        Else
            cmbEsigibilitàIVA.SelectedIndex = 1 'esigibilità immediata
        End If
        cmbTipoPagamento.Text = Nothing
        ' Type 2 maps FIMM and FACC to TD01 and FNDA to TD05; type 12 maps to TD04. Example: type
        ' 2 with any other strTipoFatt leaves the code empty.
        If intTipoDocumento = 2 Then
            If strTipoFatt = "FIMM" Or strTipoFatt = "FACC" Then
                GetCodificaFattPA("TD01")
            ElseIf strTipoFatt = "FNDA" Then
                GetCodificaFattPA("TD05") 'tipo documento: nota di debito (con riferimento a fatt. acc.)
            End If
        ElseIf intTipoDocumento = 12 Then
            GetCodificaFattPA("TD04")
        End If
    End Sub

    ''' <summary>
    ''' Shows the e-invoice payment type and code for the given payment mode. The association link
    ''' is shown whenever no code results. It only acts on types 2 and 12, and for type 2 only on
    ''' FIMM, FACC and FNDA; otherwise the fields are left as they were.
    ''' </summary>
    Public Sub aggiornaCodificaPagamentiInFattElettronica(intIDModPagamento As Integer)
        If intTipoDocumento <> 2 And intTipoDocumento <> 12 Then Exit Sub
        If intTipoDocumento = 2 Then
            If strTipoFatt <> "FIMM" And strTipoFatt <> "FACC" And strTipoFatt <> "FNDA" Then Exit Sub
        End If

        cmbTipoPagamento.Text = Nothing
        Dim strMP As String
        Dim strCodicaTipoPag As String
        If intIDModPagamento <> 0 Then
            ' The mode's stored payment type name is looked up first, and the MP code is then
            ' found by matching that description text.
            strMP = cl.sqlScalar_str("SELECT TipoPagamento FROM TabModalitaPagamento WHERE IDModPagamento =  '" & intIDModPagamento & "'")

            strCodicaTipoPag = cl.sqlScalar_str("SELECT Codifica FROM TabCodificaFattPA WHERE TipoCodifica = 'MP' AND Descrizione = '" & Replace(strMP, "'", "''") & "'")

            cmbTipoPagamento.Text = strMP
            lblDescrModPag.Text = strCodicaTipoPag
        Else
            ' With mode ID 0 the code local is never assigned. Len returns 0 for it, so "---" is
            ' shown together with the association link.
            cmbTipoPagamento.Text = Nothing
            lblDescrModPag.Text = "---"
        End If

        ' An empty code, including one where no MP row has that description, makes the link
        ' visible so the user can associate a type.
        If Len(strCodicaTipoPag) = 0 Then
            lnkAssociaTipoPagamento.Visible = True
        Else
            lnkAssociaTipoPagamento.Visible = False
        End If
    End Sub
End Class
