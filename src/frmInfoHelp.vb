Imports System.Runtime.CompilerServices
Imports System.Net.Mail


''' <summary>
''' Dialog that collects a question and a reply address, checks them, and e-mails them with the
''' program's activation and licence codes. On Shown it focuses a field chosen by the owner form's
''' name and prefills the address from the AZIENDA row of the current company. Clicking send checks
''' connectivity, then controllaDati sets the shared esito flag. Only when esito is True does
''' corpoEmail build RichiestaInfo, which InviaEmail then sends, so those two must run in that
''' order. The caller sets strFormRichiesta and must show the form with an owner, because Owner.Name
''' is read both on Shown and when choosing the subject.
''' </summary>
Public Class frmInfoHelp

    ''' <summary>
    ''' Service whose two calls supply the SMTP user name and password used in InviaEmail.
    ''' </summary>
    Dim myServiceWeb As New it.evralix.www.Service1

    ''' <summary>
    ''' Result of the last controllaDati run, read right after that call in btnInvia_Click.
    ''' </summary>
    Dim esito As Boolean
    Public strFormRichiesta As String

    Private Sub frmInfoHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()

    End Sub

    ''' <summary>
    ''' Focus is set here rather than in Load because a control can take focus only once the form is
    ''' visible.
    ''' </summary>
    Private Sub frmInfoHelp_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If Me.Owner.Name = "ContrattiCompravendita" Then
            txtEmail.Focus()
        Else
            txtRichiestaInformazioni.Focus()
        End If


        Dim EmailAzienda As String

        ' The reply field always starts with the company's stored address, replacing any text in
        ' it; the user may edit it before sending.
        EmailAzienda = cl.sqlScalar_str("SELECT Email FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'")

        txtEmail.Text = EmailAzienda


    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        Me.Close()

    End Sub


    Private Sub btnInvia_Click(sender As Object, e As EventArgs) Handles btnInvia.Click

        ' Checked first, so nothing is validated or built when there is no connection.
        If Not StatoConnessione.ConnessioneInternet Then
            MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        controllaDati()

        If esito Then

            corpoEmail()

            Me.Cursor = Cursors.WaitCursor

            ' Send runs on the UI thread and blocks until the server answers, which the wait
            ' cursor marks. If it throws, the success message and Close are skipped.
            Try
                InviaEmail()
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("Invio della richiesta non riuscito." & vbCrLf & ex.Message, "Attenzione",
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try

            Me.Cursor = Cursors.Default

            MessageBox.Show("Richiesta inviata!" & vbCrLf & "Riceverete a breve tutte le informazioni sull'argomento all'indirizzo Email indicato." & vbCrLf & vbCrLf &
                            "Cordiali Saluti" & vbCrLf & "by RALVEVIK s.r.l.s.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)


            Me.Close()

        End If


    End Sub


    ''' <summary>
    ''' Reset by the first row of corpoEmail and then filled with &amp;=, so each call holds one
    ''' full copy of the body.
    ''' </summary>
    Dim RichiestaInfo As String

    Function corpoEmail()


        RichiestaInfo = "Modulo invio Dati per informazioni sul prodotto " & My.Application.Info.AssemblyName & vbCrLf

        RichiestaInfo &= " " & vbCrLf

        RichiestaInfo &= "Cod. Attivazione: " & Trim(_LeggiCodAttivazioneDemo) & vbCrLf
        RichiestaInfo &= "Cod. Licenza: " & Trim(_LeggiCodAttivazLicenza) & vbCrLf

        ' Each row is a label plus a value ended by vbCrLf, giving a plain-text body; this row
        ' carries whatever the caller put in strFormRichiesta.
        RichiestaInfo &= "Form richiesta: " & strFormRichiesta & vbCrLf

        RichiestaInfo &= "Richiesta Informazioni: " & Trim(txtRichiestaInformazioni.Text) & vbCrLf

        RichiestaInfo &= " " & vbCrLf
        RichiestaInfo &= "E - mail per risposta: " & Trim(txtEmail.Text) & vbCrLf


    End Function

    Public Sub InviaEmail()

        Dim smtpPortNumber As String = "587"
        Dim smtpHost As String = "smtp.assistenza-officina.example"
        Dim emailFrom As String = "info@assistenza-officina.example"
        Dim emailTo As String = "info@assistenza-officina.example"
        Dim emailSubject As String

        If Me.Owner.Name = "ContrattiCompravendita" Then
            emailSubject = "Richiesta informazioni passaggio Enterprise-modulo contratti"
        Else
            emailSubject = "Richiesta informazioni su"
        End If

        ' Holds whatever corpoEmail left in RichiestaInfo, and is empty if corpoEmail has not run.
        Dim emailBody As String = RichiestaInfo

        Dim Userr As String = myServiceWeb._Generic1()
        Dim Mailpwww As String = myServiceWeb._Generic2_()

        ' SEND THE EMAIL MESSAGE
        Dim sm As New SmtpClient()
        sm.Credentials = New Net.NetworkCredential(Userr, Mailpwww)
        ' Port 587 with EnableSsl makes SmtpClient upgrade the connection with STARTTLS before it
        ' sends the credentials.
        sm.Port = Convert.ToInt32(smtpPortNumber)
        sm.Host = smtpHost
        sm.EnableSsl = True

        ' ISSUE EMAIL MESSAGE
        Dim mail As New MailMessage()
        mail = New MailMessage()
        mail.From = New MailAddress(emailFrom)
        mail.To.Add(emailTo)
        mail.Subject = emailSubject
        mail.Body = emailBody
        Try
            sm.Send(mail)
        Finally
            mail.Dispose()
            sm.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, leaving esito False and showing the
    ''' matching label and ErrorProvider icon. Earlier checks that passed have already cleared their
    ''' own markers. Returns no value; callers read esito.
    ''' </summary>
    Function controllaDati()


        If txtRichiestaInformazioni.Text = "" Then
            lblErroreMessaggio.Visible = True
            lblErroreMessaggio.Text = "ATTENZIONE: Inserire la richiesta."
            ErrorNominativo.SetError(txtRichiestaInformazioni, "ATTENZIONE: Inserire la richiesta.")
            esito = False
            Exit Function
        Else
            lblErroreMessaggio.Visible = False
            ErrorNominativo.SetError(txtRichiestaInformazioni, String.Empty)
        End If

        ' Length is taken on the untrimmed text: "ab" (2 characters) is rejected and "abc" (3)
        ' passes.
        Dim LimiteCar As Integer = 2

        If Len(txtRichiestaInformazioni.Text) <= LimiteCar Then
            lblErroreMessaggio.Visible = True
            lblErroreMessaggio.Text = "ATTENZIONE: richiesta non corretta."
            ErrorNominativo.SetError(txtRichiestaInformazioni, "ATTENZIONE: richiesta non corretta.")
            esito = False
            Return Nothing
        Else
            lblErroreMessaggio.Visible = False
            ErrorNominativo.SetError(txtRichiestaInformazioni, String.Empty)
        End If

        ' The address is trimmed before ValidaEmail sees it, matching how it is written into the
        ' body.
        If ValidaEmail(Trim(txtEmail.Text)) = False Then
            lblErrEmail.Visible = True
            lblErrEmail.Text = "Indirizzo E-mail non corretto"
            ErrorEmail.SetError(txtEmail, "Indirizzo E-mail non corretto")
            txtEmail.Focus()
            esito = False
            Return Nothing
        Else
            lblErrEmail.Visible = False
            ErrorEmail.SetError(txtEmail, String.Empty)
        End If


        ' Reached only when all three checks passed, so every error label is hidden before esito
        ' becomes True.
        lblErrEmail.Visible = False
        lblErroreMessaggio.Visible = False
        lblErroreMessaggio.Text = Nothing

        esito = True


    End Function


    ''' <summary>
    ''' Focused fields turn yellow on entry and back to white on exit, for both text boxes.
    ''' </summary>
    Private Sub txtRichiestaInformazioni_GotFocus(sender As Object, e As EventArgs) Handles txtRichiestaInformazioni.GotFocus
        YellowColor(txtRichiestaInformazioni)
    End Sub

    Private Sub txtRichiestaInformazioni_LostFocus(sender As Object, e As EventArgs) Handles txtRichiestaInformazioni.LostFocus
        WhiteColor(txtRichiestaInformazioni)
    End Sub

    Private Sub txtEmail_GotFocus(sender As Object, e As EventArgs) Handles txtEmail.GotFocus
        YellowColor(txtEmail)
    End Sub

    Private Sub txtEmail_LostFocus(sender As Object, e As EventArgs) Handles txtEmail.LostFocus
        WhiteColor(txtEmail)
    End Sub
End Class
