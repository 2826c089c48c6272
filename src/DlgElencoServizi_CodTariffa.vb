''' <summary>
''' Dialog state is shared through the fields below. Entering a grid row loads that row's id into
''' intIDCodTariffa and switches Registra to edit mode; Nuovo switches back to insert mode. When the
''' dialog closes, the choice is passed out through intElementoSel, which is zeroed unless a row was
''' explicitly chosen.
''' </summary>
Public Class DlgElencoServizi_CodTariffa

    ''' <summary>
    ''' Set to True only by SelezionaVoce; FormClosing reads it to decide whether intElementoSel
    ''' keeps its value.
    ''' </summary>
    Dim VoceSelezionata As Boolean   ' Dice se sono uscito dal dialogo con il tasto ESCI oppure con un doppio click del mouse o con il tasto OK
    ''' <summary>
    ''' Id of the grid row last entered. A value of 0 means no row, and both update and delete
    ''' return early on 0.
    ''' </summary>
    Dim intIDCodTariffa As Integer


    ' mi serve per sapere se effettuare la registrazione o la modifica di un Record
    Dim Registra As Boolean
    Dim CampiOK As Boolean


    ' per memorizzare lo stato della griglia DataGrid
    Dim numRiga As Integer

    ''' <summary>
    ''' Runs for every way of closing, including Esci and the window's close box. Any intElementoSel
    ''' left behind by mere navigation in RowEnter is therefore reset to 0 unless SelezionaVoce
    ''' marked a choice.
    ''' </summary>
    Private Sub DlgElencoServizi_CodTariffa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If VoceSelezionata = False Then intElementoSel = 0
        txtID.Text = Nothing
    End Sub

    Private Sub DlgElencoServizi_CodTariffa_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Carico l'icona con il logo del programma
        Me.Icon = IconaProgramma()

        ' Overrides the designer's row height of 18 before the first data load.
        dgGrid.RowTemplate.Height = 22
        VisTutto()

        Registra = True ' le righe saranno inserite in un nuovo record
        Nuovo()
    End Sub

    Sub VisTutto()
        Filtra()
    End Sub
    ''' <summary>
    ''' With no id every row is listed. Columns come from the designer's DataPropertyName bindings,
    ''' so auto-generation is turned off to avoid duplicate columns.
    ''' </summary>
    Sub Filtra(Optional ByVal strID As String = Nothing)

        dgGrid.AutoGenerateColumns = False

        dgGrid.DataSource = SQL_DSCodTariffa(strID)
        ' Repeats the name passed as second argument in SQL_DSCodTariffa; the two strings must
        ' stay equal.
        dgGrid.DataMember = "TabServiziOfferti_CodTariffa"

    End Sub

    '=========================================
    '  DATASET SOTTOSCHEDE
    '=========================================

    Public Function SQL_DSCodTariffa(ByVal strIDCodTariffa As String) As DataSet

        Dim strSql As String
        Dim strFiltroRicerca As New System.Text.StringBuilder

        Dim intID As Integer

        ' questo è il filtro che uso para la ricerca 
        '--------------------------------------------
        If strIDCodTariffa <> Nothing Then
            ' A non-numeric string throws FormatException here. An Integer argument arrives as its
            ' digits, so 7 gives WHERE IDCodTariffa = '7', and 0 still filters, on id 0.
            intID = Convert.ToInt32(strIDCodTariffa)
            strFiltroRicerca.Append("WHERE IDCodTariffa = '" & intID & "'")
        End If

        ' Rows are always ordered by CodTariffa, so the last grid row is the alphabetically last
        ' code, not necessarily the newest.
        strSql = "SELECT * " &
                    "FROM TabServiziOfferti_CodTariffa " &
                    strFiltroRicerca.ToString.Substring(0) &
                    " ORDER BY CodTariffa"

        Return cl._DataSet(strSql, "TabServiziOfferti_CodTariffa")

    End Function

    ''' <summary>
    ''' Registra picks the branch. True (after Load, Nuovo or a delete) inserts a new row and
    ''' prepares for the next entry. False (after RowEnter) asks for confirmation and updates the
    ''' entered row.
    ''' </summary>
    Sub InserisciModificaRiga() ' ex Editing

        ' Aggiungo o modifico un nuovo record nel DB
        '-----------------------------------------------
        ' Memorizzo la riga corrente per riposizionarmi lì dopo la modifica
        '-----------------------------------------------------------------
        Dim NumeroRigaSel = 0

        ' An empty grid has no CurrentRow, so the index is read only when rows exist.
        If dgGrid.RowCount <> 0 Then
            NumeroRigaSel = dgGrid.CurrentRow.Index
        End If

        'Registra = False - deve registrare una modifica ad una riga

        '-----------------------------------------------
        ' REGISTRA = TRUE vuol dire che siamo in un NUOVO record
        ' REGISTRA = FALSE vuol dire che siamo in EDIT o Modifica
        '-----------------------------------------------

        Select Case Registra
            Case True ' Inserimento nuova

                SQL_InserisciInTab()

                txtCodiceTariffa.Clear()
                txtID.Clear()
                txtCodiceTariffa.Focus()

                ' dopo l'inserimento mi posiziono sull'ULTIMO RECORD
                SpostaUltimoRecord()

                ' Preparo al nuovo inserimento
                Nuovo()


            Case False ' Modifica - EDIT
                Dim sc As String

                ' The returned DialogResult is stored as its number in a String and compared with
                ' vbYes numerically; Yes is 6 in both.
                sc = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)

                If sc = vbYes Then
                    ' Procedure x editare la riga selezionata
                    SQL_ModificaInTab()

                ElseIf sc = vbNo Then

                End If

        End Select

    End Sub

    Sub SQL_InserisciInTab()

        Dim strNuovaRiga As String
        Dim codTariffa As String

        Try

            ' Leading and trailing spaces are dropped, so "  A1 " is stored as "A1".
            codTariffa = Trim(txtCodiceTariffa.Text)

            strNuovaRiga = "INSERT INTO TabServiziOfferti_CodTariffa ([CodTariffa]) VALUES (@CodTariffa) "

            Using conn As New SqlClient.SqlConnection(DB_connessione.strConnServer)

                Dim commi As New SqlClient.SqlCommand(strNuovaRiga, conn)

                ' The code travels as a parameter value, not as part of the SQL text.
                commi.Parameters.AddWithValue("@CodTariffa", codTariffa)

                ' Database errors are shown and swallowed here, so the grid refresh below still
                ' runs; Using disposes the connection either way.
                Try
                    conn.Open()
                    Dim nRighe = commi.ExecuteNonQuery

                    Console.WriteLine("RowsAffected: {0}", nRighe)

                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using

            VisTutto()

            Dim totRighe As Integer
            totRighe = dgGrid.Rows.Count - 1
            ' Column 1 is used because column 0 holds the hidden id, and a hidden column cannot
            ' hold the current cell. With 5 rows, totRighe is 4.
            dgGrid.CurrentCell = dgGrid(1, totRighe)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the row whose id RowEnter last stored, then reloads the grid and returns to the same
    ''' grid index.
    ''' </summary>
    Sub SQL_ModificaInTab()

        Dim sSQL As String
        Dim codTariffa As String
        Dim riga As Integer
        If dgGrid.RowCount = 0 Then Exit Sub

        ' A value of 0 means no row has been entered since Nuovo or a delete.
        If intIDCodTariffa = 0 Or intIDCodTariffa = Nothing Then Exit Sub

        codTariffa = Trim(txtCodiceTariffa.Text)

        ' Memorizzo la riga corrente prima della modifica
        riga = dgGrid.CurrentRow.Index


        ' Procedure x editare la riga selezionata
        sSQL = "UPDATE TabServiziOfferti_CodTariffa SET " &
                "[CodTariffa] = @CodTariffa " &
                " WHERE IDCodTariffa = '" & intIDCodTariffa & "'"

        Using conn As New SqlClient.SqlConnection(DB_connessione.strConnServer)

            Dim commi As New SqlClient.SqlCommand(sSQL, conn)

            commi.Parameters.AddWithValue("@CodTariffa", codTariffa)

            Try
                conn.Open()

                Dim nRighe = commi.ExecuteNonQuery

                Console.WriteLine("RowsAffected: {0}", nRighe)

                conn.Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try

        End Using

        VisTutto()

        ' Moving the current cell to a row fires RowEnter, which refills the text boxes from the
        ' database and keeps edit mode.
        dgGrid.CurrentCell = dgGrid(1, riga)
        txtID.Text = intIDCodTariffa

    End Sub

    ''' <summary>
    ''' After a Yes, deletes the entered row, reloads the grid and returns to insert mode.
    ''' </summary>
    Sub EliminaRigaCorrente()

        ' verifico che sia stato selezionato un record

        If intIDCodTariffa = 0 Or intIDCodTariffa = Nothing Then Exit Sub
        Dim sc As String

        sc = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)

        If sc = vbYes Then
            ' The index is captured before the row is removed from the database.
            Dim riga As Integer = dgGrid.CurrentRow.Index

            Try
                SQL_Elimina_InTabCodTariffa(intIDCodTariffa)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

            dgGrid.CurrentCell = dgGrid(1, riga)

            VisTutto()

            txtCodiceTariffa.Clear()
            intIDCodTariffa = 0

            ' Dopo la cancellazione di una voce dal DB 
            ' resetto tutto con una nuova immissione
            Nuovo()

        ElseIf sc = vbNo Then

        End If

    End Sub

    ''' <summary>
    ''' Opens its own connection and runs the DELETE. There is no Try here, so a database error
    ''' propagates to EliminaRigaCorrente.
    ''' </summary>
    Sub SQL_Elimina_InTabCodTariffa(intID As Integer)

        '  Eliminiamo la riga dal DataBase
        '----------------------------------
        Dim sSQL As String
        Using conn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        conn.Open()
        sSQL = "DELETE FROM TabServiziOfferti_CodTariffa " &
               " WHERE IDCodTariffa = '" & intID & "'"
        Dim commi As New SqlClient.SqlCommand(sSQL, conn)
        commi.ExecuteNonQuery()

        conn.Close()
        End Using

    End Sub

    ' SPOSTAMENTI all'interno della griglia
    ' dopo l'inserimento
    '-------------------------------------------
    Sub SpostaUltimoRecord() ' Lo sposta alla FINE
        Dim Riga As Integer
        Riga = dgGrid.RowCount - 1

        ' The last index is RowCount - 1: with 5 rows the current cell becomes row 4, column 1.
        dgGrid.CurrentCell = dgGrid(1, Riga)
    End Sub


    ''' <summary>
    ''' Fires on every move to a row, including moves caused by rebinding and by setting CurrentCell
    ''' in code. Any such move switches the dialog to edit mode for that row.
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If dgGrid.RowCount = 0 Then
            ' Non pulisco le textbox! Altrimenti crea problemi in fase di inserimento
            Return
        End If

        ' Updated on mere navigation; FormClosing zeroes it again unless SelezionaVoce ran.
        intElementoSel = dgGrid.Item(0, e.RowIndex).Value
        intIDCodTariffa = dgGrid.Item(0, e.RowIndex).Value
        txtID.Text = dgGrid.Item(0, e.RowIndex).Value
        numRiga = 0
        numRiga = e.RowIndex

        PopolaTextBox()

        btnInsert.Text = "Modifica"
        Registra = False

    End Sub

    ''' <summary>
    ''' Re-reads the row by id from the database rather than from the grid. An id of 0 clears both
    ''' boxes first; if the query returns no row, the boxes keep their current text.
    ''' </summary>
    Sub PopolaTextBox()

        If intIDCodTariffa = Nothing Then
            txtID.Text = Nothing
            txtCodiceTariffa.Text = Nothing
        End If

        Dim DSCodTariffa = SQL_DSCodTariffa(intIDCodTariffa)

        ' Dimensiona agli oggetti
        '-----------------------------------------
        For i As Integer = 0 To DSCodTariffa.Tables(0).Rows.Count - 1
            txtID.Text = DSCodTariffa.Tables(0).Rows(i).Item("IDCodTariffa")

            txtCodiceTariffa.Text = DSCodTariffa.Tables(0).Rows(i).Item("CodTariffa")
        Next

        DSCodTariffa = Nothing
    End Sub


    '-----------------------------------------
    ' DLG per inserire un NUOVO RECORD E PULISCO LE textbox
    'Facendo REGISTra=true
    Sub Nuovo()

        ' With Registra True, the next Salva becomes an insert.
        Registra = True
        btnInsert.Text = "Salva"
        PulisciCampi()

        intIDCodTariffa = 0
        txtID.Clear()
        txtCodiceTariffa.Text = Nothing
        txtCodiceTariffa.Focus()

    End Sub


    Private Sub PulisciCampi()
        txtID.Clear()
        txtCodiceTariffa.Text = Nothing
    End Sub


    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown

        ' The Delete key in the grid does the same as the Elimina button.
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()

        End If

    End Sub

    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' Copies the id from the current row's hidden column 0 into intElementoSel and marks the
    ''' choice so FormClosing keeps it.
    ''' </summary>
    Sub SelezionaVoce()
        ' DA APRIRE SOLO QUANDO: /// SELEZIONO UNA RIGA //
        If dgGrid.RowCount = 0 Then
            ' With no rows nothing is chosen and the dialog stays open.
            VoceSelezionata = False
            Exit Sub
        End If
        ' SE SELEZIONO UNA RIGA DEL DB ALLORA CHIUDO IL DIALOGO
        VoceSelezionata = True

        numRiga = dgGrid.CurrentRow.Index
        intElementoSel = dgGrid.Item(0, numRiga).Value

        Me.Close() ' chiudo la dlg
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub

    'pulsante NUOVO
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()

    End Sub
    'pulsante Insert
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        Dim z0 As Long
        Dim zz1 As Long

        Dim Msg As String


        ' Verifico che il codice tariffa sia stato inserito
        Msg = "ATTENZIONE: Inserire il codice!"

        ' A result of 0 from Len2 blocks saving; any other value goes on to insert or update.
        z0 = VerificaLunghezzaNulla.Len2(txtCodiceTariffa.Text)
        zz1 = z0

        Select Case zz1
            Case 0
                MessageBox.Show(Msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtCodiceTariffa.Focus()

                Exit Sub
            Case Else

                InserisciModificaRiga()

        End Select

    End Sub

    'pulsante Delete
    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        EliminaRigaCorrente()

    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        ' VoceSelezionata is left unchanged here, so FormClosing zeroes intElementoSel unless a
        ' row was chosen earlier.
        Me.Close()

    End Sub


End Class
