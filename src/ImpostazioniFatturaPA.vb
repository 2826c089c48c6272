''' <summary>
''' Impostazioni della fattura elettronica: dati fiscali del cedente nell'anagrafica azienda
''' (regime fiscale, capitale sociale, REA, PEC, socio unico, liquidazione), codice fiscale del
''' trasmittente e cartella dei file XML (configurazione). Aperta da un documento (intIDDOc
''' diverso da 0) permette anche di correggere il progressivo d'invio di quella fattura.
''' </summary>
Public Class ImpostazioniFatturaPA

    ''' <summary>Documento da cui è aperta la finestra (0 dalle impostazioni generali).</summary>
    Public intIDDOc As Integer

    Private Sub ImpostazioniFatturaPA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Each item shows "code - description" and uses the bare code as its value.
        Dim dsRF As DataSet = cl._DataSet("SELECT Codifica, Codifica + ' - ' + Descrizione AS Voce FROM TabCodificaFattPA WHERE TipoCodifica = 'RF' ORDER BY Codifica", "TabCodificaFattPA")
        cmbRegimeFiscale.DataSource = dsRF.Tables(0)
        cmbRegimeFiscale.DisplayMember = "Voce"
        cmbRegimeFiscale.ValueMember = "Codifica"

        ' Rows(0) needs the current company to exist in AZIENDA; without it this line throws.
        Dim az As DataRow = cl._DataSet("SELECT * FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'", "AZIENDA").Tables(0).Rows(0)
        Dim strRF As String = Mod_SqlDataHelper.SafeText(az("CodRegimeFiscale")).Trim
        ' An empty regime is shown as RF01, but it is written to the database only when Salva is
        ' pressed.
        cmbRegimeFiscale.SelectedValue = If(Len2(strRF) = 0, "RF01", strRF)
        txtCapitaleSociale.Text = Mod_SqlDataHelper.SafeText(az("CapitaleSociale"))
        txtUfficioREA.Text = Mod_SqlDataHelper.SafeText(az("ProvUfficioREA"))
        txtNumeroREA.Text = Mod_SqlDataHelper.SafeText(az("NumCCIAA"))
        txtPEC.Text = Mod_SqlDataHelper.SafeText(az("PECAziendale"))
        ' A NULL flag shows as unchecked.
        chkSocioUnico.Checked = az("SocioUnico") IsNot DBNull.Value AndAlso CBool(az("SocioUnico"))
        chkInLiquidazione.Checked = az("InLiquidazione") IsNot DBNull.Value AndAlso CBool(az("InLiquidazione"))
        ' The transmitter code and the XML folder are read from the configuration, not from
        ' AZIENDA.
        txtIdTrasmittente.Text = Mod_CreaFileConfig._VisStatoCampoTesto("IdTrasmittenteFattPA", "")
        txtCartellaXML.Text = Mod_CreaFileConfig._VisStatoCampoTesto("PathFatturePA", "")

        ' The progressive number is shown and saved only when the window is opened from a
        ' document.
        Dim bitDoc As Boolean = intIDDOc <> 0
        lbl_txtNumProgressivo.Visible = bitDoc
        txtNumProgressivo.Visible = bitDoc
        ' ISNULL(MAX) gives 0 when the document has no row in TabElencoFatturePA yet.
        If bitDoc Then txtNumProgressivo.Text = cl._sqlScalar_int("SELECT ISNULL(MAX(NumProgressivo), 0) FROM TabElencoFatturePA WHERE IDDocumento = '" & intIDDOc & "'", Nothing).ToString
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        ' SelectedValue is the RF code, because ValueMember is Codifica.
        Dim strRF As String = Mod_SqlDataHelper.SafeText(cmbRegimeFiscale.SelectedValue)
        ' The description is read again from TabCodificaFattPA, so the stored description always
        ' matches the code being saved.
        Dim par As New Dictionary(Of String, Object) From {
            {"@IDAzienda", intIDAziendaCorrente},
            {"@CodRegimeFiscale", strRF},
            {"@DescrRegimeFiscale", cl.sqlScalar_str("SELECT Descrizione FROM TabCodificaFattPA WHERE TipoCodifica = 'RF' AND Codifica = '" & Replace(strRF, "'", "''") & "'")},
            {"@CapitaleSociale", Trim(txtCapitaleSociale.Text)},
            {"@ProvUfficioREA", Trim(txtUfficioREA.Text).ToUpper},
            {"@NumCCIAA", Trim(txtNumeroREA.Text)},
            {"@PECAziendale", Trim(txtPEC.Text)},
            {"@SocioUnico", chkSocioUnico.Checked},
            {"@InLiquidazione", chkInLiquidazione.Checked}}
        cl._ExecuteNonQueryParam("UPDATE AZIENDA SET CodRegimeFiscale = @CodRegimeFiscale, DescrRegimeFiscale = @DescrRegimeFiscale, CapitaleSociale = @CapitaleSociale, " &
                                 "ProvUfficioREA = @ProvUfficioREA, NumCCIAA = @NumCCIAA, PECAziendale = @PECAziendale, SocioUnico = @SocioUnico, InLiquidazione = @InLiquidazione WHERE IDAzienda = @IDAzienda", par)
        ' The transmitter code is upper-cased before saving, like the REA office province above.
        Mod_CreaFileConfig._Agg_StatoCampoTesto("IdTrasmittenteFattPA", "", Trim(txtIdTrasmittente.Text).ToUpper)
        Mod_CreaFileConfig._Agg_StatoCampoTesto("PathFatturePA", "", Trim(txtCartellaXML.Text))
        If intIDDOc <> 0 Then
            Dim n As Integer
            ' Only a positive integer is written, and it updates every row of the document; blank
            ' or non-numeric text leaves the stored number unchanged.
            If Integer.TryParse(txtNumProgressivo.Text, n) AndAlso n > 0 Then cl._sql_comando("UPDATE TabElencoFatturePA SET NumProgressivo = " & n & " WHERE IDDocumento = '" & intIDDOc & "'")
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
