Imports System.Threading

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnGeneraOrdineSottoscorta As Button
    Friend WithEvents TimerSottoscorta As System.Windows.Forms.Timer

    Dim thSottoScorta As Thread
    Delegate Sub _VerSottoScorta()
    Private Delegate Sub LoadComboBoxDelegate()
    ''' <summary>
    ''' bitClickPulsante is True when the user pressed the under-stock button and False for an
    ''' automatic check. The automatic path asks for confirmation first. The button path opens the
    ''' dialog directly. When nothing is under stock, only the button path tells the user.
    ''' </summary>
    Public Sub GeneraOrdineDaArtSottoscorta(bitClickPulsante As Boolean)
        Dim coll As New Collection
        ' The new Collection created above is replaced by the one CollectionArtSottoScorta
        ' returns, so Count reflects the current document.
        coll = CollectionArtSottoScorta()
        If coll.Count > 0 Then
            If bitClickPulsante = False Then
                If MessageBox.Show("Nel documento sono presenti articoli in sottoscorta" & vbCrLf & "Si desidera generare un ordine per i seguenti articoli?",
                                   "Generazione Ordine da articoli in sottoscorta",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Information) = vbNo Then
                    Exit Sub
                End If
            End If
            ' The dialog gets the source document's ID, year and type, plus the under-stock
            ' collection. ShowDialog blocks until the dialog closes, so the re-check below sees
            ' the state after any order was generated.
            With New frmArtSottoscortaPerOrdine

                .Owner = Me
                .intIDDoc_Fattura_Vbanco_Origine = intIDFattura
                .intAnnoDocumento = intAnnoDocumento
                .intIDTipoDoc_Fattura_Vbanco = intTipoDocumento
                .collectionArtInSottoscorta = coll
                .FormPadre = Me.Name
                .ShowDialog()

            End With

            ' Re-check in the background so the button stops blinking if ordering cleared the
            ' under-stock items.
            VerificaSottoscorta()
        Else
            If bitClickPulsante = True Then
                MessageBoxAutoClose.Show("Nel documento non sono presenti articoli in sottoscorta.", "Attenzione")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Flipped on every timer tick to alternate the button image.
    ''' </summary>
    Dim dk As Boolean
    ''' <summary>
    ''' Each tick forces a 500 ms interval, flips dk and swaps the image. A red/black cycle
    ''' therefore takes two ticks, about one second. Stopping is done only by _VerificaSottoscorta.
    ''' </summary>
    Private Sub TimerSottoscorta_Tick(sender As Object, e As EventArgs)
        TimerSottoscorta.Interval = 500
        TimerSottoscorta.Enabled = True
        TimerSottoscorta.Start()
        dk = Not dk
        If dk Then
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_red
        Else
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black
        End If

    End Sub
    ''' <summary>
    ''' Runs on the UI thread because it touches the timer and the button image. With no under-stock
    ''' items it stops the timer and resets the black image, so the button is not left red
    ''' mid-blink.
    ''' </summary>
    Public Sub _VerificaSottoscorta()
        Dim collArticoliInSottoscorta As New Collection
        collArticoliInSottoscorta = CollectionArtSottoScorta()
        If collArticoliInSottoscorta.Count > 0 Then
            TimerSottoscorta.Start()
        Else
            TimerSottoscorta.Stop()
            btnGeneraOrdineSottoscorta.Image = My.Resources.w10_decrease_32_black
        End If

    End Sub
    ''' <summary>
    ''' Starts a new thread on every call and returns immediately; thSottoScorta always refers to
    ''' the latest one.
    ''' </summary>
    Public Sub VerificaSottoscorta()
        thSottoScorta = New Thread(AddressOf Me.WorkVerificaSottoScorta)
        thSottoScorta.Start()
    End Sub

    ''' <summary>
    ''' Waits 500 ms, then marshals _VerificaSottoscorta onto the UI thread with Invoke. If the form
    ''' has no window handle, InvokeRequired is False and no check runs. Any exception raised by
    ''' Invoke is discarded.
    ''' </summary>
    Public Sub WorkVerificaSottoScorta()

        Dim UpdateThreadMethod As New _VerSottoScorta(AddressOf _VerificaSottoscorta)
        System.Threading.Thread.Sleep(500)
        If Me.InvokeRequired Then
            Try
                Me.Invoke(UpdateThreadMethod)
            Catch ex As Exception

            End Try
        End If

    End Sub
    ''' <summary>
    ''' Swaps the registered-customer label for a free-text box and back; focus moves to the box
    ''' only when it is shown.
    ''' </summary>
    Private Sub checkClienteLibero_Click(sender As Object, e As EventArgs)

        If checkClienteLibero.Checked Then
            txtCliente.Visible = False
            txtClienteManuale.Visible = True
            txtClienteManuale.Focus()
        Else
            txtCliente.Visible = True
            txtClienteManuale.Visible = False
        End If
    End Sub

    Private Sub txtClienteManuale_GotFocus(sender As Object, e As EventArgs) Handles txtClienteManuale.GotFocus
        YellowColor(txtClienteManuale)
    End Sub

    Private Sub txtClienteManuale_LostFocus(sender As Object, e As EventArgs) Handles txtClienteManuale.LostFocus
        WhiteColor(txtClienteManuale)
    End Sub
    ''' <summary>
    ''' intElementoSel is reset to 0 before the bank list opens, so 0 afterwards means no bank was
    ''' chosen. With an empty IBAN the label still ends in "Iban: ".
    ''' </summary>
    Private Sub btnBanca_Click(sender As Object, e As EventArgs) Handles btnBanca.Click

        intElementoSel = 0
        visElencoBanche(Me, 0)

        If intElementoSel = 0 Or intElementoSel = 0 Then Exit Sub

        Dim IntrNome As String
        Dim strDescrizioneBanca As String
        IntrNome = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")
        Dim strIban As String
        Dim strIban1 As String

        strIban = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & intElementoSel & "'")
        If strIban.Length = 0 Then
            strIban1 = "Iban: "
        Else
            strIban1 = "Iban: " & strIban
        End If
        'Scrivo ID Banca selezionata e Nome Banca nella texbox nascosta
        txtIDBancaNs.Text = intElementoSel
        txtBancaAzienda.Text = Trim(IntrNome)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & strIban1
        ' Name and IBAN text are joined with no separator and the name is not trimmed; this string
        ' is written to the instalment rows.
        strDescrizioneBanca = IntrNome & strIban1
        ' Only when Registra is True are instalment rows rewritten. Rows credited to "Banca" get
        ' the chosen bank, and every other row is cleared to 0 and an empty description.
        If Registra = True Then
            For i = 0 To dgRatePagamenti.RowCount - 1
                If CStr(dgRatePagamenti.Item("dgAccreditoInConto", i).Value) = "Banca" Then
                    dgRatePagamenti.Item("dgIDBancaAzienda", i).Value = intElementoSel
                    dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value = strDescrizioneBanca
                Else
                    dgRatePagamenti.Item("dgIDBancaAzienda", i).Value = 0
                    dgRatePagamenti.Item("dgDescrBancaAzienda", i).Value = ""
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the bank tied to the payment method. A result of 0 falls back to the company's default
    ''' bank.
    ''' </summary>
    Private Sub SelezionaBancaAssociataModalità(intModPag As Integer)
        Dim intIDBanca As Integer
        intIDBanca = cl._sqlScalar_int("SELECT IDBanca FROM TabModalitaPagamento WHERE IDModPagamento ='" & intModPag & "'", Nothing)
        If intIDBanca = 0 Then
            BancaPredefinitaAzienda()
        Else
            DatiBancaPerIDBanca(intIDBanca)
        End If

    End Sub
    ''' <summary>
    ''' The default is the bank row with IDAnagrafica 0 and Predefinito True.
    ''' </summary>
    Private Sub BancaPredefinitaAzienda()
        Dim intIDBanca As Integer
        intIDBanca = cl._sqlScalar_int("SELECT IDBanca FROM TabBanche WHERE IDAnagrafica = '0' AND Predefinito = 'True'", Nothing)
        DatiBancaPerIDBanca(intIDBanca)
    End Sub
    ''' <summary>
    ''' Unlike btnBanca_Click, the label gets the trimmed IBAN with no "Iban: " prefix, and the
    ''' instalment grid is not touched.
    ''' </summary>
    Private Sub DatiBancaPerIDBanca(intIDBanca As Integer)
        Dim strNomeBanca As String
        Dim strIBanBanca As String

        strNomeBanca = cl.sqlScalar_str("SELECT NomeBanca FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'")
        strIBanBanca = cl.sqlScalar_str("SELECT IBAN FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'")
        Dim intIDConto As Integer = cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca = '" & intIDBanca & "'", Nothing)

        txtIDBancaNs.Text = intIDBanca
        txtBancaAzienda.Text = Trim(strNomeBanca)
        lblBancaRifAzienda.Text = "Banca Rif. ns Azienda - " & Trim(strIBanBanca)

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not on a SelectedValue set in code.
    ''' That is why btnPagamento_Click applies the bank itself.
    ''' </summary>
    Private Sub cmbPagamento_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPagamento.SelectionChangeCommitted
        Dim intCmbModPag As Integer
        intCmbModPag = cmbPagamento.SelectedValue
        SelezionaBancaAssociataModalità(intCmbModPag)

    End Sub

    ''' <summary>
    ''' The current text is saved before the list opens, and PopolaModPagamenti reloads the combo
    ''' afterwards. If nothing was picked, the saved text is restored, or cleared when it was empty.
    ''' Otherwise the picked method is selected and its bank applied.
    ''' </summary>
    Private Sub btnPagamento_Click(sender As Object, e As EventArgs) Handles btnPagamento.Click
        Try
            intElementoSel = 0

            Dim strModPag As String = cmbPagamento.Text
            visModPagamento(Me)
            PopolaModPagamenti()
            If intElementoSel = 0 Or intElementoSel = 0 Then


                If Len2(strModPag) = 0 Then
                    cmbPagamento.Text = Nothing
                Else
                    cmbPagamento.Text = strModPag
                End If

            Else
                cmbPagamento.SelectedValue = intElementoSel
                SelezionaBancaAssociataModalità(intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try

    End Sub
    ''' <summary>
    ''' Maps the method's AccreditoIn value to an account ID. "Banca" uses the account of the bank
    ''' in txtIDBancaNs, or the default bank account when that is empty or 0. "Cassa" uses the
    ''' default cash account, and anything else gives 0. Any exception is shown to the user and also
    ''' gives 0.
    ''' </summary>
    Private Function IDContoPerModalitàPag(intModPag As Integer) As Integer
        Try

            Dim strTipoDestinazione As String = cl.sqlScalar_str("SELECT AccreditoIn FROM TabModalitaPagamento WHERE IDModPagamento='" & intModPag & "'")
            Select Case strTipoDestinazione
                Case "Banca"
                    Dim intIDBanca As Integer
                    Dim intIDConto As Integer
                    ' Len2 and intIDBanca are used as Booleans, so any non-zero value counts as
                    ' True. Example: an empty txtIDBancaNs gives intIDBanca 0, and the default
                    ' bank account is returned.
                    If Len2(txtIDBancaNs.Text) Then
                        intIDBanca = Convert.ToInt32(txtIDBancaNs.Text)
                    Else
                        intIDBanca = 0
                    End If

                    If intIDBanca Then
                        intIDConto = cl._sqlScalar_int("SELECT IDConto FROM TabBanche WHERE IDBanca='" & intIDBanca & "'", Nothing)
                    Else
                        intIDConto = cl.idContoBancaPredefinito()
                    End If

                    Return intIDConto

                Case "Cassa"
                    Return cl.idContoCassaPredefinito
                Case Else
                    Return 0

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return 0
        End Try



    End Function
    ''' <summary>
    ''' Groups one payment method's ID, description, type, coding, command and whether the paid
    ''' amount is used.
    ''' </summary>
    Private Structure DatiPagamentoECR
        Public IDModPagamento As Integer
        Public DescrizioneModalita As String
        Public TipoPagamento As String
        Public CodificaMP As String
        Public Comando As String
        Public UsaImportoVersato As Boolean
    End Structure
End Class
