Imports System.Data.SqlClient

''' <summary>
''' Origine del database: server, database principale e credenziali della connessione al SQL
''' Server. Si apre dal menu Utilità e, all'avvio, quando il database non risponde. La stringa
''' scelta viene scritta nel file di configurazione del programma (AMDatabaseConnectionString, la
''' stringa che DB_connessione.GetConnectionString restituisce) e vale da subito; l'opzione SQL
''' Azure è salvata in ConfigGenerale.xml (chkServizioMSAzure, letta da FormattaDataSqlAruba).
''' </summary>
Public Class PathStrConnessione

    Private Sub PathStrConnessione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblEsito.Text = ""
        Try
            Dim builder As New SqlConnectionStringBuilder(DB_connessione.GetConnectionString())
            txtServer.Text = builder.DataSource
            txtDatabase.Text = builder.InitialCatalog
            opzAutWindows.Checked = builder.IntegratedSecurity
            opzAutSQL.Checked = Not builder.IntegratedSecurity
            txtUtente.Text = builder.UserID
            txtPassword.Text = builder.Password
        Catch ex As Exception
            ' Stringa illeggibile: si riparte da una connessione vuota sul database principale.
            txtDatabase.Text = SqlServerDatabase.MAIN_DATABASE_NAME
        End Try
        chkServizioMSAzure.Checked = _VisStatoCheckBox("chkServizioMSAzure", "PathStrConnessione")
        AbilitaCredenziali()
    End Sub

    Private Sub opzAut_CheckedChanged(sender As Object, e As EventArgs) Handles opzAutWindows.CheckedChanged, opzAutSQL.CheckedChanged
        AbilitaCredenziali()
    End Sub

    Private Sub AbilitaCredenziali()
        txtUtente.Enabled = opzAutSQL.Checked
        txtPassword.Enabled = opzAutSQL.Checked
    End Sub

    ''' <summary>
    ''' La stringa attuale con server, database e credenziali presi dai campi; le altre opzioni
    ''' (timeout, cifratura...) restano quelle della stringa in uso.
    ''' </summary>
    Private Function StringaDaCampi() As String
        Dim builder As SqlConnectionStringBuilder
        Try
            builder = New SqlConnectionStringBuilder(DB_connessione.GetConnectionString())
        Catch ex As Exception
            builder = New SqlConnectionStringBuilder()
        End Try
        builder.DataSource = Trim(txtServer.Text)
        builder.InitialCatalog = Trim(txtDatabase.Text)
        If opzAutWindows.Checked Then builder.IntegratedSecurity = True Else builder.Remove("Integrated Security")
        If opzAutSQL.Checked Then
            builder.UserID = Trim(txtUtente.Text)
            builder.Password = txtPassword.Text
        Else
            builder.Remove("User ID")
            builder.Remove("Password")
        End If
        Return builder.ConnectionString
    End Function

    Private Function CampiCompleti() As Boolean
        If Len2(Trim(txtServer.Text)) = 0 OrElse Len2(Trim(txtDatabase.Text)) = 0 OrElse
           (opzAutSQL.Checked AndAlso Len2(Trim(txtUtente.Text)) = 0) Then
            lblEsito.ForeColor = Color.Red
            lblEsito.Text = "Indicare server, database e, con l'autenticazione SQL Server, l'utente."
            Return False
        End If
        Return True
    End Function

    ''' <summary>Prova la connessione con i dati dei campi e ne scrive l'esito.</summary>
    Private Function Verifica() As Boolean
        Dim errore As String = Nothing
        Me.Cursor = Cursors.WaitCursor
        Dim ok As Boolean = My.Application.ProvaConnessioneSql(StringaDaCampi(), errore)
        Me.Cursor = Cursors.Default
        If ok Then
            lblEsito.ForeColor = Color.DarkGreen
            lblEsito.Text = "Connessione riuscita."
        Else
            lblEsito.ForeColor = Color.Red
            lblEsito.Text = "Connessione non riuscita: " & errore
        End If
        Return ok
    End Function

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        If CampiCompleti() Then Verifica()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If Not CampiCompleti() Then Exit Sub
        If Not Verifica() Then
            If MessageBox.Show("Il database non risponde con questi dati." & vbCrLf & "Salvare comunque?",
                               My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        End If
        Try
            ConfigUpdater.AggiornaStringaConnessione(StringaDaCampi())
            _Agg_StatoCheckBox("chkServizioMSAzure", "PathStrConnessione", chkServizioMSAzure.Checked)
            MessageBox.Show("Connessione salvata." & vbCrLf & "Riavviare il programma per lavorare sul nuovo database.",
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            LogErrore(ex)
            MessageBox.Show("Impossibile salvare la connessione nel file di configurazione." & vbCrLf & ex.Message,
                            My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class
