Imports System.Text
''' <summary>
''' Lists the numbering records of one document type and reloads the grid through FiltraRecord
''' whenever a filter changes. Load sets the year and binds the type combo before the first reload,
''' because FiltraRecord exits while the type combo has no text. FiltraRecord builds one SELECT from
''' the type, the year and prefix matches on the numbering and, for some types, the
''' received-document number. Double-clicking the delete column asks for confirmation, deletes that
''' record by ID, then calls FiltraRecord again.
''' </summary>
Public Class frmTabNumWeb
    Private Sub frmTabNumWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        'popolo combo anno1
        cmbAnno1.Text = DataNow.Year
        'popolo combo tipo documento
        PopolacmbTipoDocumenti()
        'carico i dati della tabella
        FiltraRecord()
    End Sub
#Region "VARIABILI LOCALI"
#End Region

#Region "GRAFICA"
    Private Sub cmbAnno1_GotFocus(sender As Object, e As EventArgs) Handles cmbAnno1.GotFocus
        YellowColor(cmbAnno1)
    End Sub

    Private Sub cmbAnno1_LostFocus(sender As Object, e As EventArgs) Handles cmbAnno1.LostFocus
        WhiteColor(cmbAnno1)
    End Sub
    Private Sub cmbAnno1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAnno1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter forces a reload with the year currently shown in the combo.
            FiltraRecord()
        End If
    End Sub
    Private Sub cmbAnno1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAnno1.SelectionChangeCommitted
        FiltraRecord()

    End Sub
    Private Sub cmbTipoDoc_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoDoc.SelectionChangeCommitted
        FiltraRecord()
    End Sub

