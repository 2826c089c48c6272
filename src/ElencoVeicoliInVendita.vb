' Lists the vehicles in TabVeicoli_SchedaCliente marked InVendita and lets the user narrow them by
' customer, owner name, model, plate, chassis, make, type, fuel and status. Load binds the
' customer and make combos while bitAvviaFiltro is False, clears them, sets the flag and runs
' FiltraRecord once. From then on each change handler calls FiltraRecord, which rebuilds the whole
' query and rebinds dgElencoVeicoli, keeping the DataSet in DSTabVeicoli_SchedaCliente for the
' print preview. The buttons and the plate column act on the grid's current row, opening the
' vehicle card, a contract form, or passing the vehicle ID back to an owning
' ContrattiCompravendita.
Imports System.Text

Public Class ElencoVeicoliInVendita
    ''' <summary>
    ''' DataSet last bound to the grid by FiltraRecord; print preview reuses it, so it prints
    ''' exactly the rows on screen. It stays Nothing until the first query succeeds.
    ''' </summary>
    Dim DSTabVeicoli_SchedaCliente As DataSet
    ''' <summary>
    ''' Guard read by every change handler. Setting DataSource and Text on the combos during Load
    ''' raises SelectedIndexChanged and TextChanged, and without this flag each of those events
    ''' would run a query with half-initialised filters.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean

    ''' <summary>
    ''' Binds the customer combo to enabled ANAGRAFICA rows sorted by name. The text shown is
    ''' DescrizioneNominativo and SelectedValue is IDAnagrafica, which FiltraRecord compares with
    ''' IDCliente. btnClienti_Click calls this again to reload the list after the names dialog.
    ''' </summary>
    Sub PopolaNominativo()
        Dim DS As DataSet = cl._DataSet("Select DescrizioneNominativo, IDAnagrafica from ANAGRAFICA where bitDisabilita = 'false' " & "Order by DescrizioneNominativo", "ANAGRAFICA")

        cmbFiltraNominativo.DataSource = DS.Tables("ANAGRAFICA")
        cmbFiltraNominativo.DisplayMember = "DescrizioneNominativo"
        cmbFiltraNominativo.ValueMember = "IDAnagrafica"
    End Sub
    ''' <summary>
    ''' Binds the make combo to every row of TabVeicoli_Marche. FiltraRecord matches only the
    ''' combo's Text against Marca with LIKE and never uses IDMarca.
    ''' </summary>
    Sub PopolaFiltroMarcaAuto()
        Dim DS As DataSet = cl._DataSet("SELECT * FROM TabVeicoli_Marche", "TabVeicoli_Marche")
        cmbFiltraPerMarca.DataSource = DS.Tables("TabVeicoli_Marche")
        cmbFiltraPerMarca.DisplayMember = "Marca"
        cmbFiltraPerMarca.ValueMember = "IDMarca"

    End Sub

    Private Sub ElencoVeicoliInVendita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        bitAvviaFiltro = False
        PopolaNominativo()
        PopolaFiltroMarcaAuto()
        cmbFiltraNominativo.Text = Nothing 'così se ci sono 2 clienti con lo stesso nme parte intera la prima volta.
        cmbFiltraPerMarca.Text = Nothing
        bitAvviaFiltro = True

        ' First run with every text filter empty, so the grid shows all vehicles for sale, limited
        ' only by whichever status option is checked.
        FiltraRecord()

    End Sub
    ''' <summary>
    ''' The customer combo has both SelectedIndexChanged and TextChanged wired, so one pick can run
    ''' FiltraRecord more than once. Each run rebuilds the query from scratch, so the result is the
    ''' same.
    ''' </summary>
    Private Sub cmbFiltraNominativo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFiltraNominativo.SelectedIndexChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    Private Sub cmbFiltraNominativo_TextChanged(sender As Object, e As EventArgs) Handles cmbFiltraNominativo.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtFiltraPerConducente_TextChanged(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtCercaXTarga_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTarga.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtCercaXTelaio_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXTelaio.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub txtFiltraxModello_TextChanged(sender As Object, e As EventArgs) Handles txtFiltraxModello.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbFiltraPerMarca_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.SelectionChangeCommitted
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbFiltraPerMarca_TextChanged(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbTipoVeicolo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.SelectionChangeCommitted
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbTipoVeicolo_TextChanged(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbAlimentazione_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbAlimentazione.SelectionChangeCommitted
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub
    Private Sub cmbAlimentazione_TextChanged(sender As Object, e As EventArgs) Handles cmbAlimentazione.TextChanged
        If bitAvviaFiltro = True Then FiltraRecord()
    End Sub

    ''' <summary>
    ''' Each filter control calls YellowColor with itself on GotFocus and WhiteColor on LostFocus.
    ''' </summary>
    Private Sub cmbFiltraNominativo_GotFocus(sender As Object, e As EventArgs) Handles cmbFiltraNominativo.GotFocus
        YellowColor(cmbFiltraNominativo)
    End Sub
    Private Sub cmbFiltraNominativo_LostFocus(sender As Object, e As EventArgs) Handles cmbFiltraNominativo.LostFocus
        WhiteColor(cmbFiltraNominativo)
    End Sub
    Private Sub txtFiltraPerConducente_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.GotFocus
        YellowColor(txtFiltraPerConducente)
    End Sub
    Private Sub txtFiltraPerConducente_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraPerConducente.LostFocus
        WhiteColor(txtFiltraPerConducente)
    End Sub
    Private Sub txtCercaXTarga_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXTarga.GotFocus
        YellowColor(txtCercaXTarga)
    End Sub
    Private Sub txtCercaXTarga_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXTarga.LostFocus
        WhiteColor(txtCercaXTarga)
    End Sub
    Private Sub txtCercaXTelaio_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXTelaio.GotFocus
        YellowColor(txtCercaXTelaio)
    End Sub
    Private Sub txtCercaXTelaio_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXTelaio.LostFocus
        WhiteColor(txtCercaXTelaio)
    End Sub
    Private Sub txtFiltraxModello_GotFocus(sender As Object, e As EventArgs) Handles txtFiltraxModello.GotFocus
        YellowColor(txtFiltraxModello)
    End Sub
    Private Sub txtFiltraxModello_LostFocus(sender As Object, e As EventArgs) Handles txtFiltraxModello.LostFocus
        WhiteColor(txtFiltraxModello)
    End Sub
    Private Sub cmbFiltraPerMarca_GotFocus(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.GotFocus
        YellowColor(cmbFiltraPerMarca)
    End Sub
    Private Sub cmbFiltraPerMarca_LostFocus(sender As Object, e As EventArgs) Handles cmbFiltraPerMarca.LostFocus
        WhiteColor(cmbFiltraPerMarca)
    End Sub
    Private Sub cmbTipoVeicolo_GotFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.GotFocus
        YellowColor(cmbTipoVeicolo)
    End Sub
    Private Sub cmbTipoVeicolo_LostFocus(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.LostFocus
        WhiteColor(cmbTipoVeicolo)
    End Sub
    Private Sub cmbAlimentazione_GotFocus(sender As Object, e As EventArgs) Handles cmbAlimentazione.GotFocus
        YellowColor(cmbAlimentazione)
    End Sub
    Private Sub cmbAlimentazione_LostFocus(sender As Object, e As EventArgs) Handles cmbAlimentazione.LostFocus
        WhiteColor(cmbAlimentazione)
    End Sub


    ''' <summary>
    ''' Every filter whose text Len2 reports as non-empty appends one " AND ..." clause. The clauses
    ''' follow a fixed WHERE InVendita = 'True', so the SQL stays valid with zero filters or with
    ''' all of them. A single option, opzCheiniziaPer, switches every text filter between prefix and
    ''' contains matching at once.
    ''' </summary>
    Sub FiltraRecord()
        Try
            Dim bu As New StringBuilder
            Dim Ssql As String
            Dim DS As New DataSet
            Dim intIDCliente As Integer

            If Len2(cmbFiltraNominativo.Text) <> 0 Then
                ' The customer is filtered by SelectedValue rather than by the typed text, so with
                ' two customers of the same name the selected item decides which IDCliente is
                ' used.
                intIDCliente = CInt(cmbFiltraNominativo.SelectedValue)
                bu.Append(" AND IDCliente = '" & CStr(intIDCliente) & "'")
            End If
            If Len2(txtFiltraPerConducente.Text) <> 0 Then
                ' Example: plate "AB1" gives " AND Targa LIKE 'AB1%'" when opzCheiniziaPer is
                ' checked, and " AND Targa LIKE '%AB1%'" otherwise. The same pattern applies to
                ' each of the text and combo filters below, after the input is passed through
                ' Apici and trimmed.
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND NominativoProprietario LIKE '" & Trim(Apici(txtFiltraPerConducente.Text)) & "%'")
                Else
                    bu.Append(" AND NominativoProprietario LIKE '%" & Trim(Apici(txtFiltraPerConducente.Text)) & "%'")
                End If
            End If
            If Len2(txtFiltraxModello.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND ModelloAutomezzo LIKE '" & Trim(Apici(txtFiltraxModello.Text)) & "%'")
                Else
                    bu.Append(" AND ModelloAutomezzo LIKE '%" & Trim(Apici(txtFiltraxModello.Text)) & "%'")
                End If
            End If
            If Len2(txtCercaXTarga.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND Targa LIKE '" & Trim(Apici(txtCercaXTarga.Text)) & "%'")
                Else
                    bu.Append(" AND Targa LIKE '%" & Trim(Apici(txtCercaXTarga.Text)) & "%'")
                End If
            End If
            If Len2(txtCercaXTelaio.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND Telaio LIKE '" & Trim(Apici(txtCercaXTelaio.Text)) & "%'")
                Else
                    bu.Append(" AND Telaio LIKE '%" & Trim(Apici(txtCercaXTelaio.Text)) & "%'")
                End If
            End If
            If Len2(cmbFiltraPerMarca.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND Marca LIKE '" & Trim(Apici(cmbFiltraPerMarca.Text)) & "%'")
                Else
                    bu.Append(" AND Marca LIKE '%" & Trim(Apici(cmbFiltraPerMarca.Text)) & "%'")
                End If
            End If
            If Len2(cmbTipoVeicolo.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND TipoVeicolo LIKE '" & Trim(Apici(cmbTipoVeicolo.Text)) & "%'")
                Else
                    bu.Append(" AND TipoVeicolo LIKE '%" & Trim(Apici(cmbTipoVeicolo.Text)) & "%'")
                End If
            End If
            If Len2(cmbAlimentazione.Text) <> 0 Then
                If opzCheiniziaPer.Checked = True Then
                    bu.Append(" AND Alimentazione LIKE '" & Trim(Apici(cmbAlimentazione.Text)) & "%'")
                Else
                    bu.Append(" AND Alimentazione LIKE '%" & Trim(Apici(cmbAlimentazione.Text)) & "%'")
                End If
            End If

            ' Status filter: opzImpegnato adds Impegnato = 'True' and opzVenduto adds Venduto =
            ' 'True'. Any other state, such as opzMostraTutti, adds nothing. Because of ElseIf, at
            ' most one status clause is ever added.
            If opzImpegnato.Checked = True Then
                bu.Append(" AND Impegnato = 'True' ")
            ElseIf opzVenduto.Checked = True Then
                bu.Append(" AND Venduto = 'True' ")
            End If

            ' Example: with only opzVenduto checked and no text filters, the query is SELECT *
            ' FROM TabVeicoli_SchedaCliente WHERE InVendita = 'True' followed by AND Venduto =
            ' 'True'.
            Ssql = "SELECT * FROM  TabVeicoli_SchedaCliente  WHERE InVendita = 'True'  " & bu.ToString.Substring(0)

            DS = cl._DataSet(Ssql, "TabVeicoli_SchedaCliente")
            ' Only the designer columns are shown. Other methods read col_IDVeicoloCliente,
            ' col_IDCliente and col_Targa by name, so those columns have to stay in the grid.
            dgElencoVeicoli.AutoGenerateColumns = False
            dgElencoVeicoli.DataSource = DS
            dgElencoVeicoli.DataMember = "TabVeicoli_SchedaCliente"

            ' Reached only when the query and the binding succeed. On an exception the message box
            ' is shown, and both the grid and the stored DataSet keep their previous contents.
            DSTabVeicoli_SchedaCliente = DS

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore in FiltraRecord", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The status option handlers call FiltraRecord without checking bitAvviaFiltro. Load does not
    ''' touch these options, so they never fire during initialisation.
    ''' </summary>
    Private Sub opzImpegnato_Click(sender As Object, e As EventArgs) Handles opzImpegnato.Click
        FiltraRecord()
    End Sub

    Private Sub opzVenduto_Click(sender As Object, e As EventArgs) Handles opzVenduto.Click
        FiltraRecord()
    End Sub

    Private Sub opzMostraTutti_Click(sender As Object, e As EventArgs) Handles opzMostraTutti.Click
        FiltraRecord()
    End Sub

    ''' <summary>
    ''' Opens an empty vehicle card owned by this form. Its make and type combos are filled before
    ''' NuovoVeicolo, and it is shown modeless, so this grid is not requeried when the card closes.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Dim frmNuovo As New Form_SchedaVeicoloCliente With {
            .Owner = Me
        }
        frmNuovo.PopolaCmbMarcaAuto()
        frmNuovo.PopolaCmbTipoVeicolo()
        frmNuovo.NuovoVeicolo()
        frmNuovo.Show()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub btnElimina_Click(sender As Object, e As EventArgs)
        If dgElencoVeicoli.RowCount = 0 Then Exit Sub

        Dim myrow As Integer
        Dim intIDVeicolo As Integer

        myrow = dgElencoVeicoli.CurrentRow.Index
        intIDVeicolo = dgElencoVeicoli.Item("col_IDVeicoloCliente", myrow).Value

    End Sub

    ''' <summary>
    ''' Runs the names dialog; the chosen customer comes back through
    ''' VariabiliGlobali.intElementoSel, which is reset to 0 first so a leftover value is not
    ''' mistaken for a new pick. The current text is saved before PopolaNominativo rebinds the
    ''' combo, so it can be put back when nothing was chosen; otherwise the combo is set to the
    ''' returned ID. The flag is still True here, so these changes also fire the change handlers.
    ''' FiltraRecord then runs once more even if the Catch was reached.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click
        Try
            VariabiliGlobali.intElementoSel = 0
            visElencoNominativiPerDoc(Me, 0, 0)
            Dim sNome As String = Trim(cmbFiltraNominativo.Text)
            PopolaNominativo()
            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                If Len2(sNome) = 0 Then cmbFiltraNominativo.Text = Nothing Else cmbFiltraNominativo.Text = sNome
            Else
                cmbFiltraNominativo.SelectedValue = VariabiliGlobali.intElementoSel
            End If

        Catch ex As Exception

        End Try
        FiltraRecord()
    End Sub

    Private Sub btnInserisci_O_GenInContratto_Click(sender As Object, e As EventArgs) Handles btnInserisci_O_GenInContratto.Click
        Inserisci_O_GenInCOntratto()
    End Sub

    ''' <summary>
    ''' Takes the vehicle ID of the current grid row. When the owner is the ContrattiCompravendita
    ''' form, the ID is handed to its _PopolaSchedaVeicolo and this list closes. Otherwise a new
    ''' contract form owned by this one is opened with its make combo filled, then cleared, before
    ''' the vehicle data is loaded.
    ''' </summary>
    Sub Inserisci_O_GenInCOntratto()
        If dgElencoVeicoli.RowCount = 0 Then Exit Sub
        Dim myrow As Integer
        Dim intIDVeicoloCliente As Integer
        myrow = dgElencoVeicoli.CurrentRow.Index 'prendo riga corrente del DataGrid
        intIDVeicoloCliente = dgElencoVeicoli.Item("col_IDVeicoloCliente", myrow).Value
        If Owner.Name = "ContrattiCompravendita" Then
            Dim Mnu As ContrattiCompravendita = Owner
            Mnu._PopolaSchedaVeicolo(intIDVeicoloCliente)
            Me.Close()
        Else
            Dim frmNuovo As New ContrattiCompravendita With {
                .Owner = Me
            }
            frmNuovo.PopolaCmbMarcaAuto()
            frmNuovo.cmbMarca.Text = Nothing
            frmNuovo._PopolaSchedaVeicolo(intIDVeicoloCliente)
            frmNuovo.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens the vehicle card only when the clicked cell lies in the col_Targa column. It does this
    ''' by comparing that column's index in the current row with the current cell's column index.
    ''' </summary>
    Private Sub dgElencoVeicoli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoVeicoli.CellClick
        If dgElencoVeicoli.RowCount = 0 Then Exit Sub
        Dim myrow As Integer
        myrow = dgElencoVeicoli.CurrentRow.Index 'mi restituisce la riga corrente
        Dim intColonna As Integer = dgElencoVeicoli.CurrentCell.ColumnIndex
        If dgElencoVeicoli.Rows(myrow).Cells("col_Targa").ColumnIndex = intColonna Then
            ApriSkVeicolo()
        End If
    End Sub

    Private Sub btnSchedaVeicolo_Click(sender As Object, e As EventArgs) Handles btnSchedaVeicolo.Click
        ApriSkVeicolo()
    End Sub
    ''' <summary>
    ''' Opens the vehicle card for the current row, using the row's vehicle and customer IDs. The
    ''' make and type combos are filled before any data is loaded, as in btnNuovo_Click. The card is
    ''' then locked to that customer: the name panel is disabled and the name buttons, filter panel
    ''' and delete button are hidden. After that the vehicle, its interventions, its documents and
    ''' its deadlines are loaded, each keyed by the same IDs.
    ''' </summary>
    Sub ApriSkVeicolo()
        If dgElencoVeicoli.RowCount = 0 Then Exit Sub
        Dim intIDVeicolo As Integer
        Dim intIDAnagrafica As Integer
        Dim myrow As Integer
        myrow = dgElencoVeicoli.CurrentRow.Index 'mi restituisce la riga corrente
        intIDVeicolo = dgElencoVeicoli.Item("col_IDVeicoloCliente", myrow).Value
        intIDAnagrafica = dgElencoVeicoli.Item("col_IDCliente", myrow).Value

        Dim newMDIChild As New Form_SchedaVeicoloCliente With {
                    .Owner = Me
                }
        newMDIChild.PopolaCmbMarcaAuto()
        newMDIChild.PopolaCmbTipoVeicolo()
        newMDIChild.FiltraSchedaCliente(intIDAnagrafica)

        newMDIChild.PanNominativo.Enabled = False
        newMDIChild.btnNominativo.Visible = False
        newMDIChild.btnApriDlgAnagrafica.Visible = False
        newMDIChild.PanelFiltri.Visible = False
        newMDIChild.btnDel.Visible = False 'non deve essere possibile cancellare il record
        newMDIChild.txtModelloAuto.Focus()

        newMDIChild.FiltraVeicoloCliente(intIDVeicolo)
        newMDIChild.FiltraIntervento(intIDAnagrafica, intIDVeicolo, Nothing, Nothing, Nothing)
        newMDIChild.FiltraElencoDocPerAuto(intIDAnagrafica, intIDVeicolo)
        newMDIChild.FiltraDgScadenzeAuto(intIDVeicolo)
        newMDIChild.btnSalva.Location = New Point(526, 2)
        newMDIChild.btnNuovo.Location = New Point(401, 2)
        newMDIChild.Show()
    End Sub

    ''' <summary>
    ''' Shows the preview modally using the DataSet last bound to the grid, so it honours the
    ''' filters that are active at that moment. Nothing happens when the grid is empty.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click
        If dgElencoVeicoli.RowCount = 0 Then Exit Sub
        Dim nuovaStampa As New StampaVeicoliVendita With {
            .Owner = Me
        }
        nuovaStampa.AnteprimaStampa(DSTabVeicoli_SchedaCliente)
        nuovaStampa.ShowDialog()
    End Sub
End Class
