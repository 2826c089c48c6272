''' <summary>
''' Holds the labels queued for printing in DSEtichetteDaStampare, whose table "Table1" must supply
''' the columns named in the grid's DataPropertyName settings (ID, SelezionatoPerStampa,
''' nEticDaStampare, PrezzoUnitario and the others).
''' </summary>
Public Class ElencoEticPerStampa
    ''' <summary>
    ''' The caller fills this DataSet before the form loads, because Load binds the grid to it. The
    ''' same instance is later handed to the owner form.
    ''' </summary>
    Public DSEtichetteDaStampare As New DataSet

    Private Sub ElencoEticPerStampa_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = VariabiliGlobali.IconaProgramma()
        dgArtPerEtichetta.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgArtPerEtichetta.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgArtPerEtichetta.AutoGenerateColumns = False
        dgArtPerEtichetta.DataMember = "Table1"
        dgArtPerEtichetta.DataSource = DSEtichetteDaStampare
        ' When ModuloTaglieEColori is 1, the size and colour columns are shown. Any other value
        ' hides them.
        If VariabiliGlobali.ModuloTaglieEColori = 1 Then
            dgArtPerEtichetta.Columns.Item("colColore").Visible = True
            dgArtPerEtichetta.Columns.Item("colTaglia").Visible = True
        Else
            dgArtPerEtichetta.Columns.Item("colColore").Visible = False
            dgArtPerEtichetta.Columns.Item("colTaglia").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' colStampa is read-only, so a click on that column is what toggles the print flag. Clicks in
    ''' other columns do nothing.
    ''' </summary>
    Private Sub dgArtPerEtichetta_Click(sender As Object, e As EventArgs) Handles dgArtPerEtichetta.Click
        If dgArtPerEtichetta.Rows.Count <> 0 Then
            Dim R As Integer = dgArtPerEtichetta.CurrentRow.Index
            Dim C As Integer = dgArtPerEtichetta.CurrentCell.ColumnIndex
            Dim ptClick As Point = dgArtPerEtichetta.PointToClient(Control.MousePosition)
            If dgArtPerEtichetta.Rows(R).Cells("colStampa").ColumnIndex = C AndAlso dgArtPerEtichetta.HitTest(ptClick.X, ptClick.Y).Type = DataGridViewHitTestType.Cell Then
                Dim intID As Integer = dgArtPerEtichetta.Item("col_ID", R).Value
                Dim strValoreDaSettare As Boolean
                If dgArtPerEtichetta.Item("colStampa", R).Value Then
                    dgArtPerEtichetta.Item("colStampa", R).Value = False
                    strValoreDaSettare = False
                Else
                    dgArtPerEtichetta.Item("colStampa", R).Value = True
                    strValoreDaSettare = True
                End If
                ' Writes the new flag into the DataRow with the same ID, then notifies the owner.
                ' The form must be shown with an owner, since Owner.Name is read here.
                AggiornaStampaEtic(intID, strValoreDaSettare)
                ' Only a frmBarcode owner gets the DataSet reference and is told to recount the
                ' selected labels.
                If Me.Owner.Name = "frmBarcode" Then
                    DirectCast(Me.Owner, frmBarcode)._DSEtichette = Me.DSEtichetteDaStampare
                    DirectCast(Me.Owner, frmBarcode).AggiornaLabelBarcodeSelezionati()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds a filter such as "ID = '5'" for intID 5 and takes only the first matching row. If no
    ''' row matches, indexing the empty result throws. AcceptChanges then commits every pending row
    ''' change in the DataSet.
    ''' </summary>
    Public Sub AggiornaStampaEtic(intID As Integer, bitValoreInCol_V As Boolean)
        'Aggiorna il campo [SelezionatoPerStampa] nella datagridview che contiene l'elenco
        Dim strID As String = "ID = '" & intID & "'"
        Dim dRow As DataRow
        dRow = DSEtichetteDaStampare.Tables("Table1").Select(strID)(0) 'prende solo la prima
        dRow.Item("SelezionatoPerStampa") = bitValoreInCol_V
        DSEtichetteDaStampare.AcceptChanges()
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Shadows Control.Refresh: it rebinds the grid to DSEtichetteDaStampare instead of only
    ''' repainting it.
    ''' </summary>
    Public Overloads Sub Refresh()
        dgArtPerEtichetta.AutoGenerateColumns = False
        dgArtPerEtichetta.DataMember = "Table1"
        dgArtPerEtichetta.DataSource = DSEtichetteDaStampare
    End Sub

    Private Sub dgArtPerEtichetta_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgArtPerEtichetta.CellEndEdit
        If dgArtPerEtichetta.RowCount <> 0 Then
            Dim R As Integer = dgArtPerEtichetta.CurrentRow.Index
            Dim C As Integer = dgArtPerEtichetta.CurrentCell.ColumnIndex
        End If
    End Sub

    Public Sub AggiornaNumeroEtiDaStampare(intID As Integer, intNumEtichette As Integer)

    End Sub

    ''' <summary>
    ''' The grid can reuse one editing TextBox for different cells. Both key filters are removed
    ''' first, so that exactly one is attached: the count filter for col_NEtichette or the price
    ''' filter for col_prezzo.
    ''' </summary>
    Private Sub dgArtPerEtichetta_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgArtPerEtichetta.EditingControlShowing
        'permette solo numeri
        Dim intColIndex As Integer = dgArtPerEtichetta.CurrentCell.ColumnIndex
        Dim intRowIndex As Integer = dgArtPerEtichetta.CurrentRow.Index
        Dim tbCorrente As TextBox = TryCast(e.Control, TextBox)
        If tbCorrente IsNot Nothing Then
            RemoveHandler tbCorrente.KeyPress, AddressOf TextBox_KeyPress
            RemoveHandler tbCorrente.KeyPress, AddressOf TextBox2_KeyPress
        End If
        If intColIndex = dgArtPerEtichetta.Rows(intRowIndex).Cells("col_NEtichette").ColumnIndex Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
        ElseIf intColIndex = dgArtPerEtichetta.Rows(intRowIndex).Cells("col_prezzo").ColumnIndex Then
            Dim tb As TextBox = CType(e.Control, TextBox)
            AddHandler tb.KeyPress, AddressOf TextBox2_KeyPress
        End If

    End Sub
    ''' <summary>
    ''' Accepts digits and backspace (8) only. A letter such as 'a' is marked Handled and is not
    ''' inserted. The AddHandler/RemoveHandler pair leaves the net subscriptions unchanged.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim tb As TextBox = CType(sender, TextBox)
        'check the incoming key
        AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
        Dim intChar As Short = Asc(e.KeyChar)
        '44 = comma
        '8 = backspace
        If Not IsNumeric(e.KeyChar) And intChar <> 8 Then
            e.Handled = True
        End If
        RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPress
    End Sub
    ''' <summary>
    ''' Filters price keys by character code. Codes below 48 survive only if they are 8, 24, 44, 45
    ''' or 46, and codes above 57 become 0. A typed '.' becomes a comma.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim tb As TextBox = CType(sender, TextBox)
        'check the incoming key
        AddHandler tb.KeyPress, AddressOf TextBox_KeyPress
        Dim intChar As Short = Asc(e.KeyChar)
        If intChar < 48 And intChar <> 24 And intChar <> 8 And intChar <> 44 And intChar <> 45 And intChar <> 46 Then
            'dev'essere un numero ma può essere anche 8 (Backspace), 24, virgola, trattino o punto
            'whichever is numeric(con lo zero) or backspace
            intChar = 0
        ElseIf intChar > 57 Then
            intChar = 0
        End If
        ' Example: with "12" in the box, '.' is turned into ','. With "12,5" in the box, the
        ' second comma is turned into 0. The check looks at the existing text, not at the caret
        ' position.
        If e.KeyChar = "." Then
            intChar = 44
        End If
        '44 = comma oppure punto
        'if a comma has already been typed then kill it  
        If (intChar = 44) And (tb.Text.IndexOf(",") >= 0) Then intChar = 0
        '45 = dash
        'if a dash has already been typed then kill it  
        If (intChar = 45) And (tb.Text.IndexOf("-") >= 0) Then intChar = 0

        e.KeyChar = Chr(intChar)
        RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPress
    End Sub
    ''' <summary>
    ''' Handling this event stops the DataGridView from showing its default error dialog for values
    ''' that fail to convert.
    ''' </summary>
    Private Sub dgArtPerEtichetta_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgArtPerEtichetta.DataError

    End Sub
End Class
