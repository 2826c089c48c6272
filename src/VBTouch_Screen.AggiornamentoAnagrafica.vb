Imports System.Data.SqlClient

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles all fifteen category buttons. It repaints every button in FlowLayoutPanelCateg in
    ''' the default colours, marks the clicked one, records its Tag as the selected category and
    ''' rebuilds the article buttons for it. In configuration mode it then opens frmInsCateg so a
    ''' category can be tied to that button.
    ''' </summary>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCfg15.Click, btnCfg14.Click, btnCfg13.Click, btnCfg12.Click, btnCfg11.Click, btnCfg10.Click, btnCfg09.Click, btnCfg08.Click, btnCfg07.Click, btnCfg06.Click, btnCfg05.Click, btnCfg04.Click, btnCfg03.Click, btnCfg02.Click, btnCfg01.Click
        Dim clickedButton As Button = CType(sender, Button)
        Dim btn1 As Control
        ' Controls are compared by exact type, so only plain Button instances are repainted. Other
        ' controls in the panel are left as they are.
        For Each btn1 In FlowLayoutPanelCateg.Controls
            ' se è un Pulsante
            If btn1.[GetType]() Is GetType(Button) Then
                Dim btnCorrente As Button = CType(btn1, Button)
                ' nello sfondo dell'oggetto impostare un colore definito
                btnCorrente.ForeColor = Color.DarkBlue
                btnCorrente.BackColor = Color.WhiteSmoke
                ' The "ASSOCIA CATEGORIA" caption is what InizializzaTastiCategorie shows on
                ' unassigned buttons in configuration mode. Its Firebrick colour is put back here
                ' so the reset above does not hide which buttons still need a category.
                If btnCorrente.Text = "ASSOCIA CATEGORIA" Then
                    btnCorrente.ForeColor = Color.Firebrick
                End If
            End If
        Next
        ' A DarkRed back colour is the marker for the selected button. InizializzaTastiCategorie
        ' checks for it to keep that button's text WhiteSmoke when it relabels the panel.
        clickedButton.ForeColor = Color.WhiteSmoke
        clickedButton.BackColor = Color.DarkRed
        ' Tag holds the button number used as IDPulsante in ARTICOLI_POS_VB. A Tag that is not
        ' numeric makes the conversion throw before any filtering happens.
        Dim intPulsante As Integer = Convert.ToInt32(clickedButton.Tag)
        ' qui richiama l'apertura della tabella
        intIDCategoriaSelez = intPulsante
        ' The article buttons are rebuilt before the association dialog opens, using the mode that
        ' is active at the moment of the click.
        Call FiltraArticoliInPulsanti(intPulsante, chkConfigPulsanti.Checked)
        If chkConfigPulsanti.Checked = True Then
            ' qui se il check di configurazione è attivo è possibile associare una  categoria
            Dim DlgPulsanteCateg As New frmInsCateg With {.Owner = Me, .intIDPulsante = intPulsante}
            DlgPulsanteCateg.ShowDialog()
        End If
        ' Focus goes back to txtBarcode after each action, so the next typed or scanned code lands
        ' there; most handlers in this form end the same way.
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Toggling configuration mode relabels the category buttons first and then rebuilds the
    ''' article buttons, both with the new checkbox state and the last selected category.
    ''' </summary>
    Private Sub chkConfigPulsanti_Click(sender As Object, e As EventArgs) Handles chkConfigPulsanti.Click
        txtBarcode.Focus()
        Call InizializzaTastiCategorie(chkConfigPulsanti.Checked)
        Call FiltraArticoliInPulsanti(intIDCategoriaSelez, chkConfigPulsanti.Checked)
    End Sub
    ''' <summary>
    ''' Relabels every category button from ARTICOLI_POS_VB by its Tag. The parameter has the same
    ''' name as the checkbox but is only the passed flag. For example, Tag 3 with no row flagged
    ''' bitCategPos shows "ASSOCIA CATEGORIA" in italic Firebrick in configuration mode and
    ''' "---------" otherwise. Tag 3 tied to a category shows the category name, with a settings
    ''' icon only in configuration mode.
    ''' </summary>
    Public Sub InizializzaTastiCategorie(ByVal chkConfigPulsanti As Boolean)
        Dim Etichetta As String
        Dim strCategoria As String
        Dim intIDPulsante As Integer
        Dim varCatetePos As String
        Dim btn1 As Control
        For Each btn1 In FlowLayoutPanelCateg.Controls
            ' se è un Pulsante
            If btn1.[GetType]() Is GetType(Button) Then
                Dim btnCorrente As Button = CType(btn1, Button)
                intIDPulsante = Convert.ToInt32(btn1.Tag)
                varCatetePos = "SELECT categoria FROM ARTICOLI_POS_VB WHERE bitCategPos = 'True' AND IDPulsante ='" & intIDPulsante & "'"
                ' The trimmed scalar result is the category name. When Len2 reports zero length,
                ' the button counts as having no category.
                strCategoria = Trim$(cl.sqlScalar_str(varCatetePos))
                If VerificaLunghezzaNulla.Len2(strCategoria) = 0 Then
                    ' se non è stata associata nessuna categoria
                    If chkConfigPulsanti = True Then
                        ' configurazione pulsanti attiva
                        Etichetta = "ASSOCIA CATEGORIA"
                        btnCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic)
                        btnCorrente.ForeColor = Color.Firebrick
                        btnCorrente.Text = Etichetta
                    Else
                        Etichetta = "---------"
                        btnCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular)
                        btnCorrente.ForeColor = Color.DarkBlue
                        btnCorrente.Text = Etichetta
                    End If
                Else
            ' qui è stata associata una categria
                    If chkConfigPulsanti = True Then
                        ' configurazione pulsanti attiva
                        btnCorrente.BackgroundImageLayout = ImageLayout.Stretch
                        btnCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular)
                        btnCorrente.ForeColor = Color.SlateGray
                        ' The icon and TextBeforeImage layout mark buttons that already have a
                        ' category while configuration is active.
                        btnCorrente.Image = My.Resources.w10_white_settings_22px
                        btnCorrente.TextImageRelation = TextImageRelation.TextBeforeImage
                        btnCorrente.Text = strCategoria
                    Else
                        btnCorrente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular)
                        btnCorrente.ForeColor = Color.DarkBlue
                        btnCorrente.Text = strCategoria
                        ' The image is cleared when leaving configuration mode; otherwise the
                        ' settings icon from that mode would stay on the button.
                        btnCorrente.Image = Nothing
                    End If
                End If
                ' The fore colour set above would make the selected button's text unreadable on
                ' DarkRed, so it is restored here.
                If btnCorrente.BackColor = Color.DarkRed Then
                    btnCorrente.ForeColor = Color.WhiteSmoke
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens the subtotal and payment dialog for the receipt. It is refused when dgDettagli has no
    ''' rows. The total, customer id, chosen payment, VAT number and fiscal code are copied into
    ''' frmSubtotaleVB before it is shown modally. Default payments are reread after it closes.
    ''' </summary>
    Private Sub btnSubtotaleScontrino_Click(sender As Object, e As EventArgs) Handles btnSubtotaleScontrino.Click
        If dgDettagli.RowCount = 0 Then
            Call MessageBoxAutoClose.Show("Non sono presenti articoli! ", "Attenzione")
            txtBarcode.Focus()
            Exit Sub
        End If
        If VerificaLunghezzaNulla.Len2(txtIDCliente.Text) = 0 Then
            ' An empty customer box means no customer and is passed as id 0.
            intIDCliente = 0
        Else
            ' Relies on implicit string-to-Integer conversion, so the box must hold a whole number
            ' or an exception is raised.
            intIDCliente = txtIDCliente.Text
        End If
        Dim Frm As New frmSubtotaleVB
        ' lblTotIvato must hold a decimal the current culture can parse, or the dialog never
        ' opens.
        Frm.valTotale = Convert.ToDecimal(lblTotIvato.Text)
        Frm._IDAnagrafica = intIDCliente
        Frm.intIDPagamentoSelez = Convert.ToInt32(cmbPagamento.SelectedValue)
        Frm.lblPagamentoSelezionato.Text = cmbPagamento.Text
        Frm._piva = Trim$(txtPIVA_D.Text)
        Frm._cfiscale = Trim$(txtCF_D.Text)
        Frm.Owner = Me
        ' Cash and change are passed only when their boxes are not empty; otherwise the dialog
        ' keeps its own starting values.
        If VerificaLunghezzaNulla.Len2(txtContante.Text) <> 0 Then
            Frm.valContante = Convert.ToDecimal(txtContante.Text)
        End If
        If VerificaLunghezzaNulla.Len2(txtResto.Text) <> 0 Then
            Frm.valResto = Convert.ToDecimal(txtResto.Text)
        End If
        Frm.ShowDialog()
        LetturaPagamPredefiniti()
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' The navigation buttons switch TabConfigurazione pages by index: 0 is the button page, 1
    ''' customer data, 2 document payments and 3 notes.
    ''' </summary>
    Private Sub btnDatiCliente_Click(sender As Object, e As EventArgs) Handles btnDatiCliente.Click
        TabConfigurazione.SelectedIndex = 1
        txtBarcode.Focus()
    End Sub
    Private Sub btnPagamentiDoc_Click(sender As Object, e As EventArgs) Handles btnPagamentiDoc.Click
        TabConfigurazione.SelectedIndex = 2
        txtBarcode.Focus()
    End Sub
    Private Sub btnSchedaNote_Click(sender As Object, e As EventArgs) Handles btnSchedaNote.Click
        TabConfigurazione.SelectedIndex = 3
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Both back buttons share this handler and return to page 0.
    ''' </summary>
    Private Sub btnTornaSchedaPulsanti_Click(sender As Object, e As EventArgs) Handles btnTornaSchedaPulsanti2.Click, btnTornaSchedaPulsanti3.Click
        TabConfigurazione.SelectedIndex = 0
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Writes the customer fields shown on screen back into the ANAGRAFICA row of the current
    ''' customer after a Yes/No confirmation. The DialogResult is stored in a MsgBoxResult and
    ''' tested against vbNo; both enumerations give No the same value.
    ''' </summary>
    Private Sub btnAggiornaDatiAnagrafici_Click(sender As Object, e As EventArgs)
        Dim intRisp As MsgBoxResult
        Dim strSQL As String
        intRisp = MessageBox.Show("Aggiornare i dati nella tabella Anagrafica del nominativo corrente?", "Messaggio di conferma", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If intRisp = vbNo Then Exit Sub
        ' The PEC may be left empty; only a non-empty address has to pass ValidaEmail.
        If Len(Trim(txtPEC.Text)) <> 0 And ValidaEmail(Trim(txtPEC.Text)) = False Then
            Call MessageBoxAutoClose.Show("Indirizzo PEC non corretto!", "errore")
            txtPEC.Focus()
            Exit Sub
        End If
        Dim intIDFattura As Integer = Convert.ToInt32(txtIDFattura.Text)
        Dim intIDAnagrafica As Integer
        If VerificaLunghezzaNulla.Len2(txtIDCliente.Text) = 0 Then
            intIDAnagrafica = 0
        Else
            intIDAnagrafica = txtIDCliente.Text
        End If
        ' The values go in as parameters, trimmed from the screen, while the customer id is placed
        ' in the WHERE literal. The name column is not part of this update.
        strSQL = "UPDATE ANAGRAFICA SET [Piva] = @Piva ,[CodiceFiscale] = @CodiceFiscale ,[Indirizzo] = @Indirizzo ,[PEC] = @PEC ,[Città] = @Città ,[Provincia] = @Provincia ,[Cap] = @Cap ,[Nazione] = @Nazione ,[CodUfficioPA] = @CodUfficioPA  WHERE IDAnagrafica = '" & intIDAnagrafica & "'"
        Using connection As New System.Data.SqlClient.SqlConnection(strConnServer)
            Dim command As New SqlClient.SqlCommand(strSQL, connection)
            command.Parameters.AddWithValue("@Piva", Trim$(txtPIVA_D.Text))
            command.Parameters.AddWithValue("@CodiceFiscale", Trim$(txtCF_D.Text))
            command.Parameters.AddWithValue("@Indirizzo", Trim$(txtIndirizzo_D.Text))
            command.Parameters.AddWithValue("@PEC", Trim$(txtPEC.Text))
            command.Parameters.AddWithValue("@Città", Trim$(txtCittà_D.Text))
            command.Parameters.AddWithValue("@Provincia", Trim$(txtProvincia_D.Text))
            command.Parameters.AddWithValue("@Cap", Trim$(txtCap_D.Text))
            command.Parameters.AddWithValue("@Nazione", Trim$(cmbNazione_D.Text))
            ' txtCodiceDestinatario maps onto the CodUfficioPA column.
            command.Parameters.AddWithValue("@CodUfficioPA", Trim$(txtCodiceDestinatario.Text))
            Try
                connection.Open()
                ' The affected-row count only goes to the console. The confirmation appears
                ' whenever no exception is raised, even if no row matched.
                Dim rowsAffected As Integer = command.ExecuteNonQuery()
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                connection.Close()
                Call MessageBoxAutoClose.Show("Dati Anagrafici modificati in anagrafica", "Attenzione")
            Catch ex As Exception
                ' On an exception only its message is shown; the Using block still disposes the
                ' connection.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Opens the customer record, or the supplier record for document types 14 and 4, for the
    ''' customer on the current document. Afterwards it either reloads the customer into the
    ''' document fields or checks whether the record now differs from the saved document. An empty
    ''' box or "0" stops it before any form opens.
    ''' </summary>
    Private Sub lnkApriSkDestinatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkApriSkDestinatario.LinkClicked
        Dim intIDFornitore As Integer
        Dim strDescrFornitore As String
        If VerificaLunghezzaNulla.Len2(txtIDCliente.Text) = 0 Or txtIDCliente.Text = "0" Then
            Call MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Exit Sub
        End If
        intIDFornitore = txtIDCliente.Text
        If intTipoDocumento = 14 Or intTipoDocumento = 4 Then ' ordine d'aquisto
            Call AperturaForm.ModificaFornitoreInDocumento(Me, intIDFornitore)
        Else
            ' qui se cè la chiave si apre la scheda
            Call AperturaForm.ModificaClienteInDocumento(Me, intIDFornitore)
        End If
        strDescrFornitore = Trim$(txtCliente.Text)
        ' With Registra set, the document fields are reloaded from the record through
        ' FiltraDatiCliente. Otherwise DatiAnagraficaModificati compares the record with the saved
        ' document.
        If Registra = True Then
            ' qui se non cè la chiave è possibile solo leggere i dati dell'anagrafica
            If intIDFornitore = 0 Or intIDFornitore = 0 Then
                If VerificaLunghezzaNulla.Len2(strDescrFornitore) = 0 Then
                    txtCliente.Text = Nothing
                Else
                    txtCliente.Text = strDescrFornitore
                End If
            Else
                Call FiltraDatiCliente(intIDFornitore)
            End If
        Else
            ' When a difference is found, the blinking warning panel and the update button are
            ' shown as alternatives: the warning link copies the record into the document, while
            ' the button writes the screen into the record.
            If DatiAnagraficaModificati(intIDFornitore) = True Then
                ' gestire pannello avviso aggiornamento dati anagrafici
                pan_AggiornaDatiAnagrafici.Visible = True
                Timer1.Start()
                btnAggiornaDatiAnagrafici.Visible = False
            Else
                pan_AggiornaDatiAnagrafici.Visible = False
                Timer1.Stop()
                btnAggiornaDatiAnagrafici.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Alternates the warning link between red and blue on each tick through the shared dj flag.
    ''' The first tick uses the designer interval and later ticks come every 500 ms, so a full
    ''' red-and-blue cycle lasts one second.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Interval = 500
        Timer1.Enabled = True
        Timer1.Start()
        dj = Not dj
        If dj = True Then
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Red
        Else
            lnk_AggiornaDatiAnagrafica.LinkColor = Color.Blue
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the customer's ANAGRAFICA row differs from the TabDocumenti row of the
    ''' current document (id 0 when txtIDFattura is empty). It checks, in order: name, address,
    ''' city, province, postcode, nation, VAT number and fiscal code, then PEC, CodUfficioPA and
    ''' IvaSospesa. The first difference found ends the check.
    ''' </summary>
    Public Function DatiAnagraficaModificati(ByVal intIDAnagrafica As Integer) As Boolean
        Dim intIDDocumento As Integer
        Dim blnValoreIvaSospesa As Boolean
        Dim blnIvaSospesaInDOc As Boolean
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = Convert.ToInt32(txtIDFattura.Text)
        End If
        Dim DS_Anag As New DataSet
        Dim RS_Anag As DataSet
        DS_Anag = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")
        Dim varDescrFornitore As String
        Dim varDescrIndirizzo As String
        Dim varDescrCittà As String
        Dim varDescrProvincia As String
        Dim varDescrCap As String
        Dim varDescrNazione As String
        Dim varPIva As String
        Dim varCFiscale As String
        Dim varCodDestinatarioPA As String
        Dim varPEC As String
        ' If the query returns several rows, the values of the last one are compared. With no
        ' rows, the strings stay Nothing, which VB string comparison treats as equal to "".
        For i As Integer = 0 To DS_Anag.Tables(0).Rows.Count - 1 Step 1
            varDescrFornitore = DS_Anag.Tables(0).Rows(i)("DescrizioneNominativo").ToString
            varDescrIndirizzo = DS_Anag.Tables(0).Rows(i)("Indirizzo").ToString
            varDescrCittà = DS_Anag.Tables(0).Rows(i)("Città").ToString
            varDescrProvincia = DS_Anag.Tables(0).Rows(i)("Provincia").ToString
            varDescrCap = DS_Anag.Tables(0).Rows(i)("Cap").ToString
            varDescrNazione = DS_Anag.Tables(0).Rows(i)("Nazione").ToString
            varPIva = DS_Anag.Tables(0).Rows(i)("Piva").ToString
            varCFiscale = DS_Anag.Tables(0).Rows(i)("CodiceFiscale").ToString
            varCodDestinatarioPA = DS_Anag.Tables(0).Rows(i)("CodUfficioPA").ToString
            varPEC = DS_Anag.Tables(0).Rows(i)("PEC").ToString
            ' IvaSospesa is read only for document types 2 and 12. For any other type it is False
            ' on both sides, so it can never count as a difference there.
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then ' se scontrino o ricevuta
                If DS_Anag.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                    blnValoreIvaSospesa = False
                Else
                    ' A non-null column value is converted implicitly to Boolean.
                    blnValoreIvaSospesa = DS_Anag.Tables(0).Rows(i)("IvaSospesa")
                End If

            Else
                blnValoreIvaSospesa = False
            End If
        Next
        RS_Anag = New DataSet()
        ' Example: with a customer row but no document row, a non-empty name compared with Nothing
        ' already returns True at the first test.
        RS_Anag = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'", "TabDocumenti")

        Dim varDescrFornitore1 As String
        Dim varDescrIndirizzo1 As String
        Dim varDescrCittà1 As String
        Dim varDescrProvincia1 As String
        Dim varDescrCap1 As String
        Dim varDescrNazione1 As String
        Dim varPIva1 As String
        Dim varCFiscale1 As String
        For i As Integer = 0 To RS_Anag.Tables(0).Rows.Count - 1 Step 1
            varDescrFornitore1 = RS_Anag.Tables(0).Rows(i)("RagSociale_Nominativo").ToString
            varDescrIndirizzo1 = RS_Anag.Tables(0).Rows(i)("Indirizzo").ToString
            varDescrCittà1 = RS_Anag.Tables(0).Rows(i)("Città").ToString
            varDescrProvincia1 = RS_Anag.Tables(0).Rows(i)("Provincia").ToString
            varDescrCap1 = RS_Anag.Tables(0).Rows(i)("Cap").ToString
            varDescrNazione1 = RS_Anag.Tables(0).Rows(i)("Nazione").ToString
            varPIva1 = RS_Anag.Tables(0).Rows(i)("Piva").ToString
            varCFiscale1 = RS_Anag.Tables(0).Rows(i)("CodiceFiscale").ToString
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then ' se scontrino o ricevuta
                If RS_Anag.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                    blnIvaSospesaInDOc = False
                Else
                    blnIvaSospesaInDOc = RS_Anag.Tables(0).Rows(i)("IvaSospesa")
                End If

            Else
                blnIvaSospesaInDOc = False
            End If
        Next
        ' PEC and CodUfficioPA are compared against the text boxes, not the document row, because
        ' the document query reads neither column.
        Dim strCodDestinatarioPA2 As String = Trim$(txtCodiceDestinatario.Text)
        Dim varPECInDoc As String = Trim$(txtPEC.Text)
        ' Example: if only the city differs, the tests for name, address and city run and True is
        ' returned at the city test; the remaining fields are not checked.
        If varDescrFornitore <> varDescrFornitore1 Then
            Return True
        ElseIf varDescrIndirizzo <> varDescrIndirizzo1 Then
            Return True
        ElseIf varDescrCittà <> varDescrCittà1 Then
            Return True
        ElseIf varDescrProvincia <> varDescrProvincia1 Then
            Return True
        ElseIf varDescrCap <> varDescrCap1 Then
            Return True
        ElseIf varDescrNazione <> varDescrNazione1 Then
            Return True
        ElseIf varPIva <> varPIva1 Then
            Return True
        ElseIf varCFiscale <> varCFiscale1 Then
            Return True
        ElseIf varPEC <> varPECInDoc Then
            Return True
        ElseIf varCodDestinatarioPA <> strCodDestinatarioPA2 Then
            Return True
        ElseIf blnValoreIvaSospesa <> blnIvaSospesaInDOc Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copies the customer's ANAGRAFICA data into the current TabDocumenti row and into the
    ''' customer fields on screen, then clears the change warning. Everything runs inside the row
    ''' loop, so with no matching customer row nothing is updated and no message appears.
    ''' txtIDCliente must hold a number for the conversion to succeed.
    ''' </summary>
    Private Sub lnk_AggiornaDatiAnagrafica_Click(sender As Object, e As EventArgs) Handles lnk_AggiornaDatiAnagrafica.Click
        Dim intIDDocumento As Integer
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then
            intIDDocumento = 0
        Else
            intIDDocumento = Convert.ToInt32(txtIDFattura.Text)
        End If
        Dim intIDAnagrafica As Integer = Convert.ToInt32(txtIDCliente.Text)
        Dim blnValoreIvaSospesa As Boolean
        Dim DS As New DataSet
        DS = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")
        Dim strdescrFornitore As String
        Dim varDescrIndirizzo As String
        Dim varDescrCittà As String
        Dim varDescrProvincia As String
        Dim varDescrCap As String
        Dim varDescrNazione As String
        Dim varPIva As String
        Dim varCFiscale As String
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1 Step 1
            strdescrFornitore = DS.Tables(0).Rows(i)("DescrizioneNominativo").ToString
            varDescrIndirizzo = DS.Tables(0).Rows(i)("Indirizzo").ToString
            varDescrCittà = DS.Tables(0).Rows(i)("Città").ToString
            varDescrProvincia = DS.Tables(0).Rows(i)("Provincia").ToString
            varDescrCap = DS.Tables(0).Rows(i)("Cap").ToString
            varDescrNazione = DS.Tables(0).Rows(i)("Nazione").ToString
            varPIva = DS.Tables(0).Rows(i)("Piva").ToString
            varCFiscale = DS.Tables(0).Rows(i)("CodiceFiscale").ToString
            ' As in DatiAnagraficaModificati, document types other than 2 and 12 write IvaSospesa
            ' as False.
            If intTipoDocumento = 2 Or intTipoDocumento = 12 Then ' se scontrino o ricevuta
                If DS.Tables(0).Rows(i)("IvaSospesa") Is DBNull.Value Then
                    blnValoreIvaSospesa = False
                Else
                    blnValoreIvaSospesa = DS.Tables(0).Rows(i)("IvaSospesa")
                End If
            Else
                blnValoreIvaSospesa = False
            End If


            ' The document row's name column is RagSociale_Nominativo, filled from the record's
            ' DescrizioneNominativo.
            Dim strSQL As String = "UPDATE TabDocumenti SET [RagSociale_Nominativo] = @RagSociale_Nominativo ,[Indirizzo] = @Indirizzo ,[Città] = @Città ,[Provincia] = @Provincia ,[Cap] = @Cap ,[Nazione] = @Nazione ,[Piva] = @Piva ,[CodiceFiscale] = @CodiceFiscale ,[IvaSospesa] = @IvaSospesa  WHERE IDDocumento = '" & intIDDocumento & "'"
            Using connection As New System.Data.SqlClient.SqlConnection(strConnServer)
                Dim command As New SqlClient.SqlCommand(strSQL, connection)
                command.Parameters.AddWithValue("@RagSociale_Nominativo", strdescrFornitore)
                command.Parameters.AddWithValue("@Indirizzo", varDescrIndirizzo)
                command.Parameters.AddWithValue("@Città", varDescrCittà)
                command.Parameters.AddWithValue("@Provincia", varDescrProvincia)
                command.Parameters.AddWithValue("@Cap", varDescrCap)
                command.Parameters.AddWithValue("@Nazione", varDescrNazione)
                command.Parameters.AddWithValue("@Piva", varPIva)
                command.Parameters.AddWithValue("@CodiceFiscale", varCFiscale)
                command.Parameters.AddWithValue("@IvaSospesa", blnValoreIvaSospesa)
                Try
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    ' An exception shows its message and ends the procedure; the steps below do not run.
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using
            ' The screen fields are filled from the record once the update above has
            ' succeeded.
            txtRagSoc_D.Text = Trim$(strdescrFornitore)
            txtIndirizzo_D.Text = Trim$(varDescrIndirizzo)
            txtCittà_D.Text = Trim$(varDescrCittà)
            txtProvincia_D.Text = Trim$(varDescrProvincia)
            txtCap_D.Text = Trim$(varDescrCap)
            cmbNazione_D.Text = Trim$(varDescrNazione)
            txtPIVA_D.Text = Trim$(varPIva)
            txtCF_D.Text = Trim$(varCFiscale)
            opzIvaSospesa.Checked = blnValoreIvaSospesa
            txtCliente.Text = Trim$(strdescrFornitore)
            Dim varCodfornitore As Integer
            If VerificaLunghezzaNulla.Len2(txtIDCliente.Text) = 0 Then
                varCodfornitore = 0
            Else
                varCodfornitore = txtIDCliente.Text
            End If
            ' CodUfficioPA and PEC are fetched with separate scalar queries, keyed on the id read
            ' again from txtIDCliente, and do not go into the document update above.
            Dim varCodDestinatarioPA As String = Trim$(cl.sqlScalar_str("SELECT CodUfficioPA FROM ANAGRAFICA WHERE IDAnagrafica ='" & varCodfornitore & "'").ToString)
            txtCodiceDestinatario.Text = varCodDestinatarioPA

            txtPEC.Text = Trim$(cl.sqlScalar_str("SELECT PEC FROM ANAGRAFICA WHERE IDAnagrafica ='" & varCodfornitore & "'").ToString)
            Dim varCodNazioneCommitt As String
            ' The nation's ISO code is looked up by its description, passed through Apici before
            ' it goes into the quoted literal. A description with no match leaves the code box
            ' with whatever the scalar call returns, trimmed.
            varCodNazioneCommitt = Trim$(cl.sqlScalar_str("SELECT CodISO FROM Tab_CodiciISOStati WHERE Descrizione ='" & Apici(varDescrNazione) & "'"))
            txtCodNazione_Committente.Text = varCodNazioneCommitt

            ' This reverses what lnkApriSkDestinatario does when it finds differences: panel
            ' hidden, blinking stopped and the update button shown again.
            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()
            btnAggiornaDatiAnagrafici.Visible = True
            Call MessageBoxAutoClose.Show("Dati Anagrafici modificati nel documento", "Attenzione")

        Next i

    End Sub
    Private Sub lnk_ClienteGenerico_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call ImpostaXClienteGenerico()
    End Sub
    ''' <summary>
    ''' Opens quick registration for a new customer. intElementoSel is reset to 0 first, so a
    ''' nonzero value afterwards can only be the id set during this call. On nonzero, the customer's
    ''' data and default payments are loaded; on zero, the typed name is kept, trimmed. Any
    ''' exception is caught and its message shown.
    ''' </summary>
    Public Sub RegNuovoCLiente()
        Try
            intElementoSel = 0
            Call AperturaForm.ApriRegRapidaNOminativo(Me, intTipoDocumento, 1, True, 0)
            Dim RagSocCliente As String = Trim$(txtCliente.Text)
            ' Without the reset above, a stale id from an earlier dialog would load the wrong
            ' customer.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(RagSocCliente) = 0 Then
                    txtCliente.Text = Nothing
                Else
                    txtCliente.Text = RagSocCliente
                End If
            Else
                Call FiltraDatiCliente(intElementoSel)
                InserisciPagamentiPredefinitiAutom()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Opens the dialog that assigns payments to buttons, with this form as owner.
    ''' </summary>
    Private Sub lnkAssociaTasti_Click(sender As Object, e As EventArgs) Handles lnkAssociaTasti.Click
        Dim dlg_As_TastiPAgam As New dlgPulsantiPagamVB With {.Owner = Me}
        dlg_As_TastiPAgam.ShowDialog()
    End Sub
    ''' <summary>
    ''' A new price list changes what the article buttons show, so they are rebuilt for the current
    ''' category and mode.
    ''' </summary>
    Private Sub cmbListino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbListino.SelectionChangeCommitted
        Call FiltraArticoliInPulsanti(intIDCategoriaSelez, chkConfigPulsanti.Checked)
        txtBarcode.Focus()
    End Sub
    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Call ManualeWeb(Me, " Venditaabanco")
    End Sub
    ''' <summary>
    ''' Leaving or committing the warehouse choice hands focus back to txtBarcode.
    ''' </summary>
    Private Sub cmbMagazzino_LostFocus(sender As Object, e As EventArgs) Handles cmbMagazzino.LostFocus
        txtBarcode.Focus()
    End Sub
    Private Sub cmbMagazzino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectionChangeCommitted
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Uses the same intElementoSel protocol as RegNuovoCLiente. When something is picked in
    ''' DlgNoteDocumenti, its text comes from SQL_FiltraInTabNoteDocumento. Otherwise the previous
    ''' note is put back, trimmed. Exceptions show their message.
    ''' </summary>
    Private Sub btnNoteDoc_Click(sender As Object, e As EventArgs) Handles btnNoteDoc.Click
        Dim strNota As String
        Try
            intElementoSel = 0
            strNota = Trim$(txtNoteGeneriche.Text)
            DlgNoteDocumenti.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' Example: " Grazie " with nothing picked becomes "Grazie", and blank text becomes
                ' Nothing.
                If VerificaLunghezzaNulla.Len2(strNota) = 0 Then
                    txtNoteGeneriche.Text = Nothing
                Else
                    txtNoteGeneriche.Text = strNota
                End If

            Else
                Dim varrNota As String = SQL_FiltraInTabNoteDocumento(intElementoSel)
                txtNoteGeneriche.Text = Trim$(varrNota)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern for footer notes, with DlgNotePieDiPagina and SQL_FiltraInTabNotePieDiPagina
    ''' filling cmbNotePieDiPagina.
    ''' </summary>
    Private Sub btnNotePièDiPagina_Click(sender As Object, e As EventArgs) Handles btnNotePièDiPagina.Click
        Dim strNota As String
        Try
            intElementoSel = 0
            strNota = Trim$(cmbNotePieDiPagina.Text)
            DlgNotePieDiPagina.ShowDialog()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If VerificaLunghezzaNulla.Len2(strNota) = 0 Then
                    cmbNotePieDiPagina.Text = Nothing
                Else
                    cmbNotePieDiPagina.Text = strNota
                End If
            Else
                Dim varrNota As String = SQL_FiltraInTabNotePieDiPagina(intElementoSel)
                cmbNotePieDiPagina.Text = Trim$(varrNota)
            End If
        Catch ex As Exception

        End Try


    End Sub
    Private Sub btnCOnfig_Click(sender As Object, e As EventArgs) Handles btnCOnfig.Click
        ' The configuration dialog receives the current document type.
        Dim dlgConfig As New frmConfigVBTouch With {.Owner = Me, .intIDTipoDOc = intTipoDocumento}
        dlgConfig.ShowDialog()
        txtBarcode.Focus()
    End Sub
    ''' <summary>
    ''' Switches dgDettagli between direct editing and read-only row selection and recolours the
    ''' checkbox to show the mode. In both branches the row index is 0, so the first row's Quantità
    ''' cell is selected, and the grid needs a column named "Quantità".
    ''' </summary>
    Private Sub chkAbilitaScritturaInDg_Click(sender As Object, e As EventArgs) Handles chkAbilitaScritturaInDg.Click
        ' gestione delle righe del dg
        Dim intNumRiga As Integer
        If dgDettagli.RowCount = 0 Then
            intNumRiga = 0
        Else
            intNumRiga = 0
        End If
        If chkAbilitaScritturaInDg.Checked = True Then
            chkAbilitaScritturaInDg.BackColor = Color.DarkRed
            chkAbilitaScritturaInDg.ForeColor = Color.Yellow
            ' possibitlità di scrivere nelle colonne
            With dgDettagli
                ' RowHeaderSelect with ReadOnly off lets single cells be edited; FullRowSelect in
                ' the other branch selects whole rows again.
                .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
                .ReadOnly = False
                .Refresh()
                If dgDettagli.RowCount <> 0 Then
                    .Item("Quantità", intNumRiga).Selected = True
                End If
                .Focus()
            End With
        Else
            chkAbilitaScritturaInDg.BackColor = Color.WhiteSmoke
            chkAbilitaScritturaInDg.ForeColor = Color.Black
            With dgDettagli
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .ReadOnly = True
                .Refresh()
                If dgDettagli.RowCount <> 0 Then
                    .Item("Quantità", intNumRiga).Selected = True
                    ' The current row is also selected, so the whole row is highlighted once
                    ' editing is turned off.
                    .CurrentRow.Selected = True
                End If
                .Focus()
            End With
        End If
    End Sub

End Class
