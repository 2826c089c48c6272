''' <summary>
''' Lets the user keep the rows of TabVeicoli_Marche through a read-only grid and one text box, and
''' hand a chosen IDMarca back in the shared intElementoSel. Load and VisTutto rebind the grid to a
''' fresh DataSet after every change. RowEnter copies the current row's ID into intIDMarca and
''' clears Registra, which puts the save button into update mode; Nuovo sets Registra again and
''' zeroes intIDMarca. Writes use a parameterized SqlCommand unless bitModalitàWeb is set, in which
''' case a built statement goes to cl._sql_comando. intElementoSel keeps a row's ID only when
''' SelezionaVoce set VoceSelezionata; every other way out sets it to 0.
''' </summary>
Public Class DlgMarcheVeicolo

    ''' <summary>
    ''' IDMarca of the row last entered in the grid; 0 means no row, and Modifica and
    ''' EliminaRigaCorrente then do nothing.
    ''' </summary>
    Dim intIDMarca As Integer
    ''' <summary>
    ''' Set to True only by SelezionaVoce; read on close to decide whether intElementoSel keeps its
    ''' value.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' True makes the save button insert, False makes it update the row in intIDMarca.
    ''' </summary>
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    Dim numRiga As Integer

    ''' <summary>
    ''' FormClosed also runs after SelezionaVoce's Me.Close, so this check keeps a chosen ID and
    ''' resets it for any other close.
    ''' </summary>
    Private Sub DlgMarcheVeicolo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        txtID.Text = Nothing

    End Sub

    Private Sub DlgMarcheVeicolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VoceSelezionata = False
        intElementoSel = 0
        Dim strSQL_PR1 As String = "SELECT * FROM TabVeicoli_Marche Order by IDMarca "
        Dim DSPR1 As DataSet = cl._DataSet(strSQL_PR1, "TabVeicoli_Marche")
        dgGrid.DataSource = DSPR1.Tables("TabVeicoli_Marche")

        ' Set after binding so the dialog opens in insert mode, whatever RowEnter did while the
        ' grid filled.
        Registra = True
        Nuovo()
    End Sub


    Sub VisTutto()
        Dim strSQL_PR1 As String = "SELECT * FROM TabVeicoli_Marche Order by IDMarca "
        Dim DSPR1 As DataSet = cl._DataSet(strSQL_PR1, "TabVeicoli_Marche")
        dgGrid.DataSource = DSPR1.Tables("TabVeicoli_Marche")
    End Sub

    ''' <summary>
    ''' With Registra True it inserts; otherwise it asks for confirmation and updates. Both paths
    ''' end in Nuovo, so the form returns to insert mode with intIDMarca 0. A No answer leaves edit
    ''' mode and the text unchanged.
    ''' </summary>
    Public Sub InserisciModificaRiga()
        Dim msg As String
        Dim Riga As Integer

        ' CurrentRow is read only when rows exist, because with no rows there is no current row to
        ' index.
        If dgGrid.RowCount = 0 Then
        Else
            Riga = dgGrid.CurrentRow.Index
        End If
        If Registra = True Then
            Inserisci()
            txtDescrizione.Clear()
            txtID.Clear()
            txtDescrizione.Focus()
            Nuovo()
        Else
            msg = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)
            If msg = System.Windows.Forms.DialogResult.Yes Then
                Modifica()
                Nuovo()
            ElseIf msg = System.Windows.Forms.DialogResult.No Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only Marca is written, so the database assigns the ID. The text is trimmed first. In the
    ''' direct path an error is shown in a message box, and the grid is still reloaded afterwards.
    ''' </summary>
    Sub Inserisci()
        ' Inserisce nuovi record (remoto).
        Dim strSQL_AI1 As String
        If bitModalitàWeb = False Then
            strSQL_AI1 = "INSERT INTO TabVeicoli_Marche ([Marca]) VALUES (@Marca) "
            ' Using closes the connection even when ExecuteNonQuery throws and the Close inside
            ' Try is skipped.
            Using insertConn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                Dim insertCmd As New SqlClient.SqlCommand(strSQL_AI1, insertConn)

                insertCmd.Parameters.AddWithValue("@Marca", Trim(txtDescrizione.Text))
                Try
                    insertConn.Open()
                    Dim r As Integer = insertCmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", r)
                    insertConn.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Else
            Dim MyDescrizione As String = Trim(txtDescrizione.Text)
            Dim strSQL As String = "INSERT INTO TabVeicoli_Marche (Marca) " &
                    " VALUES ('" & Apici(MyDescrizione) & "')"
            cl._sql_comando(strSQL)
        End If
        VisTutto()
    End Sub

    Sub Modifica()
        ' Modifica un record (Remoto).
        Dim strSQL_UPD1 As String
        Try
            ' Stops when no row has been entered since Nuovo, so no update runs against ID 0.
            If intIDMarca = 0 Or intIDMarca = 0 Then Exit Sub
            If bitModalitàWeb = False Then
                strSQL_UPD1 = "UPDATE TabVeicoli_Marche SET [Marca] = @Marca  WHERE IDMarca = '" & intIDMarca & "'"
                Using updateConn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                    Dim updateCmd As New SqlClient.SqlCommand(strSQL_UPD1, updateConn)
                    updateCmd.Parameters.AddWithValue("@Marca", Trim(txtDescrizione.Text))
                    Try
                        updateConn.Open()
                        Dim r As Integer = updateCmd.ExecuteNonQuery()
                        Console.WriteLine("RowsAffected: {0}", r)
                        updateConn.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
                txtID.Text = intIDMarca
            Else
                Dim MyDescrizione As String = Trim(txtDescrizione.Text)
                Dim strSql As String = "UPDATE TabVeicoli_Marche SET Marca = '" & Apici(MyDescrizione) & "'" &
                " WHERE IDMarca = '" & intIDMarca & "'"
                cl._sql_comando(strSql)
            End If
            VisTutto()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reached from the Delete key and from btnDel. Both modes delete through cl._sql_comando.
    ''' </summary>
    Sub EliminaRigaCorrente()

        Dim msg As String
        Dim Riga As Integer
        Dim QuerySQL As String
        If intIDMarca = 0 Or intIDMarca = 0 Then Exit Sub

        msg = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        If msg = System.Windows.Forms.DialogResult.Yes Then
            Riga = dgGrid.CurrentRow.Index
            ' Cancella la riga seleziona dal database (remoto).
            QuerySQL = "DELETE FROM TabVeicoli_Marche " &
                    " WHERE IDMarca = '" & intIDMarca & "'"
            cl._sql_comando(QuerySQL)
            VisTutto()
            txtDescrizione.Clear()
            ' Zeroed after the reload, so pressing Delete again does nothing until another row is
            ' entered.
            intIDMarca = 0
            Nuovo()
        ElseIf msg = System.Windows.Forms.DialogResult.No Then
        End If
    End Sub

    ''' <summary>
    ''' Column 1 is used because column 0, IDMarca, is hidden, and a hidden cell cannot become
    ''' current.
    ''' </summary>
    Sub SpostaUltimoRecord()
        Dim i As Integer
        i = dgGrid.RowCount - 1
        dgGrid.CurrentCell = dgGrid.Item(1, i)
    End Sub


    ''' <summary>
    ''' Entering any row records it as the candidate selection and switches to edit mode. Just
    ''' moving through the grid therefore turns the next save into an update of that row.
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        ' Sposta il cursore sulla riga selezionata, visualizzando i dati del record (locale).
        If dgGrid.RowCount = 0 Then
        Else

            intElementoSel = dgGrid(0, e.RowIndex).Value()
            intIDMarca = dgGrid(0, e.RowIndex).Value()
            txtID.Text = dgGrid(0, e.RowIndex).Value()

            numRiga = 0
            numRiga = e.RowIndex
            PopolaTextBox()
            btnInsert.Text = "Modifica"
            Registra = False
        End If

    End Sub

    ''' <summary>
    ''' Reads the row from the database by ID rather than from the grid cell. If the query returns
    ''' no row, the fields keep their old text, which is why ID 0 clears them first.
    ''' </summary>
    Sub PopolaTextBox()
        ' Popola le textbox col contenuto dei campi (locali).
        Dim Ind As Integer
        If intIDMarca = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing
        End If

        Dim strSQL_PT1 As String = "SELECT * FROM TabVeicoli_Marche WHERE IDMarca = '" & intIDMarca & "'"
        Dim DSPT1 As DataSet = cl._DataSet(strSQL_PT1, "TabVeicoli_Marche")
        For Ind = 0 To DSPT1.Tables(0).Rows.Count - 1
            txtID.Text = DSPT1.Tables(0).Rows(Ind).Item("IDMarca")
            txtDescrizione.Text = DSPT1.Tables(0).Rows(Ind).Item("Marca")
        Next
    End Sub

    Public Sub Nuovo()
        'Predispone il programma di inserimento nuovo record (locale).
        Registra = True
        btnInsert.Text = "Salva"
        PulisciCampi()
        ' Zeroing the ID blocks Modifica and EliminaRigaCorrente until a row is entered again.
        intIDMarca = 0
        txtID.Clear()
        txtDescrizione.Text = Nothing
        txtDescrizione.Focus()
    End Sub

    Private Sub PulisciCampi()
        ' Pulizia dei campi (locali).
        txtID.Clear()
        txtDescrizione.Text = Nothing
    End Sub

    Private Sub dgGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles dgGrid.KeyDown
        ' Se premi canc.
        If e.KeyCode = Keys.Delete Then
            EliminaRigaCorrente()
        End If
    End Sub

    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()
    End Sub

    ''' <summary>
    ''' Takes the ID from the current row at the moment of choosing. With an empty grid it sets the
    ''' flag False and leaves the form open.
    ''' </summary>
    Sub SelezionaVoce()
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
        Else
            VoceSelezionata = True
            numRiga = dgGrid.CurrentRow.Index
            intElementoSel = dgGrid(0, numRiga).Value()
            Me.Close()
        End If
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ' Blocks a save with an empty description before InserisciModificaRiga chooses between
        ' insert and update.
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

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        ' Returns OK even when nothing was chosen, so the caller tells the cases apart by
        ' intElementoSel, where 0 means no choice.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(Me.txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(Me.txtDescrizione)
    End Sub

End Class
