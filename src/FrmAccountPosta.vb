''' <summary>
''' Account di posta elettronica per l'invio delle e-mail (tabella TabServerEmail): server SMTP,
''' porta, SSL, credenziali, mittente, destinatari predefiniti e account predefinito. btnSelect
''' sceglie l'account (IDServerPosta in intElementoSel); btnConfigura rende modificabili i dati.
''' Dalle impostazioni il chiamante nasconde btnConfigura e rinomina btnSelect in "Configura":
''' in quel caso btnSelect apre la configurazione.
''' </summary>
Public Class FrmAccountPosta

    ''' <summary>IDServerPosta dell'account mostrato; 0 = nuovo account.</summary>
    Private intIDAccount As Integer
    ''' <summary>
    ''' Set to True only by btnSelect_Click before it closes the form; FormClosed reads it, so
    ''' closing in any other way resets intElementoSel to 0 and the caller sees no choice.
    ''' </summary>
    Private voceScelta As Boolean

    Private Sub FrmAccountPosta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        voceScelta = False
        ' The details stay read-only until btnConfigura, or btnSelect when it acts as "Configura",
        ' enables them.
        grpDettaglio.Enabled = False
        ' 0 shows the first account in description order.
        CaricaElenco(0)
    End Sub

    ''' <summary>
    ''' Rebinds the grid to every account, clears the details, then shows the row whose
    ''' IDServerPosta equals idDaMostrare, or the first row for 0. If no row matches, the details
    ''' stay cleared and intIDAccount stays 0, so the next save inserts.
    ''' </summary>
    Private Sub CaricaElenco(ByVal idDaMostrare As Integer)
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabServerEmail ORDER BY DescrizioneAccount", "TabServerEmail")
        ' With no table returned the grid keeps its old rows and the details are not cleared.
        If ds.Tables.Count = 0 Then Exit Sub
        dgAccount.DataSource = ds.Tables(0)
        Pulisci()
        For Each riga As DataGridViewRow In dgAccount.Rows
            ' OrElse stops at idDaMostrare = 0, so the ID cell is not read in that case.
            If idDaMostrare = 0 OrElse CInt(riga.Cells("IDServerPosta").Value) = idDaMostrare Then
                ' Setting CurrentCell also moves CurrentRow, which btnSelect_Click reads.
                dgAccount.CurrentCell = riga.Cells("DescrizioneAccount")
                MostraAccount(riga)
                Exit For
            End If
        Next
    End Sub

    Private Sub dgAccount_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgAccount.CellClick
        ' Header clicks carry RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then MostraAccount(dgAccount.Rows(e.RowIndex))
    End Sub

    Private Shared Function Bit(ByVal valore As Object) As Boolean
        ' A DBNull column reads as False instead of making CBool throw.
        Return Not IsDBNull(valore) AndAlso CBool(valore)
    End Function

    Private Sub MostraAccount(ByVal riga As DataGridViewRow)
        ' Reading the bound DataRow gives every column of the table, whether or not the grid shows
        ' it.
        Dim dati As DataRow = CType(riga.DataBoundItem, DataRowView).Row
        ' This ID is what btnSalva_Click uses to choose between UPDATE and INSERT.
        intIDAccount = CInt(dati("IDServerPosta"))
        txtDescrizioneAccount.Text = dati("DescrizioneAccount").ToString()
        txtEmailMittente.Text = dati("EmailMIttente").ToString()
        txtNomeMittente.Text = dati("NomeMittente").ToString()
        txtServerSMTP.Text = dati("ServerSMTP").ToString()
        txtPortaSMTP.Text = dati("PortaSMTP").ToString()
        chkEnableSSL.Checked = Bit(dati("EnableSSL"))
        chkCredenziali.Checked = Bit(dati("Credenziali"))
        txtUsername.Text = dati("Username").ToString()
        txtPassword.Text = dati("Password").ToString()
        txtDestinatariPredefiniti.Text = dati("DestinatariPredefiniti").ToString()
        txtDestinatariPredefinitiCcn.Text = dati("DestinatariPredefinitiCcn").ToString()
        chkConfermaDiLettura.Checked = Bit(dati("ConfermaDiLettura"))
        chkPredefinito.Checked = Bit(dati("Predefinito"))
    End Sub

    Private Sub Pulisci()
        ' ID 0 makes the next save an insert.
        intIDAccount = 0
        ' Only TextBox and CheckBox controls placed directly in grpDettaglio are reset; controls
        ' nested in inner containers are not reached.
        For Each ctl As Control In grpDettaglio.Controls
            If TypeOf ctl Is TextBox Then ctl.Text = ""
            If TypeOf ctl Is CheckBox Then CType(ctl, CheckBox).Checked = False
        Next
        txtPortaSMTP.Text = "25"
    End Sub

    Private Sub btnConfigura_Click(sender As Object, e As EventArgs) Handles btnConfigura.Click
        grpDettaglio.Enabled = True
        txtDescrizioneAccount.Focus()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' A hidden btnConfigura means the caller opened the form from the settings.
        If Not btnConfigura.Visible Then
            ' Aperta dalle impostazioni: il pulsante fa da "Configura".
            btnConfigura_Click(sender, e)
            Exit Sub
        End If
        If dgAccount.CurrentRow Is Nothing Then Exit Sub
        ' intElementoSel is the shared value the caller reads after this form closes.
        intElementoSel = CInt(dgAccount.CurrentRow.Cells("IDServerPosta").Value)
        voceScelta = True
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        ' Clearing the selection together with Pulisci leaves intIDAccount at 0, so the next save
        ' inserts.
        dgAccount.ClearSelection()
        Pulisci()
        txtDescrizioneAccount.Focus()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If Len2(Trim(txtServerSMTP.Text)) = 0 OrElse Not ValidaEmail(Trim(txtEmailMittente.Text)) Then
            MessageBox.Show("Indicare il server SMTP e un indirizzo e-mail del mittente valido.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim porta As Integer
        ' The port must parse as an Integer: "587" passes, "25a" is rejected. It is stored as the
        ' text of the parsed number, so " 0587" becomes "587".
        If Not Integer.TryParse(Trim(txtPortaSMTP.Text), porta) Then
            MessageBox.Show("La porta deve essere un numero.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The password is the only text kept untrimmed, so its leading and trailing spaces are
        ' saved.
        Dim parametri As New Dictionary(Of String, Object) From {
            {"@DescrizioneAccount", Trim(txtDescrizioneAccount.Text)},
            {"@DestinatariPredefinitiCcn", Trim(txtDestinatariPredefinitiCcn.Text)},
            {"@DestinatariPredefiniti", Trim(txtDestinatariPredefiniti.Text)},
            {"@Username", Trim(txtUsername.Text)},
            {"@Password", txtPassword.Text},
            {"@ServerSMTP", Trim(txtServerSMTP.Text)},
            {"@PortaSMTP", porta.ToString()},
            {"@EnableSSL", chkEnableSSL.Checked},
            {"@Credenziali", chkCredenziali.Checked},
            {"@ConfermaDiLettura", chkConfermaDiLettura.Checked},
            {"@EmailMIttente", Trim(txtEmailMittente.Text)},
            {"@NomeMittente", Trim(txtNomeMittente.Text)},
            {"@Predefinito", chkPredefinito.Checked}}

        ' Un solo account predefinito.
        If chkPredefinito.Checked Then cl._sql_comando("UPDATE TabServerEmail SET [Predefinito] = 0")

        If intIDAccount = 0 Then
            cl._ExecuteNonQueryParam("INSERT INTO [TabServerEmail] ([DescrizioneAccount], [DestinatariPredefinitiCcn], [DestinatariPredefiniti], [Username], [Password], [ServerSMTP], [PortaSMTP], [EnableSSL], [Credenziali], [ConfermaDiLettura], [EmailMIttente], [NomeMittente], [Predefinito]) " &
                                     "VALUES (@DescrizioneAccount, @DestinatariPredefinitiCcn, @DestinatariPredefiniti, @Username, @Password, @ServerSMTP, @PortaSMTP, @EnableSSL, @Credenziali, @ConfermaDiLettura, @EmailMIttente, @NomeMittente, @Predefinito)", parametri)
            ' The highest IDServerPosta is taken as the row just inserted, and that row is shown.
            CaricaElenco(cl._sqlScalar_int("SELECT MAX(IDServerPosta) FROM TabServerEmail", Nothing))
        Else
            ' The ID parameter is added only here, because the INSERT text does not use it.
            parametri.Add("@IDServerPosta", intIDAccount)
            cl._ExecuteNonQueryParam("UPDATE [TabServerEmail] SET [DescrizioneAccount] = @DescrizioneAccount, [DestinatariPredefinitiCcn] = @DestinatariPredefinitiCcn, " &
                                     "[DestinatariPredefiniti] = @DestinatariPredefiniti, [Username] = @Username, [Password] = @Password, [ServerSMTP] = @ServerSMTP, " &
                                     "[PortaSMTP] = @PortaSMTP, [EnableSSL] = @EnableSSL, [Credenziali] = @Credenziali, [ConfermaDiLettura] = @ConfermaDiLettura, " &
                                     "[EmailMIttente] = @EmailMIttente, [NomeMittente] = @NomeMittente, [Predefinito] = @Predefinito WHERE [IDServerPosta] = @IDServerPosta", parametri)
            ' Reloading with the same ID keeps the edited account selected.
            CaricaElenco(intIDAccount)
        End If
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' An account not yet saved has nothing to delete.
        If intIDAccount = 0 Then Exit Sub
        If MessageBox.Show("Eliminare l'account " & Trim(txtDescrizioneAccount.Text) & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        cl._sql_comando("DELETE FROM TabServerEmail WHERE IDServerPosta = '" & intIDAccount & "'")
        ' After deletion the first account is shown.
        CaricaElenco(0)
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub FrmAccountPosta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' A close not preceded by a choice clears any value left in intElementoSel.
        If Not voceScelta Then intElementoSel = 0
    End Sub

End Class
