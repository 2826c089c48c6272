''' <summary>
''' Richiesta di acquisto della licenza (menu Acquista della versione demo): raccoglie i dati del
''' cliente, la versione e i moduli desiderati e li invia per e-mail all'assistenza con
''' _InviaEmailAsync, insieme al codice identificativo della macchina, necessario per il codice di
''' sblocco.
''' </summary>
Public Class FormInviaEmailPerAcquisto

    ''' <summary>
    ''' On load the version list is filled and preset to index 1, and the customer fields are
    ''' prefilled from the current company's AZIENDA row. A failing query is only logged, so the
    ''' form still opens with blank fields for the user to fill in.
    ''' </summary>
    Private Sub FormInviaEmailPerAcquisto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        cmbVersione.Items.AddRange(New Object() {"Smart", "Full", "Enterprise", "Enterprise con contabilità"})
        cmbVersione.SelectedIndex = 1
        lblErrore.Text = ""
        Try
            Dim ds As DataSet = cl._DataSet("SELECT * FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'", "AZIENDA")
            ' Only the first returned row is used; with no row the text boxes stay empty.
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                Dim azienda As DataRow = ds.Tables(0).Rows(0)
                txtNominativo.Text = azienda("Denominazione").ToString().Trim()
                txtPartitaIva.Text = azienda("PartitaIVA").ToString().Trim()
                txtEmail.Text = azienda("Email").ToString().Trim()
                txtTelefono.Text = azienda("Telefono1").ToString().Trim()
            End If
        Catch ex As Exception
            LogErrore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: company name, e-mail format, Internet connection. The first failure
    ''' stops the send. The first two failures show their message in lblErrore and move focus to the
    ''' field at fault.
    ''' </summary>
    Private Sub btnInvia_Click(sender As Object, e As EventArgs) Handles btnInvia.Click
        lblErrore.Text = ""
        If Len2(Trim(txtNominativo.Text)) = 0 Then
            lblErrore.Text = "Inserire la ragione sociale."
            txtNominativo.Focus()
            Exit Sub
        End If
        If Not ValidaEmail(Trim(txtEmail.Text)) Then
            lblErrore.Text = "Indirizzo e-mail non corretto."
            txtEmail.Focus()
            Exit Sub
        End If
        If Not StatoConnessione.ConnessioneInternet Then
            MessageBox.Show("Connessione a Internet assente.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' If reading the machine code throws, the request is still sent, with an empty code in the
        ' body.
        Dim codMacchina As String
        Try
            codMacchina = CodiceIdentificativoMacchina()
        Catch ex As Exception
            codMacchina = ""
        End Try

        ' Each ticked module is listed by its checkbox caption; with none ticked, the body says
        ' "nessuno".
        Dim moduli As New List(Of String)
        If chkModuloVB.Checked Then moduli.Add(chkModuloVB.Text)
        If chkModuloSV.Checked Then moduli.Add(chkModuloSV.Text)
        If chkModuloPL.Checked Then moduli.Add(chkModuloPL.Text)

        ' The subject carries the assembly name and the company name; the body also records the
        ' installed program version and the chosen version text.
        Dim oggetto As String = "Richiesta acquisto " & My.Application.Info.AssemblyName & " - " & Trim(txtNominativo.Text)
        Dim corpo As String = "Richiesta di acquisto della licenza" & vbCrLf & vbCrLf &
            "- Ragione sociale: " & Trim(txtNominativo.Text) & vbCrLf &
            "- Partita IVA: " & Trim(txtPartitaIva.Text) & vbCrLf &
            "- E-mail: " & Trim(txtEmail.Text) & vbCrLf &
            "- Telefono: " & Trim(txtTelefono.Text) & vbCrLf &
            "- Versione richiesta: " & cmbVersione.Text & vbCrLf &
            "- Moduli: " & If(moduli.Count = 0, "nessuno", String.Join(", ", moduli)) & vbCrLf &
            "- Versione programma installata: " & Application.ProductVersion & vbCrLf &
            "- Codice identificativo macchina: " & codMacchina & vbCrLf & vbCrLf &
            "Note:" & vbCrLf & Trim(txtNote.Text)

        ' The confirmation and the closing of the form happen only if the call raises no
        ' exception. On an exception the cursor is restored, the error is logged and its message
        ' is shown, and the form stays open so the user can retry.
        Try
            Me.Cursor = Cursors.WaitCursor
            _InviaEmailAsync(oggetto, corpo, "", Nothing)
            Me.Cursor = Cursors.Default
            MessageBox.Show("Richiesta inviata." & vbCrLf & "Riceverete le informazioni per l'acquisto all'indirizzo " & Trim(txtEmail.Text) & ".",
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogErrore(ex)
            lblErrore.Text = "Invio non riuscito: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Closes without sending anything.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
