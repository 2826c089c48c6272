''' <summary>
''' Window that lists the movements of one item for one lot or serial code. InizializzaForm must run
''' before the form is shown, because it sets the item, the warehouse and the item type and binds
''' the grid. Entering a grid row reloads the edit fields from the database. Salva writes those
''' fields back to that movement. Elimina deletes the current movement.
''' </summary>
Public Class FrmModifLottoSeriale

    ''' <summary>
    ''' Item id set by InizializzaForm. It is used in the grid filter and in the duplicate-serial
    ''' check.
    ''' </summary>
    Dim intID_Art As Integer
    ''' <summary>
    ''' Item type read from the item record. The value 2 is handled as a lot, which needs an expiry
    ''' date. The value 3 is handled as a serial, with the expiry fields disabled. Any other value
    ''' skips both sets of checks in ModificaMovimento.
    ''' </summary>
    Dim intID_TipologiaArt As Integer
    ''' <summary>
    ''' Read by ModificaMovimento. An existing serial blocks the save only when this is 10 or 11.
    ''' </summary>
    Dim intID_TipoDoc As Integer
    Dim intID_Mag As Integer

    Dim intIDMovim As Integer
    ''' <summary>
    ''' Compared with 1 in the serial branch of ModificaMovimento, when the serial is not already
    ''' registered for the item.
    ''' </summary>
    Dim valqta As Single

    ''' <summary>
    ''' Set by ModificaMovimento to True only after AggiornaMovimento has run.
    ''' </summary>
    Private blnMovimentoSalvato As Boolean

    ''' <summary>
    ''' Activated fires every time the window becomes active, so the cursor returns to the code
    ''' field after the user switches away and back.
    ''' </summary>
    Private Sub Form_CaricaSerialiLotti_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtLottoSeriale.Focus()
    End Sub

    Private Sub FrmModifLottoSeriale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtLottoSeriale.Focus()
    End Sub

    ''' <summary>
    ''' The caller passes the warehouse, the item and the exact lot or serial code. The grid then
    ''' shows only movements with the same item, item type and code.
    ''' </summary>
    Public Sub InizializzaForm(intIDMag As Integer, intIDart As Integer, strLottoSeriali As String, strDataScad As String)

        intID_Art = intIDart
        intID_Mag = intIDMag

        ' If several item rows come back, the values of the last row win. If none come back, the
        ' type stays 0 and the label keeps its designer text.
        Dim strWHERE As String = "AND IDArticolo = '" & intID_Art & "' "
        Dim DsArticoli As DataSet = SQL_DSArticoli(strWHERE)
        For i2 As Integer = 0 To DsArticoli.Tables(0).Rows.Count - 1
            intID_TipologiaArt = DsArticoli.Tables(0).Rows(i2)("IDTipologiaArticolo")
            lblDescrArticolo.Text = DsArticoli.Tables(0).Rows(i2)("Descrizione").ToString
        Next

        ' The combo has to be filled before SelectedValue is set, otherwise no entry matches the
        ' id.
        PopolaCmbMagazzino()

        cmbMagazzino.SelectedValue = intID_Mag

        ' Serials have no expiry date, so both the masked box and the picker are disabled for type
        ' 3.
        If intID_TipologiaArt = 2 Then
            lblNumSerLotto.Text = "Codice Lotto"
        ElseIf intID_TipologiaArt = 3 Then
            lblNumSerLotto.Text = "Numero Seriale"
            txtDataScadenza.Enabled = False
            dteDataScad.Enabled = False
        End If

        ' Single quotes in the code are doubled so the code stays one SQL literal, for example
        ' AB'1 becomes AB''1.
        Dim strWHERE_DG As String = "AND IDarticolo = '" & intID_Art & "' AND IDTipologiaArticolo = '" & intID_TipologiaArt & "' AND SerialeLotto = '" & Replace(strLottoSeriali, "'", "''") & "'"
        Dim strORDERBY_DG As String = Nothing
        Dim DsMov As DataSet = SQL_DSMovimentazioneArticoli(strWHERE_DG, strORDERBY_DG)

        ' Only the designer columns appear. Hidden column 0 is bound to IDMovArticoli, and the
        ' handlers read the movement id from it through Item(0, row).
        dgMovimenti.AutoGenerateColumns = False

        dgMovimenti.DataSource = DsMov
        ' Binding relies on the returned DataSet holding a table named MovimentazioneArticoli.
        dgMovimenti.DataMember = "MovimentazioneArticoli"

    End Sub

    ''' <summary>
    ''' Loads all warehouses with no filter. SelectedValue then yields IDMagazzino, which is what
    ''' ModificaMovimento saves.
    ''' </summary>
    Public Sub PopolaCmbMagazzino()
        Dim DsMag As DataSet
        DsMag = SQL_DSTabMagazzini(Nothing)
        cmbMagazzino.DataSource = DsMag.Tables("TabMagazzini")
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
    End Sub

    ''' <summary>
    ''' The picker is only 17 pixels wide, so just its drop-down button shows. The chosen date is
    ''' copied as short-date text into the masked box, whose mask is 00/00/0000.
    ''' </summary>
    Private Sub dteDataScad_ValueChanged(sender As Object, e As EventArgs) Handles dteDataScad.ValueChanged
        txtDataScadenza.Text = dteDataScad.Text
    End Sub
    ''' <summary>
    ''' The GotFocus and LostFocus handlers below highlight the field being edited through
    ''' YellowColor and WhiteColor.
    ''' </summary>
    Private Sub txtDataScadenza_GotFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.GotFocus
        YellowColor(txtDataScadenza)
    End Sub
    Private Sub txtDataScadenza_LostFocus(sender As Object, e As EventArgs) Handles txtDataScadenza.LostFocus
        WhiteColor(txtDataScadenza)
    End Sub
    Private Sub txtQta_GotFocus(sender As Object, e As EventArgs) Handles txtQtaDaRettificare.GotFocus
        YellowColor(txtQtaDaRettificare)
    End Sub
    ''' <summary>
    ''' An empty quantity becomes 1 with one decimal. Otherwise the value is parsed with the current
    ''' culture and shown again with one decimal, so with a comma separator 3 becomes 3,0.
    ''' </summary>
    Private Sub txtQta_LostFocus(sender As Object, e As EventArgs) Handles txtQtaDaRettificare.LostFocus
        WhiteColor(txtQtaDaRettificare)
        If Len2(txtQtaDaRettificare.Text) = 0 Then
            txtQtaDaRettificare.Text = FormatNumber(1, 1)
        Else
            Dim values As Single = CType(txtQtaDaRettificare.Text, Single)
            txtQtaDaRettificare.Text = FormatNumber(values, 1)
        End If
    End Sub
    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub
    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub
    ''' <summary>
    ''' Lets through digits, backspace, code 24, comma and period. Every other key is replaced by
    ''' character 0. A period is turned into a comma (44). A comma is refused as the first
    ''' character, or when the text already holds a comma. For example, typing a period after
    ''' 12 gives 12, but typing it after 12,5 gives nothing.
    ''' </summary>
    Private Sub txtQta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQtaDaRettificare.KeyPress
        Dim chiave As Short = 0
        chiave = CType(Asc(e.KeyChar), Short)
        If chiave < Keys.D0 And chiave <> 24 And chiave <> Keys.Back And e.KeyChar <> "." And e.KeyChar <> "," Then
            chiave = 0
        ElseIf chiave > Keys.D9 Then
            chiave = 0
        End If
        If e.KeyChar = "." Then
            chiave = 44
        End If
        If txtQtaDaRettificare.TextLength = 0 And chiave = 44 Then chiave = 0
        If chiave = 44 And txtQtaDaRettificare.Text.IndexOf(",") >= 0 Then chiave = 0
        e.KeyChar = Chr(chiave)
    End Sub

    ''' <summary>
    ''' Acts only when the grid has rows. After confirmation it saves the current row's movement and
    ''' closes the window once the movement is saved.
    ''' </summary>
    Private Sub btnModificaMov_Click(sender As Object, e As EventArgs) Handles btnModificaMov.Click

        If dgMovimenti.RowCount <> 0 Then

            Dim Magazzino As Integer = Convert.ToInt32(cmbMagazzino.SelectedValue)

            If MessageBox.Show("Confermi la modifica?",
               My.Application.Info.Title,
               MessageBoxButtons.YesNo,
               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim col As Integer = dgMovimenti.CurrentCell.ColumnIndex
                Dim riga As Integer = dgMovimenti.CurrentRow.Index
                ' Column 0 is the hidden IDMovArticoli column. Its value is converted implicitly
                ' to Integer.
                Dim IdentRiga As Integer = dgMovimenti.Item(0, riga).Value

                ModificaMovimento(IdentRiga)

                If blnMovimentoSalvato Then Me.Close()

            End If
        End If
    End Sub


    ''' <summary>
    ''' Validates the fields by item type, then writes them through AggiornaMovimento. A failed
    ''' check shows a message, focuses the field and returns without writing.
    ''' </summary>
    Public Sub ModificaMovimento(intIDMov As Integer)
        ' ------> ORA FA SOLO UPDATE, NON INSERT!!!
        blnMovimentoSalvato = False
        Dim strDataScad As String
        Dim intIDMag As Integer = cmbMagazzino.SelectedValue

        If Len2(txtQtaDaRettificare.Text) = 0 Then
            MessageBox.Show("Inserire la Quantità!")
            txtQtaDaRettificare.Focus()
            Exit Sub
        End If

        ' Convert.ToSingle uses the current culture, which matches the comma decimal separator
        ' that KeyPress enforces.
        Dim QtaRettificata As Single = Convert.ToSingle(txtQtaDaRettificare.Text)
        valqta = QtaRettificata

        If intID_TipologiaArt = 2 Then ' SE LOTTO
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBox.Show("Lotto Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLottoSeriale.Focus()
                Exit Sub
            End If
            ' The empty mask text "  /  /" counts as no date and is then rejected as missing, so a
            ' lot always needs a valid expiry date.
            If VerificaInserimentoData(txtDataScadenza.Text) = True Then
                If txtDataScadenza.Text = "  /  /" Then
                    strDataScad = Nothing
                Else
                    strDataScad = Trim(txtDataScadenza.Text)
                End If
                If Len2(strDataScad) = 0 Then
                    MessageBox.Show("Data Scadenza mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDataScadenza.Focus()
                    Exit Sub
                End If
            Else
                MessageBox.Show("Data Scadenza errata", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataScadenza.Focus()
                Exit Sub
            End If

            ' it s lotto non verifico la duplicazione 
        ElseIf intID_TipologiaArt = 3 Then ' SE SERIALE 
            If Len2(txtLottoSeriale.Text) = 0 Then
                MessageBox.Show("Numero Seriale Mancante", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtLottoSeriale.Focus()
                Exit Sub
            End If
            ' For serials and any other type, strDataScad stays Nothing and is passed on as it is.
            If verificaEsistSerialePerArticolo(intID_Art, Trim(txtLottoSeriale.Text)) Then
                ' then allora è inserimento e l'ha trovato  (ma anche in qualsisi editing se non facessi l'update delle righe che aggiorna SerialeLotto)
                If intID_TipoDoc = 10 Or intID_TipoDoc = 11 Then
                    MessageBox.Show("Seriale già registrato per questo Articolo ", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtLottoSeriale.Focus()
                    Exit Sub
                End If
            ElseIf valqta > 1 Then
                MessageBox.Show("Seriali caricati più di una volta " & Chr(13) & Chr(10) & "La qtà non può essere superiore a 1", "Errore di inserimento ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtQtaDaRettificare.Focus()
                Exit Sub
            End If
        End If

        Dim strSerialeLotto As String = Trim(txtLottoSeriale.Text)

        ' The operation date is taken from the picker's display text, and FormattaDataISO converts
        ' it.
        AggiornaMovimento(strSerialeLotto, strDataScad, dteDataOperazione.Text, QtaRettificata, intIDMag, intIDMov)
        blnMovimentoSalvato = True

    End Sub

    ''' <summary>
    ''' Runs a single UPDATE on the movement with the given IDMovArticoli. The quantity goes into
    ''' Caricato only, and Scaricato is left as it is. Every value except the id is sent as a
    ''' parameter. The affected row count is only written to the console, so if no row matches,
    ''' nothing is reported to the user.
    ''' </summary>
    Public Sub AggiornaMovimento(strNumSerialeLotto As String, strDataScad As String, strDataOperazione As String, QtaRettificata As Single, intIDMag As Integer, intIDMov As Integer)

        Dim connectionString As String = strConnServer()

        Dim sqlQuery As String = "UPDATE MovimentazioneArticoli SET " &
                                 "[SerialeLotto] = @SerialeLotto " &
                                 ",[Scadenza] = @Scadenza " &
                                 ",[DataOperazione] = @DataOperazione " &
                                 ",[Caricato] = @Caricato " &
                                 ",[IDMagazzino] = @IDMagazzino  " &
                                 "WHERE IDMovArticoli = '" & intIDMov & "'"
        ' Using disposes the connection even when ExecuteNonQuery throws. The exception still
        ' reaches the caller.
        Using MioConnessione As New SqlClient.SqlConnection(connectionString)

            Dim MioSqlCommand As New SqlClient.SqlCommand(sqlQuery, MioConnessione)
            MioSqlCommand.Parameters.AddWithValue("@SerialeLotto", strNumSerialeLotto)
            MioSqlCommand.Parameters.AddWithValue("@Scadenza", FormattaDataISO(strDataScad))
            MioSqlCommand.Parameters.AddWithValue("@DataOperazione", FormattaDataISO(strDataOperazione))
            MioSqlCommand.Parameters.AddWithValue("@Caricato", QtaRettificata)

            MioSqlCommand.Parameters.AddWithValue("@IDMagazzino", intIDMag)

            MioConnessione.Open()
            Dim rowsAffected As Integer = MioSqlCommand.ExecuteNonQuery()
            Console.WriteLine("RowsAffected: {0}", rowsAffected)
            MioConnessione.Close()

        End Using

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the movement in the database first and only then removes the
    ''' grid row. Removing the row changes just the bound DataSet.
    ''' </summary>
    Private Sub btnELimina_Click(sender As Object, e As EventArgs) Handles btnELimina.Click
        If dgMovimenti.RowCount <> 0 Then
            Dim Magazzino As Integer = Convert.ToInt32(cmbMagazzino.SelectedValue)
            If MessageBox.Show("Confermi l'eliminazione?",
               My.Application.Info.Title,
               MessageBoxButtons.YesNo,
               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                Dim col As Integer = dgMovimenti.CurrentCell.ColumnIndex
                Dim riga As Integer = dgMovimenti.CurrentRow.Index
                Dim IdentRiga As Integer = dgMovimenti.Item(0, riga).Value

                SQL_EliminaMovimenti("WHERE IDMovArticoli ='" & IdentRiga & "'")

                dgMovimenti.Rows.RemoveAt(riga)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires on every row change, including during data binding. The fields are reloaded from the
    ''' database by id instead of being read from the grid cells.
    ''' </summary>
    Private Sub dgMovimenti_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgMovimenti.RowEnter
        If dgMovimenti.RowCount <> 0 Then

            Dim IdentRiga As Integer = dgMovimenti.Item(0, e.RowIndex).Value

            PopolaTextBox(IdentRiga)
        End If
    End Sub

    ''' <summary>
    ''' Queries one movement by id. If no row comes back, the fields keep the values of the previous
    ''' row.
    ''' </summary>
    Public Sub PopolaTextBox(intIDMov As Integer)
        Dim strWHERE As String = "AND IDMovArticoli = '" & intIDMov & "'"
        Dim strORDERBY As String = Nothing
        Dim dsMov As DataSet = SQL_DSMovimentazioneArticoli(strWHERE, strORDERBY)

        For i As Integer = 0 To dsMov.Tables(0).Rows.Count - 1

            txtLottoSeriale.Text = dsMov.Tables(0).Rows(i)("SerialeLotto").ToString
            If dsMov.Tables(0).Rows(i).Item("Scadenza") Is DBNull.Value Then
                txtDataScadenza.Mask = "00/00/0000"
                txtDataScadenza.Text = ""
            Else
                ' The value is turned into text by Visual Basic conversion with the current
                ' culture, and it has to fit the 00/00/0000 mask.
                txtDataScadenza.Text = CType(dsMov.Tables(0).Rows(i).Item("Scadenza"), String)
            End If

            ' The quantity shown is Caricato with one decimal, the same column that
            ' AggiornaMovimento writes.
            txtQtaDaRettificare.Text = FormatNumber(dsMov.Tables(0).Rows(i).Item("Caricato"), 1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)


            dteDataOperazione.Value = CType(dsMov.Tables(0).Rows(i)("DataOperazione"), Date)
            ' The combo follows the row's warehouse, so saving without touching the combo keeps
            ' the warehouse unchanged.
            cmbMagazzino.SelectedValue = dsMov.Tables(0).Rows(i)("IDMagazzino")

        Next


    End Sub

End Class
