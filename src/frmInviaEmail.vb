' Composes and sends e-mail through a chosen SMTP account. Load fills the account and template
' lists while bitCaricamento keeps their handlers idle, then applies the account's Bcc proposal
' and, for a single contact, the default PDF template. Templates and the file dialog add
' attachments through AllegaFIle, which keeps PercorsiAllegati and lstAllegati in the same order,
' so removing by the selected index drops the matching path. btnInvia checks every address, then
' sends one message to all recipients or one per recipient, replacing #DestinatarioNome# each
' time. The account and template editors open modally, with intElementoSel saved and restored
' around them.
Imports System.IO

''' <summary>
''' Invio di e-mail ai clienti con l'account di posta scelto (TabServerEmail, clsSmtp): destinatari,
''' copia, copia nascosta (proposta dall'account), un modello (TabModelliEmail) che dà oggetto, testo
''' e allegati, e gli allegati passati dal chiamante con AllegaFIle (i PDF dei documenti). La rubrica
''' aggiunge i nominativi che hanno un'e-mail; con più destinatari si può mandare un messaggio per
''' ciascuno, e #DestinatarioNome# diventa il nome di ognuno. Per l'invio al commercialista
''' (bitInviaEmailAlCommercialista) il destinatario è quello predefinito dell'account.
''' </summary>
Public Class frmInviaEmail

    ''' <summary>True quando i documenti vanno al commercialista: destinatari predefiniti dell'account.</summary>
    Public bitInviaEmailAlCommercialista As Boolean
    ''' <summary>Documento dei PDF allegati: dà il nome del destinatario ai segnaposto.</summary>
    Public intIDDocAttivo As Integer
    ''' <summary>True quando i PDF sono di un solo nominativo: si propone il modello predefinito per i PDF.</summary>
    Public _bitUnicoNominativo As Boolean

    ''' <summary>Percorsi dei file allegati, nell'ordine di lstAllegati.</summary>
    Private ReadOnly PercorsiAllegati As New List(Of String)
    ''' <summary>Destinatari in copia nascosta proposti dall'account mostrato.</summary>
    Private strCcnAccount As String = ""
    ''' <summary>
    ''' While True, AccountScelto and the template change handler return at once, so filling the
    ''' lists does not overwrite the fields.
    ''' </summary>
    Private bitCaricamento As Boolean = True

    Private Sub frmInviaEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaAccount(0)
        PopolaModelli()
        bitCaricamento = False
        ' Called explicitly once the flag drops, because the first account selection was made
        ' while the handlers were idle.
        AccountScelto()
        If _bitUnicoNominativo Then
            ' 0 means no default template is set, so "(nessun modello)" stays selected.
            Dim intIDModello As Integer = cl._sqlScalar_int("SELECT IDModEmailPredefPdfNominativo FROM TAB_PARAMETRI", Nothing)
            If intIDModello <> 0 Then ScegliInCombo(cmbModello, intIDModello)
        End If
        lblStato.Text = ""
    End Sub

#Region "ACCOUNT E MODELLI"

    Private Sub PopolaAccount(ByVal intIDScelto As Integer)
        ' Copied so that adding the Account column changes only this form's table.
        Dim dt As DataTable = clsSmtp.ElencoAccount().Copy()
        dt.Columns.Add("Account", GetType(String))
        For Each rw As DataRow In dt.Rows
            Dim strDescr As String = SafeText(rw("DescrizioneAccount")).Trim
            Dim strMail As String = SafeText(rw("EmailMIttente")).Trim
            ' The display text is "description <address>". With no description only the address is
            ' shown, and with no address only the description.
            rw("Account") = If(strDescr.Length = 0, strMail, strDescr & If(strMail.Length = 0, "", " <" & strMail & ">"))
        Next
        PopolaCombo(cmbAccount, dt, "Account", "IDServerPosta")
        If intIDScelto <> 0 Then ScegliInCombo(cmbAccount, intIDScelto)
        ' Falls back to the first account when no ID was requested or the requested one is not in
        ' the list.
        If cmbAccount.SelectedIndex < 0 AndAlso cmbAccount.Items.Count > 0 Then cmbAccount.SelectedIndex = 0
    End Sub

    Private Sub PopolaModelli()
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT ID, ModelloEmail, Oggetto, TestoEmail, PathPredefinitoAllegato FROM TabModelliEmail ORDER BY ModelloEmail", "TabModelliEmail")).Copy()
        Dim rw As DataRow = dt.NewRow()
        ' ID 0 marks "(nessun modello)". The change handler ignores it, so choosing it keeps the
        ' current subject, text and attachments.
        rw("ID") = 0
        rw("ModelloEmail") = "(nessun modello)"
        dt.Rows.InsertAt(rw, 0)
        PopolaCombo(cmbModello, dt, "ModelloEmail", "ID")
        cmbModello.SelectedIndex = 0
    End Sub

    ''' <summary>L'account scelto propone la copia nascosta e, per il commercialista, il destinatario.</summary>
    Private Sub AccountScelto()
        If bitCaricamento Then Exit Sub
        Dim acc As clsSmtp = clsSmtp.Account(DbInteger(cmbAccount.SelectedValue))
        If acc Is Nothing Then
            lblStato.Text = "Nessun account di posta configurato."
            Exit Sub
        End If
        ' The Bcc is replaced only when it is empty or still equals the previous account's
        ' proposal, so addresses typed by the user survive a change of account.
        If Len2(txtCcn.Text) = 0 OrElse Trim(txtCcn.Text) = strCcnAccount Then txtCcn.Text = acc.DestinatariPredefinitiCcn
        strCcnAccount = acc.DestinatariPredefinitiCcn
        ' For the accountant, the default recipients fill the box only while it is empty.
        If bitInviaEmailAlCommercialista AndAlso Len2(txtDestinatario.Text) = 0 Then txtDestinatario.Text = acc.DestinatariPredefiniti
    End Sub

    Private Sub cmbAccount_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAccount.SelectionChangeCommitted
        AccountScelto()
    End Sub

    ''' <summary>Gli account di posta: quello scelto lì diventa l'account del messaggio.</summary>
    Private Sub btnAccount_Click(sender As Object, e As EventArgs) Handles btnAccount.Click
        ' Cleared before the editor opens, so a non-zero value afterwards can only be the editor's
        ' choice; the saved value is restored afterwards.
        Dim intSel As Integer = intElementoSel
        intElementoSel = 0
        Dim frm As New FrmAccountPosta With {.Owner = Me}
        frm.ShowDialog()
        ' If the editor made no choice, the account already selected is selected again after the
        ' list reloads.
        Dim intID As Integer = If(intElementoSel <> 0, intElementoSel, DbInteger(cmbAccount.SelectedValue))
        intElementoSel = intSel
        PopolaAccount(intID)
        AccountScelto()
    End Sub

    ''' <summary>
    ''' Il modello scelto dà oggetto (se ne ha uno), testo con i dati dell'azienda e i suoi allegati.
    ''' #DestinatarioNome# resta nel testo fino all'invio.
    ''' </summary>
    Private Sub cmbModello_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbModello.SelectedIndexChanged
        If bitCaricamento Then Exit Sub
        Dim drv As DataRowView = RigaCombo(cmbModello)
        ' With no row, or with the placeholder row, nothing is overwritten.
        If drv Is Nothing OrElse DbInteger(drv("ID")) = 0 Then Exit Sub
        ' A template without a subject keeps the current subject, but its text always replaces the
        ' body.
        If Len2(SafeText(drv("Oggetto"))) <> 0 Then txtOggetto.Text = SafeText(drv("Oggetto")).Trim
        txtTesto.Text = SostituisciDatiAzienda(SafeText(drv("TestoEmail")))
        ' Template files are added to the attachments already listed; AllegaFIle skips any path
        ' already present.
        For Each strFile As String In FrmModelliEmail.FileAllegatiModello(SafeText(drv("PathPredefinitoAllegato")))
            AllegaFIle(strFile, strFile)
        Next
    End Sub

    Private Sub btnModelli_Click(sender As Object, e As EventArgs) Handles btnModelli.Click
        Dim intID As Integer = DbInteger(cmbModello.SelectedValue)
        Dim intSel As Integer = intElementoSel
        Dim frm As New FrmModelliEmail With {.Owner = Me, .Text = My.Application.Info.Title & " - Modelli e-mail"}
        frm.ShowDialog()
        intElementoSel = intSel
        ' Handlers stay idle during the reload, so selecting the template again does not reapply
        ' its text and attachments over the user's edits.
        bitCaricamento = True
        PopolaModelli()
        ScegliInCombo(cmbModello, intID)
        ' If the previous template no longer exists, the placeholder is selected.
        If cmbModello.SelectedIndex < 0 Then cmbModello.SelectedIndex = 0
        bitCaricamento = False
    End Sub

    ''' <summary>I segnaposto dei dati dell'azienda corrente (AZIENDA).</summary>
    Private Shared Function SostituisciDatiAzienda(ByVal strTesto As String) As String
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT * FROM AZIENDA WHERE IDAzienda = '" & intIDAziendaCorrente & "'", "AZIENDA"))
        If dt.Rows.Count = 0 Then Return strTesto
        Dim rw As DataRow = dt.Rows(0)
        ' Trimming spaces and dashes removes the separators left by empty parts. For example, with
        ' only the city "Roma", " -  Roma" becomes "Roma".
        Dim strIndirizzo As String = (SafeText(rw("Indirizzo")).Trim & " - " & SafeText(rw("Cap")).Trim & " " & SafeText(rw("Città")).Trim &
                                      If(Len2(SafeText(rw("Provincia"))) = 0, "", " (" & SafeText(rw("Provincia")).Trim & ")")).Trim(" "c, "-"c)
        ' Other placeholders are left as they are; #DestinatarioNome# is replaced only when
        ' sending.
        Return strTesto.Replace("#MiaAzienda#", SafeText(rw("Denominazione")).Trim) _
                       .Replace("#MioIndirizzo#", strIndirizzo) _
                       .Replace("#MiaPartitaIva#", "P.IVA " & SafeText(rw("PartitaIVA")).Trim) _
                       .Replace("#MiaEmail#", SafeText(rw("Email")).Trim) _
                       .Replace("#MioNumeroFax#", SafeText(rw("Fax")).Trim)
    End Function

    ''' <summary>Nome del destinatario: quello del documento allegato, o il nominativo con quell'e-mail.</summary>
    Private Function NomeDestinatario(ByVal strEmail As String) As String
        ' The document's party comes before the address, so in a separate send every message gets
        ' that same name.
        If intIDDocAttivo <> 0 Then
            Dim strNome As String = Trim(SafeText(cl.sqlScalar_str("SELECT RagSociale_Nominativo FROM TabDocumenti WHERE IDDocumento = '" & intIDDocAttivo & "'")))
            If strNome.Length <> 0 Then Return strNome
        End If
        If Len2(strEmail) = 0 Then Return ""
        ' When several contacts share the address, the lowest IDAnagrafica wins; no match gives an
        ' empty name.
        Return Trim(SafeText(cl.sqlScalar_str("SELECT TOP 1 DescrizioneNominativo FROM ANAGRAFICA WHERE Email = '" & Apici(strEmail) & "' ORDER BY IDAnagrafica")))
    End Function

#End Region

#Region "ALLEGATI"

    ''' <summary>Aggiunge un file agli allegati (una volta sola); strNome è il nome mostrato.</summary>
    Public Sub AllegaFIle(ByVal strPercorso As String, ByVal strNome As String)
        Dim strPath As String = SafeText(strPercorso)
        ' Empty paths are ignored, and duplicates are found by exact string comparison of the
        ' path.
        If strPath.Length = 0 OrElse PercorsiAllegati.Contains(strPath) Then Exit Sub
        PercorsiAllegati.Add(strPath)
        ' Only the file name is shown; the full path stays in PercorsiAllegati at the same index.
        lstAllegati.Items.Add(Path.GetFileName(If(Len2(strNome) = 0, strPath, strNome)))
    End Sub

    Private Sub btnAggiungiAllegato_Click(sender As Object, e As EventArgs) Handles btnAggiungiAllegato.Click
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Title = "File da allegare"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        For Each strFile As String In OpenFileDialog1.FileNames
            AllegaFIle(strFile, strFile)
        Next
    End Sub

    Private Sub btnRimuoviAllegato_Click(sender As Object, e As EventArgs) Handles btnRimuoviAllegato.Click
        Dim i As Integer = lstAllegati.SelectedIndex
        If i < 0 Then Exit Sub
        ' The same index is removed from both lists, which depends on their matching order.
        PercorsiAllegati.RemoveAt(i)
        lstAllegati.Items.RemoveAt(i)
    End Sub

