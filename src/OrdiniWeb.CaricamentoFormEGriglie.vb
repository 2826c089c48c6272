Imports System.Net
Imports System.ComponentModel
Imports System.IO
Partial Public Class OrdiniWeb
    Inherits System.Windows.Forms.Form

    Private WithEvents GroupBox3 As GroupBox

    Private Sub OrdiniWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()

        ' Creates the column only when the check returns 0, then backfills the NULLs. On later
        ' loads the existing column and its data are left alone by this block.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", _nomeCol) = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", _nomeCol, "bit NULL")
            'imposto di default... articolo vedibile su web
            cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'False'  WHERE " & _nomeCol & " IS NULL")
        End If

        ' Runs on every load, not only when the column is created, so each opening of the form
        ' leaves no ARTICOLI row with this column set to True.
        cl._sql_comando("UPDATE ARTICOLI SET " & _nomeCol & " = 'False' WHERE " & _nomeCol & " = 'True' ")

        ' Each guarded block adds a nullable column once and sets an initial value in the same
        ' step. Queries that compare against '' or False then match the rows that existed before
        ' the column was added.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "DescrizioneLavori") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "DescrizioneLavori", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET DescrizioneLavori = ''  WHERE DescrizioneLavori IS NULL")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "Segnalazioni") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "Segnalazioni", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET Segnalazioni = ''  WHERE Segnalazioni IS NULL")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "ListaDanni") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "ListaDanni", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET ListaDanni = ''  WHERE ListaDanni IS NULL")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "SpesaPreventivo") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "SpesaPreventivo", "nvarchar(500) NULL")
            cl._sql_comando("UPDATE TabDocumenti SET SpesaPreventivo = ''  WHERE SpesaPreventivo IS NULL")
        End If


        ' Has no WHERE clause, but it runs only right after the column is created, when every row
        ' is still NULL, so it gives every existing article False.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", "ArticoloWebOrdini") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", "ArticoloWebOrdini", "bit NULL")
            'imposto di default... articoli vendibili online ordini web
            cl._sql_comando("UPDATE ARTICOLI SET [ArticoloWebOrdini] = 'False'")
        End If

        ' Only UserLoginOrdiniWeb is checked, yet both credential columns are created together.
        ' The password column is assumed to exist whenever the user column does, and the SELECT on
        ' it further down depends on that.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TAB_PARAMETRI", "UserLoginOrdiniWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TAB_PARAMETRI", "UserLoginOrdiniWeb", "nvarchar (100) NULL")
            Mod_AggiornamentiTabella.CreaColonnaInDB("TAB_PARAMETRI", "PassLoginOrdiniWeb", "nvarchar (100) NULL")
            cl._sql_comando("UPDATE TAB_PARAMETRI SET [UserLoginOrdiniWeb] = ''")
            cl._sql_comando("UPDATE TAB_PARAMETRI SET [PassLoginOrdiniWeb] = ''")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "OrdineWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "OrdineWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [OrdineWeb] = 'False'")
        End If

        ' The new integer column is set to 0, so existing documents have a concrete id value
        ' instead of NULL.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "IDOrdineWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "IDOrdineWeb", "int NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [IDOrdineWeb] = '0'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "OrdineWebImportato") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "OrdineWebImportato", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [OrdineWebImportato] = 'False'")
        End If
        ' The column name is spelled NumAllgatiWeb here and in the order grid query. Any rename
        ' must match both places.
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "NumAllgatiWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "NumAllgatiWeb", "int NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [NumAllgatiWeb] = '0'")
        End If
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "AllegatoImportato") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "AllegatoImportato", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [AllegatoImportato] = 'False'")
        End If
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", "CodiceMultiplo") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", "CodiceMultiplo", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET CodiceMultiplo = ''  WHERE CodiceMultiplo IS NULL")
        End If
        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("ARTICOLI", "TempConsegnaOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("ARTICOLI", "TempConsegnaOrdWeb", "nvarchar(50) NULL")
            cl._sql_comando("UPDATE ARTICOLI SET TempConsegnaOrdWeb = ''  WHERE TempConsegnaOrdWeb IS NULL")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "ComandaOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "ComandaOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [ComandaOrdWeb] = 'False'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "UrgenteOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "UrgenteOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [UrgenteOrdWeb] = 'False'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "OriginaliOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "OriginaliOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [OriginaliOrdWeb] = 'False'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "NonUrgenteOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "NonUrgenteOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [NonUrgenteOrdWeb] = 'False'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "PreventivoOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "PreventivoOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [PreventivoOrdWeb] = 'False'")
        End If

        If Mod_AggiornamentiTabella.verificaEsistColonnaInDB("TabDocumenti", "DiConcorrenzaOrdWeb") = 0 Then
            Mod_AggiornamentiTabella.CreaColonnaInDB("TabDocumenti", "DiConcorrenzaOrdWeb", "bit NULL")
            cl._sql_comando("UPDATE TabDocumenti SET [DiConcorrenzaOrdWeb] = 'False'")
        End If

        ' Attachments go to a folder under the application directory plus strCartellaArchivio. It
        ' is created when missing, so later file writes into it do not need their own check.
        _pathAllegati = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiOrdiniWeb"
        If Not IO.Directory.Exists(_pathAllegati) Then
            ' Non esiste, crea la cartella
            IO.Directory.CreateDirectory(_pathAllegati)
        End If
        ' FlatButtons with an item size of 0 by 1 and fixed sizing shrink the tab headers to
        ' almost nothing. The user cannot switch pages by clicking tabs, so pages change only
        ' through SelectedIndex, as the navigation buttons do.
        TabConfigurazione.Appearance = TabAppearance.FlatButtons
        TabConfigurazione.ItemSize = New Size(0, 1)
        TabConfigurazione.SizeMode = Windows.Forms.TabSizeMode.Fixed


        ' When the connection check fails, only the warning below is shown. No credentials are
        ' checked, no grid is filled and the timer is not started.
        If ConnessioneInternet() Then

            ' Both credentials are read from TAB_PARAMETRI with two separate scalar queries. The
            ' ToString calls turn whatever the helper returns into plain strings for the text
            ' boxes and the remote queries.
            Dim _UserLoginOrdiniWeb As String = cl.sqlScalar_str("SELECT UserLoginOrdiniWeb FROM TAB_PARAMETRI").ToString
            Dim _PassLoginOrdiniWeb As String = cl.sqlScalar_str("SELECT PassLoginOrdiniWeb FROM TAB_PARAMETRI").ToString
            ' Backslashes are doubled first and single quotes second, so each value can sit inside
            ' a quoted literal in the backtick-quoted remote SQL. For example, ab'c\d becomes
            ' ab''c\\d. The same escaped pair is reused by all three remote lookups below.
            Dim _userSql As String = Replace(Replace(_UserLoginOrdiniWeb, "\", "\\"), "'", "''")
            Dim _passSql As String = Replace(Replace(_PassLoginOrdiniWeb, "\", "\\"), "'", "''")
            ' A zero result is treated as an inactive service. Other code compares this same field
            ' with False, which in VB means the same zero value.
            _servizioAttivo = myServiceWeb.SqlScalar_int("SELECT `AbilitaOrdiniWeb` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & _userSql & "' AND `PassOrdiniWeb` = '" & _passSql & "'")
            If _servizioAttivo = 0 Then
                lblStatoServizio.Text = "NON ATTIVO"
                lblStatoServizio.ForeColor = Color.Red
                ' Moves to the page whose login fields get focus next. The Exit Sub below skips
                ' all URL, grid and timer setup, so an inactive service leaves the form showing
                ' only that page.
                TabConfigurazione.SelectedIndex = 4
                txtPivaLoginOrdiniWeb.Focus()
                linkAppWebUrl.Visible = False
                Exit Sub
            Else
                lblStatoServizio.Text = "ATTIVO"
                lblStatoServizio.ForeColor = Color.DarkSeaGreen
                ' With an active service the stored credentials are shown read-only and the login
                ' button is hidden, so they cannot be edited from this form while the service is
                ' active.
                txtPivaLoginOrdiniWeb.Text = _UserLoginOrdiniWeb
                txtPasswordLoginOrdiniWeb.Text = _PassLoginOrdiniWeb
                btnAccedi.Visible = False
                txtPivaLoginOrdiniWeb.ReadOnly = True
                txtPasswordLoginOrdiniWeb.ReadOnly = True
            End If

            _UrlWebApp = myServiceWeb.SqlScalar_str("SELECT `UrlWebApp` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & _userSql & "' AND `PassOrdiniWeb` = '" & _passSql & "'")
            linkAppWebUrl.Text = _UrlWebApp

            ' The service URL comes from the remote table and is passed to
            ' UpdateApplicationSetting before anything reads the setting. The label on the next
            ' line shows the setting's value after that call.
            _UrlServOrdiniWeb = myServiceWeb.SqlScalar_str("SELECT `UrlServOrdiniWeb` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & _userSql & "' AND `PassOrdiniWeb` = '" & _passSql & "'")
            'imposto l'url per il web service...dalla variabile presa dal server...questa impostazione si puo' fare solo sui progetti su framework e non NETcore
            UpdateApplicationSetting(_UrlServOrdiniWeb)

            lblUrlServizio.Text = "Url Servizio: " & My.Settings.EvraLix_cloud_teldadex_www_Service1

            'eseguo la query per gli ordini da importare
            Dim dsDOCVEN As New DataSet
            ' Only the row count of this remote query is used: it becomes the number shown on the
            ' import button, for example "Importa Ordini: 3" for three unimported orders.
            dsDOCVEN = cloud._Dataset("SELECT * FROM Ordini WHERE Importato = 'False'", "Ordini")

            _totOrdiniDaImportare = dsDOCVEN.Tables(0).Rows.Count
            If _totOrdiniDaImportare > 0 Then
                btnImport.Text = "Importa Ordini: " & _totOrdiniDaImportare
            Else
                btnImport.Text = "Importa Ordini"
            End If

            ' Fills the local web order list, the remote main menus (whose first row entry loads
            ' their categories) and the remote users, in that order.
            PopolaOrdini()
            PopolaMenuPrincipale()
            PopolaUtenti()


            ' The flag stays False while the articles are filtered, the categories are bound and
            ' the category text is cleared. It is set back to True only after all three steps are
            ' done.
            bitAttivaFiltro = False 'cancello eventuali filtri memorizzati sugli articoli
            FiltraArticoli()

            PopolaCategorie()
            'setto a "nulll" ...cosi filtra per tutte le categorie
            cmbCategoria.Text = Nothing

            bitAttivaFiltro = True  'riattivo il filtro


            'popola combo Listino di default
            PopolaListino()


            ' Must run after PopolaListino, because SelectedValue can only match an item once
            ' ValueMember is bound to IDListino. The default list id is read under the key
            ' listnoPredefVenditaOrdiniWeb.
            cmbListino.SelectedValue = _IndicePredefinito("listnoPredefVenditaOrdiniWeb")


            Dim _numArt As Integer
            _numArt = cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI", Nothing)
            lblNumArt.Text = "N° Tot. Articoli: " & _numArt


            'imposto progress bar al valore zero
            prgAll1.Minimum = 0
            prgAll1.Value = ProgressBar1.Minimum

            prgBarExport.Minimum = 0


            ' The order timer fires every 5000 ms, that is every 5 seconds. It is started only on
            ' the active-service path.
            Timer_Ordini.Interval = 5000
            Timer_Ordini.Start()

        Else
            MessageBox.Show("Connessione al server non riuscita!." & vbCrLf & " provare achiudere e riaprire la form.", "Verificare la connessione a Internet", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Offers only price lists flagged abilitato, ordered by IDListino. The combo shows Descrizione
    ''' and returns IDListino as its value, which the default selection in the load step relies on.
    ''' </summary>
    Private Sub PopolaListino()
        Dim _SQL_LISTINO As String = "SELECT * FROM TabListiniDescrizione WHERE abilitato = 'True' ORDER BY IDListino"
        Dim ds As New DataSet
        ds = cl._DataSet(_SQL_LISTINO, "TabListiniDescrizione")
        cmbListino.DataSource = ds.Tables("TabListiniDescrizione") 'cmbFornitore 
        cmbListino.DisplayMember = "Descrizione"            ' Display Text
        cmbListino.ValueMember = "IDListino"               ' Actual Value
    End Sub

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Binds the local CATEGORIE table to the category combo, showing categoria and returning
    ''' IDcategorie as the value.
    ''' </summary>
    Public Sub PopolaCategorie()

        Dim ds1 As DataSet
        ds1 = SQL_DSTabCATEGORIE(Nothing)

        cmbCategoria.DataSource = ds1.Tables("CATEGORIE")    'cmbCategoria 
        cmbCategoria.DisplayMember = "categoria"           ' Display Text
        cmbCategoria.ValueMember = "IDcategorie"           ' Actual Value


    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths


    ''' <summary>
    ''' Rebuilds the local web order grid. Errors are shown in a message box instead of being passed
    ''' to the caller, so the load step keeps running after a failure here.
    ''' </summary>
    Private Sub PopolaOrdini()

        Try
            Dim _SQL As String = ""
            ' When the pending-only option is checked, the extra condition keeps documents whose
            ' Evaso is 0 or NULL. ISNULL counts a missing value as not yet processed.
            If opzOrdiniNonEvasi.Checked = True Then
                _SQL = " AND ISNULL(TabDocumenti.Evaso, 0) = 0"
            End If

            ' Runs the detail query for id 0 before the order list is rebound, so the detail grid
            ' stops showing the lines of the previously selected order.
            PopolaOrdiniDettagli(0)

            ' Keeps only documents with OrdineWeb = 1, where NULL counts as 0. The INNER JOIN
            ' drops documents with no matching ANAGRAFICA row. Rows are sorted newest date first,
            ' then by Numerazione.
            Dim _SQL_GRID As String = "SELECT TabDocumenti.IDDocumento, TabDocumenti.Numerazione, TabDocumenti.DataDocumento, TabDocumenti.RagSociale_Nominativo, TabDocumenti.TotaleIvato, TabDocumenti.NumAllgatiWeb, " &
                "TabDocumenti.IDOrdineWeb, TabDocumenti.Evaso, TabDocumenti.NoteGeneriche, TabDocumenti.OrdineWebImportato, TabDocumenti.OrdineWeb, ANAGRAFICA.Codice, " &
                "TabDocumenti.ComandaOrdWeb, TabDocumenti.UrgenteOrdWeb, TabDocumenti.OriginaliOrdWeb, TabDocumenti.NonUrgenteOrdWeb, " &
                "TabDocumenti.PreventivoOrdWeb, TabDocumenti.DiConcorrenzaOrdWeb " &
                "FROM TabDocumenti INNER JOIN ANAGRAFICA ON TabDocumenti.IDAnagrafica = ANAGRAFICA.IDAnagrafica " &
                "WHERE ISNULL(TabDocumenti.OrdineWeb, 0) = 1 " & _SQL & " ORDER BY TabDocumenti.DataDocumento DESC, TabDocumenti.Numerazione"

            Dim ds1 As New DataSet
            ds1 = cl._DataSet(_SQL_GRID, "TabDocumenti")

            ' With automatic columns turned off, only the grid columns defined in the designer are
            ' shown. Each one must name a field returned by this SELECT.
            dgOrdini.AutoGenerateColumns = False
            dgOrdini.DataSource = ds1
            dgOrdini.DataMember = "TabDocumenti"

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento degli ordini web locali." & vbCrLf & ex.Message, "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Fires whenever a row becomes current, including while the grid is rebound. Each time, the
    ''' detail grid is reloaded for the id in that row's IDOrdine cell.
    ''' </summary>
    Private Sub dgOrdini_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgOrdini.RowEnter
        Try

            ' A negative row index or an empty grid skips the cell read and runs the id 0 detail
            ' query instead.
            If e.RowIndex < 0 OrElse dgOrdini.RowCount = 0 Then
                PopolaOrdiniDettagli(0)
                Exit Sub
            End If

            ' GetGridCellValue reads the IDOrdine cell and DbInteger turns it into the integer
            ' that PopolaOrdiniDettagli places in its IDDocumento filter.
            Dim _idOrdine As Integer = DbInteger(GetGridCellValue(dgOrdini.Rows(e.RowIndex), "IDOrdine"))
            PopolaOrdiniDettagli(_idOrdine)

        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura dell'ordine selezionato." & vbCrLf & ex.Message, "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PopolaOrdiniDettagli(idOrdine As Integer)
        Try
            ' The id passes through DbInteger again, so only a number is joined into the SQL text.
            ' For example, 42 gives WHERE IDDocumento = 42.
            Dim _SQL_DETT As String = "SELECT * FROM TabDocumenti_Dettaglio WHERE IDDocumento = " & DbInteger(idOrdine)
            Dim ds1 As New DataSet
            ds1 = cl._DataSet(_SQL_DETT, "TabDocumenti_Dettaglio")
            dgOrdiniDett.AutoGenerateColumns = False
            dgOrdiniDett.DataSource = ds1
            dgOrdiniDett.DataMember = "TabDocumenti_Dettaglio"

        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dei dettagli dell'ordine." & vbCrLf & ex.Message, "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Loads the remote registered users into their grid through the cloud connection, selecting
    ''' six named columns, password included.
    ''' </summary>
    Public Sub PopolaUtenti()

        Dim _SQL_LISTINI As String = "SELECT Id, UserName, Password, Admin, CodUtente, Nominativo FROM UtentiReg"

        Dim ds As New DataSet
        ds = cloud._Dataset(_SQL_LISTINI, "UtentiReg")
        dgUtentiReg.AutoGenerateColumns = False
        dgUtentiReg.DataSource = ds
        dgUtentiReg.DataMember = "UtentiReg"
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Loads all remote main menus ordered by idMenu. Binding the grid raises RowEnter, which in
    ''' turn loads the categories of the current menu.
    ''' </summary>
    Public Sub PopolaMenuPrincipale()

        Dim _SQL_LISTINI As String = "SELECT * FROM MenuPrincipale Order By idMenu"

        Dim ds As New DataSet
        ds = cloud._Dataset(_SQL_LISTINI, "MenuPrincipale")
        dgMenuPrincipale.AutoGenerateColumns = False
        dgMenuPrincipale.DataSource = ds
        dgMenuPrincipale.DataMember = "MenuPrincipale"
    End Sub

    ''' <summary>
    ''' Copies the menu id and name from the current row into the text boxes. The _idname value then
    ''' becomes the parent key for the category query.
    ''' </summary>
    Private Sub dgMenuPrincipale_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgMenuPrincipale.RowEnter

        ' The RowCount check stops the cell reads when the menu grid is empty.
        If dgMenuPrincipale.RowCount <> 0 Then
            Dim _idmenu As Integer = Me.dgMenuPrincipale.Item("_idMenu", e.RowIndex).Value
            txtIDMenu.Text = _idmenu
            Dim _idName As String = Me.dgMenuPrincipale.Item("_idname", e.RowIndex).Value
            txtIDName.Text = _idName
            PopolaSottomenuCategorie(_idName)
        End If

    End Sub

    Private Sub dgCategorie_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgCategorie.RowEnter


    End Sub

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Loads the remote categories whose idMenuPadre equals the given menu name, ordered by indice.
    ''' The name gets the same backslash and quote escaping as the credentials, so O'Brien is sent
    ''' as O''Brien.
    ''' </summary>
    Public Sub PopolaSottomenuCategorie(idname As String)


        ' Returns without touching the category grid when there are no menu rows, so it keeps
        ' whatever it showed before.
        If dgMenuPrincipale.RowCount <> 0 Then

            Dim _SQL_LISTINI As String = "SELECT * FROM Categorie WHERE idMenuPadre ='" & Replace(Replace(idname, "\", "\\"), "'", "''") & "' Order By indice"

            Dim ds As New DataSet
            ds = cloud._Dataset(_SQL_LISTINI, "Categorie")
            dgCategorie.AutoGenerateColumns = False
            dgCategorie.DataSource = ds
            dgCategorie.DataMember = "Categorie"

        End If
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Does nothing while the service flag is False. Otherwise it shows the page at index 0, the
    ''' only way to reach it since the tab headers are hidden.
    ''' </summary>
    Private Sub btnElencoOrdini_Click(sender As Object, e As EventArgs) Handles btnElencoOrdini.Click
        If _servizioAttivo = False Then
            Exit Sub
        End If
        TabConfigurazione.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Applies the same service check as the order list button, then shows the page at index 1.
    ''' </summary>
    Private Sub btnSincrArticoli_Click(sender As Object, e As EventArgs) Handles btnSincrArticoli.Click
        If _servizioAttivo = False Then
            Exit Sub
        End If
        TabConfigurazione.SelectedIndex = 1
    End Sub

End Class
