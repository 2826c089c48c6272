Imports System.Data.SqlClient
Imports System.Text

''' <summary>
''' Lets the user pick a vehicle model from a grid that is filtered live by brand, model, engine
''' type, displacement and fuel. Load fills the brand combo, copies the caller's _strMarca and
''' _strModello into the filters, loads model-name suggestions for that brand and runs the first
''' query. Every filter edit calls filtra, which rebuilds the SQL and rebinds the grid. The chosen
''' IDModello goes into the shared intElementoSel. ConfermaOK decides whether FormClosed keeps that
''' value or clears it to 0. New and edit open InsVeicoliModelli, while delete runs its SQL
''' directly.
''' </summary>
Public Class DlgModelli_Veicoli
    Public _intIDmarca As Integer
    ''' <summary>
    ''' Read only in Load, so the caller must set this and _strModello before the form is shown.
    ''' </summary>
    Public _strMarca As String
    Public _strModello As String
    ''' <summary>
    ''' Set True only by the grid double-click and by Seleziona, and read in FormClosed.
    ''' </summary>
    Dim ConfermaOK As Boolean
    Private Registra As Boolean

    Private Sub DlgModelli_Veicoli_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' Any close without confirmation, including the title-bar button, resets the selection so
        ' the caller sees 0.
        If ConfermaOK = False Then
            intElementoSel = 0
        End If

    End Sub

    Private Sub DlgModelli_Veicoli_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    ''' <summary>
    ''' The brand list is bound before its Text is set so the text can match a list item. Setting
    ''' either text can already call filtra through the TextChanged handlers. The final call covers
    ''' the case where neither text changed.
    ''' </summary>
    Private Sub DlgModelli_Veicoli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaCmbMarcaAuto()
        cmbMarca.Text = _strMarca
        txtModelloAuto.Text = _strModello
        PopolaTxtModelloVeicolo(_strMarca)
        filtra()
    End Sub

    Private Sub dgElencoModelli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoModelli.CellClick
        Try
            If dgElencoModelli.Rows.Count = 0 Then
                Exit Sub
            End If
            ' A header click gives RowIndex -1. The resulting exception is swallowed by the empty
            ' Catch, so intElementoSel keeps its previous value.
            intElementoSel = dgElencoModelli("IDModello", e.RowIndex).Value

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes without reading the row, so the returned ID is whatever CellClick stored just before.
    ''' With an empty grid the form stays open and the selection is 0.
    ''' </summary>
    Private Sub dgElencoModelli_DoubleClick(sender As Object, e As EventArgs) Handles dgElencoModelli.DoubleClick
        ' seleziona elemento cliccato

        If dgElencoModelli.HitTest(dgElencoModelli.PointToClient(Control.MousePosition).X, dgElencoModelli.PointToClient(Control.MousePosition).Y).RowIndex < 0 Then Exit Sub

        ConfermaOK = True

        If dgElencoModelli.Rows.Count = 0 Then
            intElementoSel = 0
            Exit Sub
        End If

        Me.Close()

    End Sub

    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
        ' Model suggestions follow the typed brand only once focus leaves the combo, not on each
        ' keystroke.
        PopolaTxtModelloVeicolo(cmbMarca.Text)
    End Sub

    Private Sub txtAlimentazione_GotFocus(sender As Object, e As EventArgs) Handles txtAlimentazione.GotFocus
        YellowColor(txtAlimentazione)
    End Sub

    Private Sub txtAlimentazione_LostFocus(sender As Object, e As EventArgs) Handles txtAlimentazione.LostFocus
        WhiteColor(txtAlimentazione)
    End Sub

    Private Sub txtTipoMotore_GotFocus(sender As Object, e As EventArgs) Handles txtTipoMotore.GotFocus
        YellowColor(txtTipoMotore)
    End Sub

    Private Sub txtTipoMotore_LostFocus(sender As Object, e As EventArgs) Handles txtTipoMotore.LostFocus
        WhiteColor(txtTipoMotore)
    End Sub

    Private Sub txtCilindrata_GotFocus(sender As Object, e As EventArgs) Handles txtCilindrata.GotFocus
        YellowColor(txtCilindrata)
    End Sub

    Private Sub txtCilindrata_LostFocus(sender As Object, e As EventArgs) Handles txtCilindrata.LostFocus
        WhiteColor(txtCilindrata)
    End Sub

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so Filtra and filtra are the same method. Each
    ''' keystroke in any filter reruns the database query.
    ''' </summary>
    Private Sub cmbMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbMarca.TextChanged
        Filtra()
    End Sub

    Private Sub txtModelloAuto_TextChanged(sender As Object, e As EventArgs) Handles txtModelloAuto.TextChanged
        Filtra()
    End Sub

    Private Sub txtCilindrata_TextChanged(sender As Object, e As EventArgs) Handles txtCilindrata.TextChanged
        Filtra()
    End Sub

    Private Sub txtTipoMotore_TextChanged(sender As Object, e As EventArgs) Handles txtTipoMotore.TextChanged
        Filtra()
    End Sub

    Private Sub txtAlimentazione_TextChanged(sender As Object, e As EventArgs) Handles txtAlimentazione.TextChanged
        Filtra()
    End Sub

    ''' <summary>
    ''' Each non-empty filter adds a prefix match. For example, brand "Fi" with displacement "12"
    ''' adds " AND TabVeicoli_Modelli.Marca LIKE 'Fi%' AND TabVeicoli_Modelli.Cilindrata LIKE
    ''' '12%'". Each text passes through Apici and then Trim before it is embedded.
    ''' </summary>
    Public Sub filtra()

        Dim sSQL As String
        Dim dsVeicoli As DataSet

        Dim sb As New StringBuilder

        If Len2(cmbMarca.Text) <> 0 Then
            sb.Append(" AND TabVeicoli_Modelli.Marca LIKE '" & Trim(Apici(cmbMarca.Text)) & "%'")
        End If

        If Len2(txtModelloAuto.Text) <> 0 Then
            sb.Append(" AND TabVeicoli_Modelli.ModelloVeicolo LIKE '" & Trim(Apici(txtModelloAuto.Text)) & "%'")
        End If

        If Len2(txtTipoMotore.Text) <> 0 Then
            sb.Append(" AND TabVeicoli_Modelli.Tipomotore LIKE '" & Trim(Apici(txtTipoMotore.Text)) & "%'")
        End If

        If Len2(txtCilindrata.Text) <> 0 Then
            sb.Append(" AND TabVeicoli_Modelli.Cilindrata LIKE '" & Trim(Apici(txtCilindrata.Text)) & "%'")
        End If

        If Len2(txtAlimentazione.Text) <> 0 Then
            sb.Append(" AND TabVeicoli_Modelli.Alimentazione LIKE '" & Trim(Apici(txtAlimentazione.Text)) & "%'")
        End If

        ' The fixed IDModello condition gives the WHERE clause a first term, so every optional
        ' filter can simply begin with AND.
        sSQL = "SELECT * FROM  TabVeicoli_Modelli WHERE TabVeicoli_Modelli.IDModello > '0' " & sb.ToString.Substring(0) & " ORDER BY Marca"

        dsVeicoli = New DataSet
        dsVeicoli = cl._DataSet(sSQL, "TabVeicoli_Modelli")

        ' With column generation off, only the designer columns whose DataPropertyName matches a
        ' result column are shown. IDModello and IDMarca stay hidden but still readable.
        dgElencoModelli.AutoGenerateColumns = False
        dgElencoModelli.DataSource = dsVeicoli
        dgElencoModelli.DataMember = "TabVeicoli_Modelli"

    End Sub

    Private Sub cmbMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbMarca.SelectionChangeCommitted
        Try
            filtra()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Unlike filtra, this uses an exact match on the brand. An empty brand drops the WHERE clause,
    ''' so every model name in the table is offered.
    ''' </summary>
    Public Sub PopolaTxtModelloVeicolo(Marca As String)

        Dim Sql_Where As String
        Dim sSQL As String
        Dim ds As DataSet
        Dim coll As AutoCompleteStringCollection

        If Len2(Marca) <> 0 Then
            Sql_Where = "WHERE Marca = '" & Apici(Marca) & "' "
        Else
            Sql_Where = Nothing
        End If

        sSQL = "SELECT ModelloVeicolo FROM TabVeicoli_Modelli " & Sql_Where & " Order by ModelloVeicolo "
        ds = cl._DataSet(sSQL, "TabVeicoli_Modelli")

        coll = New AutoCompleteStringCollection()

        For I = 0 To ds.Tables(0).Rows.Count - 1
            coll.Add(ds.Tables(0).Rows(I)("ModelloVeicolo").ToString)
        Next

        txtModelloAuto.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtModelloAuto.AutoCompleteCustomSource = coll
        txtModelloAuto.AutoCompleteMode = AutoCompleteMode.SuggestAppend

    End Sub

    ''' <summary>
    ''' Binds the whole brand table. The combo shows Marca, and IDMarca is its value.
    ''' </summary>
    Public Sub PopolaCmbMarcaAuto()

        Dim sSQL As String
        Dim ds As DataSet

        sSQL = "SELECT * FROM TabVeicoli_Marche Order by Marca "
        ds = cl._DataSet(sSQL, "TabVeicoli_Marche")
        cmbMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"

    End Sub

    ''' <summary>
    ''' Opens the editor modally with the trimmed brand and model texts, and Registra set to True,
    ''' unlike the edit path.
    ''' </summary>
    Public Sub Nuovo()
        'add nuovo record
        Dim dg As New InsVeicoliModelli
        dg.Owner = Me
        dg._strMarca = Trim(cmbMarca.Text)
        dg._strModello = Trim(txtModelloAuto.Text)
        dg.Registra = True
        dg.ShowDialog()

    End Sub

    Public Sub EliminaRigaCorrente()

        Dim intRecordEliminando As Integer
        Dim r As Int32

        Dim sSQL As String
        Dim Rispo As String
        Dim NumRigaDGScelta As Integer

        ' The ID is read before the question is asked. Callers must ensure a current cell exists,
        ' which btnElimina_Click does by checking RowCount.
        NumRigaDGScelta = dgElencoModelli.CurrentCell.RowIndex
        intRecordEliminando = dgElencoModelli.Item("IDModello", NumRigaDGScelta).Value

        Rispo = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione", MessageBoxButtons.YesNo)
        If Rispo = vbYes Then
            r = dgElencoModelli.CurrentRow.Index 'numero della riga corrente

            sSQL = "DELETE FROM TabVeicoli_Modelli " & " WHERE IDModello = '" & intRecordEliminando & "'"

            ' A direct connection is used when bitModalitàWeb is False. Otherwise the same
            ' statement goes through cl._sql_comando. Either way, filtra reloads the grid
            ' afterwards.
            If bitModalitàWeb = False Then
                Using connection As SqlConnection = New SqlConnection(DB_connessione.strConnServer())
                    connection.Open()
                    Using command As SqlCommand = New SqlCommand(sSQL, connection)
                        command.ExecuteNonQuery()
                    End Using
                    connection.Close()
                End Using
            Else
                cl._sql_comando(sSQL)
            End If

            filtra()

            Exit Sub

        End If

        If Rispo = vbNo Then Exit Sub

    End Sub

    ''' <summary>
    ''' Reads the ID from the current row rather than from CellClick, so a row reached with the
    ''' keyboard is returned too. Any exception is swallowed and the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Try

            Dim r As Int32

            r = dgElencoModelli.CurrentRow.Index

            If dgElencoModelli.Rows.Count = 0 Then
                intElementoSel = 0
                Exit Sub
            End If

            intElementoSel = dgElencoModelli("IDModello", r).Value

            ConfermaOK = True
            Me.Close()
            Exit Sub

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    ''' <summary>
    ''' Passes both the grid row index and its IDModello. Registra set to False marks this as an
    ''' edit, while Nuovo sets it to True.
    ''' </summary>
    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click

        Dim r As Int32
        Dim r2 As Int32

        If dgElencoModelli.RowCount = 0 Then Exit Sub

        r = dgElencoModelli.CurrentRow.Index 'numero della riga corrente
        r2 = dgElencoModelli.Item("IDModello", r).Value

        Dim dg As New InsVeicoliModelli
        dg.Owner = Me
        dg._numRiga = r
        dg._IntIDModello = r2
        dg.Registra = False
        dg.ShowDialog()

    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgElencoModelli.RowCount = 0 Then Exit Sub
        EliminaRigaCorrente()
    End Sub

    ''' <summary>
    ''' Clears the selection explicitly. FormClosed would do the same, because ConfermaOK is False.
    ''' </summary>
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        ConfermaOK = False
        intElementoSel = 0
        Me.Close()
    End Sub


End Class