#End Region

#Region "RUBRICA"

    Private Sub btnRubrica_Click(sender As Object, e As EventArgs) Handles btnRubrica.Click
        panRubrica.Visible = Not panRubrica.Visible
        ' Widens the form to the panel's right edge plus a 10-pixel margin, or returns to 530 when
        ' the panel is hidden.
        Me.ClientSize = New Size(If(panRubrica.Visible, panRubrica.Right + 10, 530), Me.ClientSize.Height)
        If panRubrica.Visible Then FiltraRubrica()
    End Sub

    ''' <summary>I nominativi attivi con un'e-mail, filtrati per nome.</summary>
    Private Sub FiltraRubrica()
        Dim strCond As String = ""
        ' The search text matches anywhere in the contact name.
        If Len2(txtCercaRubrica.Text) <> 0 Then strCond = " AND DescrizioneNominativo LIKE '%" & Apici(Trim(txtCercaRubrica.Text)) & "%'"
        ' Lists only contacts with a non-empty e-mail that are not disabled; a null flag counts as
        ' enabled.
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT DescrizioneNominativo, Email FROM ANAGRAFICA WHERE ISNULL(Email, '') <> '' AND ISNULL(bitDisabilita, 0) = 0" &
                                                                           strCond & " ORDER BY DescrizioneNominativo", "ANAGRAFICA"))
        clbRubrica.Items.Clear()
        For Each rw As DataRow In dt.Rows
            clbRubrica.Items.Add(SafeText(rw("DescrizioneNominativo")).Trim & " <" & SafeText(rw("Email")).Trim & ">")
        Next
    End Sub

    Private Sub txtCercaRubrica_TextChanged(sender As Object, e As EventArgs) Handles txtCercaRubrica.TextChanged
        FiltraRubrica()
    End Sub

    ''' <summary>Gli indirizzi spuntati vanno tra i destinatari, un messaggio ciascuno.</summary>
    Private Sub btnAggiungiDestinatari_Click(sender As Object, e As EventArgs) Handles btnAggiungiDestinatari.Click
        Dim elenco As List(Of String) = clsSmtp.Indirizzi(txtDestinatario.Text)
        For Each voce As Object In clbRubrica.CheckedItems
            Dim s As String = CStr(voce)
            ' The address is taken after the last "<" with the ">" removed, matching the "name
            ' <email>" text built in FiltraRubrica.
            Dim strMail As String = s.Substring(s.LastIndexOf("<"c) + 1).TrimEnd(">"c).Trim
            ' A case-insensitive check against the addresses already in the box keeps each address
            ' only once.
            If Not elenco.Contains(strMail, StringComparer.OrdinalIgnoreCase) Then elenco.Add(strMail)
        Next
        txtDestinatario.Text = String.Join("; ", elenco)
        ' Two or more recipients switch on separate sending, and the user can still untick it.
        If elenco.Count > 1 Then chkInvioSeparato.Checked = True
        For i As Integer = 0 To clbRubrica.Items.Count - 1
            ' Ticks are cleared, so the next addition starts from an empty selection.
            clbRubrica.SetItemChecked(i, False)
        Next
    End Sub

