Imports System.Configuration

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WinForms toggles Checked before raising Click, so each Click handler here reads the new
    ''' state of its box and stores it straight away, without waiting for a save button.
    ''' </summary>
    Private Sub opzStampaRatePagInFatt_Click(sender As Object, e As EventArgs) Handles opzStampaRatePagInFatt.Click
        _Agg_StampaRatePagamentiInFattura(opzStampaRatePagInFatt.Checked)
    End Sub

    Private Sub opzStampaCodiceAgente_Click(sender As Object, e As EventArgs) Handles opzStampaCodiceAgente.Click
        _Agg_StampaCodiceAgenteInFattura(opzStampaCodiceAgente.Checked)
    End Sub

    Private Sub chkStampaDestinazione_Click(sender As Object, e As EventArgs) Handles chkStampaDestinazione.Click
        ' The scope string "TuttiDoc" is passed unchanged to _Agg_StampaDestinazione together with
        ' the new checked state.
        _Agg_StampaDestinazione("TuttiDoc", chkStampaDestinazione.Checked)
    End Sub

    Private Sub chkStampaTelFaxCliente_Click(sender As Object, e As EventArgs) Handles chkStampaTelFaxCliente.Click
        ' The first argument is a fixed 2 and the second is the box's new state.
        _Agg_StampaNumTelClienteInDoc(2, chkStampaTelFaxCliente.Checked)
    End Sub

    Private Sub btnLogoPiePagina_Click(sender As Object, e As EventArgs) Handles btnLogoPiePagina.Click
        ' FileName is cleared so the previous choice is not pre-filled, and FilterIndex is
        ' 1-based, so 1 opens the dialog on the jpg filter.
        With OpenFileDialog1
            .FileName = ""
            .Filter = "jpg files (*.jpg)|*.jpg|bmp files (*.bmp)|*.bmp|gif files (*.gif)|*.gif| All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        ' If the user cancels, the path box, preview and stored path all keep their current
        ' values.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                strFileName = OpenFileDialog1.FileName
                txtPathLogoPiePagina.Text = strFileName
                ' The preview loads from the chosen path, and the path is stored trimmed, read
                ' back from the text box rather than from strFileName.
                If strFileName <> vbNullString Then
                    imgLogoPieModRep4.ImageLocation = strFileName
                    _AggiornaPathLogoPiePagina(Trim(txtPathLogoPiePagina.Text))
                Else
                    imgLogoPieModRep4.ImageLocation = vbNullString
                End If

            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    Private Sub btnDelLogoPiePagina_Click(sender As Object, e As EventArgs)
        ' With no logo path shown there is nothing to remove, so the confirmation prompt is
        ' skipped.
        If Len2(txtPathLogoPiePagina.Text) = 0 Then Exit Sub

        If MessageBox.Show("Eliminare il logo corrente?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
            Windows.Forms.DialogResult.Yes Then
            ' Clears the box, the preview and the stored value together, so the screen and the
            ' stored path stay in step; an empty string is what gets stored.
            txtPathLogoPiePagina.Text = vbNullString
            imgLogoPieModRep4.ImageLocation = vbNullString
            _AggiornaPathLogoPiePagina("")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Maps the checked report-model radio button to a model name: Modello1, Modello2 or Modello4.
    ''' If none is checked, NomeModello keeps vbNullString and that value is passed to
    ''' _AggiornaModelloReport.
    ''' </summary>
    Sub SalvataggioModelliReport()
        Dim NomeModello As String = vbNullString

        If opzReportPredef.Checked = True Then
            NomeModello = "Modello1"

        ElseIf opzReportPredefColCategoria.Checked = True Then
            NomeModello = "Modello2"

        ElseIf opzModReport4.Checked = True Then
            NomeModello = "Modello4"

        End If
        _AggiornaModelloReport(NomeModello)
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user selection, not when code sets the value, so
    ''' loading the form does not trigger a save here.
    ''' </summary>
    Private Sub cmbNr2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbNr2.SelectionChangeCommitted
        If bitAttivaModificaInSkDoc = True Then
            AggiornaImpostazioniDoc()
        End If
    End Sub

    ''' <summary>
    ''' Checkbox handlers here all follow one pattern: bit mirrors Checked, and it is stored through
    ''' _Agg_StatoCheckBox under a key equal to the control's name, with an empty second argument.
    ''' </summary>
    Private Sub opzVisPrezziInskinterventi_Click(sender As Object, e As EventArgs) Handles opzVisPrezziInskinterventi.Click
        Dim bit As Boolean
        If opzVisPrezziInskinterventi.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("opzVisPrezziInskinterventi", "", bit)
    End Sub

    Private Sub opzVistIntestAziendaInDoc_Click(sender As Object, e As EventArgs) Handles opzVistIntestAziendaInDoc.Click
        Dim bit As Boolean
        If opzVistIntestAziendaInDoc.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("opzVistIntestAziendaInDoc", "", bit)
    End Sub

    Private Sub chkRicFiascaleDoppiaCopia_Click(sender As Object, e As EventArgs) Handles chkRicFiascaleDoppiaCopia.Click
        Dim bit As Boolean
        If chkRicFiascaleDoppiaCopia.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkRicFiascaleDoppiaCopia", "", bit)
    End Sub

    Private Sub chkSincEsecuzAvvio_Click(sender As Object, e As EventArgs) Handles chkSincEsecuzAvvio.Click
        Dim bit As Boolean
        If chkSincEsecuzAvvio.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkSincEsecuzAvvio", "", bit)
    End Sub

    Private Sub chkSincEsecuzDopoRegistrazo_Click(sender As Object, e As EventArgs) Handles chkSincEsecuzDopoRegistraz.Click
        Dim bit As Boolean
        If chkSincEsecuzDopoRegistraz.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        ' The stored key is chkSincEsecuzDopoOgniRegistrazione, not the control's name, so any
        ' code that reads this setting must use this exact key.
        _Agg_StatoCheckBox("chkSincEsecuzDopoOgniRegistrazione", "", bit)
    End Sub

    ''' <summary>
    ''' Resets the sync-in-progress flag after the user confirms, then opens the sync window so a
    ''' sync can be started again.
    ''' </summary>
    Private Sub lnlSbloccaSincr_Click(sender As Object, e As EventArgs) Handles lnlSbloccaSincr.Click
        If MessageBox.Show("Si è sicuri di sbloccare la sioncronizzazione a causa di un probabile errore?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Information) =
          Windows.Forms.DialogResult.Yes Then

            ' The UPDATE has no WHERE clause, so SincrInCorso is set to 'False' on every row of
            ' TabStatoSincr.
            cl._sql_comando("UPDATE TabStatoSincr SET SincrInCorso = 'False'")
            MessageBox.Show("SIncronizzazione sbloccata", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            AperturaForm.ApriSIncronizzazione(Me)

        End If
    End Sub

    Private Sub btnSelCassa_Click(sender As Object, e As EventArgs) Handles btnSelCassa.Click
        Try

            Dim strValore As String
            ' intElementoSel is cleared before the list dialog opens, so a nonzero value
            ' afterwards can only come from a selection made in that dialog; the current text is
            ' kept so it can be restored.
            intElementoSel = 0
            strValore = Trim(txtIDCassa.Text)
            Dim frmElenco As New frmElencoCASSE() With {
      .Owner = Me
    }
            frmElenco.ShowDialog()

            ' A result of 0 means nothing was chosen, and the box gets back the text it had before
            ' the dialog opened.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtIDCassa.Text = strValore
            Else

                Dim ds As DataSet = SQL_DSTabElencoCasse(intElementoSel)

                ' Each row's Postazione overwrites the box, so the last row wins; with zero rows
                ' the box keeps the text it had.
                For intind5 As Integer = 0 To (ds.Tables(0).Rows.Count - 1)
                    txtIDCassa.Text = ds.Tables(0).Rows(intind5).Item("Postazione")
                Next

                ' Saving and the banner refresh happen only while bitAttivaModificaInSkDoc is
                ' True. The banner text is built from _IdentificativoCASSA() after
                ' AggiornaImpostazioniDoc has run.
                If bitAttivaModificaInSkDoc = True Then
                    AggiornaImpostazioniDoc()

                    ds = Nothing

                    ' Owner is cast to PannelloPrincipale. If this or any earlier step throws, the
                    ' empty Catch below ends the handler with no message.
                    CType(Me.Owner, PannelloPrincipale).lblWebDatabase.Text = "Versione con sincronizzazione tra sedi attiva - Cassa: " &
                      Trim(_IdentificativoCASSA())
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The exemption combo is visible only while the box is checked; the checkbox state is stored
    ''' regardless of any combo selection.
    ''' </summary>
    Private Sub chkEsenz_art15_Click(sender As Object, e As EventArgs) Handles chkEsenz_art15.Click

        Dim bit As Boolean
        If chkEsenz_art15.Checked = True Then
            bit = True
            Cmb_Esenz_art15.Visible = True

        Else
            bit = False
            Cmb_Esenz_art15.Visible = False
        End If

        _Agg_StatoCheckBox("chkEsenz_art15", "", bit)

    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        ' Inizializza is called with this form and two zeros before ShowDialog, so the dialog is
        ' set up before it appears.
        Dim frmF As New frmModAliquote() With {
            .Owner = Me
        }
        frmF.Inizializza(Me, 0, 0)
        frmF.ShowDialog()

    End Sub

    Private Sub Cmb_Esenz_art15_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cmb_Esenz_art15.SelectionChangeCommitted

        Dim intValore As Integer
        ' An empty combo text is stored as 0. Otherwise SelectedValue is converted implicitly to
        ' Integer and stored under Esenz_art15_ValoreID.
        If Len2(Cmb_Esenz_art15.Text) = 0 Then
            intValore = 0
        Else
            intValore = Cmb_Esenz_art15.SelectedValue
        End If

        _Agg_StatoCampoTesto("Esenz_art15_ValoreID", "", intValore)

    End Sub

    Private Sub btnConfigurazione_Click(sender As Object, e As EventArgs) Handles btnConfigurazione.Click
        ' Opens the mail-account form in configuration mode: its select button is relabelled
        ' "Configura" with a settings icon and its own configure button is hidden.
        Dim frm As New FrmAccountPosta() With {.Owner = Me}
        With frm

            .btnSelect.Text = "Configura"
            .btnSelect.Image = My.Resources.w10_settings_22px
            .btnConfigura.Visible = False

            frm.ShowDialog()
        End With
    End Sub

    Private Sub lnkPathFileFatturePA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPathFileFatturePA.LinkClicked
        ' NomeCartella tells FormAggPath which stored folder path to edit, here the one named
        ' FatturePAFileXML.
        Dim FilePath As New FormAggPath() With {
            .Owner = Me,
            .NomeCartella = "FatturePAFileXML"
        }
        FilePath.ShowDialog()
    End Sub

    Private Sub chkStampaRicFiscaleSuFoglPrestamp_Click(sender As Object, e As EventArgs) Handles chkStampaRicFiscaleSuFoglPrestamp.Click
        Dim bit As Boolean
        If chkStampaRicFiscaleSuFoglPrestamp.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkStampaRicFiscaleSuFoglPrestamp", "", bit)
    End Sub

    Private Sub txtCapitaleSociale_GotFocus(sender As Object, e As EventArgs) Handles txtCapitaleSociale.GotFocus
        ' Focus highlighting: the box turns yellow on entry and white on exit, the same for
        ' txtPEC.
        YellowColor(txtCapitaleSociale)
    End Sub

    Private Sub txtCapitaleSociale_LostFocus(sender As Object, e As EventArgs) Handles txtCapitaleSociale.LostFocus
        ' On leaving the box, an empty text or a lone comma becomes 0. Any other text is converted
        ' implicitly to Decimal under the current culture, then written back with FormatNumber to
        ' two decimals, so 1500 reads 1500 with two zero decimals in the local format.
        WhiteColor(txtCapitaleSociale)

        Dim db5 As Decimal
        If VerificaLunghezzaNulla.Len2(txtCapitaleSociale.Text) = 0 Then
            db5 = 0
        ElseIf txtCapitaleSociale.Text = "," Then
            db5 = 0
        Else
            db5 = txtCapitaleSociale.Text
        End If


        txtCapitaleSociale.Text = FormatNumber(db5, 2)

    End Sub

    Private Sub txtCapitaleSociale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCapitaleSociale.KeyPress
        ' Keeps digits (48 to 57) and codes 24, 8, 44 (comma) and 46 (period); any other key is
        ' replaced by Chr(0), so no character is inserted.
        Dim ChrCode As Short = Asc(e.KeyChar())
        Select Case ChrCode
            Case 48 To 57, 24, 8, 44, 46
            Case Else
                ChrCode = 0
        End Select

        ' A period is turned into a comma, so both keys give the same decimal separator: typing
        ' 12.5 produces 12,5.
        If e.KeyChar = "." Then
            ChrCode = 44
        End If

        ' Only one comma is allowed. If the text already has a comma anywhere (IndexOf >= 0), a
        ' new comma or period is dropped, so 12,5 followed by "." stays 12,5.
        If ChrCode = 44 And txtCapitaleSociale.Text.IndexOf(",") >= 0 Then
            ChrCode = 0
        End If
        e.KeyChar = Chr(ChrCode)
    End Sub

    Private Sub txtPEC_GotFocus(sender As Object, e As EventArgs) Handles txtPEC.GotFocus
        YellowColor(txtPEC)
    End Sub

    Private Sub txtPEC_LostFocus(sender As Object, e As EventArgs) Handles txtPEC.LostFocus
        WhiteColor(txtPEC)
    End Sub

    Private Sub btnImpostaFattElett_Click(sender As Object, e As EventArgs) Handles btnImpostaFattElett.Click
        ' intIDDOc is set to 0 when the form is created, before ShowDialog.
        Dim frm8 As New ImpostazioniFatturaPA() With {
            .Owner = Me,
            .intIDDOc = 0
        }
        frm8.ShowDialog()
    End Sub

    Private Sub txtRagSociale_TextChanged(sender As Object, e As EventArgs) Handles txtRagSociale.TextChanged

    End Sub



    Private Sub txtNumGGPreavvScad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumGGPreavvScad.KeyPress

        ' Same filter idea as the capital field: digits, codes 24 and 8, period and comma get
        ' through the Select, and every other key becomes Chr(0).
        Dim ChrCode As Short = Asc(e.KeyChar())
        Select Case ChrCode
            Case 48 To 57, 24, 8
            Case Else
                If e.KeyChar = "." Then
                Else
                    If e.KeyChar = "," Then
                    Else
                        ChrCode = 0
                    End If
                End If


        End Select

        If e.KeyChar = "." Then
            ChrCode = 44
        End If

        ' A comma cannot be the first character: in an empty box "," or "." is dropped, so the
        ' text always starts with a digit.
        If txtNumGGPreavvScad.TextLength = 0 And ChrCode = 44 Then
            ChrCode = 0
        End If

        ' A second comma is dropped whenever the text already holds one: 3 then "." gives 3,, and
        ' a further "," is dropped.
        If ChrCode = 44 And txtNumGGPreavvScad.Text.IndexOf(",") >= 0 Then
            ChrCode = 0
        End If
        e.KeyChar = Chr(ChrCode)


    End Sub

    ''' <summary>
    ''' Same key filter as txtNumGGPreavvScad, applied to the vehicle notice field: no leading comma
    ''' and no second comma.
    ''' </summary>
    Private Sub txtNumGGPreavvVeicoli_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumGGPreavvVeicoli.KeyPress

        Dim ChrCode As Short = Asc(e.KeyChar())
        Select Case ChrCode
            Case 48 To 57, 24, 8
            Case Else
                If e.KeyChar = "." Then
                Else
                    If e.KeyChar = "," Then
                    Else
                        ChrCode = 0
                    End If
                End If


        End Select

        If e.KeyChar = "." Then
            ChrCode = 44
        End If

        If txtNumGGPreavvVeicoli.TextLength = 0 And ChrCode = 44 Then
            ChrCode = 0
        End If

        If ChrCode = 44 And txtNumGGPreavvVeicoli.Text.IndexOf(",") >= 0 Then
            ChrCode = 0
        End If
        e.KeyChar = Chr(ChrCode)


    End Sub

    Private Sub chkStessaNumerazFatture_Click(sender As Object, e As EventArgs) Handles chkStessaNumerazFatture.Click
        Dim bit As Boolean
        If chkStessaNumerazFatture.Checked = True Then
            bit = True
        Else
            bit = False
        End If

        ' Writes straight to TAB_PARAMETRI instead of going through _Agg_StatoCheckBox.
        ' Concatenating a Boolean yields 'True' or 'False', and with no WHERE clause every row of
        ' the table is updated.
        Cl.UpdateQuery("UPDATE TAB_PARAMETRI SET [NumerazUgualFatt_NotaCredito] = '" & bit & "'")

    End Sub

    ''' <summary>
    ''' The three purchase-price radio handlers are identical. Whichever option is checked, its
    ''' control name is stored as the value under PrezzoArticoloInDocAcquisto, so renaming one of
    ''' these radio buttons changes the value that gets stored.
    ''' </summary>
    Private Sub opzPrezziEScontiAcqDaMovimenti_Click(sender As Object, e As EventArgs) Handles opzPrezziEScontiAcqDaMovimenti.Click

        If opzPrezziEScontiAcqDaAnagrafica.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaAnagrafica")
        ElseIf opzPrezziEScontiAcqDaFattura.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaFattura")
        ElseIf opzPrezziEScontiAcqDaMovimenti.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaMovimenti")
        End If
    End Sub

    Private Sub opzPrezziEScontiAcqDaFattura_Click(sender As Object, e As EventArgs) Handles opzPrezziEScontiAcqDaFattura.Click
        If opzPrezziEScontiAcqDaAnagrafica.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaAnagrafica")
        ElseIf opzPrezziEScontiAcqDaFattura.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaFattura")
        ElseIf opzPrezziEScontiAcqDaMovimenti.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaMovimenti")
        End If
    End Sub

    Private Sub opzPrezziEScontiAcqDaAnagrafica_Click(sender As Object, e As EventArgs) Handles opzPrezziEScontiAcqDaAnagrafica.Click
        If opzPrezziEScontiAcqDaAnagrafica.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaAnagrafica")
        ElseIf opzPrezziEScontiAcqDaFattura.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaFattura")
        ElseIf opzPrezziEScontiAcqDaMovimenti.Checked = True Then
            _Agg_StatoCampoTesto("PrezzoArticoloInDocAcquisto", "", "opzPrezziEScontiAcqDaMovimenti")
        End If
    End Sub

    Private Sub chkModalitàTouch_Click(sender As Object, e As EventArgs) Handles chkModalitàTouch.Click
        Dim bit As Boolean
        If chkModalitàTouch.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkModalitàTouch", "", bit)
    End Sub

    Private Sub chkMaxDocVendita_Click(sender As Object, e As EventArgs) Handles chkMaxDocVendita.Click
        Dim bit As Boolean
        If chkMaxDocVendita.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxDocVendita", "", bit)
    End Sub

    Private Sub chkMaxDocAcquisti_Click(sender As Object, e As EventArgs) Handles chkMaxDocAcquisti.Click
        Dim bit As Boolean
        If chkMaxDocAcquisti.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxDocAcquisti", "", bit)
    End Sub

    Private Sub chkMaxRicercaArticoli_Click(sender As Object, e As EventArgs) Handles chkMaxRicercaArticoli.Click
        Dim bit As Boolean
        If chkMaxRicercaArticoli.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxRicercaArticoli", "", bit)
    End Sub

    Private Sub chkMaxElencoArticoli_Click(sender As Object, e As EventArgs) Handles chkMaxElencoArticoli.Click
        Dim bit As Boolean
        If chkMaxElencoArticoli.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxElencoArticoli", "", bit)
    End Sub

    Private Sub chkMaxMovimentiArticoli_Clickd(sender As Object, e As EventArgs) Handles chkMaxMovimentiArticoli.Click
        Dim bit As Boolean
        If chkMaxMovimentiArticoli.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxMovimentiArticoli", "", bit)
    End Sub

    Private Sub chkMaxInventario_Click(sender As Object, e As EventArgs) Handles chkMaxInventario.Click
        Dim bit As Boolean
        If chkMaxInventario.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxInventario", "", bit)
    End Sub

    Private Sub chkCheckConnessione_Click(sender As Object, e As EventArgs) Handles chkCheckConnessione.Click
        Dim bit As Boolean
        If chkCheckConnessione.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkCheckConnessione", "", bit)
    End Sub

    Private Sub chkAvviaRegLogAttività_Click(sender As Object, e As EventArgs) Handles chkAvviaRegLogAttività.Click
        ' Besides storing the setting, the new state is assigned to ServizioRegLogAttivo on a new
        ' GestLogAttività instance. The assignment comes after _Agg_StatoCheckBox, and that
        ' instance is not shown here.
        Dim bit As Boolean
        If chkAvviaRegLogAttività.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        Dim frm As New GestLogAttività
        _Agg_StatoCheckBox("chkAvviaRegLogAttività", "", bit)
        frm.ServizioRegLogAttivo = bit
    End Sub

    Private Sub chkHiddenColOrdV_Click(sender As Object, e As EventArgs) Handles chkHiddenColOrdV.Click
        Dim bit As Boolean
        If chkHiddenColOrdV.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkHiddenColOrdV", "", bit)
    End Sub

    Private Sub btnParFattElettronica_Click(sender As Object, e As EventArgs) Handles btnParFattElettronica.Click
        ' Opens the electronic-invoicing API key form as a modal child of this screen.
        Dim frmFatPro As New frmApiKeyFattPro With {
            .Owner = Me
        }
        frmFatPro.ShowDialog()
    End Sub

    Private Sub lnlPathFileUtente_Click(sender As Object, e As EventArgs) Handles lnlPathFileUtente.Click
        ' Opens the configuration diagnostics form modally, with no owner set.
        Dim frm As New frmDiagnosticaConfig
        frm.ShowDialog()
    End Sub

    Public Function OttieniPercorsoUserConfig() As String
        ' PerUserRoamingAndLocal selects the local per-user file rather than the roaming one.
        ' FilePath gives the path where that file lives, whether or not it has been written yet.
        Dim config As System.Configuration.Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)

        ' Restituisce il percorso completo del file user.config
        Return config.FilePath
    End Function

    Private Sub chkNumSecObbligatoria_Click(sender As Object, e As EventArgs) Handles chkNumSecObbligatoria.Click
        Dim bit As Boolean
        If chkNumSecObbligatoria.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkNumSecObbligatoria", "", bit)
    End Sub

    Private Sub chkAvvisaSeTargaNonInserita_Click(sender As Object, e As EventArgs) Handles chkAvvisaSeTargaNonInserita.Click
        Dim bit As Boolean
        If chkAvvisaSeTargaNonInserita.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkAvvisaSeTargaNonInserita", "", bit)
    End Sub

    Private Sub btnSaveLayout_Click(sender As Object, e As EventArgs) Handles btnSaveLayout.Click

        ' Index 0 stores WithImage and index 1 stores GridOnly under LayoutPrintMode. With no
        ' selection (-1) nothing is stored, but the confirmation message below still appears.
        Select Case cmbLayoutPrint.SelectedIndex
            Case 0
                _Agg_StatoCampoTesto("LayoutPrintMode", "", "WithImage")
            Case 1
                _Agg_StatoCampoTesto("LayoutPrintMode", "", "GridOnly")
        End Select

        MessageBox.Show("Layout di stampa salvato correttamente!", My.Application.Info.Title,
              MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub chkMaxArchivioDoc_Click(sender As Object, e As EventArgs) Handles chkMaxArchivioDoc.Click
        Dim bit As Boolean
        If chkMaxArchivioDoc.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxArchivioDoc", "", bit)
    End Sub

    Private Sub chkMaxGestPagamenti_Click(sender As Object, e As EventArgs) Handles chkMaxGestPagamenti.Click
        Dim bit As Boolean
        If chkMaxGestPagamenti.Checked = True Then
            bit = True
        Else
            bit = False
        End If
        _Agg_StatoCheckBox("chkMaxGestPagamenti", "", bit)
    End Sub

    Private Sub btnContiPredef_Click(sender As Object, e As EventArgs) Handles btnContiPredef.Click
        ' Opens the default-accounts form modally with this screen as owner; nothing on this
        ' screen is refreshed when it closes.
        Dim frm As New frmContiPredefiniti With {
            .Owner = Me
        }
        frm.ShowDialog()


    End Sub
End Class
