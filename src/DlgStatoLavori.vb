''' <summary>
''' Dialog for the job status table (TabVeicoli_StatoLavoro). The Registra flag decides whether
''' Salva inserts a new row or updates the row last entered in the grid. The ID of the last row
''' entered or chosen is left in intElementoSel, which is reset to 0 on load and when the dialog
''' closes without a choice.
''' </summary>
Public Class DlgStatoLavori
    ''' <summary>
    ''' ID of the row being edited. 0 means no row is current, and Modifica and EliminaRigaCorrente
    ''' then do nothing.
    ''' </summary>
    Dim intIDStatoLavori As Integer
    ''' <summary>
    ''' Set only by SelezionaVoce. The close handlers read it to decide whether intElementoSel keeps
    ''' its value.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' True means Salva inserts. RowEnter sets it False (update mode), while Load and Nuovo set it
    ''' back to True.
    ''' </summary>
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    Dim numRiga As Integer
    ''' <summary>
    ''' Runs on every close path, including SelezionaVoce and Esci. Without a choice, an ID written
    ''' by RowEnter while browsing is cleared here.
    ''' </summary>
    Private Sub DlgAspettoBeni_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not VoceSelezionata Then
            intElementoSel = 0
        End If
        txtID.Text = Nothing

    End Sub
    Private Sub DlgAspettoBeni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with no choice, so closing at once leaves intElementoSel at 0.
        intElementoSel = 0
        Dim mySQL As String
        mySQL = "SELECT * FROM TabVeicoli_StatoLavoro Order by Descrizione "
        Dim ds As DataSet = cl._DataSet(mySQL, "TabVeicoli_StatoLavoro")
        ' Rows are ordered by Descrizione, so a new or renamed status moves to its alphabetical
        ' place after each reload.
        dgGrid.DataSource = ds.Tables("TabVeicoli_StatoLavoro")
        Registra = True
        Nuovo()
    End Sub
    ''' <summary>
    ''' Reloads the whole table after every insert, update and delete. Rebinding replaces the grid
    ''' rows, so the grid position is not kept.
    ''' </summary>
    Public Sub VisTutto()
        Dim mySQL As String
        mySQL = "SELECT * FROM TabVeicoli_StatoLavoro Order by Descrizione "
        Dim ds As DataSet = cl._DataSet(mySQL, "TabVeicoli_StatoLavoro")
        dgGrid.DataSource = ds.Tables("TabVeicoli_StatoLavoro")

    End Sub
    Public Sub InserisciModificaRiga()
        Dim Risposta As String
        Dim righe As Integer
        If dgGrid.RowCount = 0 Then
        Else
            righe = dgGrid.CurrentRow.Index
        End If

        ' Insert mode: after saving, Nuovo clears the fields, so several statuses can be typed one
        ' after another.
        If Registra = True Then
            Inserisci()
            txtDescrizione.Clear()
            txtID.Clear()
            txtDescrizione.Focus()
            Nuovo()

        Else
            ' Only a Yes answer updates the row. No leaves the text and update mode as they are.
            Risposta = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)
            If Risposta = vbYes Then
                Modifica()
                Nuovo()
            ElseIf Risposta = vbNo Then
            End If

        End If

    End Sub
    Public Sub Inserisci()
        ' Local mode passes the description as an SQL parameter. Web mode builds the statement
        ' text with Apici and sends it through the service.
        If bitModalitàWeb = False Then
            Dim connetionstring As String
            Dim sqlcommand As SqlClient.SqlCommand
            Dim mysql As String
            connetionstring = DB_connessione.strConnServer()
            mysql = "INSERT INTO TabVeicoli_StatoLavoro ([Descrizione]) " & "VALUES " & "(@Descrizione) "
            Using sqlconnection As New SqlClient.SqlConnection(connetionstring)
                sqlcommand = New SqlClient.SqlCommand(mysql, sqlconnection)
                sqlcommand.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                Dim recordreturn As Integer
                ' A failure is only shown in a message box. VisTutto still runs below, so the grid
                ' reflects what is actually stored.
                Try
                    sqlconnection.Open()
                    recordreturn = sqlcommand.ExecuteNonQuery()
                    sqlconnection.Close()

                Catch ex As Exception
                    sqlconnection.Close()
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Else 'modalità WEB


            Dim mysql As String

            mysql = "INSERT INTO TabVeicoli_StatoLavoro ([Descrizione]) " & "VALUES " & "('" & Apici(Trim(txtDescrizione.Text)) & "')"
            myServiceEvraLix._sql_comando(mysql)

        End If
        VisTutto()

    End Sub
    Public Sub Modifica()
        Try
            ' Stops when no row has been entered, so update mode without a current row writes
            ' nothing.
            If intIDStatoLavori = 0 Or intIDStatoLavori = 0 Then Exit Sub
            If bitModalitàWeb = False Then
                Dim connetionstring As String
                Dim sqlcommand As SqlClient.SqlCommand
                Dim mysql As String
                Dim rowsAffected As Integer
                connetionstring = DB_connessione.strConnServer()
                ' Only the description is a parameter. The integer ID is concatenated into the
                ' WHERE clause as a quoted literal.
                mysql = "UPDATE TabVeicoli_StatoLavoro SET [Descrizione] = @Descrizione " & " WHERE IDStatoLavoro = '" & intIDStatoLavori & "'"
                Using sqlconnection As New SqlClient.SqlConnection(connetionstring)
                    sqlcommand = New SqlClient.SqlCommand(mysql, sqlconnection)
                    sqlcommand.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                    Try
                        sqlconnection.Open()

                        ' Execute the command and display the number of affected rows.
                        rowsAffected = sqlcommand.ExecuteNonQuery()
                        Console.WriteLine("RowsAffected: {0}", rowsAffected)
                        sqlconnection.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
            Else
                cl._sql_comando("UPDATE TabVeicoli_StatoLavoro SET Descrizione = '" & Apici(Trim(txtDescrizione.Text)) & "' WHERE IDStatoLavoro = '" & intIDStatoLavori & "'")

            End If
            ' Puts back the ID of the updated row. Nuovo, called next by InserisciModificaRiga,
            ' clears it again.
            txtID.Text = intIDStatoLavori

            VisTutto()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub EliminaRigaCorrente()
        ' Same guard as Modifica. After a delete, the ID is set to 0 below, so pressing Delete
        ' again does nothing until another row is entered.
        If intIDStatoLavori = 0 Or intIDStatoLavori = 0 Then Exit Sub
        Dim numRiga As Integer
        Dim Risposta As String
        Risposta = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        If Risposta = vbYes Then

            Dim mySQL As String

            mySQL = "DELETE FROM TabVeicoli_StatoLavoro  WHERE IDStatoLavoro = '" & intIDStatoLavori & "'"
            numRiga = dgGrid.CurrentRow.Index
            If bitModalitàWeb = False Then
                Using sqlConnection1 As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Try
                sqlConnection1.Open()

                Dim cmd As New SqlClient.SqlCommand(mySQL, sqlConnection1)
                cmd.ExecuteNonQuery()

                sqlConnection1.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                End Using

            Else
                cl._sql_comando(mySQL)
            End If


            VisTutto()

            txtDescrizione.Clear()
            ' Clears the ID of the deleted row so later Modifica or delete calls cannot target it.
            intIDStatoLavori = 0
            Nuovo()
        ElseIf Risposta = vbNo Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Moves to the last row. Column 1 is used because column 0 holds the hidden ID. For example,
    ''' with 5 rows, numRighe is 4 and the cell is (1, 4).
    ''' </summary>
    Public Sub SpostaUltimoRecord()
        Dim numRighe As Integer
        numRighe = dgGrid.RowCount - 1
        dgGrid.CurrentCell = dgGrid.Item(1, numRighe)
    End Sub
    Private Sub dgGrid_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles dgGrid.RowEnter
        ' Reads the ID from column 0 (IDStatoLavoro) of the entered row. Entering any row switches
        ' the dialog to update mode.
        If (dgGrid.RowCount = 0) Then Exit Sub
        intElementoSel = dgGrid.Item(0, e.RowIndex).Value
        intIDStatoLavori = dgGrid.Item(0, e.RowIndex).Value
        txtID.Text = dgGrid.Item(0, e.RowIndex).Value
        numRiga = 0
        numRiga = e.RowIndex

        PopolaTextBox()
        ' The button caption shows the mode: "Modifica" here, "Salva" after Nuovo.
        btnInsert.Text = "Modifica"
        Registra = False

    End Sub
    ''' <summary>
    ''' Fills the boxes by querying the database for intIDStatoLavori instead of copying the grid
    ''' cells. With ID 0 the boxes are cleared and the query returns no rows, so they stay empty.
    ''' </summary>
    Public Sub PopolaTextBox()

        If intIDStatoLavori = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing
        End If

        Dim mySQL As String

        mySQL = "SELECT * FROM TabVeicoli_StatoLavoro WHERE IDStatoLavoro = '" & intIDStatoLavori & "'"
        Dim ds As DataSet = cl._DataSet(mySQL, "TabVeicoli_StatoLavoro")
        ' Filtering on the ID gives at most one row, so the loop assigns the fields once or not at
        ' all.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            txtID.Text = ds.Tables(0).Rows(i).Item("IDStatoLavoro")
            txtDescrizione.Text = ds.Tables(0).Rows(i).Item("Descrizione")

        Next

    End Sub
    ''' <summary>
    ''' Returns to insert mode. Zeroing intIDStatoLavori keeps Modifica and delete from acting on
    ''' the previously entered row.
    ''' </summary>
    Sub Nuovo()
        Registra = True
        btnInsert.Text = "Salva"
        PulisciCampi()
        intIDStatoLavori = 0
        txtID.Clear()
        txtDescrizione.Text = Nothing
        txtDescrizione.Focus()
    End Sub
    Private Sub PulisciCampi()
        txtID.Clear()
        txtDescrizione.Text = Nothing
    End Sub
    Private Sub dgGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgGrid.KeyDown
        ' The Delete key asks for the same confirmation as the Elimina button.
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()
        End If
    End Sub
    Private Sub dgGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()

    End Sub
    ''' <summary>
    ''' With an empty grid nothing is chosen, and the close handler resets intElementoSel to 0.
    ''' Otherwise the current row's ID is stored before closing, and VoceSelezionata keeps it
    ''' through FormClosed.
    ''' </summary>
    Public Sub SelezionaVoce()
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
            Exit Sub
        Else
            VoceSelezionata = True
        End If

        numRiga = dgGrid.CurrentRow.Index
        intElementoSel = dgGrid.Item(0, numRiga).Value
        Me.Close()

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelezionaVoce()

    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Nuovo()

    End Sub

    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        ' A blank description is refused before any insert or update, and focus returns to the
        ' box.
        If Len2(txtDescrizione.Text) = 0 Then
            MessageBox.Show("ATTENZIONE: Inserire la Descrizione!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescrizione.Focus()

            Exit Sub
        Else
            InserisciModificaRiga()


        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        EliminaRigaCorrente()
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing
        If Not VoceSelezionata Then
            intElementoSel = 0
        End If

        ' Returns OK even without a choice. Only intElementoSel being 0 shows that nothing was
        ' picked.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Highlights the description box while it has focus. LostFocus restores it.
    ''' </summary>
    Private Sub txtDescrizione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

End Class
