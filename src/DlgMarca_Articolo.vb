Imports System.Data.SqlClient

''' <summary>
''' Lists every brand and keeps the row last entered in intID and the edit box. It switches
''' btnInsert between adding (Registra True) and renaming (Registra False). The chosen ID leaves
''' through intElementoSel, which is declared outside this class.
''' </summary>
Public Class DlgMarca_Articolo
    ''' <summary>
    ''' ID of the row last entered in the grid. While it is 0, Modifica and EliminaRigaCorrente do
    ''' nothing.
    ''' </summary>
    Dim intID As Integer
    ''' <summary>
    ''' Set to True only by SelezionaVoce. If it is still False when the form closes, intElementoSel
    ''' is reset to 0, so no choice is passed back.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' True means the next save inserts a new brand, and False means it renames the row in intID.
    ''' RowEnter sets it to False and Nuovo sets it back to True.
    ''' </summary>
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    ''' <summary>
    ''' Index of the last grid row entered or chosen.
    ''' </summary>
    Dim numRiga As Integer

    ''' <summary>
    ''' Runs on every way of closing, including the title-bar button, so a dialog closed without a
    ''' choice always leaves intElementoSel at 0.
    ''' </summary>
    Private Sub DlgMarca_Articolo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        txtID.Text = Nothing
    End Sub

    ''' <summary>
    ''' intElementoSel is cleared before the grid is filled. Registra is set after VisTutto, so even
    ''' if binding raises RowEnter (which sets it False), the dialog opens in insert mode.
    ''' </summary>
    Private Sub DlgMarca_Articolo_Load(sender As Object, e As EventArgs) Handles Me.Load
        intElementoSel = 0
        VisTutto()
        Registra = True
        Nuovo()
    End Sub

    ''' <summary>
    ''' Reloads all brands sorted by name and rebinds the grid. Every insert, rename and delete ends
    ''' here, so the grid shows what the table holds after the change.
    ''' </summary>
    Public Sub VisTutto()
        Dim Sql As String = "SELECT IDMarcaArticolo, MarcaArticolo " &
                          "FROM Tab_MarcheArticoli " &
                          "Order by MarcaArticolo "
        Dim ds As DataSet = cl._DataSet(Sql, "Tab_MarcheArticoli")
        dgGrid.DataSource = ds.Tables("Tab_MarcheArticoli")
    End Sub

    ''' <summary>
    ''' After an insert the form goes straight back to insert mode with an empty box. A rename runs
    ''' only after Yes, and it also returns to insert mode through Nuovo.
    ''' </summary>
    Public Sub InserisciModificaRiga()
        Dim Conferma As String


        If dgGrid.RowCount <> 0 Then
            Dim numRiga As Integer = dgGrid.CurrentRow.Index
        End If

        If Registra = True Then
            Inserisci()
            txtDescrizione.Clear()
            txtID.Clear()
            txtDescrizione.Focus()
            Nuovo()
        Else
            Conferma = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)
            Select Case Conferma
                Case vbYes
                    Modifica()
                    Nuovo()
                Case vbNo
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Has two paths. Without web mode it runs a parameterised SqlCommand on strConnServer;
    ''' otherwise it builds a literal statement with the text passed through Apici and sends it with
    ''' cl._sql_comando. The text is trimmed on both paths. The grid is reloaded even when the
    ''' insert fails, since errors are only shown in a message.
    ''' </summary>
    Public Sub Inserisci()
        Dim Sql As String
        If bitModalitàWeb = False Then
            Sql = "INSERT INTO Tab_MarcheArticoli ([MarcaArticolo]) VALUES (@MarcaArticolo) "
            Using cn As New SqlConnection(strConnServer)
                Dim cmd As New SqlCommand(Sql, cn)
                Dim RowsAffected As Integer
                cmd.Parameters.AddWithValue("@MarcaArticolo", Trim(txtDescrizione.Text))
                Try
                    cn.Open()
                    RowsAffected = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", RowsAffected)
                    cn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Else
            Dim Articolo = Trim(txtDescrizione.Text)
            Sql = "INSERT INTO Tab_MarcheArticoli (MarcaArticolo) " &
                  " VALUES ('" & Apici(Articolo) & "')"
            cl._sql_comando(Sql)
        End If
        VisTutto()
    End Sub

    ''' <summary>
    ''' Renames the row in intID to the trimmed text by the same two paths as Inserisci. With intID
    ''' 0 nothing is written and the grid is not reloaded.
    ''' </summary>
    Public Sub Modifica()
        Try

            If intID = 0 Or intID = 0 Then Exit Sub

            If bitModalitàWeb = False Then
                Dim Sql As String = "UPDATE Tab_MarcheArticoli " &
                                    "SET [MarcaArticolo] = @MarcaArticolo " &
                                    " WHERE IDMarcaArticolo = '" & intID & "'"


                Using cn As New SqlConnection(strConnServer)
                    Dim cmd As New SqlCommand(Sql, cn)
                    Dim RowsAffected As Integer

                    cmd.Parameters.AddWithValue("@MarcaArticolo", Trim(txtDescrizione.Text))

                    Try
                        cn.Open()
                        RowsAffected = cmd.ExecuteNonQuery()
                        Console.WriteLine("RowsAffected: {0}", RowsAffected)
                        cn.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
                txtID.Text = intID
            Else
                Dim Articolo = Trim(txtDescrizione.Text)
                cl._sql_comando("UPDATE Tab_MarcheArticoli " &
                                "SET MarcaArticolo = '" & Apici(Articolo) & "' " &
                                "WHERE IDMarcaArticolo = '" & intID & "'")
            End If
            VisTutto()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row in intID only after Yes, and always through cl._sql_comando whatever the
    ''' mode. It then reloads the grid, clears the text and sets intID to 0.
    ''' </summary>
    Public Sub EliminaRigaCorrente()
        If intID = 0 Or intID = 0 Then Exit Sub

        Dim Conferma As String
        Dim Sql As String
        Conferma = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        Select Case Conferma
            Case vbYes
                Dim numRiga As Integer = dgGrid.CurrentRow.Index
                Sql = "DELETE FROM Tab_MarcheArticoli " &
                      " WHERE IDMarcaArticolo = '" & intID & "'"

                cl._sql_comando(Sql)
                VisTutto()
                txtDescrizione.Clear()
                intID = 0
                Nuovo()
            Case vbNo
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Column 1 is used because column 0, the ID, is hidden and so cannot hold the current cell.
    ''' </summary>
    Public Sub SpostaUltimoRecord()
        Dim UltimoRecord As Integer = dgGrid.RowCount - 1 'a seconda della Riga presente nella Grid
        dgGrid.CurrentCell = dgGrid.Item(1, UltimoRecord)
    End Sub

    ''' <summary>
    ''' Every move to a row loads that row for editing. The ID goes to intElementoSel, intID and
    ''' txtID, the text is reread from the table, and the save button becomes a rename. Example:
    ''' entering the row with ID 7 sets all three to 7 and Registra to False.
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If dgGrid.RowCount = 0 Then Exit Sub

        intElementoSel = dgGrid.Item(0, e.RowIndex).Value
        intID = dgGrid.Item(0, e.RowIndex).Value
        txtID.Text = dgGrid.Item(0, e.RowIndex).Value

        numRiga = 0
        numRiga = e.RowIndex

        PopolaTextBox()
        btnInsert.Text = "Modifica"
        Registra = False
    End Sub

    ''' <summary>
    ''' Rereads the row whose ID is intID. With intID 0 the boxes are cleared first. If no row
    ''' matches, the loop never runs and the boxes keep what they held.
    ''' </summary>
    Public Sub PopolaTextBox()
        If intID = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing
        End If

        Dim Sql As String = "SELECT * " &
                        "FROM Tab_MarcheArticoli " &
                        "WHERE IDMarcaArticolo = '" & intID & "'"
        Dim ds As DataSet = cl._DataSet(Sql, "Tab_MarcheArticoli")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            txtID.Text = ds.Tables(0).Rows(i).Item("IDMarcaArticolo")
            txtDescrizione.Text = ds.Tables(0).Rows(i).Item("MarcaArticolo")
        Next
    End Sub

    ''' <summary>
    ''' Puts the form in insert mode: Registra True, caption "Salva", empty boxes and intID 0. A
    ''' rename or delete then does nothing until a row is entered again.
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

    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()
        End If
    End Sub

    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' On an empty grid nothing is chosen and the dialog stays open. Otherwise the current row's
    ''' ID, from hidden column 0, becomes intElementoSel, and closing with VoceSelezionata True
    ''' keeps it.
    ''' </summary>
    Public Sub SelezionaVoce()
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
        Else
            VoceSelezionata = True
            numRiga = dgGrid.CurrentRow.Index
            intElementoSel = dgGrid.Item(0, numRiga).Value
            Me.Close()
        End If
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
    ''' An empty description is refused before any database work. Len2 decides what counts as empty.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click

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
    ''' Clears the choice unless one was already made, then closes with DialogResult OK.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

End Class
