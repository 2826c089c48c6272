Imports System.Data.SqlClient

''' <summary>
''' Accesso al programma con nome utente e password della tabella UTENTI, all'avvio quando il
''' login è attivo (TAB_PARAMETRI.DBAttivaLogin). Un accesso riuscito imposta LoginOK,
''' intIDUtenteConnesso, strUtenteCorrente e amministratore (in modalità web anche il codice dei
''' privilegi) e registra la data dell'ultimo accesso; un account sospeso non entra. Annulla lascia
''' LoginOK a False.
''' </summary>
Public Class LoginUtente

    ''' <summary>
    ''' Database su cui verificare l'utente; vuoto = l'archivio corrente (strConnServer).
    ''' </summary>
    Public strConnSql As String

    ''' <summary>Se True entrano solo gli utenti con Administrator (LoginAmministratore).</summary>
    Protected SoloAmministratore As Boolean

    Private Sub LoginUtente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        LoginOK = False
        lblErrore.Text = ""
    End Sub

    Private Function LeggiUtente(ByVal nomeUtente As String) As DataTable
        Dim condizione As String = " WHERE NomeUtente = N'" & Replace(nomeUtente, "'", "''") & "'"
        If Len2(strConnSql) = 0 Then
            Return SQL_DSTabUTENTI(condizione, Nothing).Tables(0)
        End If
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT * FROM UTENTI" & condizione, strConnSql)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Private Sub btnAccedi_Click(sender As Object, e As EventArgs) Handles btnAccedi.Click
        lblErrore.Text = ""
        Dim nomeUtente As String = Trim(txtNomeUtente.Text)
        If nomeUtente.Length = 0 Then
            lblErrore.Text = "Inserire il nome utente."
            txtNomeUtente.Focus()
            Exit Sub
        End If

        Dim utente As DataRow = Nothing
        Try
            For Each riga As DataRow In LeggiUtente(nomeUtente).Rows
                If String.Equals(riga("Password").ToString(), txtPassword.Text, StringComparison.Ordinal) Then
                    utente = riga
                    Exit For
                End If
            Next
        Catch ex As Exception
            LogErrore(ex)
            lblErrore.Text = "Impossibile leggere gli utenti: " & ex.Message
            Exit Sub
        End Try

        If utente Is Nothing Then
            lblErrore.Text = "Nome utente o password non corretti."
            txtPassword.SelectAll()
            txtPassword.Focus()
            Exit Sub
        End If
        If Not IsDBNull(utente("SospendiAccount")) AndAlso CBool(utente("SospendiAccount")) Then
            lblErrore.Text = "Account sospeso: rivolgersi all'amministratore."
            Exit Sub
        End If
        Dim admin As Boolean = Not IsDBNull(utente("Administrator")) AndAlso CBool(utente("Administrator"))
        If SoloAmministratore AndAlso Not admin Then
            lblErrore.Text = "L'utente non è un amministratore."
            Exit Sub
        End If

        intIDUtenteConnesso = CInt(utente("IDUtente"))
        strUtenteCorrente = If(Len2(utente("Nominativo").ToString()) <> 0, utente("Nominativo").ToString(), nomeUtente)
        amministratore = admin
        If bitModalitàWeb Then _strCodePrivilegiWeb = utente("Code").ToString()
        If Len2(strConnSql) = 0 Then SQL_ImpostaDataUltimoAccesso(intIDUtenteConnesso, DataNow())
        LoginOK = True
        Me.Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        LoginOK = False
        Me.Close()
    End Sub

End Class
