Imports ObveVik.VariabiliGlobali
Imports System.Text
''' <summary>
''' Dialog that lists a country's municipalities from that country's table and leaves the chosen
''' IDComune in intElementoSel. It also writes the country name into the form that owns it. Set
''' _NomeTab, and optionally strCOmune, before showing it with an Owner, because SelezionaVoce reads
''' Owner.Name.
''' </summary>
Public Class Elenco_ComuniRegistrati2
    Public _Nazione As String
    ''' <summary>
    ''' _NomeTab is the table queried for the current country and strCOmune is an optional starting
    ''' search text. Load uses both, and both country combos replace _NomeTab through
    ''' _ClNomeTabella.
    ''' </summary>
    Public strCOmune, _NomeTab As String
    Dim cl_dbComuni As New Class_DbComuni
    ''' <summary>
    ''' When the owner form has two country combos, True sends the country name to cmbNazione_D and
    ''' False sends it to cmbNazione_D2.
    ''' </summary>
    Public _bitSkDestinatario As Boolean
    Dim intIDComune As Integer
    Dim esito As Boolean
    Dim numRiga As Integer
    Dim registra As Boolean
    ''' <summary>
    ''' Set True only by SelezionaVoce when a row exists. FormClosing reads it to decide whether
    ''' intElementoSel survives.
    ''' </summary>
    Dim VoceSelezionata As Boolean
    ''' <summary>
    ''' Stays False for the whole of Load, so the TextChanged handlers don't query while Load sets
    ''' up the controls. Load then runs FiltraRecord itself once _NomeTab is known.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean
    Private Sub Elenco_ComuniRegistrati2_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txtCercaComune.Focus()
    End Sub
    Private Sub btnEsci_Click(sender As Object, e As EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub Elenco_ComuniRegistrati2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing without a choice, including through Esci, resets intElementoSel to 0, so 0 means
        ' nothing was picked.
        If VoceSelezionata = False Then intElementoSel = 0
        txtID.Text = Nothing
    End Sub

    Private Sub Elenco_ComuniRegistrati2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()
        dgGrid.RowTemplate.Height = 22
        popolaStati()
        VoceSelezionata = False
        ' Clears any ID left from an earlier use of the dialog before the grid binds and RowEnter
        ' starts filling it again.
        intElementoSel = 0

        ' With no table name, nothing is queried and the grid stays empty until the user picks a
        ' country.
        If _NomeTab = Nothing Then
            cmbNazione.Text = Nothing
            cmbStati.Text = Nothing
        Else
            ' Setting the text to one of cmbNazione's items can select it and raise
            ' SelectedIndexChanged. That handler clears the search boxes, which is why strCOmune
            ' is written only afterwards.
            cmbNazione.Text = cl_dbComuni._ClNomeNazione(_NomeTab)
            cmbStati.Text = cl_dbComuni._ClNomeNazione(_NomeTab)
            PopolaCmbRegione()
            ' Binding cmbRegione selects its first region. Blanking it here stops that region from
            ' becoming a filter.
            cmbRegione.Text = Nothing

            If Len2(strCOmune) Then
                txtCercaComune.Text = strCOmune
                FiltraRecord()
            Else
                FiltraRecord()
            End If

        End If

        txtCercaComune.Focus()
        bitAvviaFiltro = True

    End Sub
    Private Sub cmbStati_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbStati.SelectionChangeCommitted

        If Len2(cmbStati.Text) Then
            Dim strNazione As String = Trim(cmbStati.Text)
            ' Maps the displayed country name to its table name. A missing table is reported and
            ' the previous _NomeTab is kept.
            Dim strTab As String = cl_dbComuni._ClNomeTabella(strNazione)
            If strTab = Nothing Then
                MessageBox.Show("la Tabella " & strNazione & "non è disponibile", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            _NomeTab = strTab

            FiltraRecord()
        End If

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on SelectedIndexChanged, so it also fires when the selection
    ''' changes in code. It clears every filter so the new country's list starts unfiltered.
    ''' </summary>
    Private Sub cmbNazione_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbNazione.SelectedIndexChanged
        If Len2(cmbNazione.Text) Then
            Dim strNazione As String = Trim(cmbNazione.Text)
            Dim strTab As String = cl_dbComuni._ClNomeTabella(strNazione)
            If strTab = Nothing Then
                MessageBox.Show("la Tabella " & strNazione & "non è disponibile", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            _NomeTab = strTab
            txtCercaComune.Clear()
            txtCercaXCap.Clear()
            txtSiglaProv.Clear()
            PopolaCmbRegione()
            cmbRegione.Text = Nothing
            FiltraRecord()
        End If
    End Sub
    Public Sub PopolaCmbRegione()
        ' GROUP BY gives each region once, sorted by name, for the region filter.
        Dim strSQL As String = "SELECT Regione1 FROM " & _NomeTab & " GROUP BY Regione1 ORDER BY Regione1"

        Dim dstRegione As New DataSet
        dstRegione = cl_dbComuni._DSdbComuni(strSQL, _NomeTab)

        cmbRegione.DataSource = dstRegione.Tables(_NomeTab)
        cmbRegione.DisplayMember = "Regione1"
        cmbRegione.ValueMember = "Regione1"

    End Sub
    Public Sub popolaStati()

        ' GROUP BY Descrizione lists each country name once. It fills cmbStati, which the designer
        ' hides.
        Dim strSQL As String = "SELECT " & "Descrizione" &
            " FROM Tab_CodiciISOStati WHERE IDStato > '0' GROUP BY Descrizione"

        Dim dstRep As New DataSet
        dstRep = cl._DataSet(strSQL, "Tab_CodiciISOStati")

        cmbStati.DataSource = dstRep.Tables("Tab_CodiciISOStati")
        cmbStati.DisplayMember = "Descrizione"
        cmbStati.ValueMember = "Descrizione"

    End Sub
    Private Sub dgGrid_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgGrid.RowEnter
        If dgGrid.RowCount = 0 Then Exit Sub
        ' Column 0 is the hidden IDComune column, so each row the user enters immediately becomes
        ' the current result in intElementoSel.
        intElementoSel = dgGrid(0, e.RowIndex).Value
        intIDComune = dgGrid(0, e.RowIndex).Value
        txtID.Text = dgGrid(0, e.RowIndex).Value

        numRiga = 0
        numRiga = e.RowIndex
        registra = Nothing

    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub
    Private Sub dgGrid_DoubleClick(sender As Object, e As EventArgs) Handles dgGrid.DoubleClick
        SelezionaVoce()
    End Sub
    ''' <summary>
    ''' Shared by the Scegli button and a grid double-click. It always closes the dialog, with or
    ''' without a row.
    ''' </summary>
    Sub SelezionaVoce()
        If dgGrid.RowCount = 0 Then
            VoceSelezionata = False
        Else
            VoceSelezionata = True
            ' Reads the grid's current row rather than numRiga, so the ID comes from the
            ' highlighted row.
            numRiga = dgGrid.CurrentRow.Index
            intElementoSel = dgGrid(0, numRiga).Value
            ' The owner is matched by its Name string. An owner not listed here receives only
            ' intElementoSel and no country text.
            Select Case Owner.Name
                Case Is = "FrmAnagrafiche"
                    CType(Owner, FrmAnagrafiche).txtNazione.Text = Trim(cmbNazione.Text)
                Case Is = "Form_Documenti"
                    If _bitSkDestinatario = True Then
                        CType(Owner, Form_Documenti).cmbNazione_D.Text = Trim(cmbNazione.Text)
                    Else
                        CType(Owner, Form_Documenti).cmbNazione_D2.Text = Trim(cmbNazione.Text)
                    End If
                Case Is = "FormSkIntervento"
                    If _bitSkDestinatario = True Then
                        CType(Owner, FormSkIntervento).cmbNazione_D.Text = Trim(cmbNazione.Text)
                    Else
                        CType(Owner, FormSkIntervento).cmbNazione_D2.Text = Trim(cmbNazione.Text)
                    End If

                Case Is = "Form_FattCaricoMagazzino"
                    CType(Owner, Form_FattCaricoMagazzino).cmbNazione_D.Text = Trim(cmbNazione.Text)

                Case Is = "Form_DDTFornitori"
                    CType(Owner, Form_DDTFornitori).cmbNazione_D.Text = Trim(cmbNazione.Text)

                Case Is = "VBTouch_Screen"
                    CType(Owner, VBTouch_Screen).cmbNazione_D.Text = Trim(cmbNazione.Text)
            End Select
        End If
        Me.Close()
    End Sub
    Private Sub txtCercaComune_GotFocus(sender As Object, e As EventArgs) Handles txtCercaComune.GotFocus
        txtCercaComune.BackColor = Color.Yellow
    End Sub
    Private Sub txtCercaComune_LostFocus(sender As Object, e As EventArgs) Handles txtCercaComune.LostFocus
        txtCercaComune.BackColor = Color.White
    End Sub
    Private Sub txtCercaXCap_GotFocus(sender As Object, e As EventArgs) Handles txtCercaXCap.GotFocus
        txtCercaXCap.BackColor = Color.Yellow
    End Sub
    Private Sub txtCercaXCap_LostFocus(sender As Object, e As EventArgs) Handles txtCercaXCap.LostFocus
        txtCercaXCap.BackColor = Color.White
    End Sub
    Private Sub txtSiglaProv_GotFocus(sender As Object, e As EventArgs) Handles txtSiglaProv.GotFocus
        txtSiglaProv.BackColor = Color.Yellow
    End Sub
    Private Sub txtSiglaProv_LostFocus(sender As Object, e As EventArgs) Handles txtSiglaProv.LostFocus
        txtSiglaProv.BackColor = Color.White
    End Sub
    Private Sub cmbRegione_GotFocus(sender As Object, e As EventArgs) Handles cmbRegione.GotFocus
        cmbRegione.BackColor = Color.Yellow
    End Sub
    Private Sub cmbRegione_LostFocus(sender As Object, e As EventArgs) Handles cmbRegione.LostFocus
        cmbRegione.BackColor = Color.White
    End Sub
    Private Sub txtCercaComune_TextChanged(sender As Object, e As EventArgs) Handles txtCercaComune.TextChanged
        ' All text filters query again on every keystroke once Load has finished.
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtCercaXCap_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXCap.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtSiglaProv_TextChanged(sender As Object, e As EventArgs) Handles txtSiglaProv.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub cmbRegione_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbRegione.SelectionChangeCommitted
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub cmbRegione_TextChanged(sender As Object, e As EventArgs) Handles cmbRegione.TextChanged
        If bitAvviaFiltro = True Then
            FiltraRecord()
        End If
    End Sub
    Private Sub txtCercaComune_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCercaComune.KeyDown
        ' Down arrow moves focus to the grid so the arrow keys then step through rows.
        If e.KeyCode = Keys.Down Then
            dgGrid.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The CAP, province-code and region values read here are not passed on. FiltraRecord reads the
    ''' same controls again itself.
    ''' </summary>
    Public Sub FiltraPerComune(frm As Form, strComune As String)


        If Len2(strComune) = False Then strComune = ""
        txtCercaComune.Text = strComune
        Dim strCAP As String
        Dim strSigla As String
        Dim strRegione As String

        If Len2(txtCercaXCap.Text) Then strCAP = Trim(txtCercaXCap.Text)
        If Len2(txtSiglaProv.Text) Then strSigla = Trim(txtSiglaProv.Text)
        If Len2(cmbRegione.Text) Then strRegione = Trim(cmbRegione.Text)

        FiltraRecord()

    End Sub
    ''' <summary>
    ''' Builds one query from every non-empty filter and rebinds the grid to the result.
    ''' </summary>
    Public Sub FiltraRecord()
        Dim strSql_Filtro As New StringBuilder

        ' Each filter is a prefix match. For example, "Ro" in the town box and "00" in the CAP box
        ' add AND Comune LIKE 'Ro%' AND CAP LIKE '00%', with each value first passed through
        ' Apici.
        If Trim(txtCercaComune.Text) <> String.Empty Then
            strSql_Filtro.Append(" AND Comune LIKE '" & Apici(Trim(txtCercaComune.Text)) & "%'")
        End If

        If Trim(txtCercaXCap.Text) <> String.Empty Then
            strSql_Filtro.Append(" AND CAP LIKE '" & Apici(Trim(txtCercaXCap.Text)) & "%'")
        End If

        If Trim(txtSiglaProv.Text) <> String.Empty Then
            strSql_Filtro.Append(" AND SiglaProvincia LIKE '" & Apici(Trim(txtSiglaProv.Text)) & "%'")
        End If

        If Trim(cmbRegione.Text) <> String.Empty Then
            strSql_Filtro.Append(" AND Regione1 LIKE '" & Apici(Trim(cmbRegione.Text)) & "%'")
        End If

        ' The fixed condition IDComune > 0 lets every filter start with AND. With no filters,
        ' every row with a positive ID is returned, ordered by Comune.
        Dim StrSQL As String = "SELECT IDComune, Comune, CAP, SiglaProvincia, Regione2, Regione1 FROM " & _NomeTab & " WHERE IDComune > 0 " & strSql_Filtro.ToString.Substring(0) & " ORDER BY Comune"

        Dim DsComuni As New DataSet
        DsComuni = cl_dbComuni._DSdbComuni(StrSQL, _NomeTab)

        ' Without this the grid would add a column for each result field. Instead it keeps the
        ' designer columns, which bind to these fields by DataPropertyName.
        dgGrid.AutoGenerateColumns = False
        dgGrid.DataSource = DsComuni
        dgGrid.DataMember = _NomeTab

    End Sub

End Class
