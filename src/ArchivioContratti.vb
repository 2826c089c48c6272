Imports System.Data.SqlClient
Imports System.Text
Imports ObveVik.Mod_FinestreAperte

Public Class ArchivioContratti
    ''' <summary>
    ''' Holds the result of the last FiltraContratti query. It is replaced on every refresh and is
    ''' the grid's data source, so the grid always shows the most recent filter.
    ''' </summary>
    Dim DSElencoContratti As DataSet
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters. PopolaMarche binds the makes list, and then clearing cmbMarca.Text
    ''' removes the first make the binding selected, so the first load is not filtered by make. A
    ''' change to either combo's text goes through its handler and runs FiltraContratti, so the grid
    ''' is filled on opening using the period option checked in the designer (opzGiornoCorr).
    ''' </summary>
    Private Sub ArchivioContratti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopolaMarche()
        cmbMarca.Text = ""
        cmbAnno1.Text = DataNow.Year
    End Sub

    ''' <summary>
    ''' Loads every row of TabVeicoli_Marche sorted by Marca and binds it to cmbMarca. The list
    ''' shows Marca and keeps IDMarca as the value. Only the displayed text is used later as a
    ''' filter.
    ''' </summary>
    Public Sub PopolaMarche()

        Dim dsMarca As DataSet
        Dim strsql As String
        strsql = "SELECT * FROM TabVeicoli_Marche " _
            & "Order by Marca "
        dsMarca = cl._DataSet(strsql, "TabVeicoli_Marche")

        cmbMarca.DataSource = dsMarca.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    ''' <summary>
    ''' Reads every filter control, turns blank ones into Nothing, and passes the results to
    ''' DSArchivioDocumentiContratti. The returned DataSet is then bound to the grid. Any handler
    ''' that changes a filter calls this method, so each change runs a fresh query against the
    ''' database.
    ''' </summary>
    Public Sub FiltraContratti()
        Dim intGiornoCorr As Integer = DataNow.Day
        Dim intMeseCorr As Integer = DataNow.Month
        Dim intAnnoCorr As Integer = DataNow.Year
        Dim strDataFormatISO As String = intAnnoCorr & "/" & intMeseCorr & "/" & intGiornoCorr
        strDataFormatISO = Convert.ToDateTime(strDataFormatISO)
        Dim strPeriodo As String = Nothing
        Dim strNominativoVenditore As String
        Dim strNominativoAcquirente As String
        Dim strNumContratto As String
        Dim strMarca As String
        Dim strModello As String
        Dim strTarga As String
        Dim strTelaio As String
        Dim strLibretto As String
        Dim intAnnoDoc As Integer

        ' The year is read even when the "Per Anno" option is off, because it is only used by the
        ' PerAnno case of the query. Text typed into cmbAnno1 that is not a number is read as
        ' 0.
        If Len2(cmbAnno1.Text) Then
            If Not Integer.TryParse(cmbAnno1.Text, intAnnoDoc) Then intAnnoDoc = 0
        Else
            intAnnoDoc = 0
        End If

        ' The radio buttons share one container, grp_FIltraPeriodo, so at most one is checked. The
        ' period key becomes the key of the checked button. "Fino ad Oggi", or no button checked,
        ' leaves it Nothing, and no date condition is added.
        If opzGiornoCorr.Checked Then
            strPeriodo = "GiornoCorr"
        End If

        If opzMeseCorrente.Checked Then
            strPeriodo = "MeseCorr"
        End If

        If opzAnno.Checked Then
            strPeriodo = "PerAnno"
        End If

        If opzDate.Checked Then
            strPeriodo = "PerDate"
        End If

        If opzAdOggi.Checked Then
            strPeriodo = Nothing
        End If

        ' Each text filter is trimmed here. A blank field becomes Nothing, so the query builder
        ' can skip its condition completely and does not match on an empty prefix.
        If Len2(txtCercaXNominativoVenditore.Text) Then
            strNominativoVenditore = Trim(txtCercaXNominativoVenditore.Text)
        Else
            strNominativoVenditore = Nothing
        End If

        If Len2(txtCercaXNominativoAcquirente.Text) Then
            strNominativoAcquirente = Trim(txtCercaXNominativoAcquirente.Text)
        Else
            strNominativoAcquirente = Nothing
        End If

        If Len2(txtNumContratto.Text) Then
            strNumContratto = Trim(txtNumContratto.Text)
        Else
            strNumContratto = Nothing
        End If

        If Len2(cmbMarca.Text) Then
            strMarca = Trim(cmbMarca.Text)
        Else
            strMarca = Nothing
        End If

        If Len2(txtModelloAuto.Text) Then
            strModello = Trim(txtModelloAuto.Text)
        Else
            strModello = Nothing
        End If

        If Len2(txtTarga.Text) Then
            strTarga = Trim(txtTarga.Text)
        Else
            strTarga = Nothing
        End If

        If Len2(txtTelaio.Text) Then
            strTelaio = Trim(txtTelaio.Text)
        Else
            strTelaio = Nothing
        End If

        If Len2(txtNumLIbrettoCircolazione.Text) Then
            strLibretto = Trim(txtNumLIbrettoCircolazione.Text)
        Else
            strLibretto = Nothing
        End If

        ' A "PerDate" search uses the dates shown in this window's two pickers, not the shared
        ' DataInizio and DataFine, which other windows also set.
        DSElencoContratti = DSArchivioDocumentiContratti(strPeriodo, strNominativoVenditore, strNominativoAcquirente, strNumContratto,
                                                         strDataFormatISO, dteDataInizio.Value.Date, dteDataFine.Value.Date, strMarca, strModello, strTarga, strTelaio,
                                                         strLibretto, intAnnoDoc)

        ' With AutoGenerateColumns off, only the designer's columns appear. Each one is matched to
        ' a field of TabContrattiCompravendita through its DataPropertyName, so a renamed field
        ' would leave its column empty.
        dgElencoContratti.AutoGenerateColumns = False
        dgElencoContratti.DataSource = DSElencoContratti
        dgElencoContratti.DataMember = "TabContrattiCompravendita"

        ' The grid does not allow users to add rows, so RowCount is exactly the number of
        ' contracts returned. For example, 12 rows gives "N° Doc.: 12".
        lblNumDoc.Text = "N° Doc.: " & dgElencoContratti.RowCount
    End Sub

    ''' <summary>
    ''' Builds the WHERE clause one condition at a time. Each condition starts with " AND". The text
    ''' filters are added as SqlParameters, and the period filter is written directly from numbers.
    ''' The method opens its own connection, fills a table named TabContrattiCompravendita, and
    ''' returns the new DataSet.
    ''' </summary>
    Function DSArchivioDocumentiContratti(StrPeriodo As String, strNominativoVenditore As String, strNominativoAcquirente As String, strNumContratto As String, strData As String, DataInizio As Date, DataFine As Date, strMarca As String, strModello As String, strTarga As String, strTelaio As String, strLibretto As String, intAnnoDoc As Integer) As DataSet
        Dim sb As New StringBuilder
        Dim parametri As New List(Of SqlParameter)
        Dim strsql As String
        Dim intGiornoCorrente, intMeseCorrente, intAnnoCorrente As Integer
        Dim strCriterioPeriodo As String = Nothing
        intGiornoCorrente = DataNow.Day
        intMeseCorrente = DataNow.Month
        intAnnoCorrente = DataNow.Year

        ' Every text filter is a prefix match built as LIKE @X + '%'. For example, Marca "Fi"
        ' matches "Fiat" but not "Ford Fiesta". The parameter name in the SQL text must match the
        ' name of the SqlParameter added next to it.
        If Not strMarca = Nothing Then
            sb.Append(" AND Marca LIKE @Marca + '%'")
            parametri.Add(New SqlParameter("@Marca", Trim(strMarca)))
        End If

        If Not strModello = Nothing Then
            sb.Append(" AND ModelloAutomezzo LIKE @Modello + '%'")
            parametri.Add(New SqlParameter("@Modello", Trim(strModello)))
        End If

        If Not strTarga = Nothing Then
            sb.Append(" AND NumTarga LIKE @Targa + '%'")
            parametri.Add(New SqlParameter("@Targa", Trim(strTarga)))
        End If

        If Not strTelaio = Nothing Then
            sb.Append(" AND NumTelaio LIKE @Telaio + '%'")
            parametri.Add(New SqlParameter("@Telaio", Trim(strTelaio)))
        End If

        If Not strLibretto = Nothing Then
            sb.Append(" AND NumLIbrettoCircolazione LIKE @Libretto + '%'")
            parametri.Add(New SqlParameter("@Libretto", Trim(strLibretto)))
        End If

        ' The period conditions use the current date at the time of the call. For example, on 5
        ' March 2024, "GiornoCorr" adds DAY = '5', month = '3' and YEAR = '2024', and "MeseCorr"
        ' adds only the month and year parts. SQL Server converts the quoted numbers before
        ' comparing them. Any other key, including Nothing, adds no date condition.
        Select Case StrPeriodo
            Case "GiornoCorr"
                sb.Append(" AND DATEPART(DAY, DataStipulaContratto) = '" & intGiornoCorrente & "' AND DATEPART(month, DataStipulaContratto) = '" & intMeseCorrente & "' AND DATEPART(YEAR, DataStipulaContratto) = '" & intAnnoCorrente & "'")
            Case "MeseCorr"
                sb.Append(" AND DATEPART(month, DataStipulaContratto) = '" & intMeseCorrente & "' AND DATEPART(YEAR, DataStipulaContratto) = '" & intAnnoCorrente & "'")
            Case "PerAnno"
                sb.Append(" AND DATEPART(YEAR, DataStipulaContratto) = '" & intAnnoDoc & "'")
            Case "PerDate"
                ' Both ends of the range are inclusive. The DateTimePicker values go through
                ' FormattaDataISO before they are placed in the quoted SQL literals.
                sb.Append(" AND DataStipulaContratto >= '" & FormattaDataISO(DataInizio) & "'" _
                      & " AND DataStipulaContratto <= '" & FormattaDataISO(DataFine) & "'")
        End Select

        If Not strNominativoVenditore = Nothing Then
            sb.Append(" AND NominativoVenditore LIKE @NominativoVenditore + '%'")
            parametri.Add(New SqlParameter("@NominativoVenditore", Trim(strNominativoVenditore)))
        End If

        If Not strNominativoAcquirente = Nothing Then
            sb.Append(" AND NominativoAcquirente LIKE @NominativoAcquirente + '%'")
            parametri.Add(New SqlParameter("@NominativoAcquirente", Trim(strNominativoAcquirente)))
        End If

        If Not strNumContratto = Nothing Then
            sb.Append(" AND NumContratto LIKE @NumContratto + '%'")
            parametri.Add(New SqlParameter("@NumContratto", Trim(strNumContratto)))
        End If

        ' The fixed condition IDContratto > '0' means there is always a WHERE clause. Because of
        ' it, every appended condition can begin with " AND", even when no filters are set.
        strsql = "SELECT * FROM  TabContrattiCompravendita WHERE IDContratto >'0' " & sb.ToString.Substring(0) & strCriterioPeriodo
        Dim cn As New SqlConnection(strConnServer())
        Dim da As New SqlDataAdapter(strsql, cn)
        ' All parameters collected above are attached together. The number of parameters always
        ' equals the number of @ placeholders appended, because each one is added in the same If
        ' block as its placeholder.
        da.SelectCommand.Parameters.AddRange(parametri.ToArray())
        Dim ds As New DataSet
        ' The connection is opened for the Fill and closed right after it. The DataSet keeps the
        ' rows after the connection is closed.
        cn.Open()
        Try
            da.Fill(ds, "TabContrattiCompravendita")
        Finally
            cn.Close()
        End Try
        DSArchivioDocumentiContratti = ds
    End Function

    ''' <summary>
    ''' Each period handler follows the same pattern. It highlights its own option in blue (44, 149,
    ''' 207) with white text and resets the others to transparent and black. It shows the year combo
    ''' or the date panel only for its own option, and then refreshes the grid.
    ''' </summary>
    Private Sub opzGiornoCorr_Click(sender As Object, e As EventArgs) Handles opzGiornoCorr.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.FromArgb(44, 149, 207)
        opzGiornoCorr.ForeColor = Color.White

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Visible = False
        FiltraContratti()
    End Sub

    Private Sub opzMeseCorrente_Click(sender As Object, e As EventArgs) Handles opzMeseCorrente.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.FromArgb(44, 149, 207)
        opzMeseCorrente.ForeColor = Color.White

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Visible = False
        FiltraContratti()
    End Sub

    Private Sub opzAdOggi_Click(sender As Object, e As EventArgs) Handles opzAdOggi.Click
        opzAdOggi.BackColor = Color.FromArgb(44, 149, 207)
        opzAdOggi.ForeColor = Color.White

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Visible = False
        FiltraContratti()
    End Sub

    Private Sub opzAnno_Click(sender As Object, e As EventArgs) Handles opzAnno.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.FromArgb(44, 149, 207)
        opzAnno.ForeColor = Color.White

        ' The year combo is shown only for this option. Its value is read by FiltraContratti in
        ' every mode, but only the PerAnno case uses it.
        cmbAnno1.Visible = True

        opzDate.BackColor = Color.Transparent
        opzDate.ForeColor = Color.Black
        panDateRicerca.Visible = False
        FiltraContratti()
    End Sub

    ''' <summary>
    ''' Enter in the year combo lets a year typed by hand be applied. Picking a year from the list
    ''' goes through SelectedIndexChanged instead.
    ''' </summary>
    Private Sub cmbAnno1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbAnno1.KeyDown
        If e.KeyCode = Keys.Enter Then
            FiltraContratti()
        End If
    End Sub

    Private Sub cmbAnno1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno1.SelectedIndexChanged
        FiltraContratti()
    End Sub

    ''' <summary>
    ''' Unlike the other options, this one does not refresh the grid. The query runs only when one
    ''' of the two date pickers changes value.
    ''' </summary>
    Private Sub opzDate_Click(sender As Object, e As EventArgs) Handles opzDate.Click
        opzAdOggi.BackColor = Color.Transparent
        opzAdOggi.ForeColor = Color.Black

        opzGiornoCorr.BackColor = Color.Transparent
        opzGiornoCorr.ForeColor = Color.Black

        opzMeseCorrente.BackColor = Color.Transparent
        opzMeseCorrente.ForeColor = Color.Black

        opzAnno.BackColor = Color.Transparent
        opzAnno.ForeColor = Color.Black
        cmbAnno1.Visible = False

        opzDate.BackColor = Color.FromArgb(44, 149, 207)
        opzDate.ForeColor = Color.White

        panDateRicerca.Visible = True
    End Sub

    Private Sub dteDataInizio_ValueChanged(sender As Object, e As EventArgs) Handles dteDataInizio.ValueChanged
        SelezionaRicercaDate()
    End Sub

    Private Sub dteDataFine_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFine.ValueChanged
        SelezionaRicercaDate()
    End Sub

    ''' <summary>
    ''' Stores the picker values in DataInizio and DataFine and refreshes the grid, whose "PerDate"
    ''' query reads the same pickers. A Date compared with Nothing is its default value, so the
    ''' refresh is skipped only if both dates equal that default.
    ''' </summary>
    Sub SelezionaRicercaDate()
        DataInizio = CDate(dteDataInizio.Text)
        DataFine = CDate(dteDataFine.Text)
        If DataInizio = Nothing And DataFine = Nothing Then
        Else
            FiltraContratti()
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke in these boxes runs a full query, so the grid narrows as the user types the
    ''' prefix.
    ''' </summary>
    Private Sub txtNumContratto_TextChanged(sender As Object, e As EventArgs) Handles txtNumContratto.TextChanged
        FiltraContratti()
    End Sub

    Private Sub txtModelloAuto_TextChanged(sender As Object, e As EventArgs) Handles txtModelloAuto.TextChanged
        FiltraContratti()
    End Sub

    Private Sub txtTarga_TextChanged(sender As Object, e As EventArgs) Handles txtTarga.TextChanged
        FiltraContratti()
    End Sub

    Private Sub txtTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtTelaio.TextChanged
        FiltraContratti()
    End Sub

    Private Sub txtNumLIbrettoCircolazione_TextChanged(sender As Object, e As EventArgs) Handles txtNumLIbrettoCircolazione.TextChanged
        FiltraContratti()
    End Sub

    Private Sub cmbMarca_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMarca.SelectedIndexChanged
        FiltraContratti()
    End Sub

    ''' <summary>
    ''' Handling TextChanged as well as SelectedIndexChanged means a make typed with autocomplete
    ''' also filters, not only a make picked from the list.
    ''' </summary>
    Private Sub cmbMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbMarca.TextChanged
        FiltraContratti()
    End Sub

    ''' <summary>
    ''' Backspace is the only way to clear a party filter, because the name box is read-only. It
    ''' removes both the shown name and the hidden ID, and then re-queries without that condition.
    ''' </summary>
    Private Sub txtCercaXNominativoVenditore_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativoVenditore.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtCercaXNominativoVenditore.Text = Nothing
                txtIDAnagrVenditore.Text = Nothing
                FiltraContratti()
        End Select
    End Sub

    Private Sub txtCercaXNominativoAcquirente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaXNominativoAcquirente.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtCercaXNominativoAcquirente.Text = Nothing
                txtIDAnagrAcquirente.Text = Nothing
                FiltraContratti()
        End Select
    End Sub

    ''' <summary>
    ''' Since the box is read-only, a typed character does not change its text. Instead, the
    ''' character is passed on to open the search dialog, which starts with that character.
    ''' Backspace and space are excluded, because Backspace clears the filter in KeyDown.
    ''' </summary>
    Private Sub txtCercaXNominativoVenditore_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCercaXNominativoVenditore.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) Then
            If e.KeyChar <> Convert.ToChar(Keys.Space) Then
                ApriDLgRicercaVenditore(e.KeyChar)
            End If
        End If
    End Sub

    Private Sub txtCercaXNominativoAcquirente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCercaXNominativoAcquirente.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) Then
            If e.KeyChar <> Convert.ToChar(Keys.Space) Then
                ApriDLgRicercaAcquirente(e.KeyChar)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passing Nothing opens the search dialog with an empty search box.
    ''' </summary>
    Private Sub btnApriDlgAnagraficaVenditore_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagraficaVenditore.Click
        ApriDLgRicercaVenditore(Nothing)
    End Sub

    Private Sub btnApriDlgAnagraficaAcquirente_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagraficaAcquirente.Click
        ApriDLgRicercaAcquirente(Nothing)
    End Sub

    ''' <summary>
    ''' intElementoSel is reset to 0 before the call. After visElencoNominativiPerDoc returns, a
    ''' nonzero value is taken as the chosen IDAnagrafica, and a value left over from an earlier
    ''' pick cannot be mistaken for a new selection. When nothing was chosen, the current name is
    ''' kept or cleared. Nothing is re-queried in that case.
    ''' </summary>
    Private Sub btnVenditore_Click(sender As Object, e As EventArgs) Handles btnVenditore.Click
        Try
            intElementoSel = 0
            AperturaForm.visElencoNominativiPerDoc(Me, 0, 0)
            Dim strCarattere As String = Trim(txtCercaXNominativoVenditore.Text)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If Len2(strCarattere) = 0 Then
                    txtCercaXNominativoVenditore.Text = (Nothing)
                Else
                    txtCercaXNominativoVenditore.Text = strCarattere
                End If
            Else
                ' The hidden box keeps the ID, but the filter applied next matches
                ' NominativoVenditore against the name read from ANAGRAFICA.
                txtIDAnagrVenditore.Text = intElementoSel
                strCarattere = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                txtCercaXNominativoVenditore.Text = Trim(strCarattere)

                FiltraContratti()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnVenditore_Click, applied to the buyer fields.
    ''' </summary>
    Private Sub btnAcquirente_Click(sender As Object, e As EventArgs) Handles btnAcquirente.Click
        Try
            intElementoSel = 0
            AperturaForm.visElencoNominativiPerDoc(Me, 0, 0)
            Dim strCarattere As String = Trim(txtCercaXNominativoAcquirente.Text)
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If Len2(strCarattere) = 0 Then
                    txtCercaXNominativoAcquirente.Text = (Nothing)
                Else
                    txtCercaXNominativoAcquirente.Text = strCarattere
                End If
            Else
                txtIDAnagrAcquirente.Text = intElementoSel
                strCarattere = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica ='" & intElementoSel & "'")
                txtCercaXNominativoAcquirente.Text = Trim(strCarattere)

                FiltraContratti()
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Only one dlgAnagrafica can be open at a time. If one is already open, the keystroke or click
    ''' is ignored and intElementoSel is left as it is.
    ''' </summary>
    Public Sub ApriDLgRicercaVenditore(strCarattere As String)
        Dim visibile As Boolean
        visibile = VerificaFormAperto("dlgAnagrafica")
        If visibile = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagraficaVenditore(strCarattere)
        End If
    End Sub

    ''' <summary>
    ''' Opens the search dialog as a drop-down anchored to the seller box. It is placed at the box's
    ''' coordinates, with the same width and a height of 300. The dialog is seeded with the typed
    ''' character, and the caret is put after it so further typing appends.
    ''' TipoAnagraficaPerContratti tells the dialog which side the pick belongs to.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagraficaVenditore(strCarattere As String)
        Dim f As New dlgAnagrafica

        f.txtCercaXRagSociale.Text = strCarattere
        ' Metto il puntatore alla posizione del testo corrente
        f.txtCercaXRagSociale.SelectionStart = f.txtCercaXRagSociale.Text.Length

        Dim strCoordX As String = Recuperacoordinate_Oggetto(txtCercaXNominativoVenditore, "X")
        Dim strCoordY As String = Recuperacoordinate_Oggetto(txtCercaXNominativoVenditore, "Y")

        Dim intLarghezza As Integer = txtCercaXNominativoVenditore.Width

        f.ClientSize = New Size(intLarghezza, 300)
        f.Owner = Me
        ' The coordinates come back as strings and are converted to integers implicitly when the
        ' Point is built.
        f.Location = New Point(strCoordX, strCoordY)

        f.Visualizza(Me, 0, 1, "Rag Sociale")
        f.TipoAnagraficaPerContratti = "Venditore"
        ' Show is non-modal, so this form stays active while the dialog is open.
        ' ArchivioContratti_Move closes the dialog if the form is moved, so the dialog does not
        ' stay behind, detached from its box.
        f.Show()
    End Sub

    Public Sub ApriDLgRicercaAcquirente(strCarattere As String)
        Dim visibile As Boolean
        visibile = VerificaFormAperto("dlgAnagrafica")
        If visibile = False Then
            intElementoSel = 0
            VisualizzaFormDlgAnagraficaAcquirente(strCarattere)
        End If
    End Sub

    ''' <summary>
    ''' Same as VisualizzaFormDlgAnagraficaVenditore, but anchored to the buyer box and tagged
    ''' "Acquirente".
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagraficaAcquirente(strCarattere As String)
        Dim f As New dlgAnagrafica

        f.txtCercaXRagSociale.Text = strCarattere
        ' Metto il puntatore alla posizione del testo corrente
        f.txtCercaXRagSociale.SelectionStart = f.txtCercaXRagSociale.Text.Length

        Dim strCoordX As String = Recuperacoordinate_Oggetto(txtCercaXNominativoAcquirente, "X")
        Dim strCoordY As String = Recuperacoordinate_Oggetto(txtCercaXNominativoAcquirente, "Y")

        Dim intLarghezza As Integer = txtCercaXNominativoAcquirente.Width

        f.ClientSize = New Size(intLarghezza, 300)
        f.Owner = Me
        f.Location = New Point(strCoordX, strCoordY)

        f.Visualizza(Me, 0, 1, "Rag Sociale")
        f.TipoAnagraficaPerContratti = "Acquirente"
        f.Show()
    End Sub

    Private Sub btnVisualizzaContratto_Click(sender As Object, e As EventArgs) Handles btnVisualizzaContratto.Click
        Try
            VisualizzaDoc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Hands the contract in the current grid row to the owning form and closes the archive. The
    ''' archive must have been opened with a ContrattiCompravendita as its Owner; any other owner
    ''' makes the casts below fail.
    ''' </summary>
    Sub VisualizzaDoc()
        ' Gestione della possibilità di modificare il contratto selezionato
        If dgElencoContratti.RowCount = 0 Then
            MessageBox.Show("Nessun documento da visualizzare!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Ottiene la colonna corrente
        Dim colCorr As Integer = dgElencoContratti.CurrentCell.ColumnIndex
        Dim intRowSelez As Integer = dgElencoContratti.CurrentRow.Index
        ' The ID is read from the hidden col_IDContratto column of the current row, not from the
        ' visible contract number.
        Dim intIDContratto As Integer = dgElencoContratti.Item("col_IDContratto", intRowSelez).Value

        ' The ID is stored on the owner before VisualizzaContratto loads the contract. After that,
        ' the focus moves to the seller field of the owner.
        CType(Me.Owner, ContrattiCompravendita).intIDContratto = intIDContratto
        CType(Me.Owner, ContrattiCompravendita).VisualizzaContratto(intIDContratto)
        CType(Me.Owner, ContrattiCompravendita).txtNominativoVenditore.Focus()
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        ' Collects the IDs of every selected row. The grid uses full-row selection, so several
        ' contracts can be deleted in one action.
        Dim myCollect As New Collection
        Dim intIDPreventivoSelezionato As Integer
        ' An empty grid or an empty selection ends the method before any confirmation is shown.
        If dgElencoContratti.RowCount = Nothing Then
            Exit Sub
        End If

        For Each drv As DataGridViewRow In dgElencoContratti.SelectedRows
            intIDPreventivoSelezionato = drv.Cells("col_IDContratto").Value
            myCollect.Add(intIDPreventivoSelezionato)
        Next

        If myCollect.Count = Nothing Then
            Exit Sub
        End If

        ' With one selected row, the loop's last value is that row's ID. That is why the
        ' single-delete path uses intIDPreventivoSelezionato and not the collection.
        If myCollect.Count = 1 Then
            If MessageBox.Show("Eliminare il Documento corrente?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' The wait form and the wait cursor are shown during deletion. On success and
                    ' on failure alike, the method resets the cursor and closes the wait form.
                    Attendere.Show()
                    cl._sql_comando("DELETE FROM TabContrattiCompravendita WHERE IDContratto = '" & intIDPreventivoSelezionato & "'")
                    Me.Cursor = Cursors.Default
                    Attendere.Close()

                    FiltraContratti()
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    Attendere.Close()
                    MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                myCollect.Clear()
                Exit Sub
            End If
        Else
            ' The confirmation message shows the count. For example, three selected rows read
            ' "delle 3 voci selezionate".
            If MessageBox.Show("Procedere con l'eliminazione delle " & myCollect.Count & " voci selezionate?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Attendere.Show()

                    ' Each ID is deleted with its own command, one after another. The list is
                    ' refreshed only after the loop finishes.
                    For Each obj As Object In myCollect
                        cl._sql_comando("DELETE FROM TabContrattiCompravendita WHERE IDContratto = '" & obj & "'")
                    Next

                    Me.Cursor = Cursors.Default
                    Attendere.Close()

                    FiltraContratti()
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    Attendere.Close()
                    MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The rows deleted before the failure leave the list; a refresh that fails
                    ' too has already been reported by the message above.
                    Try
                        FiltraContratti()
                    Catch
                    End Try
                End Try
            Else
                myCollect.Clear()
                Exit Sub
            End If
        End If
        myCollect.Clear()
    End Sub

    ''' <summary>
    ''' A double-click on any cell opens the contract in the owner form, just like the "Visualizza
    ''' contratto" button.
    ''' </summary>
    Private Sub dgElencoContratti_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoContratti.CellDoubleClick
        Try
            VisualizzaDoc()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the current row, not the multi-row selection, so only one contract is previewed.
    ''' StampaContratto is shown modally and receives the ID before it opens.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        If dgElencoContratti.RowCount = 0 Then
            MessageBox.Show("Nessun documento da stampare in elenco!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim intRowSelez As Integer = dgElencoContratti.CurrentRow.Index
        Dim intIDContratto As Integer = dgElencoContratti.Item("col_IDContratto", intRowSelez).Value

        Dim fStamp As New StampaContratto
        fStamp.Owner = Me
        fStamp.intIDContratto = intIDContratto
        fStamp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes the anchored search dialog whenever this form moves, because the dialog's position
    ''' was fixed from the text box coordinates when it opened.
    ''' </summary>
    Private Sub ArchivioContratti_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        If VerificaFormAperto("dlgAnagrafica") Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        End If

    End Sub

    Private Sub txtCercaXNominativoVenditore_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXNominativoVenditore.TextChanged

    End Sub

    Private Sub btnStampaElenco_Click(sender As Object, e As EventArgs) Handles btnStampaElenco.Click

    End Sub
End Class