#Region "txt ricerca numerazione"

    Private Sub txtNumDoc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumDoc.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraRecord()
        End If
    End Sub

    Private Sub txtNumDoc_GotFocus(sender As Object, e As EventArgs) Handles txtNumDoc.GotFocus
        YellowColor(txtNumDoc)
    End Sub

    Private Sub txtNumDoc_LostFocus(sender As Object, e As EventArgs) Handles txtNumDoc.LostFocus
        WhiteColor(txtNumDoc)
    End Sub

    ''' <summary>
    ''' Every keystroke sends a new query, so typing "123" runs three reloads.
    ''' </summary>
    Private Sub txtNumDoc_TextChanged(sender As Object, e As EventArgs) Handles txtNumDoc.TextChanged
        FiltraRecord()
    End Sub

#End Region

#Region "txt numero documento ricevuto"
    Private Sub txtNumDocRicevuto_GotFocus(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.GotFocus
        YellowColor(txtNumDocRicevuto)
    End Sub
    Private Sub txtNumDocRicevuto_LostFocus(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.LostFocus
        WhiteColor(txtNumDocRicevuto)
    End Sub
    ''' <summary>
    ''' Like the numbering box, each keystroke reloads; the text only filters for the types handled
    ''' in FiltraRecord's Select Case.
    ''' </summary>
    Private Sub txtNumDocRicevuto_TextChanged(sender As Object, e As EventArgs) Handles txtNumDocRicevuto.TextChanged
        FiltraRecord()
    End Sub
#End Region

#End Region

#Region "PROCEDURE"
    ''' <summary>
    ''' Only enabled types are offered; their IDTipoDocumento becomes the SelectedValue that
    ''' FiltraRecord reads as TD.
    ''' </summary>
    Sub PopolacmbTipoDocumenti()
        Dim SQLS As String
        Dim ds As New DataSet
        SQLS = "SELECT * FROM TipoDocumento WHERE Abilitato = 'True' "
        ds = cl._DataSet(SQLS, "TipoDocumento")
        With cmbTipoDoc
            .DataSource = ds.Tables("TipoDocumento")
            .DisplayMember = "Descrizione"
            .ValueMember = "IDTipoDocumento"
        End With
    End Sub
    Sub FiltraRecord()
        Dim Num1 As String
        Dim Num2 As String
        Dim Ann As Integer
        Dim TD As Integer
        'verifico la condizione in cui si verifica un errore nel filtraggio del tipo documento
        If Len(cmbTipoDoc.Text) = 0 Then
            Exit Sub
        End If
        TD = Convert.ToInt32(cmbTipoDoc.SelectedValue)
        Dim sb As New StringBuilder
        'ricerca con "Like '..%'" per evitare ricerche lente
        'Genero il codice di ricerca
        'Numerazione Documento
        If VerificaLunghezzaNulla.Len2(txtNumDoc.Text) = 0 Then
            Num1 = Nothing
        Else
            Num1 = Trim(txtNumDoc.Text)
        End If
        'Riferimento Documento Ricevuto
        If VerificaLunghezzaNulla.Len2(txtNumDocRicevuto.Text) = 0 Then
            Num2 = Nothing
        Else
            Num2 = Trim(txtNumDocRicevuto.Text)
        End If
        'anno di riferimento
        If VerificaLunghezzaNulla.Len2(cmbAnno1.Text) = 0 Then
            ' With no year the value 0 is still used below, so only rows whose AnnoDocumento is 0
            ' can match.
            Ann = 0
        ElseIf Not Integer.TryParse(cmbAnno1.Text, Ann) Then
            Exit Sub
        End If
        ' The year condition is always appended, and every fragment starts with " AND" so that it
        ' can follow the TipoDocumento condition.
        sb.Append(" AND AnnoDocumento = '" & Ann & "'")

        Dim ds As New DataSet
        'numerazione documento
        If Num1 <> Nothing Then sb.Append(" AND Numerazione LIKE '" & Replace(Trim(Num1), "'", "''") & "%'")
        'riferimento documento ricevuto
        If Num2 <> Nothing Then
            ' Types 3 and 10 match the received text against NumFattFornitore, type 11 against
            ' NumDDT; for any other type that text is ignored.
            Select Case TD
                Case 3, 10
                    'fattura fornitore
                    sb.Append(" AND NumFattFornitore LIKE '" & Replace(Trim(Num2), "'", "''") & "%'")
                Case 11
                    'Ddt
                    sb.Append(" AND NumDDT LIKE '" & Replace(Trim(Num2), "'", "''") & "%'")
                Case Else
                    'non faccio nulla
            End Select
        End If

        ' For example, TD 11, year 2024 and received text A1 give WHERE TipoDocumento = '11' AND
        ' AnnoDocumento = '2024' AND NumDDT LIKE 'A1%'.
        Dim SQLS As String = "SELECT * FROM TabNumerazioneDoc" &
                            " WHERE TipoDocumento = '" & TD & "' " &
                            sb.ToString.Substring(0)

        ds = myServiceEvraLix._DataSet(SQLS, "TabNumerazioneDoc")
        ' Without generated columns only the designer columns show, each filled through its
        ' DataPropertyName.
        dgTabNum.AutoGenerateColumns = False
        dgTabNum.DataSource = ds
        dgTabNum.DataMember = "TabNumerazioneDoc"
    End Sub
    Private Sub dgTabNum_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgTabNum.CellClick

    End Sub
    ''' <summary>
    ''' Reads the hidden ID column of the current row, asks for confirmation, then deletes that
    ''' record.
    ''' </summary>
    Sub EliminaVocePosizione()
        'verifico che la griglia contenga righe
        If dgTabNum.RowCount = 0 Then Exit Sub
        Dim Riga As Integer = dgTabNum.CurrentRow.Index
        'memorizzo l'id
        Dim ID As Integer = dgTabNum.Item("ID", Riga).Value
        'Richiedo se si vuole eliminare la voce di richiesta
        Dim sMessBoxResult As String = MessageBox.Show("Vuoi eliminare il record corrente?", "Conferma eliminazione voce", MessageBoxButtons.YesNo)
        If sMessBoxResult = vbYes Then
            'elimino il record selezionato dal database
            myServiceEvraLix._sql_comando("DELETE FROM TabNumerazioneDoc WHERE ID = '" & ID & "'")

            ' Reloading with the same filters removes the deleted row from the grid.
            FiltraRecord()
        ElseIf sMessBoxResult = vbNo Then
            'non faccio nulla
        End If
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

    Private Sub dgTabNum_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgTabNum.CellMouseDoubleClick
        'individuo la colonna su cui devo posizionarmi per iniziare la procedura di eliminazione
        If dgTabNum.Rows.Count = 0 Then Exit Sub
        'se clicco sulla colonna delle celle "colElimina" eseguo il codice altrimenti no
        Dim Riga As Integer = dgTabNum.CurrentRow.Index
        ' The current cell column is compared with the index of colElimina, so double-clicks on
        ' other columns delete nothing.
        Dim NumCol As Integer = dgTabNum.CurrentCell.ColumnIndex
        Dim IDRiga As Integer = dgTabNum.Rows(Riga).Cells("colElimina").ColumnIndex
        If IDRiga = NumCol Then
            EliminaVocePosizione()
        End If
    End Sub
#End Region
End Class
