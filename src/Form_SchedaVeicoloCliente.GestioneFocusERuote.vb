Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic
Imports ClosedXML.Excel
Imports ClosedXML
Imports Saraff.Twain

Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles clicks on the deadlines grid: the row must be a real saved row, and the work depends
    ''' on which column was clicked. Clicks on the header (RowIndex -1), on an empty grid, on the
    ''' new-row placeholder, or on a row whose Col_ID_scad converts to 0 stop here with no effect.
    ''' Any error is shown in a message box rather than raised.
    ''' </summary>
    Private Sub dgScadenzeVeicoli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgScadenzeVeicoli.CellClick
        Try
            If e.RowIndex < 0 OrElse dgScadenzeVeicoli.RowCount = 0 Then
                Exit Sub
            End If

            Dim intRiga As Integer = e.RowIndex
            If dgScadenzeVeicoli.Rows(intRiga).IsNewRow Then
                Exit Sub
            End If

            Dim numColonna As Integer = e.ColumnIndex
            ' The ID is read before either action because the edit dialog and the DELETE both key
            ' on it; a row not yet saved has no ID and yields 0.
            Dim numID As Integer = DbInteger(dgScadenzeVeicoli("Col_ID_scad", intRiga).Value)
            If numID = 0 Then
                Exit Sub
            End If

            ' The clicked column is matched by comparing e.ColumnIndex with the index of the named
            ' column, so reordering columns in the designer does not break the test.
            If dgScadenzeVeicoli.Rows(intRiga).Cells("Col_Mod").ColumnIndex = numColonna Then
                ' A null or empty cell gives a Date? with no value, and the dialog then opens with
                ' an empty date box instead of a default date.
                Dim dteDataScad As Date? = ToNullableDate(dgScadenzeVeicoli("COl_DataScadenza_", intRiga).Value)

                Dim FrmAggData As New FrmAggDataSaldoDoc
                FrmAggData.Owner = Me
                FrmAggData.Text = "Aggiorna data scadenza veicolo"
                FrmAggData.lblData.Text = "Data Scadenza"
                ' The dialog receives the record ID and the grid row index; these match the intID
                ' and numriga parameters of AggiornaDataScadenza, which writes the new date and
                ' updates that same row.
                FrmAggData.intID = numID
                FrmAggData.numRigaDg = intRiga

                If dteDataScad.HasValue Then
                    ' The date is shown in day/month/year form, for example 5 March 2025 becomes
                    ' "05/03/2025".
                    FrmAggData.dteDataSaldoDoc.Text = dteDataScad.Value.ToString("dd/MM/yyyy")
                Else
                    FrmAggData.dteDataSaldoDoc.Text = ""
                End If
                ' ShowDialog is modal, so this handler waits until the date dialog closes.
                FrmAggData.ShowDialog()
            End If

            If dgScadenzeVeicoli.Rows(intRiga).Cells("Col_Del").ColumnIndex = numColonna Then
                ' The row is deleted only on Yes; No leaves the database and the grid unchanged.
                Select Case MessageBox.Show("Vuoi eliminare la scadenza corrente?", "Conferma eliminazione voce", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        cl.UpdateQuery("DELETE FROM TabVeicoli_ScadenzeAuto WHERE ID = " & CStr(numID))
                        ' After the delete the grid is reloaded for the vehicle held in
                        ' intIDVeicoloCliente rather than having the row removed in place, so the
                        ' grid shows what is stored in the table.
                        FiltraDgScadenzeAuto(intIDVeicoloCliente)
                    Case DialogResult.No
                        Exit Select
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante la gestione della scadenza veicolo." & vbCrLf & _
                            "Dettaglio errore: " & ex.Message, "Errore scadenze veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Saves a new deadline date for one TabVeicoli_ScadenzeAuto record, writes it into the
    ''' matching grid row, and recolours the deadlines. A non-positive ID returns at once with no
    ''' change. Errors are reported in a message box, and the grid is not touched if the database
    ''' write fails, because the exception skips the steps that follow.
    ''' </summary>
    Public Sub AggiornaDataScadenza(intID As Integer, dteDataScad As Date, numriga As Integer)
        Dim sql As String
        Try
            If intID <= 0 Then Exit Sub

            ' Only the calendar day is stored; for example 12/04/2025 15:30 is saved as 12/04/2025
            ' 00:00, so later comparisons of deadline dates are not thrown off by a time of day.
            Dim dtDataScad As Date = dteDataScad.Date

            ' bitModalitàWeb chooses the path: when false, a typed parameterised command runs on a
            ' connection opened here; when true, the SQL text is built with a date literal and
            ' sent through cl._sql_comando.
            If bitModalitàWeb = False Then
                sql = "UPDATE TabVeicoli_ScadenzeAuto SET [DataScadenza] = @DataScadenza WHERE ID = @ID"

                ' The Using blocks close the connection and dispose the command even if
                ' ExecuteNonQuery throws.
                Using cn As New SqlConnection(DB_connessione.strConnServer)
                    Using cmd As New SqlCommand(sql, cn)
                        cmd.Parameters.Add("@DataScadenza", SqlDbType.DateTime).Value = dtDataScad
                        cmd.Parameters.Add("@ID", SqlDbType.Int).Value = intID

                        cn.Open()
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            Else
                Dim data_scad As String = SqlDateLiteral(dtDataScad)
                sql = "UPDATE TabVeicoli_ScadenzeAuto SET DataScadenza = " & data_scad & " WHERE ID = " & CStr(intID)
                cl._sql_comando(sql)
            End If

            ' The row index is checked again because the grid may have been reloaded while the
            ' dialog was open and may now have fewer rows; an index out of range would throw.
            If numriga >= 0 AndAlso numriga < dgScadenzeVeicoli.RowCount Then
                dgScadenzeVeicoli("COl_DataScadenza_", numriga).Value = dtDataScad
            End If

            ' Recolouring comes after the cell update so that the colour reflects the new date.
            ColoraDateScadenzeAuto()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento della data scadenza veicolo." & vbCrLf & _
                            "Dettaglio errore: " & ex.Message, "Errore scadenze veicolo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user manage deadline types in a dialog, then reloads the type combo and selects the
    ''' type chosen there.
    ''' </summary>
    Private Sub btnTipoScadenza_Click(sender As Object, e As EventArgs) Handles btnTipoScadenza.Click
        ' intElementoSel is shared with the dialog; setting it to 0 first means any value found
        ' afterwards came from this use of the dialog.
        intElementoSel = 0
        DlgTipoScadenzeVeicoli.ShowDialog()
        ' The combo is refilled before the selection is set, so a type just added in the dialog is
        ' already in the list when its ID is selected.
        PopolaTipoScadenza()

        ' When nothing was chosen, intElementoSel is still 0 and the combo gets SelectedValue 0.
        If intElementoSel = 0 Or intElementoSel = 0 Then
            cmbTipoScadenza.SelectedValue = intElementoSel
        Else
            cmbTipoScadenza.SelectedValue = intElementoSel
        End If

    End Sub

#Region "GESTIONE GOTFOUCUS - LOSTFOUCUS"
    ''' <summary>
    ''' Each focus pair in this region makes the input box under the cursor stand out: GotFocus
    ''' calls YellowColor on the box and LostFocus calls WhiteColor on the same box.
    ''' </summary>
    Private Sub txtAvanti_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_1.GotFocus
        Call YellowColor(txtAvanti_1)
    End Sub
    Private Sub txtAvanti_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_1.LostFocus
        Call WhiteColor(txtAvanti_1)
    End Sub

    Private Sub txtAvanti_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_2.GotFocus
        Call YellowColor(txtAvanti_2)
    End Sub
    Private Sub txtAvanti_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_2.LostFocus
        Call WhiteColor(txtAvanti_2)
    End Sub

    Private Sub txtAvanti_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_3.GotFocus
        Call YellowColor(txtAvanti_3)
    End Sub
    Private Sub txtAvanti_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_3.LostFocus
        Call WhiteColor(txtAvanti_3)
    End Sub

    Private Sub txtAvanti_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_4.GotFocus
        Call YellowColor(txtAvanti_4)
    End Sub
    Private Sub txtAvanti_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_4.LostFocus
        Call WhiteColor(txtAvanti_4)
    End Sub

    Private Sub txtAvanti_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_5.GotFocus
        Call YellowColor(txtAvanti_5)
    End Sub
    Private Sub txtAvanti_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAvanti_5.LostFocus
        Call WhiteColor(txtAvanti_5)
    End Sub

    Private Sub txtIndietro_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_1.GotFocus
        Call YellowColor(txtIndietro_1)
    End Sub
    Private Sub txtIndietro_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_1.LostFocus
        Call WhiteColor(txtIndietro_1)
    End Sub

    Private Sub txtIndietro_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_2.GotFocus
        Call YellowColor(txtIndietro_2)
    End Sub
    Private Sub txtIndietro_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_2.LostFocus
        Call WhiteColor(txtIndietro_2)
    End Sub

    Private Sub txtIndietro_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_3.GotFocus
        Call YellowColor(txtIndietro_3)
    End Sub
    Private Sub txtIndietro_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_3.LostFocus
        Call WhiteColor(txtIndietro_3)
    End Sub

    Private Sub txtIndietro_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_4.GotFocus
        Call YellowColor(txtIndietro_4)
    End Sub
    Private Sub txtIndietro_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_4.LostFocus
        Call WhiteColor(txtIndietro_4)
    End Sub

    Private Sub txtIndietro_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_5.GotFocus
        Call YellowColor(txtIndietro_5)
    End Sub
    Private Sub txtIndietro_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndietro_5.LostFocus
        Call WhiteColor(txtIndietro_5)
    End Sub

    Private Sub txtLatoGuida_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_1.GotFocus
        Call YellowColor(txtLatoGuida_1)
    End Sub
    Private Sub txtLatoGuida_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_1.LostFocus
        Call WhiteColor(txtLatoGuida_1)
    End Sub

    Private Sub txtLatoGuida_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_2.GotFocus
        Call YellowColor(txtLatoGuida_2)
    End Sub
    Private Sub txtLatoGuida_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_2.LostFocus
        Call WhiteColor(txtLatoGuida_2)
    End Sub

    Private Sub txtLatoGuida_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_3.GotFocus
        Call YellowColor(txtLatoGuida_3)
    End Sub
    Private Sub txtLatoGuida_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_3.LostFocus
        Call WhiteColor(txtLatoGuida_3)
    End Sub

    Private Sub txtLatoGuida_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_4.GotFocus
        Call YellowColor(txtLatoGuida_4)
    End Sub
    Private Sub txtLatoGuida_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_4.LostFocus
        Call WhiteColor(txtLatoGuida_4)
    End Sub

    Private Sub txtLatoGuida_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_5.GotFocus
        Call YellowColor(txtLatoGuida_5)
    End Sub
    Private Sub txtLatoGuida_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_5.LostFocus
        Call WhiteColor(txtLatoGuida_5)
    End Sub

    Private Sub txtLatoGuida_6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_6.GotFocus
        Call YellowColor(txtLatoGuida_6)
    End Sub
    Private Sub txtLatoGuida_6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoGuida_6.LostFocus
        Call WhiteColor(txtLatoGuida_6)
    End Sub

    Private Sub txtLatoPasseggero_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_1.GotFocus
        Call YellowColor(txtLatoPasseggero_1)
    End Sub
    Private Sub txtLatoPasseggero_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_1.LostFocus
        Call WhiteColor(txtLatoPasseggero_1)
    End Sub

    Private Sub txtLatoPasseggero_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_2.GotFocus
        Call YellowColor(txtLatoPasseggero_2)
    End Sub
    Private Sub txtLatoPasseggero_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_2.LostFocus
        Call WhiteColor(txtLatoPasseggero_2)
    End Sub

    Private Sub txtLatoPasseggero_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_3.GotFocus
        Call YellowColor(txtLatoPasseggero_3)
    End Sub
    Private Sub txtLatoPasseggero_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_3.LostFocus
        Call WhiteColor(txtLatoPasseggero_3)
    End Sub

    Private Sub txtLatoPasseggero_4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_4.GotFocus
        Call YellowColor(txtLatoPasseggero_4)
    End Sub
    Private Sub txtLatoPasseggero_4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_4.LostFocus
        Call WhiteColor(txtLatoPasseggero_4)
    End Sub

    Private Sub txtLatoPasseggero_5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_5.GotFocus
        Call YellowColor(txtLatoPasseggero_5)
    End Sub
    Private Sub txtLatoPasseggero_5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_5.LostFocus
        Call WhiteColor(txtLatoPasseggero_5)
    End Sub

    Private Sub txtLatoPasseggero_6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_6.GotFocus
        Call YellowColor(txtLatoPasseggero_6)
    End Sub
    Private Sub txtLatoPasseggero_6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLatoPasseggero_6.LostFocus
        Call WhiteColor(txtLatoPasseggero_6)
    End Sub


#End Region

#Region "BOTTONI AVANTI"
    ''' <summary>
    ''' The buttons in this region move keyboard focus to the matching txtAvanti box, which also
    ''' turns it yellow through its GotFocus handler.
    ''' </summary>
    Private Sub btn1_Avanti_Click(sender As Object, e As EventArgs) Handles btn1_Avanti.Click
        txtAvanti_1.Focus()
    End Sub
    Private Sub btn2_Avanti_Click(sender As Object, e As EventArgs) Handles btn2_Avanti.Click
        txtAvanti_2.Focus()
    End Sub

    Private Sub btn3_Avanti_Click(sender As Object, e As EventArgs) Handles btn3_Avanti.Click
        txtAvanti_3.Focus()
    End Sub

    Private Sub btn4_Avanti_Click(sender As Object, e As EventArgs) Handles btn4_Avanti.Click
        txtAvanti_4.Focus()
    End Sub

    ''' <summary>
    ''' Two buttons, btn5_Avanti_Sx and btn5_Avanti_Dx, share this handler and both focus
    ''' txtAvanti_5.
    ''' </summary>
    Private Sub btn5_Avanti_Sx_Click(sender As Object, e As EventArgs) Handles btn5_Avanti_Sx.Click, btn5_Avanti_Dx.Click
        txtAvanti_5.Focus()
    End Sub

#End Region

#Region "BOTTONI INDIETRO"
    ''' <summary>
    ''' As with the Avanti buttons, each button focuses its txtIndietro box; btn5_Indietro_sx and
    ''' btn5_Indietro_dx both go to txtIndietro_5.
    ''' </summary>
    Private Sub btn1_Indietro_Click(sender As Object, e As EventArgs) Handles btn1_Indietro.Click
        txtIndietro_1.Focus()
    End Sub

    Private Sub btn2_Indietro_Click(sender As Object, e As EventArgs) Handles btn2_Indietro.Click
        txtIndietro_2.Focus()
    End Sub

    Private Sub btn3_Indietro_Click(sender As Object, e As EventArgs) Handles btn3_Indietro.Click
        txtIndietro_3.Focus()
    End Sub

    Private Sub btn4_Indietro_Click(sender As Object, e As EventArgs) Handles btn4_Indietro.Click
        txtIndietro_4.Focus()
    End Sub

    Private Sub btn5_Indietro_dx_Click(sender As Object, e As EventArgs) Handles btn5_Indietro_sx.Click, btn5_Indietro_dx.Click
        txtIndietro_5.Focus()
    End Sub

#End Region

#Region "BOTTONI RUOTA IN MODIFICA"

    ''' <summary>
    ''' The driver-side buttons focus txtLatoGuida_1 to 6 and the passenger-side buttons focus
    ''' txtLatoPasseggero_1 to 6, one box per button.
    ''' </summary>
    Private Sub btn_LatoGuida_1_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_1.Click
        txtLatoGuida_1.Focus()
    End Sub
    Private Sub btn_LatoGuida_2_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_2.Click
        txtLatoGuida_2.Focus()
    End Sub
    Private Sub btn_LatoGuida_3_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_3.Click
        txtLatoGuida_3.Focus()
    End Sub
    Private Sub btn_LatoGuida_4_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_4.Click
        txtLatoGuida_4.Focus()
    End Sub
    Private Sub btn_LatoGuida_5_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_5.Click
        txtLatoGuida_5.Focus()
    End Sub
    Private Sub btn_LatoGuida_6_Click(sender As Object, e As EventArgs) Handles btn_LatoGuida_6.Click
        txtLatoGuida_6.Focus()
    End Sub

    '------------------------------------------------------------------
    Private Sub btn_LatoPasseggero_1_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_1.Click
        txtLatoPasseggero_1.Focus()
    End Sub
    Private Sub btn_LatoPasseggero_2_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_2.Click
        txtLatoPasseggero_2.Focus()
    End Sub
    Private Sub btn_LatoPasseggero_3_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_3.Click
        txtLatoPasseggero_3.Focus()
    End Sub
    Private Sub btn_LatoPasseggero_4_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_4.Click
        txtLatoPasseggero_4.Focus()
    End Sub
    Private Sub btn_LatoPasseggero_5_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_5.Click
        txtLatoPasseggero_5.Focus()
    End Sub
    Private Sub btn_LatoPasseggero_6_Click(sender As Object, e As EventArgs) Handles btn_LatoPasseggero_6.Click
        txtLatoPasseggero_6.Focus()
    End Sub
#End Region

#Region "LETTURA ID ANAGRAFICA COLLEGATA AL VEICOLO CORRENTE"
    ''' <summary>
    ''' Picks the customer who owns the vehicle from a list of names. When a choice is made, its ID
    ''' goes into txtIDAnagrafica and its name is looked up in ANAGRAFICA and shown in
    ''' txtNomInModifica. Errors are swallowed with no message.
    ''' </summary>
    Private Sub btnNominativo_Click(sender As Object, e As EventArgs) Handles btnNominativo.Click
        Try
            ' intElementoSel is set to 0 before the list opens and read right after the call
            ' returns, so a nonzero value means a name was picked.
            intElementoSel = 0
            AperturaForm.visElencoNominativiPerDoc(Me, 0, 0)
            Dim strRagSoc As String = Trim(txtNomInModifica.Text)

            If intElementoSel = 0 Or intElementoSel = 0 Then
                ' With no pick, the name box keeps its trimmed text, or is emptied if only blanks
                ' were there, and txtIDAnagrafica is left as it was.
                If Len2(strRagSoc) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else
                    txtNomInModifica.Text = strRagSoc
                End If

            Else
                txtIDAnagrafica.Text = intElementoSel

                ' The name is taken from the database by ID rather than from the list, so the box
                ' shows the stored DescrizioneNominativo, trimmed.
                strRagSoc = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica =" & intElementoSel)
                txtNomInModifica.Text = Trim(strRagSoc)
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Typing in the name box opens the customer search instead of editing the text directly.
    ''' Backspace and Space return here without opening it; Backspace is already handled in KeyDown,
    ''' which runs first. Enter opens an empty search, and any other key opens the search with that
    ''' character already typed.
    ''' </summary>
    Private Sub txtNomInModifica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Back) Then
            Exit Sub

        ElseIf e.KeyChar = Convert.ToChar(Keys.Space) Then
            Exit Sub

        ElseIf e.KeyChar = Convert.ToChar(Keys.Enter) Then
            Call ApriDLgRicerca(Nothing)
            Exit Sub
        End If

        Call ApriDLgRicerca(e.KeyChar)


    End Sub
    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        Call ApriDLgRicerca(Nothing)
    End Sub


    ''' <summary>
    ''' Opens the customer search only if no dlgAnagrafica form is already open; without this check
    ''' each keystroke would open a new instance. intElementoSel is reset so that a later pick can
    ''' be told apart from an old one.
    ''' </summary>
    Public Sub ApriDLgRicerca(ByVal strCarattere As String)
        If VerificaFormAperto("dlgAnagrafica") = True Then
            Exit Sub
        Else
            intElementoSel = 0
            Call VisualizzaFormDlgAnagrafica(strCarattere)

        End If

    End Sub
    ''' <summary>
    ''' Builds the customer search as a dropdown under the name box. It is as wide as
    ''' txtNomInModifica and 300 pixels tall, it is placed at the coordinates
    ''' Recuperacoordinate_Oggetto returns for that box, and it is owned by this form.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(ByVal strCarattere As String)

        Dim frmAnagrafica As New dlgAnagrafica
        With frmAnagrafica
            .txtCercaXRagSociale.Text = strCarattere
            ' The caret is put after the prefilled character, so the next keys the user types
            ' follow it; for example typing "R" leaves "R|" ready for "Ro...".
            .txtCercaXRagSociale.SelectionStart = .txtCercaXRagSociale.Text.Length

            '-----------------------------------------
            ' IMPOSTAZIONE PROPRIETA'
            '----------------------------------------
            Dim strX As String = Recuperacoordinate_Oggetto(txtNomInModifica, "X")
            Dim strY As String = Recuperacoordinate_Oggetto(txtNomInModifica, "Y")
            Dim num As Integer = txtNomInModifica.Width
            .ClientSize = New Size(num, 300)
            .Owner = Me
            ' The coordinates come back as strings and are converted to Integer when the Point is
            ' built.
            .Location = New Point(strX, strY)

            ' Visualizza is called before Show, so the dialog is set up before it appears.
            .Visualizza(Me, 0, 1, "Rag Sociale")

            .txtAnagraficaXFiltroScheda = "False"
            ' Show is not modal, so this method returns at once. The user can keep typing in this
            ' form, and any pick comes back later through the shared state and not as a return
            ' value here.
            .Show()

        End With

    End Sub
    ''' <summary>
    ''' The search dialog is placed at a fixed screen position next to the name box, so it is closed
    ''' whenever this form moves; otherwise it would stay behind at the old spot.
    ''' </summary>
    Private Sub Form_SchedaVeicoloCliente_Move(sender As Object, e As EventArgs) Handles Me.Move
        If VerificaFormAperto("dlgAnagrafica") = True Then
            Call ChiusuraForm_PerNome("dlgAnagrafica")
        End If
    End Sub

    ''' <summary>
    ''' Hovering tints the box light yellow; leaving with the mouse calls WhiteColor, even if the
    ''' box still has focus.
    ''' </summary>
    Private Sub txtNomInModifica_MouseMove(sender As Object, e As MouseEventArgs) Handles txtNomInModifica.MouseMove
        txtNomInModifica.BackColor = Color.LightYellow
    End Sub
    Private Sub txtNomInModifica_MouseLeave(sender As Object, e As EventArgs) Handles txtNomInModifica.MouseLeave
        WhiteColor(txtNomInModifica)
    End Sub
    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(txtNomInModifica)
    End Sub
    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        Call WhiteColor(txtNomInModifica)
    End Sub

    ''' <summary>
    ''' KeyDown runs before KeyPress. Backspace clears both the shown name and the linked ID
    ''' together, so a name can never be left half-deleted while still linked to an ID. Down arrow
    ''' opens the search prefilled with the current text, or empty if there is none.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtNomInModifica.Text = Nothing
                txtIDAnagrafica.Text = Nothing

            Case Keys.Down
                If Len2(txtNomInModifica.Text) = 0 Then
                    Call ApriDLgRicerca(Nothing)
                Else
                    Call ApriDLgRicerca(txtNomInModifica.Text)
                End If

        End Select


    End Sub

#End Region

#Region "GOTFOCUS - LOSTFOCUS"
    Private Sub txtNumLibrettoCircolazione_GotFocus(sender As Object, e As EventArgs) Handles txtNumLibrettoCircolazione.GotFocus
        YellowColor(txtNumLibrettoCircolazione)
    End Sub
    Private Sub txtNumLibrettoCircolazione_LostFocus(sender As Object, e As EventArgs) Handles txtNumLibrettoCircolazione.LostFocus
        WhiteColor(txtNumLibrettoCircolazione)
    End Sub

    Private Sub txtNumCertificatoDiProprietà_GotFocus(sender As Object, e As EventArgs) Handles txtNumCertificatoDiProprietà.GotFocus
        YellowColor(txtNumCertificatoDiProprietà)
    End Sub
    Private Sub txtNumCertificatoDiProprietà_LostFocus(sender As Object, e As EventArgs) Handles txtNumCertificatoDiProprietà.LostFocus
        WhiteColor(txtNumCertificatoDiProprietà)
    End Sub

    Private Sub txtProprietario_GotFocus(sender As Object, e As EventArgs) Handles txtProprietario.GotFocus
        YellowColor(txtProprietario)
    End Sub
    Private Sub txtProprietario_LostFocus(sender As Object, e As EventArgs) Handles txtProprietario.LostFocus
        WhiteColor(txtProprietario)
    End Sub

    ''' <summary>
    ''' The price box is highlighted on focus like the other fields, and on LostFocus its text is
    ''' also rewritten as a formatted number.
    ''' </summary>
    Private Sub txtPrezzoVendita_GotFocus(sender As Object, e As EventArgs) Handles txtPrezzoVendita.GotFocus
        YellowColor(txtPrezzoVendita)
    End Sub
    Private Sub txtPrezzoVendita_LostFocus(sender As Object, e As EventArgs) Handles txtPrezzoVendita.LostFocus
        WhiteColor(txtPrezzoVendita)
        Dim sngValuta As Single

        ' An empty box becomes 0. Otherwise the text is converted to Single using the current
        ' culture; text that is not a number also becomes 0.
        If Len2(txtPrezzoVendita.Text) = 0 Then

            sngValuta = 0

        Else : sngValuta = DbDecimal(txtPrezzoVendita.Text)

        End If

        ' The "N" format adds group separators and two decimals in the current culture; with comma
        ' decimals, "1234,5" becomes "1.234,50" and an empty box becomes "0,00".
        txtPrezzoVendita.Text = String.Format("{0:N}", sngValuta)
    End Sub
    ''' <summary>
    ''' Filters keystrokes in the price box so that only digits, one comma and a few control codes
    ''' get through. Any other key has its character replaced by Chr(0) before it reaches the box.
    ''' </summary>
    Private Sub txtPrezzoVendita_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzoVendita.KeyPress
        Dim Valore As Short = Asc(e.KeyChar)

        ' Asc gives 48 to 57 for "0" to "9". Codes below 48 are blocked unless they are 24, 8, "."
        ' or ","; for example a space (32) or "-" (45) becomes 0. Anything above 57, such as "a"
        ' (97), is blocked by the next test.
        If Valore < 48 And Valore <> 24 And Valore <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            Valore = 0
        ElseIf Valore > 57 Then
            Valore = 0
        End If

        ' A dot is changed into a comma, so typing "12" then "." gives "12,".
        If e.KeyChar = "." Then
            Valore = 44
        End If


        ' A comma cannot be the first character: in an empty box, "," or "." is blocked.
        If txtPrezzoVendita.TextLength = 0 And Valore = 44 Then
            Valore = 0
        End If
        ' A second comma is blocked: with "12,5" in the box, IndexOf(",") returns 2, not -1, so
        ' the new comma is dropped.
        If Valore = 44 And txtPrezzoVendita.Text.IndexOf(",") >= 0 Then
            Valore = 0
        End If

        e.KeyChar = Chr(Valore)

    End Sub

    Private Sub txtCavalli_GotFocus(sender As Object, e As EventArgs) Handles txtCavalli.GotFocus
        YellowColor(txtCavalli)
    End Sub
    Private Sub txtCavalli_LostFocus(sender As Object, e As EventArgs) Handles txtCavalli.LostFocus
        WhiteColor(txtCavalli)
    End Sub

    Private Sub txtValvole_GotFocus(sender As Object, e As EventArgs) Handles txtValvole.GotFocus
        YellowColor(txtValvole)
    End Sub
    Private Sub txtValvole_LostFocus(sender As Object, e As EventArgs) Handles txtValvole.LostFocus
        WhiteColor(txtValvole)
    End Sub

    Private Sub txtPneumatici_GotFocus(sender As Object, e As EventArgs) Handles txtPneumatici.GotFocus
        YellowColor(txtPneumatici)
    End Sub
    Private Sub txtPneumatici_LostFocus(sender As Object, e As EventArgs) Handles txtPneumatici.LostFocus
        WhiteColor(txtPneumatici)
    End Sub

    Private Sub txtKilowatt_GotFocus(sender As Object, e As EventArgs) Handles txtKilowatt.GotFocus
        YellowColor(txtKilowatt)
    End Sub
    Private Sub txtKilowatt_LostFocus(sender As Object, e As EventArgs) Handles txtKilowatt.LostFocus
        WhiteColor(txtKilowatt)
    End Sub

    Private Sub txtTipomotore_GotFocus(sender As Object, e As EventArgs) Handles txtTipomotore.GotFocus
        YellowColor(txtTipomotore)
    End Sub
    Private Sub txtTipomotore_LostFocus(sender As Object, e As EventArgs) Handles txtTipomotore.LostFocus
        WhiteColor(txtTipomotore)
    End Sub

    Private Sub txtNote_GotFocus(sender As Object, e As EventArgs) Handles txtNote.GotFocus
        YellowColor(txtNote)
    End Sub
    Private Sub txtNote_LostFocus(sender As Object, e As EventArgs) Handles txtNote.LostFocus
        WhiteColor(txtNote)
    End Sub

    Private Sub cmbFiltraPerMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.GotFocus
        YellowColor(cmbFiltraPerMarca)
    End Sub
    Private Sub cmbFiltraPerMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.LostFocus
        WhiteColor(cmbFiltraPerMarca)
    End Sub

    Private Sub txtTarga_GotFocus(sender As Object, e As EventArgs) Handles txtTarga.GotFocus
        YellowColor(txtTarga)
    End Sub
    Private Sub txtTarga_LostFocus(sender As Object, e As EventArgs) Handles txtTarga.LostFocus
        WhiteColor(txtTarga)
    End Sub
    Private Sub txtTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtTelaio.GotFocus
        YellowColor(txtTelaio)
    End Sub
    Private Sub txtTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtTelaio.LostFocus
        WhiteColor(txtTelaio)
    End Sub

    ''' <summary>
    ''' Each box checks only itself and passes an empty string for the other. Typing a plate
    ''' therefore always hides the chassis warning, and typing a chassis number always hides the
    ''' plate warning.
    ''' </summary>
    Private Sub txtTarga_TextChanged(sender As Object, e As EventArgs) Handles txtTarga.TextChanged
        Call gestioneLabelTarga_Telaio(txtTarga.Text, "")
    End Sub
    Private Sub txtTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtTelaio.TextChanged
        Call gestioneLabelTarga_Telaio("", txtTelaio.Text)
    End Sub


    ''' <summary>
    ''' Shows lblErrTarga or lblErrTelaio when another record in TabVeicoli_SchedaCliente already
    ''' has the same plate or chassis number; otherwise the label is hidden. An empty value hides
    ''' its label without a query.
    ''' </summary>
    Public Sub gestioneLabelTarga_Telaio(ByVal strTarga As String, ByVal strTelaio As String)
        Dim strWhere As String
        ' When the vehicle already has an ID, that record is left out of the count so it is not
        ' flagged as its own duplicate. For example, with txtIDVeicolo "15" the filter becomes "
        ' AND IDVeicoloCliente <> '15'". A new vehicle with no ID is compared against every
        ' record.
        If Len2(txtIDVeicolo.Text) <> 0 Then
            strWhere = " AND IDVeicoloCliente <> '" & CStr(DbInteger(txtIDVeicolo.Text)) & "'"
        Else
            strWhere = Nothing
        End If

        '-----------------------------------------------------------------------------------------------------------------------
        'INIZIO CONTROLLO ESISTENZA TARGA
        '-----------------------------------------------------------------------------------------------------------------------
        If Len2(strTarga) <> 0 Or strTarga <> vbNullString Then
            ' The plate is passed through Apici and then trimmed before it is put into the query,
            ' so a plate typed with spaces at either end still matches the stored one.
            Dim intNum As Integer = cl._sqlScalar_int("SELECT COUNT (*) FROM TabVeicoli_SchedaCliente WHERE Targa = '" & Trim(Apici(strTarga)) & "'" & strWhere, Nothing)
            If intNum <> 0 Then
                lblErrTarga.Visible = True

            Else : lblErrTarga.Visible = False
            End If
        Else : lblErrTarga.Visible = False
        End If

        '-----------------------------------------------------------------------------------------------------------------------
        'INIZIO CONTROLLO ESISTENZA TELAIO
        '-----------------------------------------------------------------------------------------------------------------------
        If Len2(strTelaio) <> 0 Or strTelaio <> vbNullString Then
            ' The chassis number follows the same rule as the plate: any count other than 0 shows
            ' the warning.
            Dim intNum As Integer = cl._sqlScalar_int("SELECT COUNT (*) FROM TabVeicoli_SchedaCliente WHERE Telaio = '" & Trim(Apici(strTelaio)) & "'" & strWhere, Nothing)
            If intNum <> 0 Then
                lblErrTelaio.Visible = True

            Else : lblErrTelaio.Visible = False
            End If
        Else : lblErrTelaio.Visible = False
        End If
    End Sub
#End Region

#Region "FILTRA LE SCADENZE PER DOCUMENTO O PER CLIENTE"
    ''' <summary>
    ''' Runs on Click and shows the documents for the current vehicle and customer. It first copies
    ''' txtIDVeicolo into the form field intIDVeicoloCliente, which the deadline delete in the grid
    ''' and DocCliente also read. Nothing more happens unless a customer is linked.
    ''' </summary>
    Private Sub DocVeicolo_CheckedChanged(sender As Object, e As EventArgs) Handles DocVeicolo.Click
        If Len2(txtIDVeicolo.Text) <> 0 Then
            intIDVeicoloCliente = DbInteger(txtIDVeicolo.Text)
        Else
            intIDVeicoloCliente = 0
        End If
        If Len2(txtIDAnagrafica.Text) <> 0 Then
            Dim intIDAnag As Integer = DbInteger(txtIDAnagrafica.Text)

            ' With a customer but no saved vehicle, the document grid is unbound and txtNumDoc
            ' shows the grid's row count instead of running a filter with vehicle ID 0.
            If intIDVeicoloCliente = 0 Then
                dgElencoDoc_PerAuto.DataSource = Nothing
                txtNumDoc.Text = dgElencoDoc_PerAuto.RowCount
            Else
                FiltraElencoDocPerAuto(intIDAnag, intIDVeicoloCliente)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows the customer's documents through FiltraElencoDocPerAuto. It uses the linked customer
    ''' ID, or, if that is empty or 0, the ID in txtIDAnagraficaXFiltroScheda. If both give 0, the
    ''' list is left unchanged.
    ''' </summary>
    Private Sub DocCliente_CheckedChanged(sender As Object, e As EventArgs) Handles DocCliente.Click
        Dim intIDAnag As Integer

        If Len2(txtIDAnagrafica.Text) = 0 Then
            intIDAnag = 0
        Else
            intIDAnag = DbInteger(txtIDAnagrafica.Text)
        End If

        If intIDAnag = 0 Then
            If Len2(txtIDAnagraficaXFiltroScheda.Text) = 0 Then
                intIDAnag = 0
            Else : intIDAnag = DbInteger(txtIDAnagraficaXFiltroScheda.Text)
            End If
        End If

        If intIDAnag <> 0 Then
            ' The vehicle ID passed here is whatever intIDVeicoloCliente currently holds, as last
            ' set for example by the vehicle-documents click; this handler does not read it again
            ' from txtIDVeicolo.
            FiltraElencoDocPerAuto(intIDAnag, intIDVeicoloCliente)
        End If
    End Sub


#End Region


End Class
