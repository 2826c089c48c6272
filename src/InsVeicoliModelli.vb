''' <summary>
''' Add/edit dialog for one row of TabVeicoli_Modelli; the caller sets the public fields below and
''' the Owner before showing it, because Load and both save paths read them.
''' </summary>
Public Class InsVeicoliModelli
    ''' <summary>
    ''' True means Save inserts a new model; False means Save updates the record identified by
    ''' _IntIDModello. Load reads it to pick the title and the fields to fill, so it must be set
    ''' before the form is shown.
    ''' </summary>
    Public Registra As Boolean
    ''' <summary>
    ''' Key of the model being edited. It is used in the WHERE clause of both the load query and the
    ''' UPDATE, and is ignored in insert mode.
    ''' </summary>
    Public _IntIDModello As Integer
    ''' <summary>
    ''' In insert mode these prefill the brand and model boxes. _strMarca also filters the model
    ''' suggestions built at load, in both modes.
    ''' </summary>
    Public _strMarca As String, _strModello As String
    ''' <summary>
    ''' Row index in the owner's dgElencoModelli grid that Modifica overwrites after saving. It has
    ''' to point at the same record as _IntIDModello.
    ''' </summary>
    Public _numRiga As Integer
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Binding the brand list comes first. Blanking the combo text afterwards keeps it from showing
    ''' whichever brand the binding selected, until a record or _strMarca fills it.
    ''' </summary>
    Private Sub InsVeicoliModelli_Load(sender As Object, e As EventArgs) Handles Me.Load
        PopolaCmbMarcaAuto()
        cmbMarca.Text = Nothing
        If Not Registra Then
            Me.Text = "Aggiorna dati modello"

            'Carica dati modello
            Dim sSQL As String
            ' The ID is embedded as a quoted literal; for example, 42 gives WHERE IDModello =
            ' '42'.
            sSQL = "SELECT * FROM TabVeicoli_Modelli WHERE IDModello = '" & _IntIDModello & "'"

            Dim DsDati As DataSet = cl._DataSet(sSQL, "TabVeicoli_Modelli")
            ' With no matching row the fields stay empty. If several rows come back, the last
            ' one's values are the ones left in the boxes.
            For rig As Integer = 0 To DsDati.Tables(0).Rows.Count - 1
                txtIDModello.Text = DsDati.Tables(0).Rows(rig).Item("IDModello").ToString()
                ' Only the brand is trimmed, so it can match the combo's display text; the other
                ' columns are shown as stored.
                cmbMarca.Text = Trim(DsDati.Tables(0).Rows(rig).Item("Marca").ToString())
                txtModelloAuto.Text = DsDati.Tables(0).Rows(rig).Item("ModelloVeicolo").ToString()
                txtTipomotore.Text = DsDati.Tables(0).Rows(rig).Item("Tipomotore").ToString()
                txtCilindrata.Text = DsDati.Tables(0).Rows(rig).Item("Cilindrata").ToString()
                txtKilowatt.Text = DsDati.Tables(0).Rows(rig).Item("Kilowatt").ToString()
                txtCavalli.Text = DsDati.Tables(0).Rows(rig).Item("Cavalli").ToString()
                txtValvole.Text = DsDati.Tables(0).Rows(rig).Item("Valvole").ToString()
                txtAlimentazione.Text = DsDati.Tables(0).Rows(rig).Item("Alimentazione").ToString()
            Next
        Else
            Me.Text = "Inserimento nuovo modello"

            ' Insert mode starts from the brand and model passed in by the caller. The remaining
            ' fields stay empty.
            cmbMarca.Text = _strMarca
            txtModelloAuto.Text = _strModello
        End If
        ' The filter is _strMarca, not the brand just loaded. In edit mode with an empty
        ' _strMarca, suggestions cover every model until the brand box loses focus.
        PopolaTxtModelloVeicolo(_strMarca)
        PopolaTxtAlimentazione()
    End Sub
    ''' <summary>
    ''' Rebuilds the model-name suggestions from the table, limited to one brand when Marca is not
    ''' empty. It is called at load, after save and when the brand box loses focus.
    ''' </summary>
    Public Sub PopolaTxtModelloVeicolo(Marca As String)

        'Popola autocomplete modello
        Dim sqlStringa, Wstringa As String

        ' With an empty brand Wstringa stays Nothing, which concatenates as an empty string, so
        ' the query has no WHERE. For example, "Fiat" yields SELECT ModelloVeicolo FROM
        ' TabVeicoli_Modelli WHERE Marca = 'Fiat' Order by ModelloVeicolo.
        If Len2(Marca) <> 0 Then
            Wstringa = "WHERE Marca = '" + Apici(Marca) + "' "
        Else
            Wstringa = Nothing
        End If

        sqlStringa = "SELECT ModelloVeicolo FROM TabVeicoli_Modelli " + Wstringa + " Order by ModelloVeicolo "

        Dim DsAutoModello As DataSet = cl._DataSet(sqlStringa, "TabVeicoli_Modelli")
        ' A new collection is built on each call, so earlier suggestions are replaced rather than
        ' added to. There is no DISTINCT, so a name stored in several rows is added several times.
        Dim AutoModello As New AutoCompleteStringCollection()
        Dim r As Integer = 0
        For r = 0 To DsAutoModello.Tables(0).Rows.Count - 1
            AutoModello.Add(DsAutoModello.Tables(0).Rows(r).Item("ModelloVeicolo").ToString())
        Next

        ' CustomSource has to be selected for the assigned collection to be the one the text box
        ' suggests from.
        txtModelloAuto.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtModelloAuto.AutoCompleteCustomSource = AutoModello
        txtModelloAuto.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub
    ''' <summary>
    ''' Builds suggestions from the fuel values already in use. DISTINCT removes repeats, and the
    ''' LEN test drops empty or blank-only values, as well as NULLs, because LEN(NULL) is not
    ''' &lt;&gt; 0.
    ''' </summary>
    Public Sub PopolaTxtAlimentazione()

        'Popola autocomplete alimentazione
        Dim sqlStringa As String
        sqlStringa = "SELECT DISTINCT Alimentazione FROM TabVeicoli_Modelli WHERE (LEN(Alimentazione) <> 0) ORDER BY Alimentazione"
        Dim DsAutoAlimentazione As DataSet = cl._DataSet(sqlStringa, "TabVeicoli_Modelli")
        Dim AutoAlimentazione As New AutoCompleteStringCollection()
        Dim r As Integer = 0
        For r = 0 To DsAutoAlimentazione.Tables(0).Rows.Count - 1
            AutoAlimentazione.Add(DsAutoAlimentazione.Tables(0).Rows(r).Item("Alimentazione").ToString())
        Next

        txtAlimentazione.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtAlimentazione.AutoCompleteCustomSource = AutoAlimentazione
        txtAlimentazione.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub
    ''' <summary>
    ''' Binds the combo to the whole brand table: Marca is the text shown and IDMarca is what
    ''' SelectedValue returns. Both save methods take IDmarca from the item matching the typed text.
    ''' </summary>
    Public Sub PopolaCmbMarcaAuto()
        ' Carica dati marca auto
        Dim DsMarcaAuto As DataSet = cl._DataSet("SELECT * FROM TabVeicoli_Marche", "TabVeicoli_Marche")

        ' Assegna il dataset al controllo ComboBox

        cmbMarca.DataSource = DsMarcaAuto.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    ''' <summary>
    ''' After the insert or update, both suggestion lists are reloaded from the table so the values
    ''' just saved are offered next time. The model list is filtered by the brand currently in the
    ''' combo.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not Registra Then
            Call Modifica()
        Else
            Call RegistraNuovo()
        End If
        PopolaTxtModelloVeicolo(cmbMarca.Text)
        PopolaTxtAlimentazione()
    End Sub
    ''' <summary>
    ''' Writes the edited fields back to the record _IntIDModello, either over a direct SqlClient
    ''' connection or through the web-mode command. It then copies the same trimmed values into the
    ''' owner's grid row _numRiga.
    ''' </summary>
    Sub Modifica()

        ' Cerca la marca del veicolo
        Dim IDMarca As Integer
        ' An empty brand box, or a brand not in the list, stores IDMarca 0. Otherwise the ID is
        ' that of the list item matching the typed text, whatever item was selected before.
        If Len2((cmbMarca.Text)) = 0 Then
            IDMarca = 0
        ElseIf cmbMarca.FindStringExact(Trim(cmbMarca.Text)) >= 0 Then
            IDMarca = cmbMarca.Items(cmbMarca.FindStringExact(Trim(cmbMarca.Text)))("IDMarca")
        End If

        ' Only when bitModalitàWeb is False does the dialog open its own connection using
        ' DB_connessione.strConnServer.
        If VariabiliGlobali.bitModalitàWeb = False Then
            Dim strsql_UP As String
            strsql_UP = "UPDATE TabVeicoli_Modelli SET [ModelloVeicolo] = @ModelloVeicolo ,[Marca] = @Marca ,[Cavalli] = @Cavalli ,[Valvole] = @Valvole ,[Cilindrata] = @Cilindrata ,[Tipomotore] = @Tipomotore ,[Kilowatt] = @Kilowatt ,[IDmarca] = @IDmarca ,[Alimentazione] = @Alimentazione  WHERE IDModello = '" & _IntIDModello & "'"
            Using sqlconn_UP As New SqlClient.SqlConnection(DB_connessione.strConnServer())

                Dim sqlcmd_UP As New SqlClient.SqlCommand(strsql_UP, sqlconn_UP)

                ' AddWithValue takes its SQL type from the .NET value, so every text field is sent
                ' as a string. IDmarca is the only parameter sent as an Integer.
                sqlcmd_UP.Parameters.AddWithValue("@ModelloVeicolo", Trim(txtModelloAuto.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Marca", Trim(cmbMarca.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Cavalli", Trim(txtCavalli.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Valvole", Trim(txtValvole.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Cilindrata", Trim(txtCilindrata.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Tipomotore", Trim(txtTipomotore.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@Kilowatt", Trim(txtKilowatt.Text)).ToString()
                sqlcmd_UP.Parameters.AddWithValue("@IDmarca", IDMarca)
                sqlcmd_UP.Parameters.AddWithValue("@Alimentazione", Trim(txtAlimentazione.Text)).ToString()

                ' A failed open or update only shows the exception message. The method then goes
                ' on and still rewrites the owner's grid row below.
                Try
                    sqlconn_UP.Open()
                    sqlcmd_UP.ExecuteNonQuery()
                    sqlconn_UP.Close()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End Using
        Else
            ' Web mode sends the same trimmed values as one finished statement. Each text value
            ' passes through Apici, and the brand ID is written as a quoted literal.
            Dim Modello, Marca, Cavalli, Valvole, Cilindrata, Tipomotore, Kilowatt As String
            Dim IDmarca1 As Integer
            Dim Alimentazione As String
            Modello = Trim(txtModelloAuto.Text)
            Marca = Trim(cmbMarca.Text)
            Cavalli = Trim(txtCavalli.Text)
            Valvole = Trim(txtValvole.Text)
            Cilindrata = Trim(txtCilindrata.Text)
            Tipomotore = Trim(txtTipomotore.Text)
            Kilowatt = Trim(txtKilowatt.Text)
            IDmarca1 = IDMarca
            Alimentazione = Trim(txtAlimentazione.Text)
            Dim sSQL As String
            sSQL = " UPDATE TabVeicoli_Modelli SET ModelloVeicolo = '" & Apici(Modello) & "'" & ", Marca = '" & Apici(Marca) & "'" & ", Cavalli = '" & Apici(Cavalli) & "'" & ", Valvole = '" & Apici(Valvole) & "'" & ", Cilindrata = '" & Apici(Cilindrata) & "'" & ", Tipomotore = '" & Apici(Tipomotore) & "'" & ", Kilowatt = '" & Apici(Kilowatt) & "'" & ", IDmarca = '" & IDmarca1 & "'" & ", Alimentazione = '" & Apici(Alimentazione) & "' WHERE IDModello = '" & _IntIDModello & "' "
            cl._sql_comando(sSQL)
        End If

        ' Aggiornamento riga tabella DlgModelli_Veicoli

        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Marca", _numRiga).Value = Trim(cmbMarca.Text)
        ' Grid cells are addressed by column name in row _numRiga. Owner must be a
        ' DlgModelli_Veicoli, because CType throws an InvalidCastException for any other form
        ' type.
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("IDMarca", _numRiga).Value = IDMarca
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("ModelloVeicolo", _numRiga).Value = Trim(txtModelloAuto.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Cavalli", _numRiga).Value = Trim(txtCavalli.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Valvole", _numRiga).Value = Trim(txtValvole.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Cilindrata", _numRiga).Value = Trim(txtCilindrata.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Tipomotore", _numRiga).Value = Trim(txtTipomotore.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Kilowatt", _numRiga).Value = Trim(txtKilowatt.Text)
        CType(Owner, DlgModelli_Veicoli).dgElencoModelli.Item("Alimentazione", _numRiga).Value = Trim(txtAlimentazione.Text)

        ' The owner's brand filter is set to the saved brand and its model filter is cleared.
        ' Unlike RegistraNuovo, filtra is not called here, because the row was already patched in
        ' place.
        CType(Owner, DlgModelli_Veicoli).cmbMarca.Text = Trim(cmbMarca.Text)
        CType(Owner, DlgModelli_Veicoli).txtModelloAuto.Text = ""
    End Sub
    ''' <summary>
    ''' Inserts a new model from the form fields using the same brand-ID rule and the same two write
    ''' paths as Modifica. It then hands control back to the owner list.
    ''' </summary>
    Sub RegistraNuovo()

        ' Cerca la marca del veicolo
        Dim IDMarca As Integer
        If Len2((cmbMarca.Text)) = 0 Then
            IDMarca = 0
        ElseIf cmbMarca.FindStringExact(Trim(cmbMarca.Text)) >= 0 Then
            IDMarca = cmbMarca.Items(cmbMarca.FindStringExact(Trim(cmbMarca.Text)))("IDMarca")
        End If


        If VariabiliGlobali.bitModalitàWeb = False Then
            Dim strsql_In As String
            ' IDModello is not in the column list, so its value comes from the table's own
            ' definition rather than from the form.
            strsql_In = "INSERT INTO TabVeicoli_Modelli ([ModelloVeicolo],[Marca], [Cavalli], [Valvole], [Cilindrata], [Tipomotore], [Kilowatt], [IDMarca], [Alimentazione]) VALUES (@ModelloVeicolo,@Marca, @Cavalli, @Valvole, @Cilindrata, @Tipomotore, @Kilowatt, @IDMarca, @Alimentazione) "
            Using sqlconn_In As New SqlClient.SqlConnection(DB_connessione.strConnServer())

                Dim sqlcmd_In As New SqlClient.SqlCommand(strsql_In, sqlconn_In)

                sqlcmd_In.Parameters.AddWithValue("@ModelloVeicolo", Trim(txtModelloAuto.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Marca", Trim(cmbMarca.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Cavalli", Trim(txtCavalli.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Valvole", Trim(txtValvole.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Cilindrata", Trim(txtCilindrata.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Tipomotore", Trim(txtTipomotore.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@Kilowatt", Trim(txtKilowatt.Text)).ToString()
                sqlcmd_In.Parameters.AddWithValue("@IDmarca", IDMarca)
                sqlcmd_In.Parameters.AddWithValue("@Alimentazione", Trim(txtAlimentazione.Text)).ToString()

                Try
                    sqlconn_In.Open()
                    sqlcmd_In.ExecuteNonQuery()
                    sqlconn_In.Close()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        Else
            Dim Modello, Marca, Cavalli, Valvole, Cilindrata, Tipomotore, Kilowatt As String
            Dim IDmarca1 As Integer
            Dim Alimentazione As String
            Modello = Trim(txtModelloAuto.Text)
            Marca = Trim(cmbMarca.Text)
            Cavalli = Trim(txtCavalli.Text)
            Valvole = Trim(txtValvole.Text)
            Cilindrata = Trim(txtCilindrata.Text)
            Tipomotore = Trim(txtTipomotore.Text)
            Kilowatt = Trim(txtKilowatt.Text)
            IDmarca1 = IDMarca
            Alimentazione = Trim(txtAlimentazione.Text)
            Dim sSQL As String
            ' Web-mode insert: the same nine columns, with each text value passed through Apici
            ' and the brand ID written as a quoted literal.
            sSQL = "INSERT INTO TabVeicoli_Modelli (ModelloVeicolo, Marca, Cavalli, Valvole, Cilindrata, Tipomotore, Kilowatt, IDmarca, Alimentazione) " &
                " VALUES ('" & Apici(Modello) & "', '" & Apici(Marca) & "', '" & Apici(Cavalli) & "', '" & Apici(Valvole) & "', '" _
                & Apici(Cilindrata) & "', '" & Apici(Tipomotore) & "', '" & Apici(Kilowatt) & "', '" & IDmarca1 & "', '" & Apici(Alimentazione) & "')"

            cl._sql_comando(sSQL)
        End If

        ' The owner's filters are set before filtra is called. The new row has no grid index, so
        ' the list is refreshed through the owner instead of being patched.
        CType(Owner, DlgModelli_Veicoli).cmbMarca.Text = Trim(cmbMarca.Text)
        CType(Owner, DlgModelli_Veicoli).txtModelloAuto.Text = ""

        CType(Owner, DlgModelli_Veicoli).filtra()
    End Sub
    ''' <summary>
    ''' Each input is tinted by YellowColor when it gains focus and by WhiteColor when it loses it.
    ''' </summary>
    Private Sub cmbMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbMarca.GotFocus
        YellowColor(cmbMarca)
    End Sub
    Private Sub cmbMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbMarca.LostFocus
        WhiteColor(cmbMarca)
        ' Leaving the brand box narrows the model suggestions to the brand it now shows.
        PopolaTxtModelloVeicolo(cmbMarca.Text)
    End Sub
    Private Sub txtModelloAuto_GotFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.GotFocus
        YellowColor(txtModelloAuto)
    End Sub
    Private Sub txtModelloAuto_LostFocus(sender As Object, e As EventArgs) Handles txtModelloAuto.LostFocus
        WhiteColor(txtModelloAuto)
    End Sub
    Private Sub txtValvole_GotFocus(sender As Object, e As EventArgs) Handles txtValvole.GotFocus
        YellowColor(txtValvole)
    End Sub
    Private Sub txtValvole_LostFocus(sender As Object, e As EventArgs) Handles txtValvole.LostFocus
        WhiteColor(txtValvole)
    End Sub
    Private Sub txtCavalli_GotFocus(sender As Object, e As EventArgs) Handles txtCavalli.GotFocus
        YellowColor(txtCavalli)
    End Sub
    Private Sub txtCavalli_LostFocus(sender As Object, e As EventArgs) Handles txtCavalli.LostFocus
        WhiteColor(txtCavalli)
    End Sub
    Private Sub txtTipomotore_GotFocus(sender As Object, e As EventArgs) Handles txtTipomotore.GotFocus
        YellowColor(txtTipomotore)
    End Sub

    Private Sub txtTipomotore_LostFocus(sender As Object, e As EventArgs) Handles txtTipomotore.LostFocus
        WhiteColor(txtTipomotore)
    End Sub
    Private Sub txtKilowatt_GotFocus(sender As Object, e As EventArgs) Handles txtKilowatt.GotFocus
        YellowColor(txtKilowatt)
    End Sub
    Private Sub txtKilowatt_LostFocus(sender As Object, e As EventArgs) Handles txtKilowatt.LostFocus
        WhiteColor(txtKilowatt)
    End Sub
    Private Sub txtCilindrata_GotFocus(sender As Object, e As EventArgs) Handles txtCilindrata.GotFocus
        YellowColor(txtCilindrata)
    End Sub
    Private Sub txtCilindrata_LostFocus(sender As Object, e As EventArgs) Handles txtCilindrata.LostFocus
        WhiteColor(txtCilindrata)
    End Sub
    Private Sub txtAlimentazione_GotFocus(sender As Object, e As EventArgs) Handles txtAlimentazione.GotFocus
        YellowColor(txtAlimentazione)
    End Sub
    Private Sub txtAlimentazione_LostFocus(sender As Object, e As EventArgs) Handles txtAlimentazione.LostFocus
        WhiteColor(txtAlimentazione)
        ' Suggestions are reloaded from the table, so a fuel value typed here is offered only
        ' after it has been saved.
        PopolaTxtAlimentazione()
    End Sub

    ''' <summary>
    ''' Clears every field, including the hidden ID box, and switches to insert mode, so a later
    ''' Save adds a new model even in a dialog opened to edit one.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Registra = True
        Me.cmbMarca.Text = Nothing
        Me.txtIDModello.Text = Nothing
        Me.txtModelloAuto.Text = Nothing
        Me.txtTipomotore.Text = Nothing
        Me.txtValvole.Text = Nothing
        Me.txtCavalli.Text = Nothing
        Me.txtKilowatt.Text = Nothing
        Me.txtCilindrata.Text = Nothing
        Me.txtAlimentazione.Text = Nothing
    End Sub
End Class