#End Region

    Private Sub btnInvia_Click(sender As Object, e As EventArgs) Handles btnInvia.Click
        Dim acc As clsSmtp = clsSmtp.Account(DbInteger(cmbAccount.SelectedValue))
        If acc Is Nothing Then
            MessageBox.Show("Configurare prima un account di posta.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim destinatari As List(Of String) = clsSmtp.Indirizzi(txtDestinatario.Text)
        If destinatari.Count = 0 Then
            MessageBox.Show("Inserire il destinatario.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDestinatario.Focus()
            Exit Sub
        End If
        ' Every To, Cc and Bcc address is checked before anything is sent, and the first invalid
        ' one stops the send.
        For Each strMail As String In destinatari.Concat(clsSmtp.Indirizzi(txtCc.Text)).Concat(clsSmtp.Indirizzi(txtCcn.Text))
            If Not ValidaEmail(strMail) Then
                MessageBox.Show("Indirizzo e-mail non valido: " & strMail, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Next
        ' An empty subject goes out only after the user confirms.
        If Len2(txtOggetto.Text) = 0 AndAlso MessageBox.Show("Inviare il messaggio senza oggetto?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Dim intInviati As Integer = 0
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Separate sending needs more than one recipient; a single address with the box ticked
            ' takes the joint branch.
            If chkInvioSeparato.Checked AndAlso destinatari.Count > 1 Then
                For Each strMail As String In destinatari
                    lblStato.Text = "Invio a " & strMail & "..."
                    lblStato.Refresh()
                    ' Each recipient gets a message carrying their own name, and the Cc and Bcc
                    ' addresses receive one copy per recipient.
                    acc.Invia(strMail, txtCc.Text, txtCcn.Text, txtOggetto.Text, txtTesto.Text.Replace("#DestinatarioNome#", NomeDestinatario(strMail)), PercorsiAllegati)
                    intInviati += 1
                Next
            Else
                ' A joint message to several recipients passes Nothing, so the name comes only
                ' from the document and is empty otherwise.
                Dim strNome As String = If(destinatari.Count = 1, NomeDestinatario(destinatari(0)), NomeDestinatario(Nothing))
                acc.Invia(String.Join(";", destinatari), txtCc.Text, txtCcn.Text, txtOggetto.Text, txtTesto.Text.Replace("#DestinatarioNome#", strNome), PercorsiAllegati)
                intInviati = 1
            End If
            Me.Cursor = Cursors.Default
            MessageBox.Show(If(intInviati = 1, "Messaggio inviato.", intInviati & " messaggi inviati."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' On failure the form stays open and the label shows how many messages already went
            ' out, so sending again would repeat those.
            lblStato.Text = If(intInviati = 0, "", intInviati & " messaggi inviati prima dell'errore.")
            MessageBox.Show("Invio non riuscito: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtDestinatario.GotFocus, txtCc.GotFocus, txtCcn.GotFocus, txtOggetto.GotFocus, txtTesto.GotFocus, txtCercaRubrica.GotFocus
        ' The field with focus is highlighted, and the LostFocus handler restores it.
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtDestinatario.LostFocus, txtCc.LostFocus, txtCcn.LostFocus, txtOggetto.LostFocus, txtTesto.LostFocus, txtCercaRubrica.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class
