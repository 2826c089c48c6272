Partial Public Class Form_Pagamento
    Inherits System.Windows.Forms.Form

    Private Sub txtImportoRataPagato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImportoRataPagato.GotFocus
        YellowColor(txtImportoRataPagato)
    End Sub
    ''' <summary>
    ''' Normalises the typed amount when the field is left: empty text becomes 0, and other text is
    ''' parsed with Convert.ToDecimal and written back, so for example 007 becomes 7; text that does
    ''' not parse as a decimal makes Convert.ToDecimal throw.
    ''' </summary>
    Private Sub txtImportoRataPagato_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImportoRataPagato.LostFocus
        WhiteColor(txtImportoRataPagato)

        'SE IMPORTO=0 METTO IMPORTO BASE
        If Len2(txtImportoRataPagato.Text) = 0 Then
            Dim dblImportoVuoto As Decimal = 0
            txtImportoRataPagato.Text = dblImportoVuoto
        Else
            Dim dblImportoVuoto As Decimal = Convert.ToDecimal(txtImportoRataPagato.Text)
            txtImportoRataPagato.Text = dblImportoVuoto
        End If
    End Sub
    ''' <summary>
    ''' Filters keystrokes so the field can only hold an amount: digits, backspace (8), code 24 and
    ''' the two separators get through, and every other key is replaced with Chr(0).
    ''' </summary>
    Private Sub txtImportoRataPagato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImportoRataPagato.KeyPress
        Dim bytKeyAscii As Short = CShort(Asc(e.KeyChar))

        If bytKeyAscii < 48 And bytKeyAscii <> 24 And bytKeyAscii <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            bytKeyAscii = 0
        ElseIf bytKeyAscii > 57 Then
            bytKeyAscii = 0
        End If

        ' A typed dot is turned into a comma, so typing 12.5 produces 12,5 and only the comma is
        ' ever stored as the separator.
        If e.KeyChar = "." Then bytKeyAscii = 44
        ' A separator cannot be the first character, so the amount always starts with a digit.
        If txtImportoRataPagato.TextLength = 0 And bytKeyAscii = 44 Then
            bytKeyAscii = 0
        End If

        'SE IN TXTIMPRATA è GIA PRESENTE UN "." DO ERRORE
        If bytKeyAscii = 44 Then
            ' A second separator is refused wherever the comma already present sits.
            If txtImportoRataPagato.Text.IndexOf(",") >= 0 Then
                bytKeyAscii = 0
            End If
        End If
        e.KeyChar = Chr(bytKeyAscii)
    End Sub
    Private Sub lnkSaldaRata_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Proposes paying off the instalment by copying the remaining balance straight into the
        ' paid amount.
        txtImportoRataPagato.Text = txtSaldoResiduo.Text
    End Sub
    ''' <summary>
    ''' Sums dgImportoRata over every row of the owning form's instalment grid and shows the
    ''' document total minus that sum as the amount still to cover; for example a document of 1000
    ''' with rows of 300 and 200 gives 500.
    ''' </summary>
    Sub CalcolaRataInizialePerInserimento()
        'REALIZZO IL CALCOLO PER PROPORRE L'IMPORTO DA OPAGARE SULLA PRIMA RATA DOPO AVER REALIZZATO UN PAGAMENTO
        Dim IntIDTipoDoc, i As Integer
        Dim dblImportoRestante, dblTotImportoRata, dblImportoRata, dblImportoDoc As Decimal
        i = 0
        'RECUPERO ID TIPO DOCUMENTO PER SAPER DI CHE DOCUMENTO SI TRATTA
        IntIDTipoDoc = Convert.ToInt32(txtIDTipoDoc.Text)
        'RECUPERO IMPORTO TOTALE DOCUMENTO
        dblImportoDoc = Convert.ToDecimal(txtImportoDoc.Text)

        ' The document type decides which form the Owner is cast to, so the Owner must be of the
        ' matching type or CType throws; for a type id other than those listed no grid is read,
        ' the sum stays 0 and the whole document amount is shown.
        If IntIDTipoDoc = 12 Or IntIDTipoDoc = 2 Then
            'SPOSTANDOMI DI RIGA, MI RIMANGO CON L'ULTIMA RIGA RIMASTA INSOLUTA
            While i <> CType(Owner, Form_Documenti).dgRatePagamenti.RowCount
                dblImportoRata = CType(CType(Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoRata", i).Value, Decimal)
                dblTotImportoRata = dblTotImportoRata + dblImportoRata
                i = i + 1
            End While

        ElseIf IntIDTipoDoc = 3 Then
            'SPOSTANDOMI DI RIGA, MI RIMANGO CON L'ULTIMA RIGA RIMASTA INSOLUTA
            While i <> CType(Owner, Form_RegFatture).dgRatePagamenti.RowCount
                dblImportoRata = CType(CType(Owner, Form_RegFatture).dgRatePagamenti.Item("dgImportoRata", i).Value, Decimal)
                dblTotImportoRata = dblTotImportoRata + dblImportoRata
                i = i + 1
            End While

        ElseIf IntIDTipoDoc = 10 Or IntIDTipoDoc = 14 Then
            'SPOSTANDOMI DI RIGA, MI RIMANGO CON L'ULTIMA RIGA RIMASTA INSOLUTA
            While i <> CType(Owner, Form_FattCaricoMagazzino).dgRatePagamenti.RowCount
                dblImportoRata = CType(CType(Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgImportoRata", i).Value, Decimal)
                dblTotImportoRata = dblTotImportoRata + dblImportoRata
                i = i + 1
            End While
        End If

        dblImportoRestante = dblImportoDoc - dblTotImportoRata

        'SCRIVO VALORE RATA RESTANTE
        txtImportoRata.Text = FormatNumber(dblImportoRestante, SQL_intNumDecTotDoc)
    End Sub
    Private Sub cmbAccreditoIn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccreditoIn.SelectedIndexChanged
        ' Paying into "Cassa" needs no company bank, so the bank picker and its label are disabled
        ' for that choice only.
        If cmbAccreditoIn.Text = "Cassa" Then
            btnBanca.Enabled = False
            lblBancaRifAzienda.Enabled = False
        Else
            btnBanca.Enabled = True
            lblBancaRifAzienda.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so setting Checked from code does not recolour the
    ''' panel or show the date.
    ''' </summary>
    Private Sub opzRataSaldata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles opzRataSaldata.Click
        If opzRataSaldata.Checked = True Then
            panInfoStatoPagamRata.BackColor = Color.FromName("LightGreen")
            dteDataPagamento.Visible = True
            lbldataPagamentoRata.Visible = True
            ' Each time the instalment is marked as settled, the payment date is reset to now.
            dteDataPagamento.Value = Date.Now
        Else
            panInfoStatoPagamRata.BackColor = Color.FromName("Salmon")
            dteDataPagamento.Visible = False
            lbldataPagamentoRata.Visible = False
        End If
    End Sub
    Private Sub txtNotePagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotePagamento.GotFocus
        YellowColor(txtNotePagamento)
    End Sub
    Private Sub txtNotePagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotePagamento.LostFocus
        WhiteColor(txtNotePagamento)
    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted is raised only by a user choice, so setting the payment type from
    ''' code leaves the cheque panel as it is.
    ''' </summary>
    Private Sub cmbTipoPagamento_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoPagamento.SelectionChangeCommitted
        If cmbTipoPagamento.Text = "Assegno" Or cmbTipoPagamento.Text = "Assegno circolare" Then
            panStatoAssegni.Enabled = True
            panStatoAssegni.BackColor = Color.FromName("LightGreen")
        Else
            panStatoAssegni.Enabled = False
            panStatoAssegni.BackColor = Color.Transparent
            ' Leaving the cheque types also clears the cashed flag, so a non-cheque payment never
            ' keeps a cheque marked as cashed.
            chkAssegnoIncassato.Checked = False
        End If
    End Sub
    Private Sub dteDataversAssegni_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dteDataversAssegni.ValueChanged
        ' Copies the picker's display text into the masked box that holds the cheque deposit date.
        txtDataVersAssegno.Text = dteDataversAssegni.Text
    End Sub
    Private Sub lnkAltreInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAltreInfo.Click
        ' The 100 threshold separates the collapsed height of 19 from the expanded height of 172,
        ' and the form height grows or shrinks along with the panel.
        If panAltreInfo.Height < 100 Then
            Me.Height = 690
            panAltreInfo.Height = 172
        Else
            Me.Height = 535
            panAltreInfo.Height = 19
        End If
    End Sub

#Region "CONTO GENERICO"
    Private Sub btnApriDlgConti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApriDlgConti.Click
        ApriDLgRicerca(Nothing)
    End Sub
    ''' <summary>
    ''' Opens the chart-of-accounts search only if it is not already open, and resets the shared
    ''' selection intElementoSel to 0 first so an earlier pick is not reused.
    ''' </summary>
    Sub ApriDLgRicerca(ByVal strCarattere As String)
        Dim strNomeDlg As String
        strNomeDlg = "dlgPianoConti"

        If VerificaFormAperto(strNomeDlg) = False Then
            intElementoSel = 0
            VisualizzaFormDlgConti(strCarattere)
        End If
    End Sub
    ''' <summary>
    ''' Shows the search as a drop-down under the description box: same width, 300 high, placed at
    ''' txtDescrizione's coordinates, with the typed character prefilled and the caret after it;
    ''' Show keeps it non-modal.
    ''' </summary>
    Sub VisualizzaFormDlgConti(ByVal strCarattere As String)
        Dim strX As String
        Dim strY As String
        Dim intLarghezza As Integer
        Dim frmNewForm As New dlgPianoConti

        frmNewForm.txtCercaXDescr.Text = strCarattere
        frmNewForm.txtCercaXDescr.SelectionStart = frmNewForm.txtCercaXDescr.Text.Length

        strX = Recuperacoordinate_Oggetto(txtDescrizione, "X")
        strY = Recuperacoordinate_Oggetto(txtDescrizione, "Y")
        intLarghezza = txtDescrizione.Width

        frmNewForm.ClientSize = New System.Drawing.Size(intLarghezza, 300)
        frmNewForm.Owner = Me
        frmNewForm.Location = New System.Drawing.Point(CInt(strX), CInt(strY))
        frmNewForm.Visualizza(Me)

        frmNewForm.Show()
    End Sub
    ''' <summary>
    ''' The search dialog sits at fixed coordinates taken from this form, so moving the form closes
    ''' it instead of leaving it stranded.
    ''' </summary>
    Private Sub frmInsScritturaManuale_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgPianoConti") = True Then
            ChiusuraForm_PerNome("dlgPianoConti")
        End If
    End Sub
    Private Sub txtDescrizione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub
    ''' <summary>
    ''' Backspace clears the whole account selection (description, id and code) instead of deleting
    ''' one character.
    ''' </summary>
    Private Sub txtDescrizione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescrizione.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtDescrizione.Text = Nothing
                txtIDConto.Text = Nothing
                txtConto.Text = Nothing
        End Select
    End Sub
    ''' <summary>
    ''' Any other key opens the search with that character as its start; KeyDown has already handled
    ''' Backspace, and Space opens nothing.
    ''' </summary>
    Private Sub txtDescrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescrizione.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            ApriDLgRicerca(e.KeyChar)
        End If
    End Sub
    Private Sub txtDescrizione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione.TextChanged
    End Sub
    ''' <summary>
    ''' An empty code keeps focus in the field; Enter looks up the typed code, with quotes doubled
    ''' so the code fits the SQL literal.
    ''' </summary>
    Private Sub txtConto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtConto.KeyDown
        If Len2(txtConto.Text) = 0 Then
            txtConto.Focus()
        Else
            lblErr.Visible = False
            If e.KeyCode = Keys.Enter Then
                Dim rstOutPut As Integer = cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE CodConto ='" & Replace(Trim(txtConto.Text), "'", "''") & "'", Nothing)
                ' A result of 0 is treated as an unknown code and shows the error label while
                ' leaving the other fields unchanged.
                If rstOutPut = 0 Then
                    lblErr.Visible = True
                Else
                    txtIDConto.Text = CStr(rstOutPut)
                    Dim Nome As String = cl.sqlScalar_str("SELECT Descrizione FROM Tab_TipoConto WHERE CodConto ='" & Replace(Trim(txtConto.Text), "'", "''") & "'")
                    txtDescrizione.Text = Trim(Nome)

                    ' Once the account is found, the company bank tied to that account is filled
                    ' in too, so the bank follows the chosen account.
                    FiltraBancaAssociata(rstOutPut)
                End If
            End If
        End If
    End Sub
    Private Sub txtConto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConto.GotFocus
        YellowColor(txtConto)
    End Sub
    Private Sub txtConto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConto.LostFocus
        WhiteColor(txtConto)
    End Sub
    ''' <summary>
    ''' Emptying the code also clears the account id, description and error label, so no stale
    ''' account stays selected.
    ''' </summary>
    Private Sub txtConto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConto.TextChanged
        If Len2(txtConto.Text) = 0 Then
            lblErr.Visible = False
            txtDescrizione.Text = Nothing
            txtIDConto.Text = Nothing
        End If
    End Sub
    ''' <summary>
    ''' The chosen account is read from intElementoSel after the list returns; 0 means nothing was
    ''' chosen.
    ''' </summary>
    Private Sub btnApriElenco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApriElenco.Click
        AperturaForm.visTipoConto("", Me)

        ' For an Integer, Nothing compares as 0, so both tests catch the same no-selection case.
        If intElementoSel = 0 Or intElementoSel = Nothing Then
        Else
            _IDConto = intElementoSel
            txtIDConto.Text = CStr(intElementoSel)

            txtConto.Text = cl.sqlScalar_str("SELECT CodConto FROM  Tab_TipoConto WHERE IDTipoConto = " & intElementoSel & "")
            txtDescrizione.Text = cl.sqlScalar_str("SELECT Descrizione FROM  Tab_TipoConto WHERE IDTipoConto = " & intElementoSel & "")

            lblErr.Visible = False

            'FARÀ PARTIRE UNA REFERENCE DELLE BANCHE
            FiltraBancaAssociata(intElementoSel)
        End If
    End Sub
    ''' <summary>
    ''' If any bank row is linked to the account, its id, name and IBAN fill the company bank
    ''' fields; otherwise those fields are cleared, so switching accounts never leaves the previous
    ''' account's bank.
    ''' </summary>
    Sub FiltraBancaAssociata(ByVal intConto As Integer)
        If cl._sqlScalar_int("SELECT COUNT(*) FROM TabBanche WHERE IDConto = " & intConto, Nothing) > 0 Then
            txtIDBancaNs.Text = CStr(cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDConto = " & intConto, Nothing))

            txtBancaAzienda.Text = Trim(cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDConto = " & intConto))
            lblValIban.Text = Trim(cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDConto = " & intConto))

        Else
            txtIDBancaNs.Text = Nothing
            txtBancaAzienda.Text = Nothing
            lblValIban.Text = Nothing

        End If
    End Sub
    ''' <summary>
    ''' Clears only the account fields; the bank filled in by FiltraBancaAssociata stays as it is.
    ''' </summary>
    Private Sub lnkAnnullaAssociazione_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAnnullaAssociazione.LinkClicked
        txtIDConto.Text = Nothing
        txtConto.Text = Nothing
        txtDescrizione.Text = Nothing
    End Sub
#End Region


    ''' <summary>
    ''' The list is opened with 0 as its second argument and its selection is loaded afterwards; if
    ''' nothing was chosen, DatiBancaNsAzienda leaves the current bank untouched.
    ''' </summary>
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click
        intElementoSel = 0
        AperturaForm.visElencoBanche(Me, 0)
        DatiBancaNsAzienda(intElementoSel)
    End Sub
    ''' <summary>
    ''' Both id boxes must hold integer text, otherwise Convert.ToInt32 throws before the bank list
    ''' opens.
    ''' </summary>
    Private Sub btnbancaRifInformazioni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnbancaRifInformazioni.Click
        Dim IDCliente, IDFornitore As Integer
        Dim NomeBanca, iban As String
        IDCliente = Convert.ToInt32(txtIDCliente.Text)
        IDFornitore = Convert.ToInt32(txtIDFornitore.Text)

        intElementoSel = 0
        AperturaForm.visElencoBanche(Me, intIDNominativo)

        If intElementoSel = 0 Or intElementoSel = Nothing Then
            Exit Sub
        Else
            NomeBanca = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & intElementoSel)
            iban = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & intElementoSel)

            'SOLO SE UNA BANCA ESISTENTE, CARICO I DATI SULLA BANCA NOMINATIVO
            txtBancaRif.Text = NomeBanca & iban
            intIDBancaNominativo = intElementoSel
            txtIDBancaNominativo.Text = CStr(intIDBancaNominativo)
        End If
    End Sub
    ''' <summary>
    ''' Loads name, IBAN and account number for the given bank id; 0 returns at once and keeps
    ''' whatever bank was already shown.
    ''' </summary>
    Private Sub DatiBancaNsAzienda(ByVal IdNsBanca As Integer)
        Dim NomeBanca, iban, CCNum As String

        'SE ID BANCA NS è DIVERSO DA NULLO AVVALORO DATI BANCA
        If IdNsBanca = 0 Or IdNsBanca = Nothing Then
            Exit Sub
        Else
            txtIDBancaNs.Text = CStr(IdNsBanca)
            NomeBanca = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = " & IdNsBanca)
            iban = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = " & IdNsBanca)
            CCNum = cl.sqlScalar_str("SELECT CCNum FROM TabBanche WHERE IDBanca = " & IdNsBanca)

            txtBancaAzienda.Text = Trim(NomeBanca)
            lblValIban.Text = iban
            lblValCCNum.Text = CCNum
        End If
    End Sub

End Class
