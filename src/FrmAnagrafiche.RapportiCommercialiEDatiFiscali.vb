' Event handlers for the registry form's commercial, bank, destination, fiscal, category and
' input-field sections. The picker windows share intElementoSel with this form: it is reset to 0,
' the picker is opened, and a non-zero value is then loaded into the fields, either through
' ScegliDaElenco or inline. The combo-backed lookups remember the current value, open the table
' editor, refill the combo and select a value again. CercaComune fills CAP, province and nation
' into either the fiscal-address boxes or the destination boxes, depending on the caller. Leaving
' the VAT-number or tax-code box runs the local checksum tests and the duplicate lookups for both
' values.
Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------------------------------
    ' Le finestre di scelta restituiscono l'elemento scelto in intElementoSel (0 = nessuna scelta),
    ' che va azzerato prima di aprirle.
    '-----------------------------------------------------------------------------------------------------------------------

#Region "RAPPORTI COMMERCIALI"

    ''' <summary>
    ''' Apre la finestra di scelta e, se l'utente ha scelto un elemento, lo passa a caricaScelta.
    ''' </summary>
    Sub ScegliDaElenco(ByVal apriElenco As Action, ByVal caricaScelta As Action(Of Integer))
        ' Reset first: the pickers write their choice into intElementoSel, so a value left over
        ' from an earlier picker would otherwise be taken as this picker's choice when the user
        ' closes it without choosing.
        intElementoSel = 0
        apriElenco()
        ' A zero result means no choice was made, so the loader is not called and the fields keep
        ' their current values.
        If intElementoSel <> 0 Then caricaScelta(intElementoSel)
    End Sub

    Private Sub btnPagamenti_Click(sender As Object, e As EventArgs) Handles btnPagamenti.Click
        ' The lambda adapts visModPagamento, which takes the owner form, to the parameterless
        ' Action that ScegliDaElenco expects.
        ScegliDaElenco(Sub() visModPagamento(Me), AddressOf CaricaModalitaPagamento)
    End Sub

    Private Sub btnPorto_Click(sender As Object, e As EventArgs) Handles btnPorto.Click
        ScegliDaElenco(AddressOf visPorto, AddressOf CaricaPorto)
    End Sub

    Private Sub btnCancPorto_Click(sender As Object, e As EventArgs) Handles btnCancPorto.Click
        ' Passes 0, the value ScegliDaElenco treats as no selection, instead of opening the list;
        ' the other clear buttons below do the same.
        CaricaPorto(0)
    End Sub

    Private Sub btnAMezzo_Click(sender As Object, e As EventArgs) Handles btnAMezzo.Click
        ScegliDaElenco(AddressOf visSpedizioneAMezzo, AddressOf CaricaSpedizione)
    End Sub

    Private Sub btnCancSpediz_Click(sender As Object, e As EventArgs) Handles btnCancSpediz.Click
        CaricaSpedizione(0)
    End Sub

    Private Sub btnVettore_Click(sender As Object, e As EventArgs) Handles btnVettore.Click
        ScegliDaElenco(Sub() ApriVettore(Me, Nothing), AddressOf CaricaVettore)
    End Sub

    Private Sub btnCancVettore_Click(sender As Object, e As EventArgs) Handles btnCancVettore.Click
        CaricaVettore(0)
    End Sub

    ''' <summary>
    ''' Gli agenti sono nominativi con tipo contatto 3.
    ''' </summary>
    Private Sub btnAgente_Click(sender As Object, e As EventArgs) Handles btnAgente.Click
        ScegliDaElenco(Sub() ApriRicercaNominativi(3), AddressOf CaricaAgente)
    End Sub

    Private Sub btnCancAgente_Click(sender As Object, e As EventArgs) Handles btnCancAgente.Click
        CaricaAgente(0)
    End Sub

    ''' <summary>
    ''' Dopo la tabella dei listini la tendina si ricarica mantenendo il listino scelto.
    ''' </summary>
    Private Sub btnDescrListino_Click(sender As Object, e As EventArgs) Handles btnDescrListino.Click
        ' The current value is saved so that it can be selected again after PopolaCmbListino
        ' refills the combo.
        Dim intListino As Integer = ValoreCombo(cmbTipoListino)
        visDescrizioneListini()
        PopolaCmbListino()
        SelezionaInCombo(cmbTipoListino, intListino)
    End Sub

    Private Sub btnDescIVA_Click(sender As Object, e As EventArgs) Handles btnDescIVA.Click
        ' Unlike the price-list button, a choice made in the VAT-code window replaces the previous
        ' selection, and the reset ensures that only a choice from this opening counts.
        intElementoSel = 0
        Dim intIva As Integer = ValoreCombo(CmbSelezionaIva)
        visCodiciIva(Me)
        PopolaCmbIva()
        ' Both VAT combos are refilled, so both show the codes as they are once the window closes.
        PopolaCmbIvaArtAssociato()
        ' Example: with the combo on code 4, picking 7 in the window selects 7, while closing
        ' without a choice selects 4 again.
        If intElementoSel <> 0 Then intIva = intElementoSel
        SelezionaInCombo(CmbSelezionaIva, intIva)
    End Sub

    ''' <summary>
    ''' L'aliquota associata al nominativo si sceglie solo con "Associa" selezionato.
    ''' </summary>
    Private Sub opzSelezionaIVA_CheckedChanged(sender As Object, e As EventArgs) Handles opzSelezionaIVA.CheckedChanged
        CmbSelezionaIva.Enabled = opzSelezionaIVA.Checked
    End Sub

