' Handles the web-orders configuration form: tab buttons, web category and menu editing, article
' filtering, web-service login and periodic polling for new orders. Login in btnAccedi_Click sets
' _servizioAttivo, the service URLs and the saved credentials, then fills the grids and combos.
' Tab navigation and the order timer both check _servizioAttivo. FiltraArticoli is the one place
' the article grid is rebuilt, and the text and combo handlers call it only while bitAttivaFiltro
' is True, which lets loading code change controls without triggering a new query. Category
' changes end with AggiornaIndiciCategoria before the category grid is reloaded, so the stored
' positions stay numbered by name.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.ComponentModel

Partial Public Class OrdiniWeb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens tab 2 only while _servizioAttivo holds a true value, which btnAccedi_Click sets from
    ''' the web service result; otherwise the click does nothing.
    ''' </summary>
    Private Sub btnConfigServizio_Click(sender As Object, e As EventArgs) Handles btnConfigServizio.Click
        If _servizioAttivo Then
            TabConfigurazione.SelectedIndex = 2
        End If
    End Sub

    ''' <summary>
    ''' Same gate as btnConfigServizio_Click, for tab 3.
    ''' </summary>
    Private Sub btnUtentiRegistrati_Click(sender As Object, e As EventArgs) Handles btnUtentiRegistrati.Click
        If _servizioAttivo Then
            TabConfigurazione.SelectedIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' Tab 4 holds the login fields, so it stays reachable without an active service;
    ''' btnAccedi_Click also returns here when login fails.
    ''' </summary>
    Private Sub btnDatiAccesso_Click(sender As Object, e As EventArgs) Handles btnDatiAccesso.Click
        TabConfigurazione.SelectedIndex = 4
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs both a menu id and a name selected; the parent id passed to the dialog and to the grid
    ''' refresh is taken from txtIDName, not txtIDMenu.
    ''' </summary>
    Private Sub btnAddCategoria_Click(sender As Object, e As EventArgs) Handles btnAddCategoria.Click
        If (Len2(txtIDMenu.Text) = 0) Or (Len2(txtIDName.Text) = 0) Then
            MessageBox.Show("Selezionare il menu principale", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim idMenuPadre As String = Trim(txtIDName.Text)
            Dim frmAdd As New frmInsCategoria()
            frmAdd.Owner = Me
            frmAdd.idMenuPadre = idMenuPadre
            ' ShowDialog blocks until the insert dialog closes, so the refresh below always sees
            ' its changes, and it runs whether or not anything was added.
            frmAdd.ShowDialog()
            ' Aggiorna i dati della griglia
            PopolaSottomenuCategorie(idMenuPadre)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the category in the current grid row from the remote table and then renumbers the
    ''' siblings that remain.
    ''' </summary>
    Private Sub btnDelCategoria_Click(sender As Object, e As EventArgs) Handles btnDelCategoria.Click
        Try
            If dgCategorie.RowCount = 0 Then Exit Sub
            If (Len2(txtIDMenu.Text) = 0) Or (Len2(txtIDName.Text) = 0) Then
                MessageBox.Show("Selezionare il menu principale", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim idMenuPadre As String = Trim(txtIDName.Text)
            Dim currRowIndex As Integer = dgCategorie.CurrentRow.Index
            Dim idCategWeb As Integer = DbInteger(dgCategorie.Item("col_idCategWeb", currRowIndex).Value)
            ' A missing or non-positive id in the row stops here, so no DELETE is sent.
            If idCategWeb <= 0 Then Exit Sub
            Dim sql_mod As String = "DELETE FROM Categorie WHERE idCategWeb = " & idCategWeb
            cloud._sqlCommand(sql_mod)
            ' Renumbering closes the gap left by the deleted row, for example names A=1, B=2, C=3
            ' with B deleted become A=1, C=2, following name order rather than the old positions.
            AggiornaIndiciCategoria()
            PopolaSottomenuCategorie(idMenuPadre)
        Catch ex As Exception
            MessageBox.Show("Errore durante l'eliminazione della categoria web." & vbCrLf & ex.Message, "Ordini web - categorie", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks connectivity first, then opens _UrlWebApp, which btnAccedi_Click reads from the web
    ''' service and also shows as the link text.
    ''' </summary>
    Private Sub linkApp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkAppWebUrl.LinkClicked
        If ConnessioneInternet() = False Then
            MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        System.Diagnostics.Process.Start(_UrlWebApp)
    End Sub

    ''' <summary>
    ''' Both this handler and the TextChanged one below call the filter, so one selection can run
    ''' the query twice while filtering is enabled.
    ''' </summary>
    Private Sub cmbCategoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCategoria.SelectedIndexChanged
        If bitAttivaFiltro Then FiltraArticoli()
    End Sub

    Private Sub cmbCategoria_TextChanged(sender As Object, e As EventArgs) Handles cmbCategoria.TextChanged
        If bitAttivaFiltro Then FiltraArticoli()
    End Sub


    ''' <summary>
    ''' Builds a list of SQL conditions from the filter controls, joins them with AND after a fixed
    ''' base condition, and rebinds dgArticolo to the result.
    ''' </summary>
    Sub FiltraArticoli()
        Try
            Dim condizioni_filtro As New List(Of String)
            Dim sql_popola As String = ""
            ' idCategoria stays 0 when the combo text is empty or nothing is selected, and 0 means
            ' no category condition is added below.
            Dim idCategoria As Integer = 0
            If Len2(cmbCategoria.Text) <> 0 Then
                If cmbCategoria.SelectedValue IsNot Nothing Then
                    idCategoria = DbInteger(cmbCategoria.SelectedValue)
                End If
            End If
            txtIDCategoria.Text = idCategoria.ToString()

            ' Filtro descrizione articolo
            If Trim(txtDescrizione.Text) <> String.Empty Then
                Dim Descrizione As String = Trim(Apici(txtDescrizione.Text))
                ' The option chooses prefix or substring matching, for example "vite" gives LIKE
                ' 'vite%' or LIKE '%vite%'.
                If opzCheiniziaPerDescr.Checked Then
                    condizioni_filtro.Add("ARTICOLI.Descrizione LIKE '" & Descrizione & "%' ")
                Else
                    condizioni_filtro.Add("ARTICOLI.Descrizione LIKE '%" & Descrizione & "%' ")
                End If
            End If

            ' Filtro categoria
            If idCategoria > 0 Then
                condizioni_filtro.Add("ARTICOLI.IDcategorie = " & idCategoria)
            End If

            ' Filtro barcode
            If Trim(txtBarcode.Text) <> String.Empty Then
                ' A barcode that resolves to an article narrows the grid to that single
                ' IDArticolo; otherwise the typed text is matched against the Barcode column.
                Dim idArt As Integer = RecuperaIDArtDaBarcode(Trim(txtBarcode.Text))
                ' An Integer used as the condition is True for any nonzero value, so a result of 0
                ' falls through to the LIKE match.
                If idArt Then
                    condizioni_filtro.Add("ARTICOLI.IDArticolo = " & idArt & "")
                Else
                    Dim barcode As String = Trim(Apici(txtBarcode.Text))
                    If opzCheIniziaPerBarcode.Checked Then
                        condizioni_filtro.Add("ARTICOLI.Barcode LIKE '" & barcode & "%' ")
                    Else
                        condizioni_filtro.Add("ARTICOLI.Barcode LIKE '%" & barcode & "%' ")
                    End If
                End If
            End If

            ' Filtro codice articolo
            If Trim(txtCodArticolo.Text) <> String.Empty Then
                Dim codArt As String = Trim(Apici(txtCodArticolo.Text))
                Dim cond_codArt As String = ""
                ' Each of the three modes tests both CodiceArticolo and CodiceArtSostituito, so an
                ' article is also found by the code it replaced.
                If opzCheIniziaPerCodArt.Checked Then
                    cond_codArt = "(ARTICOLI.CodiceArticolo LIKE '" & codArt & "%' OR ARTICOLI.CodiceArtSostituito LIKE '" & codArt & "%')"
                ElseIf opzCheContieneCodArt.Checked Then
                    cond_codArt = "(ARTICOLI.CodiceArticolo LIKE '%" & codArt & "%' OR ARTICOLI.CodiceArtSostituito LIKE '%" & codArt & "%')"
                ElseIf opzUgualeACodArt.Checked Then
                    cond_codArt = "(ARTICOLI.CodiceArticolo = '" & codArt & "' OR ARTICOLI.CodiceArtSostituito = '" & codArt & "')"
                End If
                ' cond_codArt stays empty when none of the three options is checked, and the
                ' length test keeps that case out of the list.
                If Len2(cond_codArt) Then condizioni_filtro.Add(cond_codArt)
            End If

            ' Filtro articoli e-commerce
            If opzArticolEcommerce.Checked Then
                ' ISNULL treats an unset ArticoloWebOrdini as 0, so such articles count as
                ' non-e-commerce; the third option, all articles, adds no condition.
                condizioni_filtro.Add("ISNULL(ARTICOLI.ArticoloWebOrdini, 0) = 1")
            ElseIf opzArticoliNonECommerce.Checked Then
                condizioni_filtro.Add("ISNULL(ARTICOLI.ArticoloWebOrdini, 0) = 0")
            End If

            ' The base condition guarantees a WHERE clause even with no filters, for example
            ' description "vite" in contains mode plus category 5 gives " WHERE
            ' ARTICOLI.IDArticolo > 0 AND ARTICOLI.Descrizione LIKE '%vite%'  AND
            ' ARTICOLI.IDcategorie = 5".
            Dim filtro_agg As String = " WHERE ARTICOLI.IDArticolo > 0"
            If condizioni_filtro.Count > 0 Then
                filtro_agg &= " AND " & String.Join(" AND ", condizioni_filtro.ToArray())
            End If

            ' Both query shapes select the same article columns, including the column named by
            ' _nomeCol; the price-list shape adds three TabListiniPrezzi columns.
            If Not (_bitMostraPrezziListini) Then
                sql_popola = "SELECT " &
                    "ARTICOLI.IDArticolo, " &
                    "ARTICOLI.CodiceArticolo, " &
                    "ARTICOLI.Marca, " &
                    "ARTICOLI.IDcategorie, " &
                    "CATEGORIE.categoria, " &
                    "ARTICOLI.Descrizione, " &
                    "ARTICOLI.UM, " &
                    "ARTICOLI.ArticoloWebOrdini, " &
                    "ARTICOLI.PrezzoFornitore, " &
                    "ARTICOLI.PrezzoFornitoreIvato, " &
                    "ARTICOLI.IDCodiceIva, " &
                    "ARTICOLI.IDAnagraficaFornitore, " &
                    "ARTICOLI.NoteArticolo, " &
                    "ARTICOLI.UltimoFornitore, " &
                    "ARTICOLI.Barcode, " &
                    "ARTICOLI.Assemblato, " &
                    "ARTICOLI." & _nomeCol & ", " &
                    "ARTICOLI.QtàMinima, " &
                    "ARTICOLI.Provvigione, " &
                    "ARTICOLI.QtàDisponibile, " &
                    "ARTICOLI.CostoMedio, " &
                    "ARTICOLI.CodiceArtSostituito, " &
                    "ARTICOLI.IDTipologiaArticolo, " &
                    "ARTICOLI.AliquotaIva, " &
                    "ARTICOLI.Finitura, " &
                    "ARTICOLI.CodFinitura, " &
                    "ARTICOLI.Misure, " &
                    "ARTICOLI.Sc1Art, " &
                    "ARTICOLI.Sc2Art, " &
                    "ARTICOLI.Sc3Art, " &
                    "ARTICOLI.CodiceFornitore, " &
                    "ARTICOLI.TempConsegnaOrdWeb " &
                    "FROM ARTICOLI " &
                    "LEFT OUTER JOIN CATEGORIE ON ARTICOLI.IDcategorie = CATEGORIE.IDcategorie " &
                    filtro_agg &
                    " ORDER BY ARTICOLI.Descrizione"
            Else
                ' The list id comes from cmbListino's current value and goes into the JOIN's ON
                ' clause, so articles with no price in that list still appear, with null prices,
                ' instead of being dropped.
                Dim listino As Integer = DbInteger(cmbListino.SelectedValue)
                sql_popola = "SELECT " &
                    "ARTICOLI.IDArticolo, " &
                    "ARTICOLI.CodiceArticolo, " &
                    "ARTICOLI.Marca, " &
                    "ARTICOLI.IDcategorie, " &
                    "CATEGORIE.categoria, " &
                    "ARTICOLI.Descrizione, " &
                    "ARTICOLI.UM, " &
                    "ARTICOLI.ArticoloWebOrdini, " &
                    "ARTICOLI.PrezzoFornitore, " &
                    "ARTICOLI.PrezzoFornitoreIvato, " &
                    "ARTICOLI.IDCodiceIva, " &
                    "ARTICOLI.IDAnagraficaFornitore, " &
                    "ARTICOLI.NoteArticolo, " &
                    "ARTICOLI.UltimoFornitore, " &
                    "ARTICOLI.Barcode, " &
                    "ARTICOLI.Assemblato, " &
                    "ARTICOLI." & _nomeCol & ", " &
                    "ARTICOLI.QtàMinima, " &
                    "ARTICOLI.Provvigione, " &
                    "ARTICOLI.QtàDisponibile, " &
                    "ARTICOLI.CostoMedio, " &
                    "ARTICOLI.CodiceArtSostituito, " &
                    "ARTICOLI.IDTipologiaArticolo, " &
                    "ARTICOLI.AliquotaIva, " &
                    "ARTICOLI.Finitura, " &
                    "ARTICOLI.CodFinitura, " &
                    "ARTICOLI.Misure, " &
                    "ARTICOLI.Sc1Art, " &
                    "ARTICOLI.Sc2Art, " &
                    "ARTICOLI.Sc3Art, " &
                    "ARTICOLI.CodiceFornitore, " &
                    "ARTICOLI.TempConsegnaOrdWeb, " &
                    "TabListiniPrezzi.Prezzo, " &
                    "TabListiniPrezzi.PrezzoIvato, " &
                    "TabListiniPrezzi.IDListino " &
                    "FROM ARTICOLI " &
                    "LEFT OUTER JOIN TabListiniPrezzi ON ARTICOLI.IDArticolo = TabListiniPrezzi.IDArticolo AND TabListiniPrezzi.IDListino = " & listino & " " &
                    "LEFT OUTER JOIN CATEGORIE ON ARTICOLI.IDcategorie = CATEGORIE.IDcategorie " &
                    filtro_agg &
                    " ORDER BY ARTICOLI.Descrizione"
            End If

            ' Each call replaces the grid's data source; with AutoGenerateColumns off, only the
            ' columns defined on the grid are shown.
            Dim dt_filtro As DataTable = cl._DataTable(sql_popola)
            dgArticolo.AutoGenerateColumns = False
            dgArticolo.DataSource = dt_filtro
            lblNumArtFiltrati.Text = "N° Articoli Filtrati: " & dt_filtro.Rows.Count
        Catch ex As Exception
            ' On error the message is shown and the grid keeps its previous data.
            MessageBox.Show("Errore durante il filtro degli articoli." & vbCrLf & ex.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub dgArticolo_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticolo.CellContentClick

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user selections, so the programmatic assignment in
    ''' btnAccedi_Click does not save the default again.
    ''' </summary>
    Private Sub cmbListino_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbListino.SelectionChangeCommitted
        Dim idListino As String = Convert.ToString(cmbListino.SelectedValue)
        txtIDListino.Text = Convert.ToString(idListino)
        ' Saves the chosen list as the default that btnAccedi_Click reads back through
        ' _IndicePredefinito; the article grid is not re-queried here.
        _AggIndicePredefinito("listnoPredefVenditaOrdiniWeb", idListino)
    End Sub

    ''' <summary>
    ''' The three option buttons refilter on click directly, without the bitAttivaFiltro check the
    ''' text handlers use.
    ''' </summary>
    Private Sub opzArticolEcommerce_Click(sender As Object, e As EventArgs) Handles opzArticolEcommerce.Click
        FiltraArticoli()
    End Sub

    Private Sub opzArticoliNonECommerce_Click(sender As Object, e As EventArgs) Handles opzArticoliNonECommerce.Click
        FiltraArticoli()
    End Sub

    Private Sub opzArticoliTutti_Click(sender As Object, e As EventArgs) Handles opzArticoliTutti.Click
        FiltraArticoli()
    End Sub

    ''' <summary>
    ''' Sets ArticoloWebOrdini to 1 when opzEcommerceTrue is checked and to 0 otherwise, sending one
    ''' UPDATE for each selected row with a positive IDArticolo.
    ''' </summary>
    Private Sub btnReimposta_Click(sender As Object, e As EventArgs) Handles btnReimposta.Click
        Try
            Dim webArt As Integer = 0
            If opzEcommerceTrue.Checked Then
                webArt = 1
            End If
            For Each rigaGriglia As DataGridViewRow In dgArticolo.SelectedRows
                Dim idArt As Integer = DbInteger(GetGridCellValue(rigaGriglia, "IDArticolo"))
                If idArt > 0 Then
                    Dim sql_agg As String = "UPDATE ARTICOLI SET [ArticoloWebOrdini] = " & webArt & " WHERE IDArticolo = " & idArt
                    cl._sql_comando(sql_agg)
                End If
            Next
            ' The refilter shows the new state, so with an e-commerce filter active the changed
            ' rows can drop out of the grid.
            FiltraArticoli()
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento dello stato articolo web." & vbCrLf & ex.Message, "Ordini web - articoli", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtCodArticolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged
        If bitAttivaFiltro Then FiltraArticoli()
    End Sub

    Private Sub txtDescrizione_TextChanged(sender As Object, e As EventArgs) Handles txtDescrizione.TextChanged
        If bitAttivaFiltro Then FiltraArticoli()
    End Sub

    ''' <summary>
    ''' Clears the other filters so a barcode search stands alone; each clear that changes a text
    ''' raises that control's TextChanged handler, which can refilter before the barcode's own
    ''' TextChanged does.
    ''' </summary>
    Private Sub txtBarcode_KeyUp(sender As Object, e As KeyEventArgs) Handles txtBarcode.KeyUp
        txtCodArticolo.Text = Nothing
        cmbCategoria.Text = Nothing
        txtDescrizione.Text = Nothing
    End Sub


    Private Sub txtBarcode_TextChanged(sender As Object, e As EventArgs) Handles txtBarcode.TextChanged
        If bitAttivaFiltro Then FiltraArticoli()
    End Sub

    Private Sub dgArticolo_SelectionChanged(sender As Object, e As EventArgs) Handles dgArticolo.SelectionChanged
        Dim totArticoliSel As Integer = dgArticolo.SelectedRows.Count
        lblNumArtSel.Text = "N° Articoli  selezionati: " & totArticoliSel
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
    End Sub

    ''' <summary>
    ''' Acts only when the clicked cell is in the colModMenuPrincipale column; any other column of
    ''' the row is ignored.
    ''' </summary>
    Private Sub dgMenuPrincipale_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgMenuPrincipale.CellContentClick
        Dim currRow, currCol As Integer
        If dgMenuPrincipale.Rows.Count = 0 Then
            Exit Sub
        End If

        currRow = dgMenuPrincipale.CurrentRow.Index
        currCol = dgMenuPrincipale.CurrentCell.ColumnIndex

        If dgMenuPrincipale.Rows(currRow).Cells("colModMenuPrincipale").ColumnIndex = currCol Then
            ' Apri finestra modifica
            If dgMenuPrincipale.RowCount = 0 Then Exit Sub
            ' CInt assumes the _idMenu cell holds a number; the edit dialog gets the id and the
            ' trimmed menu name.
            Dim idMenu As Integer = CInt(dgMenuPrincipale.Item("_idMenu", currRow).Value)
            Dim nomeMenu As String = dgMenuPrincipale.Item("Colname", currRow).Value.ToString()
            Dim frmModifica As New frmModMenu()
            frmModifica.Owner = Me
            frmModifica._idMenu = idMenu
            frmModifica._nomeMenu = Trim(nomeMenu)
            ' The main-menu grid is not reloaded after the dialog closes.
            frmModifica.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Uses the same dialog as the main-menu edit, but sets the category id and its parent menu
    ''' instead of _idMenu.
    ''' </summary>
    Private Sub dgCategorie_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgCategorie.CellContentClick
        Dim currRow, currCol As Integer
        If dgCategorie.Rows.Count = 0 Then
            Exit Sub
        End If

        currRow = dgCategorie.CurrentRow.Index
        currCol = dgCategorie.CurrentCell.ColumnIndex

        If dgCategorie.Rows(currRow).Cells("colModMenu2").ColumnIndex = currCol Then
            ' Apri finestra modifica
            If dgCategorie.RowCount = 0 Then Exit Sub
            Dim idCategWeb As Integer = CInt(dgCategorie.Item("col_idCategWeb", currRow).Value)
            Dim nomeMenu As String = dgCategorie.Item("col_nomeCateg", currRow).Value.ToString()
            Dim idMenuPadre As String = dgCategorie.Item("col_idMenuPadre", currRow).Value.ToString
            Dim frmModifica As New frmModMenu()
            frmModifica.Owner = Me
            frmModifica._idCategWeb = idCategWeb
            frmModifica._idMenuPadre = idMenuPadre
            frmModifica._nomeMenu = Trim(nomeMenu)
            frmModifica.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Logs in to the web service with the stored VAT number and password, then prepares the whole
    ''' form when the service reports ordering as enabled.
    ''' </summary>
    Private Sub btnAccedi_Click(sender As Object, e As EventArgs) Handles btnAccedi.Click
        Dim Piva As String = Trim(txtPivaLoginOrdiniWeb.Text)
        Dim Pass As String = Trim(txtPasswordLoginOrdiniWeb.Text)
        If Len2(Piva) = 0 Or Len2(Pass) = 0 Then
            MessageBox.Show("Dati inseriti non validi!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Leggo Codice Attivazione Licenza
        Dim CodiceAttivazione As String = _LeggiCodAttivazLicenza()

        ' Leggo ID Cliente
        Dim sql_idCliente As String = "SELECT IDCliente FROM TabLicenzeAttivate WHERE CodAttivazLicenza = '" & Apici(CodiceAttivazione) & "'"
        ' The license activation code selects the client row; the query is sent through
        ' myServiceWeb, like the later ones that use backtick-quoted identifiers.
        Dim idCliente As Integer = myServiceWeb.SqlScalar_int(sql_idCliente)

        ' Leggo da Servizio Web
        Dim sql_read As String = "SELECT `AbilitaOrdiniWeb` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & Apici(Piva) & "' AND `PassOrdiniWeb` = '" & Apici(Pass) & "'"
        ' The scalar AbilitaOrdiniWeb value for the matching credentials becomes _servizioAttivo;
        ' 0 is treated as disabled or wrong credentials.
        _servizioAttivo = myServiceWeb.SqlScalar_int(sql_read)

        ' On failure the status turns red, the login tab gets focus and the web-app link is
        ' hidden, so no link is left from an earlier login.
        If _servizioAttivo = 0 Then
            ' Svuoto campi in locale
            lblStatoServizio.Text = "NON ATTIVO"
            lblStatoServizio.ForeColor = Color.Red
            TabConfigurazione.SelectedIndex = 4
            txtPivaLoginOrdiniWeb.Focus()
            MessageBox.Show("Servizio non attivo/credenziali errate." & vbCrLf & vbCrLf & "Consultare il supporto tecnico", "Operazione sospesa", MessageBoxButtons.OK, MessageBoxIcon.Information)
            linkAppWebUrl.Visible = False
            Exit Sub
        End If

        ' Salvo in locale
        cl._sql_comando("UPDATE TAB_PARAMETRI SET [UserLoginOrdiniWeb] ='" & Apici(Piva) & "', [PassLoginOrdiniWeb] ='" & Apici(Pass) & "'")
        ' Reaching here means the credentials have just been saved locally; the button is hidden
        ' and the fields are made read-only below, so they cannot be changed after a successful
        ' login.
        lblStatoServizio.Text = "ATTIVO"
        lblStatoServizio.ForeColor = Color.DarkSeaGreen
        txtPivaLoginOrdiniWeb.Text = Piva
        txtPasswordLoginOrdiniWeb.Text = Pass
        btnAccedi.Visible = False


        ' Leggo url di accesso della web app dal Servizio Web
        Dim sql_url As String = "SELECT `UrlWebApp` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & Apici(Piva) & "' AND `PassOrdiniWeb` = '" & Apici(Pass) & "'"
        ' The web-app URL and the ordering-service URL are read with the same credential filter as
        ' the enable flag.
        _UrlWebApp = myServiceWeb.SqlScalar_str(sql_url)

        linkAppWebUrl.Text = _UrlWebApp

        Dim sql_UrlServOrdiniWeb As String = "SELECT `UrlServOrdiniWeb` FROM `TabClientiSoftware` WHERE `UserOrdiniWeb`='" & Apici(Piva) & "' AND `PassOrdiniWeb` = '" & Apici(Pass) & "'"
        _UrlServOrdiniWeb = myServiceWeb.SqlScalar_str(sql_UrlServOrdiniWeb)
        ' The service URL is written to the application settings before the grids are filled.
        UpdateApplicationSetting(_UrlServOrdiniWeb)


        ' Blocco textbox piva e password
        txtPivaLoginOrdiniWeb.ReadOnly = True
        txtPasswordLoginOrdiniWeb.ReadOnly = True

        ' Popola i datagrid e combo
        PopolaOrdini()
        PopolaMenuPrincipale()
        ' Filtering is disabled while the article grid is filled once and the category combo is
        ' populated and cleared, so those changes do not each trigger another query; it is turned
        ' back on afterwards.
        bitAttivaFiltro = False
        FiltraArticoli()
        PopolaCategorie()
        cmbCategoria.Text = Nothing
        bitAttivaFiltro = True
        PopolaListino()
        ' Restores the saved default list; a programmatic SelectedValue change does not raise
        ' SelectionChangeCommitted, so nothing is saved again.
        cmbListino.SelectedValue = _IndicePredefinito("listnoPredefVenditaOrdiniWeb")
        Dim totArt As Integer = cl._sqlScalar_int("SELECT COUNT (*) FROM ARTICOLI", Nothing)
        lblNumArt.Text = "N° Tot. Articoli: " & totArt
        MessageBox.Show("Servizio attivato", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        TabConfigurazione.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Writes the value to the named application setting and reloads My.Settings only when the
    ''' helper reports a change; errors appear as a warning and are not rethrown, so login
    ''' continues.
    ''' </summary>
    Public Sub UpdateApplicationSetting(ByVal value As String)
        Try
            Dim modificato As Boolean = AggiornaImpostazioneApplicazioneSicura("EvraLix_cloud_teldadex_www_Service1", value, True)
            If Not modificato Then Exit Sub
            My.Settings.Reload()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Configurazione servizio", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes through cloud every ARTICOLI row whose CodiceArticolo matches a
    ''' selected grid row; the local grid is not refreshed afterwards.
    ''' </summary>
    Private Sub lnkDelArtWeb_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDelArtWeb.LinkClicked
        If dgArticolo.RowCount = 0 Then Exit Sub
        If MessageBox.Show("Confermi l'eliminazione dei prodotti selezionati?", "Eliminazione prodotti", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            For Each rigagriglia As DataGridViewRow In dgArticolo.SelectedRows
                Dim codArt As String = CStr(rigagriglia.Cells("col_CodiceArticolo").Value)
                Dim sql_del As String = "DELETE FROM ARTICOLI where CodiceArticolo ='" & Apici(codArt) & "'"
                cloud._sqlCommand(sql_del)
            Next
            MessageBox.Show("I prodotti selezionati sonoi stati eliminati nel database remoto!", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The grid sort is only visual; the stored positions come from AggiornaIndiciCategoria's own
    ''' ORDER BY nomeCateg, and the grid is then reloaded from those.
    ''' </summary>
    Private Sub lnkOrderMnuByName_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOrderMnuByName.LinkClicked
        If (Len2(txtIDMenu.Text) = 0) Or (Len2(txtIDName.Text) = 0) Then
            MessageBox.Show("Selezionare il menu principale", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim idMenuPadre As String = Trim(txtIDName.Text)
        dgCategorie.Sort(Me.dgCategorie.Columns("col_nomeCateg"), System.ComponentModel.ListSortDirection.Ascending)
        ' Aggiorna indici/pos per le categorie
        AggiornaIndiciCategoria()
        PopolaSottomenuCategorie(idMenuPadre)
    End Sub

    ''' <summary>
    ''' Reads the categories of the parent menu in txtIDName ordered by nomeCateg and stores
    ''' positions 1 to n in indice, for example Bulloni, Dadi, Viti become 1, 2, 3.
    ''' </summary>
    Private Sub AggiornaIndiciCategoria()
        Try
            Dim idMenuPadre As String = Trim(txtIDName.Text)
            Dim ds_pos As New DataSet
            ds_pos = cloud._Dataset("SELECT * FROM Categorie WHERE idMenuPadre = '" & Apici(idMenuPadre) & "' ORDER BY nomeCateg", "Categorie")
            For n As Integer = 0 To ds_pos.Tables(0).Rows.Count - 1
                Dim idCategWeb As Integer = DbInteger(ds_pos.Tables(0).Rows(n)("idCategWeb"))
                ' A row with a non-positive id is skipped but still uses up its number, so a gap
                ' can remain.
                If idCategWeb > 0 Then
                    Dim sql_agg_indice As String = "UPDATE Categorie SET indice = " & (n + 1) & " WHERE idCategWeb = " & idCategWeb
                    ' One UPDATE per row; an error part-way leaves the earlier rows renumbered and
                    ' reports the failure in a message box.
                    cloud._sqlCommand(sql_agg_indice)
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento degli indici categoria web." & vbCrLf & ex.Message, "Ordini web - categorie", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' BackgroundWorker.CancelAsync only requests cancellation, and IsBusy stays True until the
    ''' worker completes, so clicking during an import cancels it and does not start a new one.
    ''' </summary>
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        If thread_import.IsBusy Then
            If (thread_import.WorkerSupportsCancellation) Then
                thread_import.CancelAsync()
            End If
        End If
        ' The progress labels and bar are hidden and cleared on every click, whether the import
        ' was started or cancelled.
        lblCompletato.Visible = False
        lblAvanzamento.Visible = False
        ProgressBar1.Visible = False
        lblCompletato.Text = ""
        lblAvanzamento.Text = ""
        If Not thread_import.IsBusy Then
            thread_import.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Polls the remote Ordini table for rows whose Importato is null or 0 and shows their count on
    ''' the import button; it skips polling when the service is inactive or an import is in
    ''' progress.
    ''' </summary>
    Private Sub Timer_Ordini_Tick(sender As Object, e As EventArgs) Handles Timer_Ordini.Tick
        Try
            If _servizioAttivo = 0 Then Exit Sub
            If _ImportInCorso Then Exit Sub
            ' Scarica Ordini da Servizio Web
            Dim ds_ordini_scarica As New DataSet
            ds_ordini_scarica = cloud._Dataset("SELECT * FROM Ordini WHERE ISNULL(Importato, 0) = 0", "Ordini")
            ' The count is kept in _totOrdiniDaImportare as well as shown in the caption; with no
            ' pending orders the caption returns to plain text.
            _totOrdiniDaImportare = ds_ordini_scarica.Tables(0).Rows.Count
            If _totOrdiniDaImportare > 0 Then
                btnImport.Text = "Importa Ordini: " & _totOrdiniDaImportare
            Else
                btnImport.Text = "Importa Ordini"
            End If
        Catch ex As Exception
            ' The timer is stopped before the message is shown so that later ticks do not open
            ' more message boxes while this one is still open.
            Timer_Ordini.Stop()
            MessageBox.Show("Errore durante il controllo periodico degli ordini web." & vbCrLf &
                            "Il controllo automatico è stato sospeso. Chiudere e riaprire la form dopo aver verificato la connessione." & vbCrLf & vbCrLf & ex.Message,
                             "Ordini web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

End Class
