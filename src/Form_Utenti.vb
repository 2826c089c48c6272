''' <summary>
''' Anagrafica degli utenti del programma (tabella UTENTI, tramite Mod_SQL_UTENTI): nominativo,
''' nome utente e password per il login, amministratore, account sospeso e privilegi. I privilegi
''' sono la stringa UTENTI.Code, un carattere "1"/"0" per funzione, letta da verificaPrivilegi con
''' il numero della funzione (1 = primo carattere).
''' </summary>
Public Class Form_Utenti

    ''' <summary>Lunghezza della stringa dei privilegi (come il codice dell'amministratore).</summary>
    Private Const NumPrivilegi As Integer = 40

    ''' <summary>Funzioni controllate da verificaPrivilegi, per numero.</summary>
    Private Shared ReadOnly DescrizioniPrivilegi As New Dictionary(Of Integer, String) From {
        {1, "Anagrafica clienti"}, {2, "Anagrafica fornitori"}, {3, "Articoli"}, {4, "Gestione utenti"},
        {5, "Anagrafica agenti"}, {6, "Fatture di vendita"}, {7, "Preventivi e note di credito da fornitore"},
        {8, "DDT a cliente"}, {9, "DDT da fornitore"}, {10, "Fatture con carico di magazzino"},
        {11, "Registrazione fatture di acquisto"}, {12, "Ordini da cliente"}, {14, "Vendita al banco"},
        {15, "Note di credito a cliente"}, {17, "Movimenti di magazzino"}, {18, "Inventario"},
        {20, "Carico di magazzino"}, {21, "Scarico di magazzino"}, {22, "Impostazioni e dati azienda"},
        {24, "Provvigioni"}, {25, "Invio e-mail"}, {26, "Promemoria"}, {27, "Prima nota contabile"},
        {28, "Prima nota IVA"}, {29, "Scadenzario IVA"}, {30, "Pagamenti e scadenze"}}

    ''' <summary>IDUtente dell'utente mostrato; 0 = nuovo utente.</summary>
    Private intIDUtenteSel As Integer
    ''' <summary>
    ''' While True, MostraUtente returns at once; CaricaElenco sets it only while the grid is
    ''' rebound to a fresh table.
    ''' </summary>
    Private caricamento As Boolean

    Private Sub Form_Utenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        clbPrivilegi.Items.Clear()
        ' Builds exactly NumPrivilegi items, so list index i matches character i of Code; numbers
        ' missing from the dictionary, such as 13, appear as "13 - Privilegio 13".
        For n As Integer = 1 To NumPrivilegi
            Dim descrizione As String = Nothing
            If Not DescrizioniPrivilegi.TryGetValue(n, descrizione) Then descrizione = "Privilegio " & n
            clbPrivilegi.Items.Add(n.ToString("00") & " - " & descrizione)
        Next
        ' Opens on a form cleared by Nuovo; a row is shown only if its IDUtente equals 0.
        CaricaElenco(0)
    End Sub

    ''' <summary>Ricarica la griglia e mostra l'utente intIDUtente (0 = nuovo utente).</summary>
    Private Sub CaricaElenco(ByVal intIDUtente As Integer)
        caricamento = True
        dgUtenti.DataSource = SQL_DSTabUTENTI(Nothing, "Nominativo").Tables(0)
        caricamento = False
        ' Nuovo runs after rebinding, so when no row matches, the fields stay cleared and
        ' intIDUtenteSel is 0, which makes the next save an insert.
        Nuovo()
        For Each riga As DataGridViewRow In dgUtenti.Rows
            If CInt(riga.Cells("IDUtente").Value) = intIDUtente Then
                dgUtenti.CurrentCell = riga.Cells("Nominativo")
                MostraUtente(riga)
                Exit For
            End If
        Next
    End Sub

    Private Sub dgUtenti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgUtenti.CellClick
        If e.RowIndex >= 0 Then MostraUtente(dgUtenti.Rows(e.RowIndex))
    End Sub

    Private Sub MostraUtente(ByVal riga As DataGridViewRow)
        If caricamento Then Exit Sub
        Dim dati As DataRow = CType(riga.DataBoundItem, DataRowView).Row
        intIDUtenteSel = CInt(dati("IDUtente"))
        txtNominativo.Text = dati("Nominativo").ToString()
        txtNomeUtente.Text = dati("NomeUtente").ToString()
        txtPassword.Text = dati("Password").ToString()
        ' A null flag counts as unchecked; AndAlso keeps CBool from running on DBNull.
        chkAdministrator.Checked = Not IsDBNull(dati("Administrator")) AndAlso CBool(dati("Administrator"))
        chkSospendiAccount.Checked = Not IsDBNull(dati("SospendiAccount")) AndAlso CBool(dati("SospendiAccount"))
        Dim code As String = dati("Code").ToString()
        ' For example, Code "101" checks items 1 and 3; positions beyond the string's length are
        ' unchecked, so a short or empty Code leaves them off.
        For i As Integer = 0 To NumPrivilegi - 1
            clbPrivilegi.SetItemChecked(i, i < code.Length AndAlso code(i) = "1"c)
        Next
    End Sub

    Private Sub Nuovo()
        intIDUtenteSel = 0
        txtNominativo.Clear()
        txtNomeUtente.Clear()
        txtPassword.Clear()
        chkAdministrator.Checked = False
        chkSospendiAccount.Checked = False
        ImpostaTutti(False)
    End Sub

    Private Sub ImpostaTutti(ByVal valore As Boolean)
        For i As Integer = 0 To clbPrivilegi.Items.Count - 1
            clbPrivilegi.SetItemChecked(i, valore)
        Next
    End Sub

    ''' <summary>
    ''' Returns one character per list item in order, 40 in all; with only item 2 checked the result
    ''' is "01" followed by 38 zeros.
    ''' </summary>
    Private Function CodicePrivilegi() As String
        Dim sb As New System.Text.StringBuilder(NumPrivilegi)
        For i As Integer = 0 To NumPrivilegi - 1
            sb.Append(If(clbPrivilegi.GetItemChecked(i), "1"c, "0"c))
        Next
        Return sb.ToString()
    End Function

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        ' Nuovo resets intIDUtenteSel to 0, so the next save inserts instead of updating the row
        ' that was shown.
        dgUtenti.ClearSelection()
        Nuovo()
        txtNominativo.Focus()
    End Sub

    Private Sub btnTutti_Click(sender As Object, e As EventArgs) Handles btnTutti.Click
        ImpostaTutti(True)
    End Sub

    Private Sub btnNessuno_Click(sender As Object, e As EventArgs) Handles btnNessuno.Click
        ImpostaTutti(False)
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        Dim nomeUtente As String = Trim(txtNomeUtente.Text)
        ' The user name is trimmed before this check but the password is not, so a password made
        ' only of spaces passes.
        If nomeUtente.Length = 0 OrElse txtPassword.Text.Length = 0 Then
            MessageBox.Show("Inserire nome utente e password.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The current user's own ID is excluded, so an update that keeps the same name is not
        ' flagged; with ID 0 every row is compared. Single quotes are doubled so the name stays
        ' inside the N'' literal.
        If SQL_ContaNumRecord_UTENTI(" WHERE NomeUtente = N'" & Replace(nomeUtente, "'", "''") & "' AND IDUtente <> '" & intIDUtenteSel & "'") > 0 Then
            MessageBox.Show("Il nome utente " & nomeUtente & " è già usato da un altro utente.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            If intIDUtenteSel = 0 Then
                ' The insert takes no suspended flag, unlike the update; the list is then reloaded
                ' on the ID that SQL_UltimoIDUTENTI returns.
                SQL_INSERT_InUTENTI(Trim(txtNominativo.Text), nomeUtente, txtPassword.Text, chkAdministrator.Checked, CodicePrivilegi(), "")
                CaricaElenco(SQL_UltimoIDUTENTI())
            Else
                SQL_UPDATE_InUTENTI(Trim(txtNominativo.Text), nomeUtente, txtPassword.Text, chkAdministrator.Checked, CodicePrivilegi(), intIDUtenteSel, chkSospendiAccount.Checked, "")
                CaricaElenco(intIDUtenteSel)
            End If
        Catch ex As Exception
            LogErrore(ex)
            MessageBox.Show("Registrazione non riuscita." & vbCrLf & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' A user not yet saved has no record to delete.
        If intIDUtenteSel = 0 Then Exit Sub
        If MessageBox.Show("Eliminare l'utente " & Trim(txtNomeUtente.Text) & "?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        SQL_DeleteInUTENTI(intIDUtenteSel)
        ' Reloading with 0 leaves the form cleared after the deleted user.
        CaricaElenco(0)
    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

End Class
