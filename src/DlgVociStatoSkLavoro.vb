Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Dialog that lists the work-order status entries, lets the user add or rename them through one
''' text box and one save button, and returns the chosen entry's ID to the caller through
''' VariabiliGlobali.intElementoSel.
''' </summary>
Public Class DlgVociStatoSkLavoro

    ''' <summary>
    ''' ID of the row last entered in the grid; zero makes Modifica and EliminaRigaCorrente exit
    ''' without touching the database.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Set True only by SelezionaVoce; the close paths read it to decide whether to reset the
    ''' shared selection to zero.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' Mode of the save button: True inserts a new entry, False updates the entered row. RowEnter
    ''' sets it False and Nuovo sets it True.
    ''' </summary>
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    Dim numRiga As Integer

    ''' <summary>
    ''' Runs on every way of closing, including the window's close box, so the caller gets 0 unless
    ''' a row was picked.
    ''' </summary>
    Private Sub DlgVociStatoSkLavoro_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If VoceSelezionata = False Then
            'solo se non c'e selezione
            VariabiliGlobali.intElementoSel = 0

        End If

        txtID.Text = Nothing

    End Sub

    Private Sub DlgVociStatoSkLavoro_Load(sender As Object, e As EventArgs) Handles Me.Load

        VoceSelezionata = False
        ' Cleared first so a value left from an earlier use of the dialog is not returned.
        VariabiliGlobali.intElementoSel = 0

        Dim sql As String = "SELECT * FROM TabVeicoli_StatoSchedaLavoro Order by ID "
        Dim dst As DataSet = VariabiliGlobali.cl._DataSet(sql, "TabVeicoli_StatoSchedaLavoro")
        dgGrid.DataSource = dst.Tables("TabVeicoli_StatoSchedaLavoro")

        ' Set after the grid is bound, so the save button starts in insert mode. Any later
        ' RowEnter switches it back to edit mode.
        Registra = True
        Nuovo()

    End Sub

    ''' <summary>
    ''' Reloads the whole table into the grid. It is called after every insert, update and delete,
    ''' so the grid matches the database.
    ''' </summary>
    Public Sub VisTutto()

        Dim sql As String = "SELECT * FROM TabVeicoli_StatoSchedaLavoro Order by ID "
        Dim dst As DataSet = VariabiliGlobali.cl._DataSet(sql, "TabVeicoli_StatoSchedaLavoro")
        dgGrid.DataSource = dst.Tables("TabVeicoli_StatoSchedaLavoro")

    End Sub

    Public Sub InserisciModificaRiga()

        Dim Rig As Integer
        ' CurrentRow is Nothing on an empty grid, so row 0 is used instead.
        If Me.dgGrid.RowCount = 0 Then
            Rig = 0
        Else
            Rig = Me.dgGrid.CurrentRow.Index
        End If

        ' After inserting, the fields are cleared and Nuovo restores insert mode. Reloading the
        ' grid in Inserisci can enter a row, which sets Registra to False.
        If Registra = True Then

            Inserisci()
            txtDescrizione.Clear()
            txtID.Clear()

            txtDescrizione.Focus()

            Nuovo()

        Else
            Dim colonnaCorrente As DataGridViewCell = dgGrid.CurrentCell

            ' Default entries are refused before any confirmation is asked. For example, a row
            ' with is_default ticked shows the warning, and nothing is written.
            If CBool(dgGrid.Item("colDefault", Rig).Value) Then

                MessageBox.Show("ATTENZIONE: Questo elemento è impostato come valore di default e non può essere modificato!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End If

            ' Only Yes runs the update. No leaves the row and the text box unchanged.
            Select Case CStr(MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo))

                Case vbYes

                    Modifica()
                    Nuovo()

                Case vbNo


            End Select

        End If


    End Sub

    ''' <summary>
    ''' Adds the trimmed description as a new non-default entry and does not supply an ID. Errors
    ''' are shown in a message box.
    ''' </summary>
    Public Sub Inserisci()

        Dim strSQL As String

        strSQL = "INSERT INTO TabVeicoli_StatoSchedaLavoro ([Descrizione], [is_default]) VALUES (@Descrizione, @is_default) "

        Using cn As New SqlConnection(DB_connessione.strConnServer())
            Dim cmd As New SqlCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
            cmd.Parameters.AddWithValue("@is_default", False)

            Try
                cn.Open()
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                ' The affected-row count is only written to the console and is not checked.
                Console.WriteLine("RowsAffected: {0}", rowsAffected)
                cn.Close()

            Catch ex As Exception

                MessageBox.Show(ex.Message)

            End Try
        End Using

        ' Runs even when the insert failed, so the grid always shows the table as it is now.
        VisTutto()

    End Sub

    ''' <summary>
    ''' Renames the entry whose ID is in intID, which RowEnter fills. The is_default column is never
    ''' changed here.
    ''' </summary>
    Public Sub Modifica()

        Try

            If intID = 0 Or intID = Nothing Then Exit Sub

            Dim cnString As String = "UPDATE TabVeicoli_StatoSchedaLavoro SET [Descrizione] = @Descrizione  WHERE ID = @ID"

            Using cn As New SqlConnection(DB_connessione.strConnServer())
                Dim cmd As New SqlCommand(cnString, cn)

                cmd.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                cmd.Parameters.AddWithValue("@ID", intID)

                Try
                    cn.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    cn.Close()

                Catch ex As Exception

                    MessageBox.Show(ex.Message)

                End Try
            End Using

            ' Puts the ID back in the hidden box. When called from InserisciModificaRiga, the
            ' following Nuovo clears it again.
            txtID.Text = intID

            VisTutto()

        Catch a As Exception
            MessageBox.Show(a.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Reached from the delete button and from the Delete key. It checks for a loaded row, refuses
    ''' default entries, then asks for confirmation.
    ''' </summary>
    Public Sub EliminaRigaCorrente()

        Dim strID As String
        Dim numRighe As Integer
        Dim Rispo As String

        If intID = 0 Or intID = Nothing Then Exit Sub

        Dim numRiga As Integer = Me.dgGrid.CurrentCell.RowIndex
        ' The default check reads the current cell's row, while the delete uses intID from
        ' RowEnter. Both point at the same row once RowEnter has run for it.
        If CBool(Me.dgGrid.Item("colDefault", numRiga).Value) Then

            MessageBox.Show("ATTENZIONE: Questo elemento è impostato come valore di default e non può essere rimosso!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If

        Rispo = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)

        Select Case Rispo

            Case vbYes

                numRighe = Me.dgGrid.CurrentRow.Index

                strID = "DELETE FROM TabVeicoli_StatoSchedaLavoro  WHERE ID = '" & intID & "'"
                ' After the delete the grid is reloaded, the text is cleared and Nuovo restores
                ' insert mode with intID set to 0. A second Delete press with no new row entered
                ' then exits at the zero check.
                VariabiliGlobali.cl._sql_comando(strID)

                VisTutto()

                txtDescrizione.Clear()

                Nuovo()

            Case vbNo

        End Select

    End Sub

    ''' <summary>
    ''' Column 1 is the visible description column, because the hidden col_ID cannot hold the
    ''' current cell. The grid must have at least one row.
    ''' </summary>
    Public Sub SpostaUltimoRecord()

        Dim rowCount As Integer = Me.dgGrid.RowCount - 1
        Me.dgGrid.CurrentCell = Me.dgGrid.Item(1, rowCount)

    End Sub

    ''' <summary>
    ''' Every row change loads the row's ID into intID, the shared selection and the hidden box. It
    ''' then refills the description and puts the save button in edit mode.
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If Me.dgGrid.RowCount = 0 Then Exit Sub

        ' col_ID is hidden but still holds the row's ID.
        intID = dgGrid.Item("col_ID", e.RowIndex).Value
        VariabiliGlobali.intElementoSel = intID
        txtID.Text = intID

        numRiga = 0

        numRiga = e.RowIndex

        PopolaTextBox()

        btnInsert.Text = "Modifica"

        Registra = False

    End Sub

    ''' <summary>
    ''' Refills the boxes from the database by ID, not from the grid cells. If no row matches, the
    ''' text already there stays.
    ''' </summary>
    Public Sub PopolaTextBox()

        If intID = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing

        End If

        Dim sql As String
        Dim dst As DataSet

        sql = "SELECT * FROM TabVeicoli_StatoSchedaLavoro WHERE ID = '" & intID & "'"
        dst = VariabiliGlobali.cl._DataSet(sql, "TabVeicoli_StatoSchedaLavoro")
        For i As Integer = 0 To dst.Tables(0).Rows.Count - 1

            txtID.Text = dst.Tables(0).Rows(i).Item("ID")
            txtDescrizione.Text = dst.Tables(0).Rows(i).Item("Descrizione")

        Next

    End Sub

    ''' <summary>
    ''' Switches to insert mode and clears the ID and the text. The grid keeps its selected row.
    ''' </summary>
    Public Sub Nuovo()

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
    ''' The Delete key goes through the same checks as the button. The grid does not allow user
    ''' deletion, so the row is not also removed by the grid itself.
    ''' </summary>
    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()
        End If
    End Sub

    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick

        SelezionaVoce()

    End Sub

    ''' <summary>
    ''' Column 0 is col_ID, so the caller receives the entry's ID. The flag is set before Close so
    ''' FormClosed keeps the value.
    ''' </summary>
    Public Sub SelezionaVoce()

        ' On an empty grid nothing is picked, and the dialog stays open.
        If Me.dgGrid.RowCount = 0 Then
            VoceSelezionata = False
            Exit Sub
        Else
            VoceSelezionata = True

        End If

        numRiga = dgGrid.CurrentRow.Index

        'variabile globale per ritornare al form chiamante
        VariabiliGlobali.intElementoSel = dgGrid.Item(0, numRiga).Value


        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        SelezionaVoce()

    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

        If (VerificaLunghezzaNulla.Len2(txtDescrizione.Text) = 0) Then

            MessageBox.Show("ATTENZIONE: Inserire la Descrizione!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtDescrizione.Focus()
            Exit Sub
        Else
            InserisciModificaRiga()

        End If

    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click

        EliminaRigaCorrente()

    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing

        If VoceSelezionata = False Then
            'solo se non c'e selezione
            VariabiliGlobali.intElementoSel = 0

        End If

        ' Returns OK even when nothing was picked. The caller tells the two cases apart by
        ' intElementoSel being 0.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' The description box is highlighted while it has focus and reset when focus leaves.
    ''' </summary>
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        VariabiliGlobali.YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        VariabiliGlobali.WhiteColor(txtDescrizione)
    End Sub
End Class
