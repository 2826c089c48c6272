Imports System.Data.SqlClient

Public Class FormTestStati
    Dim cl_dbComuni As New Class_DbComuni
    Private Sub btnStato_Click(sender As System.Object, e As System.EventArgs) Handles btnStato.Click
        Try
            ' The shared intElementoSel is reset first, so a value still 0 after the dialog closes
            ' means nothing was picked rather than a leftover choice from an earlier lookup.
            intElementoSel = 0
            Dim strTest As String = Trim(txtNazione.Text)
            AperturaForm.visStati()
            ' On no selection the trimmed text captured before the dialog opened is written back,
            ' so cancelling never leaves the country box changed.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtNazione.Text = strTest
                Exit Sub
            End If
            ' The selected id is put in quotes inside a WHERE clause; for example, 42 gives "WHERE
            ' IDStato = '42'". The trimmed description that comes back replaces the country text.
            Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE IDStato = '" & intElementoSel & "'"))
            txtNazione.Text = strStato
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The focused country box turns yellow and goes back to white when it loses focus.
    ''' </summary>
    Private Sub txtNazione_GotFocus(sender As Object, e As System.EventArgs) Handles txtNazione.GotFocus
        YellowColor(txtNazione)
    End Sub

    Private Sub txtNazione_LostFocus(sender As Object, e As System.EventArgs) Handles txtNazione.LostFocus
        WhiteColor(txtNazione)
    End Sub
    Private Sub btnElencoComuni_Click(sender As System.Object, e As System.EventArgs) Handles btnElencoComuni.Click
        '-------------------------------------------------------------------------------------
        'Visualizza la maschera di elenco dei Comuni italiani e del mondo
        '-------------------------------------------------------------------------------------

        If verEsistenzaDB("dbComuni") = 0 Then
            Try
                intElementoSel = 0
                Dim strTest As String = Trim(txtCittà.Text)
                'visualizza elenco
                AperturaForm.FiltraElencoComuni(Me, strTest)
                ' Without a selection, the city text typed before the list opened is restored and
                ' the postal code and province are left as they were.
                If intElementoSel = 0 Or intElementoSel = 0 Then
                    txtCittà.Text = strTest
                    Exit Sub
                End If
                '----------------------------------------------------------------------------------------------------------
                Dim dsDatiComune As DataSet
                dsDatiComune = DSFiltraDatiComune("", intElementoSel)
                ' Every row overwrites the same three boxes, so only the last row's values stay on
                ' screen. If there are two rows, the second row wins; with zero rows the boxes
                ' keep their old content.
                For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                    txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                    txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                    txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Sigla").ToString
                Next RowCount
                ' This path always sets the country to the description stored under CodISO 'IT',
                ' whatever country was shown before.
                Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                txtNazione.Text = strStato
            Catch ex As Exception
            End Try
        Else
            Procedura_su_dbComuni()
        End If
    End Sub

    Public Sub Procedura_su_dbComuni()
        'gestione di ricerca globale nella tabella GEO_ITALIA,GEO_COMUNI
        Try
            intElementoSel = 0
            Dim strTest As String = Trim(txtCittà.Text)
            ' The list dialog is modal, so intElementoSel has its final value when this call
            ' returns.
            FiltraElencoComuni2(Me, strTest)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtCittà.Text = strTest
                Exit Sub
            End If
            '----------------------------------------------------------------------------------------------------------
            Dim strNomeTab As String
            ' An empty country falls back to GEO_ITALIA. Otherwise _ClNomeTabella turns the
            ' country text into a table name, and an empty result stops the lookup with a warning.
            If Len2(Trim(txtNazione.Text)) <> 0 Then
                strNomeTab = cl_dbComuni._ClNomeTabella(Trim(txtNazione.Text))
            Else
                strNomeTab = "GEO_ITALIA"
            End If
            If strNomeTab = "" Then
                MessageBox.Show("Non sono presenti comuni per la Nazione indicata!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim dsDatiComune As DataSet
            ' Passing an empty name with the selected id makes the query go by id within the
            ' chosen table. The province is read from the column "SiglaProvincia" here.
            Dim strCodNazioneDaRicerca As String = Nothing
            dsDatiComune = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTab)
            For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("SiglaProvincia").ToString
                strCodNazioneDaRicerca = dsDatiComune.Tables(0).Rows(RowCount).Item("Nazione").ToString
            Next RowCount
            ' The country box is set from the record's own Nazione code.
            Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Replace(strCodNazioneDaRicerca, "'", "''") & "'"))
            txtNazione.Text = strStato
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the list of registered towns for the table that matches the current country text. The
    ''' caller reads the user's choice afterwards from intElementoSel.
    ''' </summary>
    Public Sub FiltraElencoComuni2(ByVal frm As Form, ByVal strCOmune As String)
        Dim strNomeTab As String
        Dim StrCodNazioneComune As String = Trim(txtNazione.Text)
        strNomeTab = cl_dbComuni._ClNomeTabella(StrCodNazioneComune)


        Dim ElencoComuniRegistrati2 As New Elenco_ComuniRegistrati2()
        ElencoComuniRegistrati2.Owner = frm
        ElencoComuniRegistrati2.Text = My.Application.Info.Title + " - Elenco Comuni Registrati"
        ' An empty search text is not passed on, so the dialog keeps its own default for
        ' strCOmune.
        If Len2(strCOmune) <> 0 Then
            ElencoComuniRegistrati2.strCOmune = strCOmune
        End If
        ElencoComuniRegistrati2._NomeTab = strNomeTab


        ElencoComuniRegistrati2.ShowDialog()
        ElencoComuniRegistrati2.txtCercaComune.Focus()

    End Sub

    ''' <summary>
    ''' An empty city box returns at once, so no key, Enter included, starts a lookup.
    ''' </summary>
    Private Sub txtCittà_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCittà.KeyDown
        If Len2(txtCittà.Text) = 0 Then Exit Sub
        Dim strComune As String = Trim(txtCittà.Text)
        ' When this check gives 0, all work stays in the older branch, and the Exit Sub below
        ' keeps Procedura2_KeyDOwn from also running.
        If verEsistenzaDB("dbComuni") = 0 Then

            Try
                If e.KeyCode = Keys.Enter Then
                    ' A name that matches records fills the boxes directly. Zero matches open the
                    ' filtered list, seeded with the typed name.
                    Dim intRecord As Integer = ContaNumRecord_Comuni(strComune)
                    If intRecord <> 0 Then
                        Dim dsDatiComune As DataSet = DSFiltraDatiComune(strComune)
                        For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                            txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Sigla").ToString
                            txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                            txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                        Next RowCount
                    Else

                        intElementoSel = 0

                        'visualizza elenco
                        AperturaForm.FiltraElencoComuni(Me, strComune)
                        ' Cancelling here leaves the typed city text as it is. Nothing is
                        ' restored, because nothing was overwritten.
                        If intElementoSel = 0 Or intElementoSel = 0 Then
                            Exit Sub
                        End If
                        Dim dsDatiComune As DataSet = DSFiltraDatiComune("", intElementoSel)
                        For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                            txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                            txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                            txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Sigla").ToString
                        Next RowCount
                        Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                        txtNazione.Text = strStato
                    End If
                End If
            Catch ex As Exception
            End Try
            Exit Sub
        End If


        'inizio procedura nuova con DB:
        If e.KeyCode = Keys.Enter Then
            Procedura2_KeyDOwn()
        End If
    End Sub
    ''' <summary>
    ''' Runs the Enter lookup against the per-country table. On a direct match it fills the boxes at
    ''' once; otherwise it opens the list and uses the chosen id. In both cases the country box is
    ''' set from the record's own Nazione code.
    ''' </summary>
    Public Sub Procedura2_KeyDOwn()

        Dim strComune As String = Trim(txtCittà.Text)
        Dim strNazione As String = Trim(txtNazione.Text)
        Dim strNomeTab As String
        Dim strCodNazioneDaRicerca As String = Nothing
        Dim dsDatiComune As DataSet

        ' An empty country means GEO_ITALIA. A country with no table name ends the lookup
        ' silently, with no message.
        If Len2(strNazione) = 0 Then
            strNomeTab = "GEO_ITALIA"
        Else
            strNomeTab = cl_dbComuni._ClNomeTabella(strNazione)
            If strNomeTab = "" Then Exit Sub
        End If

        Try
            Dim intRecord As Integer = cl_dbComuni.ContaNumRecord_Comuni(strComune, strNomeTab)
            If intRecord <> 0 Then
                ' The omitted second argument means the search goes by name only. In this table
                ' the province column is SiglaProvincia.
                dsDatiComune = cl_dbComuni.DSFiltraDatiComune(strComune, , strNomeTab)
                For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                    txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("SiglaProvincia").ToString
                    txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                    txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                    ' The country code comes from the last row read, so with several matches the
                    ' country shown belongs to the last one.
                    strCodNazioneDaRicerca = dsDatiComune.Tables(0).Rows(RowCount).Item("Nazione").ToString
                Next RowCount
                ' Single quotes in the code are doubled before being put in the WHERE clause, so
                ' "O'X" becomes 'O''X'. A code of IT gives "WHERE CodISO = 'IT'".
                Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Replace(strCodNazioneDaRicerca, "'", "''") & "'"))
                txtNazione.Text = strStato
            Else
                intElementoSel = 0
                'visualizza elenco
                FiltraElencoComuni2(Me, strComune)
                If intElementoSel = 0 Or intElementoSel = 0 Then
                    Exit Sub
                End If
                dsDatiComune = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTab)
                For RowCount As Integer = 0 To dsDatiComune.Tables(0).Rows.Count - 1
                    txtCittà.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("Comune").ToString
                    txtCAPCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("CAP").ToString
                    txtPrCL.Text = dsDatiComune.Tables(0).Rows(RowCount).Item("SiglaProvincia").ToString
                    strCodNazioneDaRicerca = dsDatiComune.Tables(0).Rows(RowCount).Item("Nazione").ToString 'Codice paese es.IT
                Next RowCount
                Dim strStato As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = '" & Replace(strCodNazioneDaRicerca, "'", "''") & "'"))
                txtNazione.Text = strStato
            End If
        Catch ex As Exception
            ' Unlike the other lookups here, a failure is shown to the user instead of being
            ' passed over.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCreaDb_Click(sender As System.Object, e As System.EventArgs) Handles btnCreaDb.Click
        CreaNuovoDB("dbComuni")
    End Sub

    Sub connection()
        ' Only the server name is kept from the program's connection string. The list is then read
        ' from master with Windows integrated authentication, whatever credentials the string
        ' held.
        Dim strAMdatabaseConnection As String = _connectStringAMDatabase()
        Dim mystrAM As New SqlConnectionStringBuilder(strAMdatabaseConnection)
        Dim strDatabase As String = mystrAM("Data Source").ToString
        Dim ConnectionStr As String = "Data Source=" & Trim(strDatabase) & ";Database=Master;integrated security=SSPI;"
        Using conn As New SqlConnection(ConnectionStr)
        conn.Open()

        ' The combo is cleared first, so calling this again does not add duplicate entries.
        cmbdatabase.Items.Clear()
        Dim cmd As SqlCommand = New SqlCommand("select * from sysdatabases", conn)
        Using reader As SqlDataReader = cmd.ExecuteReader()
        While (reader.Read())
            ' Column 0 of sysdatabases is the database name, so each entry is the plain name.
            cmbdatabase.Items.Add(reader.Item(0))
        End While
        reader.Close()
        End Using
        End Using

    End Sub

    Private Sub FormTestStati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        connection()

    End Sub
    ''' <summary>
    ''' Opens the program's own connection and creates the database on that server, but only when
    ''' the connection string does not contain the literal text "Data Source=.\".
    ''' </summary>
    Public Sub CreaNuovoDB(ByVal strNomeArchivio As String)
        Dim strAMdatabaseConnection As String = _connectStringAMDatabase()

        Using connection As New SqlConnection(strAMdatabaseConnection)
        connection.Open()
        ' A local named instance such as "Data Source=.\SQLEXPRESS" skips the whole block, so
        ' nothing is created and no message appears. "Data Source=server1;..." goes on to the
        ' check.
        If strAMdatabaseConnection.Contains("Data Source=.\") = False Then                    'fa la verifica solo se è un pc Remoto database sql
            ' The existence check always looks at dbComuni, whatever name is passed in. The only
            ' caller here passes that same name.
            If verEsistenzaDB("dbComuni") = 0 Then               '0 se nn esiste
                ' Closing brackets in the name are doubled so it stays one bracketed identifier;
                ' for example, a]b becomes [a]]b]. The USE master prefix runs the CREATE from
                ' master.
                Dim strStrdb As String = "USE master CREATE DATABASE [" & Replace(strNomeArchivio, "]", "]]") & "]"
                Dim cmd As SqlCommand = New SqlCommand(strStrdb, connection)
                Dim reader As SqlDataReader = cmd.ExecuteReader()
                If Not reader Is Nothing Then
                    reader.Close()
                    If connection.State = ConnectionState.Open Then
                        connection.Close()
                    End If
                    MessageBox.Show("Database: " & strNomeArchivio & "  creato correttamente", "MyProgram", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                'Siamo qua se il DB del programma esiste
                MessageBox.Show("File database già esistente")
            End If
        End If
        End Using
    End Sub


    Public Sub GeneraScriptInTab(ByVal _StrConnessione As String, ByVal strNomescript As String)
        Try
            ' The script is read from <program folder>\script\<name>.sql. For example, GEO_ITALIA
            ' reads script\GEO_ITALIA.sql.
            Dim strDeviceName As String = My.Application.Info.DirectoryPath & "\" & "script"
            Dim f As New IO.FileInfo(strDeviceName & "\" & strNomescript & ".sql")

            Dim reader As SqlDataReader


            ' A missing script file ends the method silently, before any connection is opened.
            If Not IO.File.Exists(strDeviceName & "\" & strNomescript & ".sql") Then
                Exit Sub
            End If

            Dim strStrdb As String
            Dim strAMdatabaseConnection As String = _connectStringAMDatabase()
            Dim mystrAM As New SqlConnectionStringBuilder(strAMdatabaseConnection)
            Dim strDatabase As String = mystrAM("Data Source").ToString
            Dim ConnectionStr As String
            ConnectionStr = "Data Source=" & Trim(strDatabase) & ";Database=Master;integrated security=SSPI;"
            ' The 300 seconds limit both the wait to open the connection and the command.
            Using connection As New SqlConnection(ConnectionStr & "; Connection Timeout=300 ")
            connection.Open()
            Me.Cursor = Cursors.WaitCursor

            ' The progress text drops the GEO_ prefix, so GEO_ITALIA shows "Creazione tabella
            ' ITALIA".
            Attendere.Text = "Creazione tabella " & strNomescript.Replace("GEO_", "")
            ' The whole file is sent as one command text, so it must be a single batch that SQL
            ' Server can run as it is.
            strStrdb = IO.File.ReadAllText(f.FullName)
            Dim cmd As SqlCommand = New SqlCommand(strStrdb, connection)
            cmd.CommandTimeout = 300
            reader = cmd.ExecuteReader()
            cmd.Dispose()
            reader.Close()
            reader = Nothing
            If Not reader Is Nothing Then
                reader.Close()
                If connection.State = ConnectionState.Open Then
                    connection.Close()
                End If
            End If

            connection.Close()
            End Using
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
