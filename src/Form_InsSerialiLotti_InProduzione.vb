''' <summary>
''' Records a lot code or serial number for one item in production and hands it back to the owning
''' Form_Articoli. The caller first runs InizializzaFormPerSeriale, which stores the item id and
''' type (2 for a lot, 3 for a serial) and enables or disables the date and quantity fields to
''' match. The date pickers write into the masked date boxes, and the quantity box filters
''' keystrokes and reformats on leaving. On Seleziona, InserisciSerialeLotto runs
''' VerificaInserimento, which shows error labels and sets InserimentoOK. It then parses the dates,
''' passes code, dates and flag to the owner, which must be a Form_Articoli for the cast to succeed,
''' and closes.
''' </summary>
Public Class Form_InsSerialiLotti_InProduzione

    Private intID_Art As Integer
    Private intID_TipologiaArt As Integer
    Private strDescrizioneArt As String
    ''' <summary>
    ''' Written by VerificaInserimento and forwarded to the owner, so it reflects the most recent
    ''' validation.
    ''' </summary>
    Private InserimentoOK As Boolean = False

    ''' <summary>
    ''' Must run before the form is shown: the item id and type it stores drive validation, the
    ''' duplicate check and the list button. Text, dates and the quantity are reset here.
    ''' </summary>
    Public Sub InizializzaFormPerSeriale(intIDart As Integer, intIDTipologiaArt As Integer, qta As Single)
        Try
            '
            ' qta in realtà non serve... il prodotto ha default qta=1
            '
            intID_Art = intIDart
            intID_TipologiaArt = intIDTipologiaArt
            txtIDArticolo.Text = intID_Art.ToString
            ' The quantity is shown with one decimal place, so 1 appears as 1.0 or 1,0 depending
            ' on the culture.
            txtQta.Text = FormatNumber(Mod_SqlDataHelper.DbDecimal(qta), 1)
            txtLottoSeriale.Text = Nothing
            txtDataScadenza.Clear()
            txtDataProdLotto.Clear()
            Dim strDescr As String = SQL_RicavaDescrizArt(intIDart)
            lblDescrArticolo.Text = Mod_SqlDataHelper.SafeText(strDescr).Trim
            ' Kept apart from the label so it can be passed to the list of existing serials and
            ' lots.
            strDescrizioneArt = Mod_SqlDataHelper.SafeText(strDescr).Trim
            txtIDTipologiaArt.Text = intID_TipologiaArt.ToString
            ' A lot may carry expiry and production dates. A serial carries neither. Both lock the
            ' quantity. Any other type leaves the fields as the designer set them.
            If intIDTipologiaArt = 2 Then
                lblNumSerLotto.Text = "Codice Lotto"
                txtQta.Enabled = False
                txtDataScadenza.Enabled = True
                dteDataScad.Enabled = True
                txtDataProdLotto.Enabled = True
                dteDataProd.Enabled = True
            ElseIf intIDTipologiaArt = 3 Then
                lblNumSerLotto.Text = "Numero Seriale"
                txtDataScadenza.Enabled = False
                dteDataScad.Enabled = False
                txtDataProdLotto.Enabled = False
                dteDataProd.Enabled = False
                txtQta.Enabled = False
            End If
            '
            txtLottoSeriale.Focus()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'inizializzazione della form seriali/lotti in produzione." & vbCrLf & ex.Message, "Seriali/Lotti in produzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Focus only takes effect on a visible form, so focus is set again on every activation as well
    ''' as in Load and initialisation.
    ''' </summary>
    Private Sub Form_InsSerialiLotti_InProduzione_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtLottoSeriale.Focus()
    End Sub

    Private Sub Form_InsSerialiLotti_InProduzione_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Form_InsSerialiLotti_InProduzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = VariabiliGlobali.IconaProgramma
        txtLottoSeriale.Focus()
    End Sub

    Private Sub dteDataProd_ValueChanged(sender As Object, e As EventArgs) Handles dteDataProd.ValueChanged
        ' The narrow picker works as a drop-down button: picking a day writes it in the dd/MM/yyyy
        ' layout that fits the 00/00/0000 mask of the box beside it.
        txtDataProdLotto.Text = (dteDataProd.Value.ToString("dd/MM/yyyy"))
    End Sub

    Private Sub txtDataProdLotto_GotFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.GotFocus
        Call VariabiliGlobali.YellowColor(txtDataProdLotto)
    End Sub
    Private Sub txtDataProdLotto_LostFocus(sender As Object, e As EventArgs) Handles txtDataProdLotto.LostFocus
        Call VariabiliGlobali.WhiteColor(txtDataProdLotto)
    End Sub

    Private Sub dteDataScad_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScad.ValueChanged
        ' Same mirroring for the expiry date.
        txtDataScadenza.Text = (dteDataScad.Value.ToString("dd/MM/yyyy"))
    End Sub

    Private Sub txtDataScadenza_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.GotFocus
        Call VariabiliGlobali.YellowColor(txtDataScadenza)
    End Sub
    Private Sub txtDataScadenza_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.LostFocus
        Call VariabiliGlobali.WhiteColor(txtDataScadenza)
    End Sub

    Private Sub txtQta_GotFocus(sender As Object, e As EventArgs) Handles txtQta.GotFocus
        Call VariabiliGlobali.YellowColor(txtQta)
    End Sub
    Private Sub txtQta_LostFocus(sender As Object, e As EventArgs) Handles txtQta.LostFocus
        Call VariabiliGlobali.WhiteColor(txtQta)
        ' Leaving the box empty, or with text that is not a number, restores 1. Otherwise the
        ' text is parsed and given one decimal, so 2 becomes 2.0 (or 2,0).
        If VerificaLunghezzaNulla.Len2(txtQta.Text) = 0 Then
            txtQta.Text = FormatNumber(1, 1)
        Else
            Dim qtaSngl As Single
            Try
                qtaSngl = CSng(txtQta.Text)
            Catch ex As InvalidCastException
                qtaSngl = 1
            End Try
            txtQta.Text = FormatNumber(qtaSngl, 1)
        End If
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        Call VariabiliGlobali.YellowColor(txtLottoSeriale)
    End Sub
    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        Call VariabiliGlobali.WhiteColor(txtLottoSeriale)
    End Sub

    ''' <summary>
    ''' Lets through only digits, backspace (8), code 24 and one decimal separator. A rejected key
    ''' is replaced by Chr(0).
    ''' </summary>
    Private Sub txtQta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtQta.KeyPress
        Dim NumericCheck As Short
        NumericCheck = Asc(e.KeyChar)
        If NumericCheck < 48 And NumericCheck <> 24 And NumericCheck <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            NumericCheck = 0
        ElseIf NumericCheck > 57 Then
            NumericCheck = 0
        End If

        ' A typed point is turned into a comma (44), so both keys give the same separator.
        If e.KeyChar = "." Then
            NumericCheck = 44
        End If

        ' A separator cannot be the first character.
        If txtQta.TextLength = 0 And NumericCheck = 44 Then
            NumericCheck = 0
        End If
        '
        If NumericCheck = 44 And txtQta.Text.IndexOf(",") >= 0 Then
            NumericCheck = 0
        End If
        e.KeyChar = Chr(NumericCheck)
    End Sub
    Private Sub btnInsSerialeLotto_Click(sender As Object, e As EventArgs) Handles btnInsSerialeLotto.Click
        InserisciSerialeLotto()
    End Sub

    ''' <summary>
    ''' Stops at the first failure: empty quantity, then VerificaInserimento, then an unreadable
    ''' production date. Only when all pass does it call the owner and close the form.
    ''' </summary>
    Sub InserisciSerialeLotto()
        Try
            lblErrLotto.Visible = False
            lblErrScadenza.Visible = False
            If VerificaLunghezzaNulla.Len2(txtQta.Text) = 0 Then
                Windows.Forms.MessageBox.Show("Inserire la Quantità!", "Attenzione", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtQta.Focus()
                Exit Sub
            End If
            If VerificaInserimento() = False Then
                Exit Sub
            End If
            Dim DataScad As Date? = Nothing
            Dim DataProd As Date? = Nothing
            Dim stringa As String = ""
            stringa = Mod_SqlDataHelper.SafeText(txtLottoSeriale.Text).Trim
            ' Only lots send dates. A serial sends Nothing for both expiry and production.
            If intID_TipologiaArt = 2 Then
                DataScad = Mod_SqlDataHelper.ToNullableDate(txtDataScadenza.Text)
                ' The production date is optional: an empty mask leaves DataProd as Nothing, and
                ' only text that does not parse is refused.
                If Not Mod_SqlDataHelper.MaskedDateIsEmpty(txtDataProdLotto) Then
                    DataProd = Mod_SqlDataHelper.ToNullableDate(txtDataProdLotto.Text)
                    If DataProd Is Nothing Then
                        lblErrScadenza.Visible = True
                        lblErrScadenza.Text = "Data Produzione errata"
                        txtDataProdLotto.Focus()
                        Exit Sub
                    End If
                End If
            End If
            '
            ' qui richiamo la funzione nella form
            ' per valorizzare nella form la variabile e per eseguire l'inserimento in tabella una volta accettato il prodotto da form
            '
            CType(Me.Owner, Form_Articoli).valorizzaVariabileLottiSerialiDiProduzione(stringa, DataScad, DataProd, InserimentoOK)
            '
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'inserimento del seriale/lotto in produzione." & vbCrLf & ex.Message, "Seriali/Lotti in produzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs every check without returning early, so several errors can show at once. The focus ends
    ''' on the last failing field. Example: a lot with no code and no expiry shows both labels and
    ''' leaves the focus on the expiry box.
    ''' </summary>
    Function VerificaInserimento() As Boolean
        Try
            Dim stato As Boolean = True
            ' The quantity is read as a decimal here. The serial branch uses it to refuse more
            ' than one unit.
            Dim qt As Decimal = Mod_SqlDataHelper.DbDecimal(txtQta.Text)
            lblErrLotto.Visible = False
            lblErrScadenza.Visible = False
            ' A quantity of zero or less fails with no label, only by moving the focus.
            If qt <= 0 Then
                txtQta.Focus()
                stato = False
            End If
            If intID_TipologiaArt = 2 Then
                If VerificaLunghezzaNulla.Len2(txtLottoSeriale.Text) = 0 Then
                    lblErrLotto.Text = "Numero Lotto Mancante"
                    lblErrLotto.Visible = True
                    txtLottoSeriale.Focus()
                    stato = False
                End If
                If Mod_SqlDataHelper.MaskedDateIsEmpty(txtDataScadenza) Then
                    lblErrScadenza.Text = "Data Scadenza mancante"
                    lblErrScadenza.Visible = True
                    txtDataScadenza.Focus()
                    stato = False
                ElseIf Mod_SqlDataHelper.ToNullableDate(txtDataScadenza.Text) Is Nothing Then
                    lblErrScadenza.Visible = True
                    lblErrScadenza.Text = "Data Scadenza errata"
                    txtDataScadenza.Focus()
                    stato = False
                End If
                ' Production-date errors reuse lblErrScadenza, so this text replaces an expiry
                ' message set just above.
                If Not Mod_SqlDataHelper.MaskedDateIsEmpty(txtDataProdLotto) Then
                    If Mod_SqlDataHelper.ToNullableDate(txtDataProdLotto.Text) Is Nothing Then
                        lblErrScadenza.Visible = True
                        lblErrScadenza.Text = "Data Produzione errata"
                        txtDataProdLotto.Focus()
                        stato = False
                    End If
                End If
            End If
            If intID_TipologiaArt = 3 Then
                If VerificaLunghezzaNulla.Len2(txtLottoSeriale.Text) = 0 Then
                    lblErrLotto.Visible = True
                    lblErrLotto.Text = "Numero Seriale Mancante"
                    txtLottoSeriale.Focus()
                    stato = False
                ElseIf verificaEsistSerialePerArticolo(Mod_SqlDataHelper.DbInteger(txtIDArticolo.Text), Mod_SqlDataHelper.SafeText(txtLottoSeriale.Text).Trim) = True Then
                    lblErrLotto.Visible = True
                    lblErrLotto.Text = "Seriale già registrato per questo Articolo"
                    txtLottoSeriale.Focus()
                    stato = False
                ElseIf qt > 1 Then
                    lblErrLotto.Visible = True
                    lblErrLotto.Text = "Seriali caricati più di una volta "
                    txtQta.Focus()
                    stato = False
                End If

            End If
            '
            InserimentoOK = stato
            VerificaInserimento = stato
        Catch ex As Exception
            ' Any exception counts as a failed check, so the owner is not called.
            InserimentoOK = False
            MessageBox.Show("Errore durante la verifica del seriale/lotto in produzione." & vbCrLf & ex.Message, "Seriali/Lotti in produzione", MessageBoxButtons.OK, MessageBoxIcon.Error)
            VerificaInserimento = False
        End Try
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closes without calling the owner, so nothing is handed back.
        Me.Close()
    End Sub


    Private Sub btnApriElencoSerialiLotti_Click(sender As Object, e As EventArgs) Handles btnApriElencoSerialiLotti.Click
        ' Both types open the same list with the same arguments, passing this form, the item id,
        ' the type and the cached description. Afterwards the error labels are cleared.
        If intID_TipologiaArt = 2 Then
            AperturaForm.visElencoSerialiLotto(Me, intID_Art, intID_TipologiaArt, 0, strDescrizioneArt)
        ElseIf intID_TipologiaArt = 3 Then
            AperturaForm.visElencoSerialiLotto(Me, intID_Art, intID_TipologiaArt, 0, strDescrizioneArt)
        End If
        lblErrLotto.Visible = False
        lblErrScadenza.Visible = False
    End Sub


End Class
