''' <summary>
''' A Windows form that lists the vehicles of one customer in a grid and lets the user pick, add,
''' edit or delete one. A caller fills it through FiltraElencoAutoXCliente, which stores the
''' customer ID in _intIDCliente and in txtIDCliente. The four search fields then rerun filtra
''' against that ID on every change. Picking a vehicle writes its ID into the shared intElementoSel,
''' and ConfermaOK decides on close whether that value survives or is reset to 0. Adding and editing
''' open Form_SchedaVeicoloCliente as an owned, non-modal window locked to this customer.
''' </summary>
Public Class Form_ElencoAutoCLiente

    Public _intIDCliente As Integer
    Private ConfermaOK As Boolean
    Private Registra As Boolean

    ''' <summary>
    ''' Unless OK or a double-click set ConfermaOK first, any way of closing the form (including the
    ''' window's X) leaves intElementoSel at 0.
    ''' </summary>
    Private Sub Form_ElencoAutoCLiente_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ConfermaOK = False Then
            intElementoSel = 0
        End If
    End Sub

    Private Sub Form_ElencoAutoCLiente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = (IconaProgramma())

        ' Clearing the texts after binding the brand list raises the TextChanged handlers, which
        ' rerun filtra with whatever txtIDCliente holds at that moment.
        PopolaCmbMarcaAuto()
        txtModelloAuto.Text = Nothing
        txtCercaXTarga.Text = Nothing
        txtCercaXTelaio.Text = Nothing
        cmbMarca.Text = Nothing
    End Sub

    Public Sub FiltraElencoAutoXCliente(ByVal intIDCliente As Integer)
        ' The ID is kept in two places: _intIDCliente feeds Nuovo and btnModifica, and
        ' txtIDCliente feeds filtra and the reload after a delete.
        _intIDCliente = intIDCliente

        Dim strSql As String = "SELECT * FROM TabVeicoli_SchedaCliente " _
                            & " WHERE IDCliente = '" & intIDCliente & "' " _
                            & " ORDER BY ModelloAutomezzo "
        Dim ds As New DataSet
        ds = cl._DataSet(strSql, "TabVeicoli_SchedaCliente")
        ' With generated columns off, only the designer's columns appear. Column 0 is read as the
        ' vehicle ID by CellClick, RowEnter and EliminaRigaCorrente.
        dgElencoAuto.AutoGenerateColumns = False
        dgElencoAuto.DataSource = ds
        dgElencoAuto.DataMember = "TabVeicoli_SchedaCliente"

        txtIDCliente.Text = intIDCliente
    End Sub

    Private Sub dgElencoAuto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoAuto.CellClick
        Try

            If dgElencoAuto.Rows.Count = 0 Then
                Exit Sub
            End If

            ' A header click passes RowIndex -1, so Item throws. The empty Catch swallows it and
            ' intElementoSel keeps its previous value.
            intElementoSel = dgElencoAuto.Item(0, e.RowIndex).Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgElencoAuto_DoubleClick(sender As Object, e As EventArgs) Handles dgElencoAuto.DoubleClick
        ' ConfermaOK is set before Close so that FormClosed keeps the ID chosen by the preceding
        ' CellClick.
        ConfermaOK = True
        If dgElencoAuto.Rows.Count = 0 Then
            intElementoSel = 0

            Exit Sub
        End If
        Me.Close()
    End Sub


#Region "Ricerca per modello Auto"

    Private Sub txtModelloAuto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub

    Private Sub txtModelloAuto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub

    Private Sub txtCercaXTarga_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCercaXTarga.GotFocus
        YellowColor(txtCercaXTarga)
    End Sub

    Private Sub txtCercaXTarga_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCercaXTarga.LostFocus
        WhiteColor(txtCercaXTarga)
    End Sub

    Private Sub txtCercaXTelaio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCercaXTelaio.GotFocus
        YellowColor(txtCercaXTelaio)
    End Sub

    Private Sub txtCercaXTelaio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCercaXTelaio.LostFocus
        WhiteColor(txtCercaXTelaio)
    End Sub

    Private Sub cmbMarca_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub

    Private Sub cmbMarca_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
    End Sub


    ''' <summary>
    ''' Each of the four filter controls rebuilds the query from all four fields, not only from the
    ''' one that changed, so the grid narrows with every keystroke.
    ''' </summary>
    Private Sub cmbMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbMarca.TextChanged
        filtra(txtIDCliente.Text)
    End Sub

    Private Sub txtModelloAuto_TextChanged(sender As Object, e As EventArgs) Handles txtModelloAuto.TextChanged
        filtra(txtIDCliente.Text)
    End Sub

    Private Sub txtCercaXTarga_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTarga.TextChanged
        filtra(txtIDCliente.Text)
    End Sub


    Private Sub txtCercaXTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTelaio.TextChanged
        filtra(txtIDCliente.Text)
    End Sub

    Public Sub filtra(ByVal intID As Integer)
        Dim sb As New Text.StringBuilder

        ' Each non-empty field adds an AND clause with a prefix LIKE. The text is passed through
        ' Apici and Trim and then followed by %. Empty fields add nothing, so with all four empty
        ' the query lists every vehicle of the customer.
        If Len2(cmbMarca.Text) <> 0 Then sb.Append(" AND TabVeicoli_SchedaCliente.Marca LIKE '" & Trim(Apici(cmbMarca.Text)) & "%'")
        If Len2(txtModelloAuto.Text) <> 0 Then sb.Append(" AND TabVeicoli_SchedaCliente.ModelloAutomezzo LIKE '" & Trim(Apici(txtModelloAuto.Text)) & "%'")
        If Len2(txtCercaXTarga.Text) <> 0 Then sb.Append(" AND TabVeicoli_SchedaCliente.Targa LIKE '" & Trim(Apici(txtCercaXTarga.Text)) & "%'")
        If Len2(txtCercaXTelaio.Text) <> 0 Then sb.Append(" AND TabVeicoli_SchedaCliente.Telaio LIKE '" & Trim(Apici(txtCercaXTelaio.Text)) & "%'")

        ' Example: ID 5, brand "Fi" and plate "AB" give WHERE TabVeicoli_SchedaCliente.IDCliente =
        ' '5' AND ...Marca LIKE 'Fi%' AND ...Targa LIKE 'AB%' ORDER BY ModelloAutomezzo.
        ' Substring(0) returns the whole string.
        Dim strSQL As String = "SELECT * FROM  TabVeicoli_SchedaCliente " _
                            & "WHERE TabVeicoli_SchedaCliente.IDCliente = '" & intID & "'" & sb.ToString.Substring(0) _
                            & " ORDER BY ModelloAutomezzo"

        Dim ds As New DataSet
        ds = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")

        dgElencoAuto.AutoGenerateColumns = False
        dgElencoAuto.DataSource = ds
        dgElencoAuto.DataMember = "TabVeicoli_SchedaCliente"

    End Sub

    Private Sub cmbMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMarca.SelectedIndexChanged
        ' Unlike the TextChanged handlers, this one swallows any exception from filtra.
        Try
            filtra(txtIDCliente.Text)
        Catch ex As Exception

        End Try

    End Sub

#End Region

    Public Sub PopolaCmbMarcaAuto()
        Dim strSQL As String = "SELECT * FROM TabVeicoli_Marche Order by Marca "

        Dim ds As DataSet = cl._DataSet(strSQL, "TabVeicoli_Marche")
        ' ValueMember is IDMarca, but filtra matches on cmbMarca.Text, so the filter works on the
        ' brand name rather than on its ID.
        cmbMarca.DataSource = ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"

    End Sub

    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        ConfermaOK = False
        intElementoSel = 0
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            ' If there is no current row, CurrentRow is Nothing and this line throws. The Catch
            ' then leaves the form open with ConfermaOK unchanged.
            Dim irow As Integer = dgElencoAuto.CurrentRow.Index
            If dgElencoAuto.Rows.Count = 0 Then
                intElementoSel = 0
                Exit Sub
            End If

            ' The ID comes from column 0 of the current row, and ConfermaOK keeps it through
            ' FormClosed.
            intElementoSel = dgElencoAuto.Item(0, irow).Value
            ConfermaOK = True
            Me.Close()


        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    Sub Nuovo()
        ' The lookup lists are filled before FiltraSchedaCliente and NuovoVeicolo run. The name
        ' panel, the registry buttons, the filters and the delete button are disabled or hidden,
        ' so the user cannot switch the new vehicle to another customer.
        Dim Sc_Veicolo As New Form_SchedaVeicoloCliente
        Sc_Veicolo.Owner = Me

        Sc_Veicolo.PopolaFiltroMarcaAuto()

        Sc_Veicolo.PopolaCmbMarcaAuto()
        Sc_Veicolo.PopolaCmbTipoVeicolo()
        Sc_Veicolo.PopolaCmbCodTariffa()
        Sc_Veicolo.PopolaTipoScadenza()

        Sc_Veicolo.FiltraSchedaCliente(_intIDCliente)
        Sc_Veicolo.PanNominativo.Enabled = False
        Sc_Veicolo.btnNominativo.Visible = False
        Sc_Veicolo.btnApriDlgAnagrafica.Visible = False
        Sc_Veicolo.PanelFiltri.Visible = False
        Sc_Veicolo.btnDel.Visible = False
        Sc_Veicolo.txtModelloAuto.Focus()
        Sc_Veicolo.NuovoVeicolo()
        ' Show is non-modal, so this method returns at once and the list here is not reloaded by
        ' this code.
        Sc_Veicolo.Show()
    End Sub


    Private Sub btnModifica_Click(sender As Object, e As EventArgs) Handles btnModifica.Click
        If dgElencoAuto.RowCount = 0 Then Exit Sub
        Dim Sc_Veicolo As New Form_SchedaVeicoloCliente
        Sc_Veicolo.Owner = Me

        Sc_Veicolo.PopolaFiltroMarcaAuto()
        Sc_Veicolo.PopolaTipoScadenza()
        Sc_Veicolo.PopolaCmbMarcaAuto()
        Sc_Veicolo.PopolaCmbTipoVeicolo()
        Sc_Veicolo.PopolaCmbCodTariffa()

        Sc_Veicolo.FiltraSchedaCliente(_intIDCliente)
        Sc_Veicolo.PanNominativo.Enabled = False
        Sc_Veicolo.btnNominativo.Visible = False
        Sc_Veicolo.btnApriDlgAnagrafica.Visible = False
        Sc_Veicolo.PanelFiltri.Visible = False
        Sc_Veicolo.btnDel.Visible = False
        Sc_Veicolo.txtModelloAuto.Focus()

        Dim idVeicoloCliente As Integer
        Dim irow As Integer = dgElencoAuto.CurrentRow.Index
        ' Here the vehicle ID is read by column name rather than by index 0 as elsewhere.
        idVeicoloCliente = dgElencoAuto.Item("IDVeicoloCliente", irow).Value

        Sc_Veicolo.FiltraVeicoloCliente(idVeicoloCliente)
        ' These two calls pass intIDCliente, a name distinct from the _intIDCliente field used for
        ' FiltraSchedaCliente above.
        Sc_Veicolo.FiltraIntervento(intIDCliente, idVeicoloCliente, Nothing, Nothing, Nothing)
        Sc_Veicolo.FiltraElencoDocPerAuto(intIDCliente, idVeicoloCliente)
        Sc_Veicolo.FiltraDgScadenzeAuto(idVeicoloCliente)
        Sc_Veicolo.FiltraDettagliFatture()
        Sc_Veicolo.Show()
    End Sub

    Public Sub PulisciCampi()
        txtIDVeicoloCliente.Text = Nothing
    End Sub

    Private Sub dgElencoAuto_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoAuto.RowEnter
        If dgElencoAuto.RowCount = 0 Then Exit Sub
        ' RowEnter runs for every row the grid moves to, so txtIDVeicoloCliente follows the
        ' current row, and Registra is reset to False each time.
        Dim intIDVeicolo As Integer = dgElencoAuto.Item(0, e.RowIndex).Value
        PopolaTextBox(intIDVeicolo)
        Registra = False
    End Sub
    Public Sub PopolaTextBox(ByVal intIDVeicolo As Integer)
        Dim strSql As String = "SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = '" & intIDVeicolo & "'"
        Dim ds As DataSet = cl._DataSet(strSql, "TabVeicoli_SchedaCliente")

        ' If several rows come back, the last one's ID wins. With zero rows the text box keeps its
        ' old value.
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            txtIDVeicoloCliente.Text = ds.Tables(0).Rows(i)("IDVeicoloCliente")
        Next
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If dgElencoAuto.RowCount = 0 Then Exit Sub
        EliminaRigaCorrente()
    End Sub
    Public Sub EliminaRigaCorrente()
        Dim iRowIndx As Integer = dgElencoAuto.CurrentCell.RowIndex
        Dim intIDVeicolo As Integer = dgElencoAuto.Item(0, iRowIndx).Value
        Dim s As String
        Dim r As Integer

        s = "Vuoi eliminare il record corrente?"
        ' MessageBox.Show returns a DialogResult. Yes equals 6, the same value as vbYes, so the
        ' comparison below holds for a Yes answer.
        r = MessageBox.Show(s, "Conferma eliminazione", MessageBoxButtons.YesNo)

        If r = vbYes Then
            Dim irow As Integer = dgElencoAuto.CurrentRow.Index

            Dim strSQl As String = "DELETE FROM TabVeicoli_SchedaCliente  "
            strSQl = strSQl & "WHERE IDVeicoloCliente = '" & intIDVeicolo & "'"
            ' When bitModalitàWeb is False, the DELETE runs on a direct SqlClient connection built
            ' from DB_connessione.strConnServer. Otherwise it is handed to cl._sql_comando.
            If bitModalitàWeb = False Then
                Using cnNew As New SqlClient.SqlConnection(DB_connessione.strConnServer)
                    cnNew.Open()
                    Dim cmdNew As New SqlClient.SqlCommand(strSQl, cnNew)
                    cmdNew.ExecuteNonQuery()
                    cnNew.Close()
                End Using
            Else
                cl._sql_comando(strSQl)
            End If
            ' The reload uses only the customer ID, so any text in the search fields is ignored
            ' until it is edited again. PulisciCampi then empties txtIDVeicoloCliente.
            FiltraElencoAutoXCliente(txtIDCliente.Text)
            PulisciCampi()
        End If
    End Sub

End Class
