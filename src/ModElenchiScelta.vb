''' <summary>
''' Parti comuni delle finestre di scelta da elenco (dlgAnagrafica, dlgArticoli,
''' Form_RicercaNominativi, SelArticoliSmall, Elenco_ComuniRegistrati) e delle loro caselle a
''' discesa: riga scelta, tasti della casella di ricerca e della griglia.
''' </summary>
Module ModElenchiScelta

    ''' <summary>
    ''' ID (nella colonna strColonnaID) della riga corrente della griglia, o della prima se nessuna
    ''' è corrente; 0 se la griglia è vuota.
    ''' </summary>
    Public Function IDRigaScelta(ByVal dg As DataGridView, ByVal strColonnaID As String) As Integer
        If dg.RowCount = 0 Then Return 0
        Dim riga As DataGridViewRow = If(dg.CurrentRow, dg.Rows(0))
        Return DbInteger(riga.Cells(strColonnaID).Value)
    End Function

    ''' <summary>Testo della cella strColonna nella stessa riga di IDRigaScelta.</summary>
    Public Function TestoRigaScelta(ByVal dg As DataGridView, ByVal strColonna As String) As String
        If dg.RowCount = 0 Then Return ""
        Dim riga As DataGridViewRow = If(dg.CurrentRow, dg.Rows(0))
        Return Trim(SafeText(riga.Cells(strColonna).Value))
    End Function

    ''' <summary>Casella di ricerca: Giù passa alla griglia, Invio sceglie.</summary>
    Private Sub TastoInCasellaRicerca(ByVal e As KeyEventArgs, ByVal dg As DataGridView, ByVal scegli As Action)
        Select Case e.KeyCode
            Case Keys.Down
                If dg.RowCount > 0 Then dg.Focus()
                e.Handled = True
            Case Keys.Enter
                scegli()
                e.Handled = True
                e.SuppressKeyPress = True
        End Select
    End Sub

    ''' <summary>Griglia: Invio sceglie la riga corrente invece di scendere alla successiva.</summary>
    Private Sub TastoInGriglia(ByVal e As KeyEventArgs, ByVal scegli As Action)
        If e.KeyCode = Keys.Enter Then
            scegli()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Collega i tasti di un elenco di scelta: nelle caselle di ricerca Giù passa alla griglia e
    ''' Invio sceglie; nella griglia Invio e il doppio clic su una riga scelgono.
    ''' </summary>
    Public Sub CollegaTastiElenco(ByVal dg As DataGridView, ByVal scegli As Action, ByVal ParamArray caselle As Control())
        For Each c As Control In caselle
            AddHandler c.KeyDown, Sub(s, e) TastoInCasellaRicerca(e, dg, scegli)
        Next
        AddHandler dg.KeyDown, Sub(s, e) TastoInGriglia(e, scegli)
        AddHandler dg.CellDoubleClick, Sub(s, e)
                                           If e.RowIndex >= 0 Then scegli()
                                       End Sub
    End Sub

    ''' <summary>
    ''' Elenco modale: lascia in intElementoSel l'ID della riga scelta e chiude con OK; senza righe
    ''' non fa nulla. Chi chiude in altro modo lascia intElementoSel a 0 (vedi AzzeraSeNonScelto).
    ''' </summary>
    Public Sub ScegliRigaEChiudi(ByVal frm As Form, ByVal dg As DataGridView, ByVal strColonnaID As String)
        Dim intID As Integer = IDRigaScelta(dg, strColonnaID)
        If intID = 0 Then Exit Sub
        intElementoSel = intID
        frm.DialogResult = DialogResult.OK
        frm.Close()
    End Sub

    ''' <summary>Da chiamare alla chiusura di un elenco modale: senza scelta intElementoSel torna 0.</summary>
    Public Sub AzzeraSeNonScelto(ByVal frm As Form)
        If frm.DialogResult <> DialogResult.OK Then intElementoSel = 0
    End Sub

    ''' <summary>Lega un elenco a una combo con una voce vuota in testa (ID 0) e la posiziona su intIDCorrente.</summary>
    Public Sub LegaComboConVoceVuota(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal strTesto As String, ByVal strID As String, ByVal intIDCorrente As Integer)
        Dim vuota As DataRow = dt.NewRow()
        vuota(strID) = 0
        vuota(strTesto) = ""
        dt.Rows.InsertAt(vuota, 0)
        cmb.DisplayMember = strTesto
        cmb.ValueMember = strID
        cmb.DataSource = dt
        cmb.SelectedValue = intIDCorrente
    End Sub

End Module
