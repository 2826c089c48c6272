Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.ReportingServices

''' <summary>
''' Keeps one editing state across its handlers. RowEnter loads the current row's ID into
''' intIDTipoVeicolo and sets edit mode (Registra False); Nuovo sets insert mode again; the Save
''' button's single handler branches on Registra. Picking a row writes intElementoSel and
''' VoceSelezionata before the form closes.
''' </summary>
Public Class DlgTipoVeicoli
    ''' <summary>
    ''' ID of the row being edited; 0 means no row, and then Modifica and EliminaRigaCorrente return
    ''' without doing anything.
    ''' </summary>
    Dim intIDTipoVeicolo As Integer
    ''' <summary>
    ''' True only after SelezionaVoce found a row. FormClosed and btnEsci read it to decide whether
    ''' intElementoSel is reset to 0.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' True means Save inserts a new row; False means it updates the row in intIDTipoVeicolo.
    ''' btnInsert's caption follows it: "Salva" for True, "Modifica" for False.
    ''' </summary>
    Dim Registra As Boolean
    Dim CampiOK As Boolean
    Dim numRiga As Integer

#Region "BASE"
    ''' <summary>
    ''' RowEnter writes intElementoSel on every row change, so closing without a pick must clear it.
    ''' Otherwise the last row merely entered would look like a choice.
    ''' </summary>
    Private Sub DlgTipoVeicoli_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        txtID.Text = Nothing
    End Sub
    Private Sub DlgTipoVeicoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset before anything else, so a value left from an earlier opening does not count as a
        ' pick.
        intElementoSel = 0
        'verifica esistenza campo
        Dim iError As Integer = verificaEsistColonnaInDB("TabVeicolo_Tipo", "CodTipo")
        ' A result of 0 leads to adding the CodTipo column and filling every existing row with an
        ' empty string. PopolaTextBox then reads a string from that column for old rows.
        If iError = 0 Then
            'creo il campo
            CreaColonnaInDB("TabVeicolo_Tipo", "CodTipo", "nvarchar (500)")
            cl._sql_comando("UPDATE TabVeicolo_Tipo SET [CodTipo] = ''")
        End If

        Dim SQLString As String = "SELECT * FROM TabVeicolo_Tipo Order by Descrizione "
        Dim dataSet As DataSet = cl._DataSet(SQLString, "TabVeicolo_Tipo")
        dgGrid.DataSource = dataSet.Tables("TabVeicolo_Tipo")
        ' Start in insert mode; RowEnter switches to edit mode once a row becomes current.
        Registra = True
        Nuovo()

    End Sub
    ''' <summary>
    ''' Requeries the whole table sorted by description and rebinds the grid. Inserisci and
    ''' EliminaRigaCorrente call it so the grid matches the database.
    ''' </summary>
    Public Sub VisTutto()
        Dim SQLString As String = "SELECT * FROM TabVeicolo_Tipo Order by Descrizione "
        Dim dataSet As DataSet = cl._DataSet(SQLString, "TabVeicolo_Tipo")
        dgGrid.DataSource = dataSet.Tables("TabVeicolo_Tipo")
    End Sub
    ''' <summary>
    ''' In insert mode it adds the row and returns to a blank form. In edit mode it asks first: on
    ''' Yes it updates and then returns to insert mode through Nuovo; on No, fields and mode stay as
    ''' they are.
    ''' </summary>
    Public Sub InserisciModificaRiga()
        Dim numR As Integer = 0
        If dgGrid.RowCount <> 0 Then
            numR = dgGrid.CurrentRow.Index
        End If

        If Registra = True Then
            Inserisci()
            txtDescrizione.Clear()
            txtID.Clear()
            txtDescrizione.Focus()
            Nuovo()
        Else
            Dim result = MessageBox.Show("Vuoi Modificare la riga corrente?", "conferma Modifica", MessageBoxButtons.YesNo)
            Select Case result
                Case DialogResult.Yes
                    Modifica()
                    VisTutto()
                    Nuovo()
                Case DialogResult.No

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Values come from the trimmed text boxes. With bitModalitàWeb False it runs a parameterised
    ''' command on its own connection and shows any error in a message box. Otherwise it builds the
    ''' statement with Apici and sends it through myServiceEvraLix, and that statement sets only
    ''' Descrizione.
    ''' </summary>
    Public Sub Inserisci()
        Dim myInsertQuery As String = "INSERT INTO TabVeicolo_Tipo ([CodTipo], [Descrizione]) VALUES (@CodTipo, @Descrizione) "
        If bitModalitàWeb = False Then
            Using thisConnection As New SqlConnection(DB_connessione.strConnServer)
                Dim myCmd As New SqlCommand(myInsertQuery, thisConnection)
                myCmd.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                myCmd.Parameters.AddWithValue("@CodTipo", Trim(txtCodTipo.Text))

                Try
                    thisConnection.Open()
                    myCmd.ExecuteNonQuery()
                    thisConnection.Close()
                Catch ex As Exception
                    thisConnection.Close()
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Else
            Dim sql As String
            Dim cDescrizione As String = Trim(txtDescrizione.Text)
            sql = "INSERT INTO TabVeicolo_Tipo ([Descrizione]) VALUES ('" & Apici(cDescrizione) & "')"
            myServiceEvraLix._sql_comando(sql)
        End If

        ' The refresh runs on both paths, including after an insert that failed.
        VisTutto()

    End Sub
    Public Sub Modifica()
        Try
            ' With no current row there is nothing to update.
            If intIDTipoVeicolo = 0 Or intIDTipoVeicolo = Nothing Then Exit Sub
            If bitModalitàWeb = False Then
                ' The ID is placed in the WHERE clause as a quoted literal, while the edited
                ' values are passed as parameters.
                Dim myInsertQuery As String = "UPDATE TabVeicolo_Tipo SET [Descrizione] = @Descrizione, [CodTipo] = @CodTipo " _
                & " WHERE IDTipoVeicolo = '" & CStr(intIDTipoVeicolo) & "'"
                Using thisConnection As New SqlConnection(DB_connessione.strConnServer)
                    Dim myCmd As New SqlCommand(myInsertQuery, thisConnection)
                    myCmd.Parameters.AddWithValue("@Descrizione", Trim(txtDescrizione.Text))
                    myCmd.Parameters.AddWithValue("@CodTipo", Trim(txtCodTipo.Text))
                    Try
                        thisConnection.Open()
                        Dim rowsAffected As Integer = myCmd.ExecuteNonQuery()
                        Console.WriteLine("RowsAffected: {0}", rowsAffected)
                        thisConnection.Close()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using

            Else
                ' In web mode only Descrizione is written, and the statement goes through
                ' cl._sql_comando rather than myServiceEvraLix as in Inserisci.
                Dim cDescrizione As String = Trim(txtDescrizione.Text)
                cl._sql_comando("UPDATE TabVeicolo_Tipo SET Descrizione = '" & Apici(cDescrizione) & "' WHERE IDTipoVeicolo = '" & CStr(intIDTipoVeicolo) & "'")
            End If
            txtID.Text = intIDTipoVeicolo
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Deletes the row in intIDTipoVeicolo after a Yes/No confirmation, then refreshes the grid. It
    ''' finally sets the ID to 0, after the refresh, so Delete and Modifica do nothing until
    ''' RowEnter sets the ID again.
    ''' </summary>
    Public Sub EliminaRigaCorrente()
        Dim numR As Integer
        If intIDTipoVeicolo = 0 Or intIDTipoVeicolo = Nothing Then Exit Sub
        Dim result = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        Select Case result
            Case DialogResult.Yes
                Dim Sql As String
                Sql = "DELETE FROM TabVeicolo_Tipo " _
                & " WHERE IDTipoVeicolo = '" & intIDTipoVeicolo & "'"
                numR = dgGrid.CurrentRow.Index
                If bitModalitàWeb = False Then
                    Using MyServerConnection As New SqlConnection(DB_connessione.strConnServer)
                        MyServerConnection.Open()

                        Dim MySQLCommand As New SqlCommand(Sql, MyServerConnection)
                        MySQLCommand.ExecuteNonQuery()
                        MyServerConnection.Close()
                    End Using
                Else
                    cl._sql_comando(Sql)
                End If
                VisTutto()
                txtDescrizione.Clear()
                intIDTipoVeicolo = 0
                Nuovo()

            Case DialogResult.No
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Moves the current cell to column 1 of the last row. With an empty grid i is -1, so the grid
    ''' needs at least one row.
    ''' </summary>
    Public Sub SpostaUltimoRecord()
        Dim i As Integer
        i = dgGrid.RowCount - 1
        dgGrid.CurrentCell = dgGrid(1, i)
    End Sub
    ''' <summary>
    ''' Column 0 is the hidden IDTipoVeicolo column, so the index 0 and the name read the same cell.
    ''' The ID goes to intElementoSel, intIDTipoVeicolo and txtID, then the boxes are reloaded and
    ''' Save switches to edit mode.
    ''' </summary>
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If dgGrid.RowCount = 0 Then Exit Sub
        intElementoSel = dgGrid.Item(0, e.RowIndex).Value
        intIDTipoVeicolo = dgGrid.Item("IDTipoVeicolo", e.RowIndex).Value
        txtID.Text = dgGrid.Item(0, e.RowIndex).Value
        numRiga = 0
        numRiga = e.RowIndex
        PopolaTextBox()
        Me.btnInsert.Text = "Modifica"
        Registra = False
    End Sub
    ''' <summary>
    ''' Reloads the row from the database by ID rather than from the grid cells. Example: ID 7 with
    ''' one match gives MaxR 0, and the loop runs once. With no match MaxR is -1, the loop is
    ''' skipped and the boxes keep their text, except that ID 0 first clears txtID and
    ''' txtDescrizione.
    ''' </summary>
    Public Sub PopolaTextBox()
        If intIDTipoVeicolo = 0 Then
            txtID.Text = Nothing
            txtDescrizione.Text = Nothing
        End If
        Dim SQLString As String = "SELECT * FROM TabVeicolo_Tipo WHERE IDTipoVeicolo = '" & CStr(intIDTipoVeicolo) & "'"
        Dim dataSet As DataSet = cl._DataSet(SQLString, "TabVeicolo_Tipo")
        Dim MaxR As Integer = dataSet.Tables(0).Rows.Count - 1
        For r = 0 To MaxR
            txtID.Text = dataSet.Tables(0).Rows(r)("IDTipoVeicolo")
            txtDescrizione.Text = dataSet.Tables(0).Rows(r)("Descrizione")
            txtCodTipo.Text = dataSet.Tables(0).Rows(r)("CodTipo").ToString()
        Next
    End Sub
    ''' <summary>
    ''' Sets insert mode: caption back to "Salva", all three boxes cleared, ID 0, and focus on the
    ''' description.
    ''' </summary>
    Public Sub Nuovo()
        Registra = True
        Me.btnInsert.Text = "Salva"
        PulisciCampi()
        intIDTipoVeicolo = 0
        txtID.Clear()
        txtDescrizione.Text = Nothing
        txtDescrizione.Focus()
    End Sub
    Private Sub PulisciCampi()
        txtID.Clear()
        txtDescrizione.Text = Nothing
        txtCodTipo.Clear()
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
    ''' Stores the current row's ID as the pick and closes the form. With an empty grid it only
    ''' marks that no pick was made and leaves the form open.
    ''' </summary>
    Public Sub SelezionaVoce()
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
            Exit Sub
        Else
            VoceSelezionata = True
        End If
        numRiga = dgGrid.CurrentRow.Index
        intElementoSel = dgGrid(0, numRiga).Value
        Me.Close()
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ' The description is required for both insert and update; the code field is not checked.
        If Len2(txtDescrizione.Text) = 0 Then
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
    ''' <summary>
    ''' DialogResult is OK here even without a pick, and in that case intElementoSel is reset to 0.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        txtID.Text = Nothing
        If VoceSelezionata = False Then
            intElementoSel = 0
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each of the two input boxes pairs YellowColor on GotFocus with WhiteColor on LostFocus.
    ''' </summary>
    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub
    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub
    Private Sub txtCodTipo_GotFocus(sender As Object, e As EventArgs) Handles txtCodTipo.GotFocus
        YellowColor(txtCodTipo)
    End Sub
    Private Sub txtCodTipo_LostFocus(sender As Object, e As EventArgs) Handles txtCodTipo.LostFocus
        WhiteColor(txtCodTipo)
    End Sub

#End Region


End Class