#End Region

#Region "INFORMAZIONI BANCARIE"

    ''' <summary>
    ''' La banca scelta nell'elenco delle banche del nominativo diventa la banca predefinita.
    ''' </summary>
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click
        intElementoSel = 0
        visElencoBanche(Me, intIDAnagrafica)
        If intElementoSel = 0 Then Exit Sub

        Dim ds As DataSet = SQL_DSTabBanche("WHERE IDBanca = '" & intElementoSel & "'", Nothing)
        ' If the chosen ID has no row, the method returns without clearing the bank boxes.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With ds.Tables(0).Rows(0)
            ' Every bank box is overwritten from the same row, so no value from a previously
            ' chosen bank survives.
            txtIDBanca.Text = DbInteger(.Item("IDBanca"))
            txtBancaPredefinita.Text = SafeText(.Item("NomeBanca"))
            txtIBAN.Text = SafeText(.Item("IBAN"))
            txtBIC.Text = SafeText(.Item("BIC"))
            txtABI.Text = SafeText(.Item("ABI"))
            txtCAB.Text = SafeText(.Item("CAB"))
            txtCIN.Text = SafeText(.Item("CIN"))
            txtCCNum.Text = SafeText(.Item("CCNum"))
            txtCodiceSIA.Text = SafeText(.Item("CodiceSIA"))
        End With
    End Sub

#End Region

#Region "DESTINAZIONE MERCE"

    ''' <summary>
    ''' Le altre destinazioni si gestiscono nella loro finestra; al ritorno si rilegge la destinazione
    ''' predefinita registrata per il nominativo.
    ''' </summary>
    Private Sub btnAltreDestinazioni_Click(sender As Object, e As EventArgs) Handles btnAltreDestinazioni.Click
        ' A record still to be registered, or one with ID 0, has no key for the destination
        ' window, so the window is not opened.
        If Registra = True Or intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il nominativo!", "attenzione")
            Exit Sub
        End If
        ApriDestinazioneMerce(intIDAnagrafica)
        ' The default destination is read back from ANAGRAFICA after the window closes, so the
        ' form shows what is stored rather than what it displayed before.
        CaricaDestinazione(cl._sqlScalar_int("SELECT IDDestinazionePred FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", Nothing))
    End Sub

    Private Sub btnTipoDest_Click(sender As Object, e As EventArgs) Handles btnTipoDest.Click
        intElementoSel = 0
        ' The text is kept, not the value, so that it can be put back after the combo is refilled.
        Dim strTipo As String = cmbTipoDestinazione.Text
        visTipoDestinazione()
        PopolaCmbTipoDestinazione()
        If intElementoSel = 0 Then
            cmbTipoDestinazione.Text = strTipo
        Else
            cmbTipoDestinazione.SelectedValue = intElementoSel
        End If
    End Sub

    ''' <summary>
    ''' Comune, CAP, provincia e nazione della sede (Dati Fiscali) o della destinazione merce, secondo
    ''' il pulsante o la casella da cui parte la ricerca.
    ''' </summary>
    Sub CercaComuneDa(ByVal sender As Object)
        ' Only the destination button and the destination city box route to the destination
        ' fields; any other sender fills the fiscal-address fields.
        If sender Is btnDest_Comuni Or sender Is txtDest_Città Then
            CercaComune(txtDest_Città, txtDest_CAP, txtDest_Prov, txtDest_Stato)
        Else
            CercaComune(txtCittà, txtCAPCL, txtPrCL, txtNazione)
        End If
    End Sub

    Private Sub btnComuni_Click(sender As Object, e As EventArgs) Handles btnDest_Comuni.Click, btnElencoComuni.Click
        CercaComuneDa(sender)
    End Sub

    Private Sub txtCittà_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDest_Città.KeyDown, txtCittà.KeyDown
        ' A search starts only on Enter and only when the box is not empty.
        If e.KeyCode = Keys.Enter AndAlso Len2(CType(sender, TextBox).Text) <> 0 Then
            CercaComuneDa(sender)
        End If
    End Sub

    Private Sub btnStato_Click(sender As Object, e As EventArgs) Handles btnDest_Stato.Click, btnStato.Click
        If sender Is btnDest_Stato Then
            ScegliStato(txtDest_Stato)
        Else
            ScegliStato(txtNazione)
        End If
    End Sub

#End Region

#Region "DATI FISCALI"

    ''' <summary>
    ''' Scelta della nazione dall'elenco degli stati (Tab_CodiciISOStati).
    ''' </summary>
    Sub ScegliStato(ByVal txtStato As TextBox)
        ' The chosen ID is turned into the state description and written to whichever box was
        ' passed, so one method serves both the fiscal nation and the destination nation.
        ScegliDaElenco(AddressOf visStati, Sub(intIDStato) txtStato.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & intIDStato & "'")))
    End Sub

    ''' <summary>
    ''' Cerca il comune scritto in txtComune e ne riporta CAP, provincia e nazione. Senza l'archivio
    ''' dbComuni usa l'elenco dei comuni italiani (gComuni); altrimenti la tabella della nazione
    ''' indicata, con una sola corrispondenza riempie subito i campi, altrimenti apre l'elenco.
    ''' </summary>
    Sub CercaComune(ByVal txtComune As TextBox, ByVal txtCap As TextBox, ByVal txtProv As TextBox, ByVal txtStato As TextBox)
        Dim strComune As String = Trim(txtComune.Text)
        Try
            ' This fallback branch always sets the nation to Italy's description, whatever the
            ' nation box held before.
            If verEsistenzaDB("dbComuni") = 0 Then
                intElementoSel = 0
                FiltraElencoComuni(Me, strComune)
                If intElementoSel = 0 Then Exit Sub
                Dim dsComune As DataSet = DSFiltraDatiComune("", intElementoSel)
                ' If several rows come back, each one overwrites the previous one and the last
                ' row's values remain.
                For i As Integer = 0 To dsComune.Tables(0).Rows.Count - 1
                    txtComune.Text = dsComune.Tables(0).Rows(i).Item("Comune").ToString
                    txtCap.Text = dsComune.Tables(0).Rows(i).Item("CAP").ToString
                    txtProv.Text = dsComune.Tables(0).Rows(i).Item("Sigla").ToString
                Next
                txtStato.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                Exit Sub
            End If

            Dim dbComuni As New Class_DbComuni
            Dim strNomeTab As String
            ' An empty nation box falls back to GEO_ITALIA, and an empty table name means no
            ' municipalities are available for that nation.
            If Len2(txtStato.Text) <> 0 Then
                strNomeTab = dbComuni._ClNomeTabella(Trim(txtStato.Text))
            Else
                strNomeTab = "GEO_ITALIA"
            End If
            If strNomeTab = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If

            Dim intIDComune As Integer = 0
            ' Exactly one match fills the fields without a dialog. A blank name, no match or
            ' several matches all open the list, which is pre-filtered by the typed name when
            ' there is one.
            If Len2(strComune) <> 0 AndAlso dbComuni.ContaNumRecord_Comuni(strComune, strNomeTab) = 1 Then
                intIDComune = DbInteger(dbComuni.DSFiltraDatiComune(strComune, 0, strNomeTab).Tables(0).Rows(0).Item("IDComune"))
            Else
                'l'elenco scrive la nazione scelta in txtNazione: per la destinazione va ripristinata
                Dim strNazione As String = txtNazione.Text
                intElementoSel = 0
                Dim frmElencoComuni As New Elenco_ComuniRegistrati2
                frmElencoComuni.Owner = Me
                frmElencoComuni._bitSkDestinatario = (txtStato Is txtNazione)
                frmElencoComuni.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
                If Len2(strComune) <> 0 Then frmElencoComuni.strCOmune = strComune
                frmElencoComuni._NomeTab = strNomeTab
                frmElencoComuni.ShowDialog()
                ' The nation is restored only when the search targets the destination fields; when
                ' txtStato is txtNazione, the value the list wrote is kept.
                If txtStato IsNot txtNazione Then txtNazione.Text = strNazione
                intIDComune = intElementoSel
            End If
            ' Zero means the list was closed without a choice, so the boxes keep what the user
            ' typed.
            If intIDComune = 0 Then Exit Sub

            Dim dsDati As DataSet = dbComuni.DSFiltraDatiComune("", intIDComune, strNomeTab)
            For i As Integer = 0 To dsDati.Tables(0).Rows.Count - 1
                txtComune.Text = dsDati.Tables(0).Rows(i).Item("Comune").ToString
                txtCap.Text = dsDati.Tables(0).Rows(i).Item("CAP").ToString
                txtProv.Text = dsDati.Tables(0).Rows(i).Item("SiglaProvincia").ToString
                ' The row holds an ISO code, which is converted to the state description before it
                ' is written, matching what ScegliStato writes.
                Dim strCodNazione As String = dsDati.Tables(0).Rows(i).Item("Nazione").ToString
                txtStato.Text = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Apici(strCodNazione) & "'"))
            Next
        Catch ex As Exception
            ' Any exception is shown as a message, and boxes already written before it keep their
            ' new values.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCalcCodFIsc_Click(sender As Object, e As EventArgs) Handles btnCalcCodFIsc.Click
        Dim strDataNascita As String = Nothing
        ' An incomplete mask passes Nothing rather than a partial date.
        If txtDataNascita.MaskCompleted Then strDataNascita = txtDataNascita.Text
        GeneraCodFiscale(Me, txtNome.Text, txtCognome.Text, strDataNascita, Trim(txtLuogoDiNascita.Text))
    End Sub

    Private Sub dteDataDiNascita_ValueChanged(sender As Object, e As EventArgs) Handles dteDataDiNascita.ValueChanged
        ' While the form is loading, picker changes are ignored so that the loaded text is not
        ' overwritten.
        If bitCaricamentoInCorso Then Exit Sub
        ' The format fixes the day-month-year order, but the "/" separator follows the current
        ' culture.
        txtDataNascita.Text = dteDataDiNascita.Value.ToString("dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Apre il servizio VIES della Commissione europea per verificare la partita IVA.
    ''' </summary>
    Private Sub VIES_Click(sender As Object, e As EventArgs) Handles VIES.Click
        Try
            System.Diagnostics.Process.Start("https://ec.europa.eu/taxation_customs/vies/")
        Catch ex As Exception
            MessageBox.Show("Impossibile aprire il servizio VIES" & vbNewLine & ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnInfoSoggettoEstero_Click(sender As Object, e As EventArgs) Handles btnInfoSoggettoEstero.Click
        Dim FrmEstero As New InfoFattPAEstero With {
            .Owner = Me
        }
        FrmEstero.ShowDialog()
    End Sub

    Private Sub txtPIVACL_Leave(sender As Object, e As EventArgs) Handles txtPIVACL.Leave, txtCFCL.Leave
        ' Leaving either box rechecks both values, so each warning label matches the current
        ' contents of both fields.
        VerificaPivaECodFiscale()
    End Sub

    ''' <summary>
    ''' Segnala una partita IVA o un codice fiscale italiano non corretto, e i nominativi già
    ''' registrati con la stessa partita IVA o lo stesso codice fiscale.
    ''' </summary>
    Sub VerificaPivaECodFiscale()
        Dim strIDAnag As String = Nothing
        ' For a record not yet saved the ID stays Nothing; otherwise it is passed to both
        ' duplicate checks.
        If intIDAnagrafica <> 0 Then strIDAnag = Convert.ToString(intIDAnagrafica)

        ' The nation counts as Italy when it is blank or equals the description for code IT, with
        ' case and surrounding spaces ignored. Only then are the checksum tests applied, while the
        ' duplicate links appear for any nation.
        Dim bitItalia As Boolean = Len2(txtNazione.Text) = 0 OrElse
            Trim(txtNazione.Text).ToUpper = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'")).ToUpper

        Dim strPiva As String = Trim(txtPIVACL.Text)
        lblErrPiva.Visible = bitItalia AndAlso Len2(strPiva) <> 0 AndAlso Not PartitaIvaCorretta(strPiva)
        lnk_visAnagrConUgualeCF_piva1.Visible = Len2(strPiva) <> 0 AndAlso SQL_VerEsistenzaPiva(strPiva, strIDAnag)

        Dim strCF As String = Trim(txtCFCL.Text)
        lblErrCF.Visible = bitItalia AndAlso Len2(strCF) <> 0 AndAlso Not CodiceFiscaleCorretto(strCF)
        lnk_visAnagrConUgualeCF_piva.Visible = Len2(strCF) <> 0 AndAlso SQL_VerEsistenzaCodFiscale(strCF, strIDAnag)
    End Sub

    ''' <summary>
    ''' Partita IVA italiana: 11 cifre, l'ultima di controllo (cifre dispari sommate, cifre pari
    ''' raddoppiate e ridotte di 9 se superano 9).
    ''' </summary>
    Function PartitaIvaCorretta(ByVal strPiva As String) As Boolean
        ' Spaces are removed and an IT prefix is stripped, so "it 12345678903" is checked as
        ' 12345678903.
        strPiva = strPiva.ToUpper.Replace(" ", "")
        If strPiva.StartsWith("IT") Then strPiva = strPiva.Substring(2)
        If strPiva.Length <> 11 Then Return False
        Dim somma As Integer = 0
        For i As Integer = 0 To 10
            If Not Char.IsDigit(strPiva(i)) Then Return False
            Dim cifra As Integer = AscW(strPiva(i)) - AscW("0"c)
            ' The index i is zero-based, so an odd i means the 2nd, 4th and later even-position
            ' digits. For 12345678903, the digits at even i give 1+3+5+7+9+3=28, the doubled
            ' digits give 4, 8, 12→3, 16→7 and 0, which sum to 22, and 50 Mod 10 = 0, so the
            ' result is True.
            If i Mod 2 = 1 Then
                cifra = cifra * 2
                If cifra > 9 Then cifra = cifra - 9
            End If
            somma = somma + cifra
        Next
        Return somma Mod 10 = 0
    End Function

    ''' <summary>
    ''' Codice fiscale italiano: 16 caratteri con carattere di controllo finale, oppure 11 cifre
    ''' (codice fiscale numerico, verificato come una partita IVA).
    ''' </summary>
    Function CodiceFiscaleCorretto(ByVal strCF As String) As Boolean
        strCF = strCF.ToUpper.Replace(" ", "")
        ' An 11-character code is checked exactly as a VAT number, including the stripping of the
        ' IT prefix.
        If strCF.Length = 11 Then Return PartitaIvaCorretta(strCF)
        If strCF.Length <> 16 Then Return False
        Dim valoriDispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
        Dim somma As Integer = 0
        For i As Integer = 0 To 14
            Dim c As Char = strCF(i)
            Dim indice As Integer
            ' Digits and letters share one index range starting at 0: "0" and "A" both give 0, and
            ' "5" and "F" both give 5, so they contribute equally.
            If Char.IsDigit(c) Then
                indice = AscW(c) - AscW("0"c)
            ElseIf c >= "A"c AndAlso c <= "Z"c Then
                indice = AscW(c) - AscW("A"c)
            Else
                Return False
            End If
            'posizioni dispari (1ª, 3ª, ...) con la tabella dei dispari, pari con il valore semplice
            If i Mod 2 = 0 Then
                somma = somma + valoriDispari(indice)
            Else
                somma = somma + indice
            End If
        Next
        ' The sum modulo 26 gives the expected letter counted from A; for example, a sum of 27
        ' gives 1, so the 16th character must be B.
        Return strCF(15) = ChrW(AscW("A"c) + (somma Mod 26))
    End Function

    Private Sub lnk_visAnagrConUgualeCF_piva_Click(sender As Object, e As EventArgs) Handles lnk_visAnagrConUgualeCF_piva.Click
        VisNominativiConStessoValore("CodiceFiscale", Trim(txtCFCL.Text), "Codice Fiscale")
    End Sub

    Private Sub lnk_visAnagrConUgualeCF_piva1_Click(sender As Object, e As EventArgs) Handles lnk_visAnagrConUgualeCF_piva1.Click
        VisNominativiConStessoValore("Piva", Trim(txtPIVACL.Text), "Partita IVA")
    End Sub

    ''' <summary>
    ''' Elenca gli altri nominativi registrati con lo stesso valore nel campo indicato.
    ''' </summary>
    Sub VisNominativiConStessoValore(ByVal strCampo As String, ByVal strValore As String, ByVal strDescrCampo As String)
        ' The current record is excluded by intIDAnagrafica, so only other nominatives are listed,
        ' ordered by name.
        Dim ds As DataSet = cl._DataSet("SELECT IDAnagrafica, DescrizioneNominativo FROM ANAGRAFICA WHERE " & strCampo & " = '" & Apici(strValore) &
                                        "' AND IDAnagrafica <> '" & intIDAnagrafica & "' ORDER BY DescrizioneNominativo", "ANAGRAFICA")
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            ' Each match becomes one line showing its name and ID; with no matches, the message
            ' shows only the heading.
            sb.Append(" - " & SafeText(ds.Tables(0).Rows(i).Item("DescrizioneNominativo")) & " (ID " & DbInteger(ds.Tables(0).Rows(i).Item("IDAnagrafica")) & ")" & vbNewLine)
        Next
        MessageBox.Show("Nominativi registrati con la stessa " & strDescrCampo & " " & strValore & ":" & vbNewLine & vbNewLine & sb.ToString,
                        My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

#End Region

#Region "CATEGORIA E CENTRO DI COSTO"

    Private Sub btnCategCliente_Click(sender As Object, e As EventArgs) Handles btnCategCliente.Click
        intElementoSel = 0
        ' Same pattern as the VAT button: a choice made in the category window wins; otherwise the
        ' previous category is selected again after the refill.
        Dim intCateg As Integer = ValoreCombo(cmbCategNominativo)
        ApriCategoriaNominativo(Me)
        PopolaCmbCategoriaNominativo()
        If intElementoSel <> 0 Then intCateg = intElementoSel
        SelezionaInCombo(cmbCategNominativo, intCateg)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' An index of -1 leaves the category combo with no item selected.
        cmbCategNominativo.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Il centro di costo scelto (TabRifCodici, oggetto CentriCosto) si registra con il suo codice.
    ''' </summary>
    Private Sub btnCentriDiCosto_Click(sender As Object, e As EventArgs) Handles btnCentriDiCosto.Click
        ' The dialog is created inside the lambda, so each click gets a new instance owned by this
        ' form.
        ScegliDaElenco(Sub()
                           Dim Dlg As New DlgCentriDiCosto() With {.Owner = Me}
                           Dlg.ShowDialog()
                       End Sub,
                       Sub(intID) CaricaCentroDiCosto(cl.sqlScalar_str("SELECT Codice FROM TabRifCodici WHERE ID = '" & intID & "'")))
    End Sub

    Private Sub lnkcancellaCentriCosto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        ' Nothing, not a code, is passed to clear the cost centre.
        CaricaCentroDiCosto(Nothing)
    End Sub

#End Region

#Region "EVIDENZIAZIONE CAMPI E CARATTERI AMMESSI"

    Private Sub Campi_GotFocus(sender As Object, e As EventArgs) Handles txtCodCliente.GotFocus, txtRagSocialeCL.GotFocus, txtCognome.GotFocus, txtNome.GotFocus,
            txtPIVACL.GotFocus, txtCFCL.GotFocus, txtIndirizzoCL.GotFocus, txtCAPCL.GotFocus, txtCittà.GotFocus, txtPrCL.GotFocus, txtNazione.GotFocus,
            txtPEC.GotFocus, txtCodUfficioPA.GotFocus, txtTelefonoCL.GotFocus, txtCellulareCL.GotFocus, txtFaxCL.GotFocus, txtEmailCL.GotFocus,
            txtSitoWebCL.GotFocus, txtRifPersona.GotFocus, txtScontoDoc.GotFocus, txtSc1.GotFocus, txtSc2.GotFocus, txtSc3.GotFocus, txtFido.GotFocus,
            txtBancaPredefinita.GotFocus, txtIBAN.GotFocus, txtBIC.GotFocus, txtABI.GotFocus, txtCAB.GotFocus, txtCIN.GotFocus, txtCCNum.GotFocus, txtCodiceSIA.GotFocus,
            txtDest_Denominazione.GotFocus, txtDest_Indirizzo.GotFocus, txtDest_CAP.GotFocus, txtDest_Città.GotFocus, txtDest_Prov.GotFocus, txtDest_Stato.GotFocus,
            txtDest_Tel1.GotFocus, txtDest_Tel2.GotFocus, txtDest_Fax.GotFocus, txtLuogoDiNascita.GotFocus, txtNDocIdentità.GotFocus, txtNoteGeneriche.GotFocus
        ' The GotFocus and LostFocus handlers list the same boxes; a box added to only one of the
        ' lists would keep its highlight or never get one.
        YellowColor(sender)
    End Sub

    Private Sub Campi_LostFocus(sender As Object, e As EventArgs) Handles txtCodCliente.LostFocus, txtRagSocialeCL.LostFocus, txtCognome.LostFocus, txtNome.LostFocus,
            txtPIVACL.LostFocus, txtCFCL.LostFocus, txtIndirizzoCL.LostFocus, txtCAPCL.LostFocus, txtCittà.LostFocus, txtPrCL.LostFocus, txtNazione.LostFocus,
            txtPEC.LostFocus, txtCodUfficioPA.LostFocus, txtTelefonoCL.LostFocus, txtCellulareCL.LostFocus, txtFaxCL.LostFocus, txtEmailCL.LostFocus,
            txtSitoWebCL.LostFocus, txtRifPersona.LostFocus, txtScontoDoc.LostFocus, txtSc1.LostFocus, txtSc2.LostFocus, txtSc3.LostFocus, txtFido.LostFocus,
            txtBancaPredefinita.LostFocus, txtIBAN.LostFocus, txtBIC.LostFocus, txtABI.LostFocus, txtCAB.LostFocus, txtCIN.LostFocus, txtCCNum.LostFocus, txtCodiceSIA.LostFocus,
            txtDest_Denominazione.LostFocus, txtDest_Indirizzo.LostFocus, txtDest_CAP.LostFocus, txtDest_Città.LostFocus, txtDest_Prov.LostFocus, txtDest_Stato.LostFocus,
            txtDest_Tel1.LostFocus, txtDest_Tel2.LostFocus, txtDest_Fax.LostFocus, txtLuogoDiNascita.LostFocus, txtNDocIdentità.LostFocus, txtNoteGeneriche.LostFocus
        WhiteColor(sender)
    End Sub

    ''' <summary>
    ''' Nei campi numerici passano solo cifre, separatore decimale e Backspace; punto e virgola
    ''' diventano il separatore decimale in uso e non sono ammessi due separatori.
    ''' </summary>
    Private Sub CampiNumerici_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtScontoDoc.KeyPress, txtSc1.KeyPress, txtSc2.KeyPress, txtSc3.KeyPress,
            txtFido.KeyPress, txtPlafond.KeyPress, txtPrezzoArtDaAssoc.KeyPress, txtScontoAssociato1.KeyPress, txtScontoAssociato2.KeyPress, txtScontoAssociato3.KeyPress
        Dim txt As TextBox = CType(sender, TextBox)
        Dim strSep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Digits and Backspace always pass; every other key goes to the separator test or is
        ' swallowed.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Then Exit Sub
        ' A point or comma is accepted only when the text has no separator yet and the caret is
        ' not at the start, and it is replaced by the culture's separator; under an Italian
        ' culture, typing "." after 12 gives "12,".
        If (e.KeyChar = "."c Or e.KeyChar = ","c) AndAlso txt.Text.IndexOf(strSep) < 0 AndAlso txt.SelectionStart > 0 Then
            e.KeyChar = strSep(0)
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Lasciando un campo numerico il valore si riscrive con due decimali.
    ''' </summary>
    Private Sub CampiNumerici_Validated(sender As Object, e As EventArgs) Handles txtScontoDoc.Validated, txtSc1.Validated, txtSc2.Validated, txtSc3.Validated, txtFido.Validated
        Dim txt As TextBox = CType(sender, TextBox)
        ' Example: under an Italian culture, 12,5 becomes 12,50. Only five of the boxes filtered
        ' above are reformatted here; the plafond and associated-article boxes keep their text as
        ' typed.
        txt.Text = FormatNumber(DbDecimal(txt.Text), 2)
    End Sub

#End Region

End Class
