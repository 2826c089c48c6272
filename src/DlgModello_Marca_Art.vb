Imports System.Data.SqlClient

''' <summary>
''' Pick-list dialog over the TabModello_Tipo_Serie rows whose Tipologia matches the public field.
''' The Registra flag decides whether the save button inserts a new row or updates the row in intID.
''' The chosen row's ID is handed back to the caller through intElementoSel.
''' </summary>
Public Class DlgModello_Marca_Art

    ''' <summary>
    ''' ID of the row last entered in the grid. A value of 0 means no target, and Modifica and
    ''' EliminaRigaCorrente exit at once in that case.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Only SelezionaVoce sets this to True. Both closing paths zero intElementoSel when it is
    ''' still False.
    ''' </summary>
    Dim VoceSelezionata As Boolean ' se true indica la voce selezionata
    ''' <summary>
    ''' True means save inserts a new row; False means it updates intID. Load and Nuovo set it to
    ''' True, and RowEnter sets it to False.
    ''' </summary>
    Dim Registra As Boolean 'flag di modalita
    Dim CampiOK As Boolean 'flag di campi ok
    ''' <summary>
    ''' Grid index of the row last entered or chosen.
    ''' </summary>
    Dim numRiga As Integer
    ''' <summary>
    ''' Must be set by the caller before the form loads, because VisTutto filters on it. Inserisci
    ''' also writes it into every new row.
    ''' </summary>
    Public Tipologia As String

    ''' <summary>
    ''' Runs on every close, including the window's own close box, so the rule that no selection
    ''' returns 0 holds on all paths.
    ''' </summary>
    Private Sub DlgModello_Marca_Art_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If VoceSelezionata = False Then intElementoSel = 0 ' seleziona zero se la chiusura non arriva dal pulsante OK
        txtID.Text = Nothing
    End Sub

    ''' <summary>
    ''' Registra is set after VisTutto so the dialog opens in insert mode whatever row events the
    ''' binding raised.
    ''' </summary>
    Private Sub DlgModello_Marca_Art_Load(sender As Object, e As EventArgs) Handles Me.Load
        intElementoSel = 0
        VisTutto()
        Registra = True
        Nuovo()
    End Sub


    ''' <summary>
    ''' Reloads every row of the current Tipologia, ordered by Descrizione, and rebinds the grid.
    ''' The grid columns match by DataPropertyName ID and Descrizione. It is called after each
    ''' insert, update and delete.
    ''' </summary>
    Sub VisTutto()
        Dim dati As DataSet
        Dim Sql As String
        Sql = "SELECT ID, " & _
             "Descrizione " & _
             "FROM TabModello_Tipo_Serie WHERE Tipologia = '" & Apici(Tipologia) & "' Order by Descrizione "

        dati = cl._DataSet(Sql, "TabModello_Tipo_Serie")

        'riempi datagrid con la  datatable
        dgGrid.DataSource = dati.Tables("TabModello_Tipo_Serie")


    End Sub

    Sub InserisciModificaRiga()


        Dim numRow As Integer ' numone righe di un datagrid
        Dim result As String


        ' se esiste una rigadi datagrid leggi il numero di riga corrente
        If dgGrid.RowCount <> 0 Then
            numRow = dgGrid.CurrentRow.Index ' legge  riga  corrente del Grid
        End If
        ' legge la modalita di inserimento modifica
        If Registra Then 'inserimento nuova riga

            Inserisci() 'inserisce riga
            txtDescrizione.Clear()
            txtID.Clear()
            txtDescrizione.Focus()
            ' Nuovo runs last so that, whatever row the rebinding made current, the form is back
            ' in insert mode with empty fields.
            Nuovo()

        Else
            ' The update path asks for confirmation first; answering No leaves the fields and the
            ' mode unchanged.
            result = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo) ' decide

            If result = vbYes Then
                Modifica() 'modifica
                Nuovo()
            ElseIf result = vbNo Then
                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' Direct mode uses a parameterised command on strConnServer, while web mode builds literal SQL
    ''' passed through Apici to cl._sql_comando. The description is trimmed in both modes, and the
    ''' grid is reloaded even when the direct insert fails.
    ''' </summary>
    Sub Inserisci()

        If Not bitModalitàWeb = True Then
            Dim strSql As String
            ' valori numerici non vanno tra apici "" sono assegnati con @ in Value
            strSql = "INSERT INTO TabModello_Tipo_Serie (" &
                            "[Descrizione]," &
                            "[Tipologia]) " &
                            "VALUES (" &
                            "@Descrizione," &
                            "@Tipologia) "

            ' Using disposes the connection even when ExecuteNonQuery throws.
            Using connection As New SqlConnection(strConnServer)
                Dim command As New SqlCommand(strSql, connection)
                command.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                command.Parameters.AddWithValue("@Tipologia", Tipologia)

                Try
                    connection.Open()
                    Dim rowsAffected As Integer = command.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using

        Else

            Dim Descrizione As String = Trim(txtDescrizione.Text)

            ' il campo ID e a incremento automatico
            Dim sql As String = "INSERT INTO TabModello_Tipo_Serie (Descrizione, Tipologia) " & _
                    " VALUES ('" & Apici(Descrizione) & "', '" & Apici(Tipologia) & "' )"

            cl._sql_comando(sql)
        End If


        VisTutto()

    End Sub
    ''' <summary>
    ''' Changes only Descrizione of row intID and leaves Tipologia untouched. It is skipped when
    ''' intID is 0, as it is after Nuovo or a delete.
    ''' </summary>
    Sub Modifica()

        Try
            If intID = 0 Or intID = 0 Then
                Exit Sub
            End If
            If bitModalitàWeb = False Then
                Dim strSql As String = "UPDATE TabModello_Tipo_Serie SET " &
                            "[Descrizione] = @Descrizione " &
                            " WHERE ID = '" & intID & "'"

                Using connection As New SqlConnection(strConnServer)
                    Dim command As New SqlCommand(strSql, connection)
                    command.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))

                    Try
                        connection.Open()
                        Dim rowsAffected As Integer = command.ExecuteNonQuery()
                        Console.WriteLine("RowsAffected: {0}", rowsAffected)
                        connection.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
                ' Puts the edited ID back into the hidden field after the direct update.
                txtID.Text = intID
            Else

                Dim Descrizione As String = Trim(txtDescrizione.Text)

                Dim sql As String = "UPDATE TabModello_Tipo_Serie SET Descrizione = '" & Apici(Descrizione) & "'" & " WHERE ID = '" & intID & "'"
                cl._sql_comando(sql)
            End If
            VisTutto()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reached from both the Delete key and the button. After a Yes, the delete always goes through
    ''' cl._sql_comando, whatever bitModalitàWeb is.
    ''' </summary>
    Sub EliminaRigaCorrente()
        Dim Sql As String

        Dim numRow As Integer
        Dim result As String

        If intID = 0 Or intID = 0 Then
            Exit Sub
        End If


        result = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)

        If result = vbYes Then
            numRow = dgGrid.CurrentRow.Index ' legge il Numero della riga corrente del DataGrid
            Sql = "DELETE FROM TabModello_Tipo_Serie  WHERE ID = '" & intID & "'"
            cl._sql_comando(Sql)
            VisTutto()
            txtDescrizione.Clear()
            ' Clears the target and returns to insert mode, so a save right after this inserts a
            ' new row unless a row is entered again.
            intID = 0
            Nuovo()

        ElseIf result = vbNo Then
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Column 1 is used because column 0, ID, is hidden and a hidden cell cannot become current.
    ''' With zero rows nRow would be -1, so at least one row is needed.
    ''' </summary>
    Sub SpostaUltimoRecord()

        Dim nRow As Integer
        Dim nCol As Integer

        nRow = dgGrid.RowCount - 1
        nCol = 1
        dgGrid.CurrentCell = dgGrid(nCol, nRow)

    End Sub

    ''' <summary>
    ''' Every row entered, whether by mouse, keys or rebinding, becomes the edit target. For
    ''' example, entering a row with ID 17 sets intID and intElementoSel to 17 and relabels the save
    ''' button "Modifica".
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If dgGrid.RowCount <> 0 Then
            ' intElementoSel follows the last entered row here, so only VoceSelezionata tells a
            ' real choice apart.
            intElementoSel = dgGrid.Item(0, e.RowIndex).Value
            intID = dgGrid(0, e.RowIndex).Value ' colonna ID
            txtID.Text = dgGrid(0, e.RowIndex).Value
            numRiga = 0
            numRiga = e.RowIndex
            PopolaTextBox()
            btnInsert.Text = "Modifica"
            Registra = False
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the row by ID from the table rather than from the grid cells. When intID is 0 the
    ''' fields are cleared, the query finds no row and the loop never runs.
    ''' </summary>
    Sub PopolaTextBox()
        Dim dati As DataSet
        Dim Sql As String

        If intID = 0 Then
            txtID.Text = Nothing

            txtDescrizione.Text = Nothing
        End If

        Sql = "SELECT * FROM TabModello_Tipo_Serie WHERE ID = '" & intID & "'"

        dati = cl._DataSet(Sql, "TabModello_Tipo_Serie")

        For n As Integer = 0 To dati.Tables(0).Rows.Count - 1
            txtID.Text = dati.Tables(0).Rows(n).Item("ID")
            txtDescrizione.Text = dati.Tables.Item(0).Rows(n).Item("Descrizione")

        Next

    End Sub

    ''' <summary>
    ''' Returns the form to insert mode with empty fields and the cursor in the description.
    ''' </summary>
    Sub Nuovo()
        Registra = True
        btnInsert.Text = "Salva"
        PulisciCampi()
        intID = 0
        txtID.Clear()
        txtDescrizione.Text = Nothing
        txtDescrizione.Focus()

    End Sub

    Private Sub PulisciCampi()
        txtID.Clear()
        txtDescrizione.Text = Nothing

    End Sub

    ''' <summary>
    ''' The Delete key follows the same confirmed path as the Elimina button.
    ''' </summary>
    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown
        If e.KeyCode = Keys.Delete Then EliminaRigaCorrente()

    End Sub

    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick

        SelezionaVoce()

    End Sub

    ''' <summary>
    ''' With an empty grid nothing is chosen and the form stays open. Otherwise it copies the
    ''' current row's ID into intElementoSel and closes, and FormClosed keeps that value because
    ''' VoceSelezionata is True.
    ''' </summary>
    Sub SelezionaVoce()
        Dim n As Integer
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
            Exit Sub
        End If
        VoceSelezionata = True

        n = dgGrid.CurrentRow.Index
        numRiga = n
        intElementoSel = dgGrid.Item(0, numRiga).Value 'passa l'elemento della riga  selezionato  alla variabile globale
        Me.Close()


    End Sub


    Private Sub dgGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.CellContentClick

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()

    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()

    End Sub

    ''' <summary>
    ''' Stops with a message when Len2 of the description is 0; otherwise it dispatches to insert or
    ''' update according to Registra.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        'verifica se i campi obbligati sonovalorizzati
        If Len2(txtDescrizione.Text) = 0 Then
            MessageBox.Show("ATTENZIONE: Inserire la Descrizione!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescrizione.Focus()
            Exit Sub
        End If

        InserisciModificaRiga()
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click

        EliminaRigaCorrente()

    End Sub

    ''' <summary>
    ''' Sets DialogResult to OK even when nothing was chosen, so callers must tell a choice apart by
    ''' intElementoSel being non-zero.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing
        If VoceSelezionata = False Then intElementoSel = 0 ' seleziona zero se la chiusura non arriva dal pulsante OK

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The description box is highlighted while it has focus and reset when focus leaves it.
    ''' </summary>
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

End Class
