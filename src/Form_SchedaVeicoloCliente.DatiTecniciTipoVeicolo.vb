' Holds the part of the vehicle card form that covers vehicle technical data, vehicle type, the
' customer filter and the vehicle's invoice history. Picker buttons share one pattern: they reset
' intElementoSel to 0, show a dialog, reload the list, and then either apply the non-zero ID left
' in intElementoSel or put back the text saved before the reload. The type combo and the type code
' box are kept in step both ways: combo events look the code up by ID, and the code box looks the
' ID up by code. The three mass fields accept only digits and one comma while typing, and are
' normalised to two decimals when they lose focus. FiltraDettagliFatture finds the current
' vehicle's plate and binds the matching document lines to dgStorico, where CellFormatting turns
' the type ID into a label.
Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

    ' Permette di caricare solo i documenti (fatture/ricevute)
    ' associati alla targa del veicolo attualmente visualizzato.
    Public Sub FiltraDettagliFatture()
        ' Both early exits clear the grid, so an unsaved vehicle (ID 0) or a vehicle with no plate
        ' never keeps showing the previous vehicle's history.
        Try
            Dim intIDVeicoloCliente As Integer = Mod_SqlDataHelper.DbInteger(txtIDVeicolo.Text)
            If intIDVeicoloCliente = 0 Then
                dgStorico.DataSource = Nothing
                Return
            End If

            ' The plate is read from the vehicle table rather than from the form, so the history
            ' follows the saved record for this ID.
            Dim strTargaVeic As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT Targa FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = " & intIDVeicoloCliente)).Trim()
            If Len2(strTargaVeic) = 0 Then
                dgStorico.DataSource = Nothing
                Return
            End If

            ' Joins document headers to their lines and keeps only lines of type 2 or 9 for this
            ' plate, newest document first; these are the two types that dgStorico_CellFormatting
            ' labels.
            Dim strSQL As String = "SELECT TabDocumenti_Dettaglio.NumeroDocumento, " &
                                   "TabDocumenti.AnnoDocumento, " &
                                   "TabDocumenti.DataDocumento, " &
                                   "TabDocumenti_Dettaglio.IDTipoDocumento, " &
                                   "TabDocumenti_Dettaglio.CodiceArticolo, " &
                                   "TabDocumenti_Dettaglio.Descrizione, " &
                                   "TabDocumenti_Dettaglio.UnitàMisura, " &
                                   "TabDocumenti_Dettaglio.AliquotaIVA, " &
                                   "TabDocumenti_Dettaglio.Quantità, " &
                                   "TabDocumenti_Dettaglio.PrezzoUnitario, " &
                                   "TabDocumenti_Dettaglio.Sconto1, " &
                                   "TabDocumenti_Dettaglio.Sconto2, " &
                                   "TabDocumenti_Dettaglio.Sconto3, " &
                                   "TabDocumenti_Dettaglio.TotaleImponibile, " &
                                   "TabDocumenti.RagSociale_Nominativo, " &
                                   "TabDocumenti.Targa " &
                                   "FROM TabDocumenti " &
                                   "INNER JOIN TabDocumenti_Dettaglio ON TabDocumenti.IDDocumento = TabDocumenti_Dettaglio.IDDocumento " &
                                   "WHERE TabDocumenti.Targa = '" & Trim(Mod_FunzioniSQL.Apici(strTargaVeic)) & "' " &
                                   "AND TabDocumenti_Dettaglio.IDTipoDocumento IN (2, 9) " &
                                   "ORDER BY TabDocumenti.DataDocumento DESC"

            Dim dsStorico As DataSet = cl._DataSet(strSQL, "TabDocumenti")
            ' With auto-generation off, only the columns defined on the grid are shown, and they
            ' bind by their DataPropertyName; DataMember must equal the table name passed to
            ' _DataSet.
            dgStorico.AutoGenerateColumns = False
            dgStorico.DataSource = dsStorico
            dgStorico.DataMember = "TabDocumenti"
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dello storico fatture del veicolo." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore storico veicolo",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' La griglia usa il tipo documento per mostrare una descrizione leggibile.
    Private Sub dgStorico_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgStorico.CellFormatting
        ' Runs for every cell that is painted, so any failure is swallowed here instead of raising
        ' a dialog on each repaint.
        Try
            Dim row As Integer = e.RowIndex
            Dim col As Integer = e.ColumnIndex
            ' A negative row index means the header row, which has no data row to read.
            If row < 0 Then Return

            Dim rw As DataGridViewRow = dgStorico.Rows(row)
            ' The hidden type column decides the label; any type other than 2 or 9 leaves
            ' colNomeDoc unchanged.
            Dim IDTipoDoc As Integer = dgStorico("Str_IDTipoDocumento", row).Value
            If IDTipoDoc = 2 Then
                dgStorico("colNomeDoc", row).Value = "FATTURA"
            ElseIf IDTipoDoc = 9 Then
                dgStorico("colNomeDoc", row).Value = "RICEVUTA"
            End If

        Catch ex As Exception
            ' Ignora qualsiasi errore di formattazione della griglia
        End Try
    End Sub
    ''' <summary>
    ''' Each edit box follows the same pair: GotFocus highlights it with YellowColor and LostFocus
    ''' restores it with WhiteColor.
    ''' </summary>
    Private Sub txtMassaRimorchiabile_GotFocus(sender As Object, e As EventArgs) Handles txtMassaRimorchiabile.GotFocus
        YellowColor(txtMassaRimorchiabile)
    End Sub
    ''' <summary>
    ''' Normalises the value on exit: empty or unparseable text becomes 0, and N2 formats it with
    ''' the current culture; under a culture with comma decimals and dot grouping, "1500" becomes
    ''' "1.500,00".
    ''' </summary>
    Private Sub txtMassaRimorchiabile_LostFocus(sender As Object, e As EventArgs) Handles txtMassaRimorchiabile.LostFocus
        WhiteColor(txtMassaRimorchiabile)
        Dim decQuantit As Decimal
        If Len2(txtMassaRimorchiabile.Text) = 0 Then
            decQuantit = 0
        Else
            ' NumberStyles.Any accepts grouping separators and signs, so text already formatted by
            ' an earlier exit parses back to the same value.
            If Not Decimal.TryParse(txtMassaRimorchiabile.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, decQuantit) Then decQuantit = 0
        End If
        txtMassaRimorchiabile.Text = String.Format("{0:N2}", decQuantit)
    End Sub

    Private Sub txtTara_GotFocus(sender As Object, e As EventArgs) Handles txtTara.GotFocus
        YellowColor(txtTara)
    End Sub
    ''' <summary>
    ''' Same normalisation as the towable mass field: blank or invalid becomes 0, and the shown
    ''' value always has two decimals.
    ''' </summary>
    Private Sub txtTara_LostFocus(sender As Object, e As EventArgs) Handles txtTara.LostFocus
        WhiteColor(txtTara)
        Dim decQuantit As Decimal
        If Len2(txtTara.Text) = 0 Then
            decQuantit = 0
        Else
            If Not Decimal.TryParse(txtTara.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, decQuantit) Then decQuantit = 0
        End If
        txtTara.Text = String.Format("{0:N2}", decQuantit)
    End Sub

    Private Sub txtMassaComplessiva_GotFocus(sender As Object, e As EventArgs) Handles txtMassaComplessiva.GotFocus
        YellowColor(txtMassaComplessiva)
    End Sub
    ''' <summary>
    ''' Same normalisation as the other mass fields, so all three always show a two-decimal number
    ''' after editing.
    ''' </summary>
    Private Sub txtMassaComplessiva_LostFocus(sender As Object, e As EventArgs) Handles txtMassaComplessiva.LostFocus
        WhiteColor(txtMassaComplessiva)
        Dim decQuantit As Decimal
        If Len2(txtMassaComplessiva.Text) = 0 Then
            decQuantit = 0
        Else
            If Not Decimal.TryParse(txtMassaComplessiva.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, decQuantit) Then decQuantit = 0
        End If
        txtMassaComplessiva.Text = String.Format("{0:N2}", decQuantit)
    End Sub

    Private Sub txtOmologazioneGancioTraino_GotFocus(sender As Object, e As EventArgs) Handles txtOmologazioneGancioTraino.GotFocus
        YellowColor(txtOmologazioneGancioTraino)
    End Sub
    Private Sub txtOmologazioneGancioTraino_LostFocus(sender As Object, e As EventArgs) Handles txtOmologazioneGancioTraino.LostFocus
        WhiteColor(txtOmologazioneGancioTraino)
    End Sub

    Private Sub txtOmologazioneGas_GotFocus(sender As Object, e As EventArgs) Handles txtOmologazioneGas.GotFocus
        YellowColor(txtOmologazioneGas)
    End Sub
    Private Sub txtOmologazioneGas_LostFocus(sender As Object, e As EventArgs) Handles txtOmologazioneGas.LostFocus
        WhiteColor(txtOmologazioneGas)
    End Sub

    Private Sub txtAssi_GotFocus(sender As Object, e As EventArgs) Handles txtAssi.GotFocus
        YellowColor(txtAssi)
    End Sub
    Private Sub txtAssi_LostFocus(sender As Object, e As EventArgs) Handles txtAssi.LostFocus
        WhiteColor(txtAssi)
    End Sub

    ''' <summary>
    ''' Filters keystrokes so only digits, backspace and one decimal comma get through; any rejected
    ''' key is replaced with Chr(0).
    ''' </summary>
    Private Sub txtMassaRimorchiabile_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMassaRimorchiabile.KeyPress
        'space:32 .:46 back:8 ,:44
        Dim t As Short
        t = Asc(e.KeyChar)
        ' The period (46) and comma (44) pass this test because they are named explicitly; they
        ' then reach the Else, where they are not above 57 and so are kept.
        If (t < 48 And t <> 24 And t <> 8) And e.KeyChar <> "." And e.KeyChar <> "," Then
            t = 0
        Else
            If t > 57 Then
                t = 0
            End If
        End If
        ' A period is turned into a comma, so "12" followed by "." becomes "12,".
        If e.KeyChar = "." Then
            t = 44
        End If
        ' A comma cannot be the first character: typing "," into an empty box gives 0.
        If txtMassaRimorchiabile.TextLength = 0 And t = 44 Then
            t = 0
        End If
        ' A second comma is refused: in "1,5" the comma is at index 1, which is greater than 0, so
        ' a new "," or "." becomes 0.
        If t = 44 And txtMassaRimorchiabile.Text.IndexOf(",") > 0 Then
            t = 0
        End If
        e.KeyChar = Chr(t)
    End Sub

    ''' <summary>
    ''' Same key filter as the towable mass field: digits, backspace and a single comma that cannot
    ''' come first.
    ''' </summary>
    Private Sub txtTara_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTara.KeyPress
        'space:32 .:46 back:8 ,:44
        Dim t As Short
        t = Asc(e.KeyChar)
        If (t < 48 And t <> 24 And t <> 8) And e.KeyChar <> "." And e.KeyChar <> "," Then
            t = 0
        Else
            If t > 57 Then
                t = 0
            End If
        End If
        If e.KeyChar = "." Then
            t = 44
        End If
        If txtTara.TextLength = 0 And t = 44 Then
            t = 0
        End If
        If t = 44 And txtTara.Text.IndexOf(",") > 0 Then
            t = 0
        End If
        e.KeyChar = Chr(t)
    End Sub

    ''' <summary>
    ''' Same key filter as the other two mass fields.
    ''' </summary>
    Private Sub txtMassaComplessiva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMassaComplessiva.KeyPress
        'space:32 .:46 back:8 ,:44
        Dim t As Short
        t = Asc(e.KeyChar)
        If (t < 48 And t <> 24 And t <> 8) And e.KeyChar <> "." And e.KeyChar <> "," Then
            t = 0
        Else
            If t > 57 Then
                t = 0
            End If
        End If
        If e.KeyChar = "." Then
            t = 44
        End If
        If txtMassaComplessiva.TextLength = 0 And t = 44 Then
            t = 0
        End If
        If t = 44 And txtMassaComplessiva.Text.IndexOf(",") > 0 Then
            t = 0
        End If
        e.KeyChar = Chr(t)
    End Sub

    ''' <summary>
    ''' The current text is saved before PopolaCmbMarcaAuto reloads the list, because the reload can
    ''' replace the displayed value.
    ''' </summary>
    Private Sub btnMarca_Click(sender As Object, e As EventArgs) Handles btnMarca.Click
        intElementoSel = 0
        DlgMarcheVeicolo.ShowDialog()
        Dim txt As String = cmbMarca.Text
        PopolaCmbMarcaAuto()
        ' A zero ID means the dialog closed with no choice, so the saved text is put back;
        ' otherwise the combo is moved to the chosen make ID.
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If Len2(txt) = 0 Then
                cmbMarca.Text = Nothing
            Else
                cmbMarca.Text = txt
            End If
            Exit Sub
        Else
            cmbMarca.SelectedValue = intElementoSel
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The trimmed model and make are passed to the dialog as starting values; blank fields go in
    ''' as empty strings.
    ''' </summary>
    Private Sub btnModello_Click(sender As Object, e As EventArgs) Handles btnModello.Click
        intElementoSel = 0
        Dim strModello As String
        Dim strMarca As String
        If Len2(txtModelloAuto.Text) = 0 Then
            strModello = ""
        Else
            strModello = Trim(txtModelloAuto.Text)
        End If
        If Len2(cmbMarca.Text) = 0 Then
            strMarca = ""
        Else
            strMarca = Trim(cmbMarca.Text)
        End If
        Dim dlg As DlgModelli_Veicoli = New DlgModelli_Veicoli
        With dlg
            .Owner = Me
            ._strMarca = strMarca
            ._strModello = strModello
            .ShowDialog()
        End With
        Dim _ModelloAuto As String = txtModelloAuto.Text
        ' Autocomplete is rebuilt for the make shown now, so new models added in the dialog show
        ' up as suggestions.
        PopolaTxtModelloVeicolo(cmbMarca.Text)
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If Len2(_ModelloAuto) = 0 Then
                txtModelloAuto.Text = Nothing
            Else
                txtModelloAuto.Text = _ModelloAuto
            End If
            Exit Sub
        Else
            ' On a selection, the model row fills the technical fields and also overwrites the
            ' make; if several rows matched, the values from the last row would remain.
            Dim strSql As String
            strSql = "SELECT * FROM TabVeicoli_Modelli WHERE IDModello = " & intElementoSel
            Dim ds As DataSet = cl._DataSet(strSql, "TabVeicoli_Modelli")

            For n As Integer = 0 To ds.Tables(0).Rows.Count - 1
                txtModelloAuto.Text = ds.Tables(0).Rows(n).Item("ModelloVeicolo").ToString
                txtTipomotore.Text = ds.Tables(0).Rows(n).Item("Tipomotore").ToString
                txtCilindrata.Text = ds.Tables(0).Rows(n).Item("Cilindrata").ToString
                txtKilowatt.Text = ds.Tables(0).Rows(n).Item("Kilowatt").ToString
                txtCavalli.Text = ds.Tables(0).Rows(n).Item("Cavalli").ToString
                txtValvole.Text = ds.Tables(0).Rows(n).Item("Valvole").ToString
                cmbMarca.Text = ds.Tables(0).Rows(n).Item("Marca").ToString
                txtAlimentazione.Text = ds.Tables(0).Rows(n).Item("Alimentazione").ToString
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the autocomplete list for the model box, limited to the given make; an empty make
    ''' leaves the condition out and lists every model in alphabetical order.
    ''' </summary>
    Sub PopolaTxtModelloVeicolo(Marca As String)
        Dim strSql As String
        Dim strCondizione As String
        If Len2(Marca) <> 0 Then
            strCondizione = "WHERE Marca = '" & Mod_FunzioniSQL.Apici(Marca) & "' "
        Else
            strCondizione = Nothing
        End If
        strSql = "SELECT ModelloVeicolo FROM TabVeicoli_Modelli " & strCondizione & " Order by ModelloVeicolo "
        Dim ds As DataSet = cl._DataSet(strSql, "TabVeicoli_Modelli")
        Dim items As New AutoCompleteStringCollection()
        For n As Integer = 0 To ds.Tables(0).Rows.Count - 1
            items.Add(ds.Tables(0).Rows(n).Item("ModelloVeicolo").ToString)
        Next
        Me.txtModelloAuto.AutoCompleteSource = AutoCompleteSource.CustomSource
        Me.txtModelloAuto.AutoCompleteCustomSource = items
        Me.txtModelloAuto.AutoCompleteMode = AutoCompleteMode.SuggestAppend
    End Sub
    ''' <summary>
    ''' Same save, reload and restore-or-select pattern as the make picker, applied to the tariff
    ''' code combo.
    ''' </summary>
    Private Sub btnCodTariffa_Click(sender As Object, e As EventArgs) Handles btnCodTariffa.Click
        intElementoSel = 0
        DlgElencoServizi_CodTariffa.ShowDialog()
        Dim txt As String = cmbCodTariffa.Text
        PopolaCmbCodTariffa()
        If intElementoSel = 0 Or intElementoSel = Nothing Then
            If Len2(txt) = 0 Then
                cmbCodTariffa.Text = Nothing
            Else
                cmbCodTariffa.Text = txt
            End If
            Exit Sub
        Else
            cmbCodTariffa.SelectedValue = intElementoSel
            Exit Sub
        End If
    End Sub

    Private Sub btnApriDlgAnagraficaXFiltroScheda_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagraficaXFiltroScheda.Click
        ApriDLgRicercaXFiltroScheda(Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing if a dlgAnagrafica window is already open, so repeated keystrokes do not stack
    ''' several search windows.
    ''' </summary>
    Public Sub ApriDLgRicercaXFiltroScheda(strCarattere As String) ' Se scrivi sulla tastiera ti apre il dialog con lo spazio giusto per accoglierti
        If VerificaFormAperto("dlgAnagrafica") = True Then
            Exit Sub
        End If
        intElementoSel = 0
        VisualizzaFormDlgAnagraficaXFiltroScheda(strCarattere)
    End Sub


    ''' <summary>
    ''' Opens the customer search as a non-modal dropdown placed over the filter box, as wide as the
    ''' box and 300 pixels high.
    ''' </summary>
    Sub VisualizzaFormDlgAnagraficaXFiltroScheda(strCarattere As String)
        Dim _FrmAnag As New dlgAnagrafica
        ' The typed character becomes the first character of the search, and the caret goes after
        ' it so typing carries on in the dialog.
        _FrmAnag.txtCercaXRagSociale.Text = strCarattere
        _FrmAnag.txtCercaXRagSociale.SelectionStart = _FrmAnag.txtCercaXRagSociale.Text.Length

        Dim lngX As String = Recuperacoordinate_Oggetto(txtAnagraficaXFiltroScheda, "X")
        Dim lngY As String = Recuperacoordinate_Oggetto(txtAnagraficaXFiltroScheda, "Y")

        Dim lngLarghFrmPadre As Integer = txtAnagraficaXFiltroScheda.Width
        _FrmAnag.ClientSize = New Size(lngLarghFrmPadre, 300)

        _FrmAnag.Owner = Me
        _FrmAnag.Location = New Point(lngX, lngY)

        _FrmAnag.Visualizza(Me, 0, 1, "Rag Sociale")
        ' This flag on the dialog marks that it was opened for the card filter and not for the
        ' main customer field.
        _FrmAnag.txtAnagraficaXFiltroScheda = "True"
        _FrmAnag.Show()
    End Sub

    ''' <summary>
    ''' Whether or not a customer was chosen, the card is reset with NuovoVeicolo and the record
    ''' list is refiltered, so the screen always matches the filter box.
    ''' </summary>
    Private Sub BtnAnagraficaXFiltroScheda_Click(sender As Object, e As EventArgs) Handles BtnAnagraficaXFiltroScheda.Click
        Try
            intElementoSel = 0
            visElencoNominativiPerDoc(Me, 0, 0)
            Dim strTemp As String = Trim(txtAnagraficaXFiltroScheda.Text)
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(strTemp) = 0 Then
                    txtAnagraficaXFiltroScheda.Text = Nothing
                Else
                    txtAnagraficaXFiltroScheda.Text = strTemp
                End If
            Else
                ' The chosen ID is stored next to the filter box, and the displayed name is read
                ' back from ANAGRAFICA.
                txtIDAnagraficaXFiltroScheda.Text = intElementoSel
                strTemp = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica =" & intElementoSel)
                txtAnagraficaXFiltroScheda.Text = Trim(strTemp)
            End If
            NuovoVeicolo()
            FiltraRecord()
        Catch ex As Exception
            MessageBox.Show("Errore durante il filtro per anagrafica." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore filtro anagrafica",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Backspace clears the whole filter, not just one character: both IDs go to 0, the edited name
    ''' is cleared, and the card and list are reset.
    ''' </summary>
    Private Sub txtAnagraficaXFiltroScheda_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAnagraficaXFiltroScheda.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                txtAnagraficaXFiltroScheda.Text = Nothing
                txtIDAnagraficaXFiltroScheda.Text = 0
                txtIDAnagrafica.Text = 0
                txtNomInModifica.Text = Nothing
                NuovoVeicolo()
                FiltraRecord()
            ' The down arrow opens ApriDLgRicerca with the current text, not the filter dropdown
            ' that typing opens.
            Case Keys.Down
                If Len2(txtAnagraficaXFiltroScheda.Text) = 0 Then 'campo vuoto
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtAnagraficaXFiltroScheda.Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Typing any character other than backspace or space opens the filter dropdown; Enter opens it
    ''' empty, and any other key starts the search with that character.
    ''' </summary>
    Private Sub txtAnagraficaXFiltroScheda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAnagraficaXFiltroScheda.KeyPress
        If e.KeyChar <> Convert.ToChar(Keys.Back) AndAlso e.KeyChar <> Convert.ToChar(Keys.Space) Then
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                ApriDLgRicercaXFiltroScheda(Nothing)
            Else

                ApriDLgRicercaXFiltroScheda(e.KeyChar)               'Chiamalo se scrivi sulla tastiera
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a customer ID; with an empty ID box nothing opens, and otherwise the contact form is
    ''' shown modally for that ID.
    ''' </summary>
    Private Sub lnkDatiContattoCliente_Click(sender As Object, e As EventArgs) Handles lnkDatiContattoCliente.Click
        Dim IDAnagrafica As Integer
        If Len2(txtIDAnagrafica.Text) = 0 Then
            IDAnagrafica = 0
            Exit Sub
        Else
            IDAnagrafica = Mod_SqlDataHelper.DbInteger(txtIDAnagrafica.Text)
        End If
        Dim FrmContatto As New frmDatiContattoCliente
        With FrmContatto
            .Owner = Me
            .IDAnagrafica = Mod_SqlDataHelper.DbInteger(IDAnagrafica)
            .ShowDialog()
        End With
    End Sub

    Private Sub txtCodTipoVeicolo_TextChanged(sender As Object, e As EventArgs) Handles txtCodTipoVeicolo.TextChanged
    End Sub

    Private Sub TabCondizioniVeicolo_Click(sender As Object, e As EventArgs) Handles TabCondizioniVeicolo.Click

    End Sub

    Private Sub txtCodTipoVeicolo_GotFocus(sender As Object, e As EventArgs) Handles txtCodTipoVeicolo.GotFocus
        YellowColor(txtCodTipoVeicolo)
    End Sub

    ''' <summary>
    ''' The code and description are saved before PopolaCmbTipoVeicolo reloads the combo, so they
    ''' can be put back if the dialog closes with no choice.
    ''' </summary>
    Private Sub btnSKTipoVeicolo_Click(sender As Object, e As EventArgs) Handles btnSKTipoVeicolo.Click
        Try

            intElementoSel = 0
            Dim dlg As DlgTipoVeicoli = New DlgTipoVeicoli
            dlg.Owner = Me

            dlg.ShowDialog()
            Dim _txtcodice As String = txtCodTipoVeicolo.Text
            Dim _txtdescrizione As String = cmbTipoVeicolo.Text
            PopolaCmbTipoVeicolo()
            If intElementoSel = 0 Or intElementoSel = Nothing Then
                If Len2(_txtdescrizione) = 0 Then
                    cmbTipoVeicolo.Text = Nothing
                    txtCodTipoVeicolo.Text = Nothing
                Else
                    cmbTipoVeicolo.Text = _txtdescrizione
                    txtCodTipoVeicolo.Text = _txtcodice
                End If
            Else
                ' On a selection the combo moves to the new ID and the code is read from
                ' TabVeicolo_Tipo, so both controls show the same type.
                cmbTipoVeicolo.SelectedValue = intElementoSel
                txtCodTipoVeicolo.Text = cl.sqlScalar_str("SELECT CodTipo FROM TabVeicolo_Tipo WHERE IDTipoVeicolo = " & intElementoSel)
            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante l'aggiornamento del tipo veicolo." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore tipo veicolo",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Raised only when the user commits a choice in the list, so the code box updates at once; a
    ''' blank text clears the code.
    ''' </summary>
    Private Sub cmbTipoVeicolo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.SelectionChangeCommitted
        ' Sincronia immediata del campo codice quando l'utente seleziona una voce.
        If Len2(cmbTipoVeicolo.Text) = 0 Then
            txtCodTipoVeicolo.Text = Nothing
        Else
            Dim IDSelezionato As Integer = cmbTipoVeicolo.SelectedValue
            txtCodTipoVeicolo.Text = cl.sqlScalar_str("SELECT CodTipo FROM TabVeicolo_Tipo WHERE IDTipoVeicolo = " & IDSelezionato)
        End If
    End Sub

    ''' <summary>
    ''' Handles every text change, including ones made by code, so each guard below leaves the code
    ''' box empty rather than stale.
    ''' </summary>
    Private Sub cmbTipoVeicolo_TextChanged(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.TextChanged
        Try
            ' The controls may not exist yet while the form is still being built.
            If cmbTipoVeicolo Is Nothing OrElse txtCodTipoVeicolo Is Nothing Then Return

            ' Reset di sicurezza quando nessun tipo e selezionato.
            If Len2(cmbTipoVeicolo.Text) = 0 Then
                txtCodTipoVeicolo.Text = ""
                Return
            End If

            If cmbTipoVeicolo.SelectedValue Is Nothing OrElse cmbTipoVeicolo.SelectedValue Is DBNull.Value Then
                txtCodTipoVeicolo.Text = ""
                Return
            End If

            ' Evita casting invalidi quando SelectedValue contiene DataRowView.
            If TypeOf cmbTipoVeicolo.SelectedValue Is DataRowView Then
                txtCodTipoVeicolo.Text = ""
                Return
            End If

            Dim IDSelezionato As Integer = Mod_SqlDataHelper.DbInteger(cmbTipoVeicolo.SelectedValue)
            If IDSelezionato = 0 Then
                txtCodTipoVeicolo.Text = ""
                Return
            End If

            ' A missing row or null result is turned into text by SafeText and trimmed before it
            ' is shown.
            txtCodTipoVeicolo.Text = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT CodTipo FROM TabVeicolo_Tipo WHERE IDTipoVeicolo = " & IDSelezionato)).Trim()

        Catch ex As Exception
            MessageBox.Show("Errore durante il recupero del codice tipo veicolo." & vbCrLf &
                            "Dettaglio errore: " & ex.Message, "Errore tipo veicolo",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmbTipoVeicolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoVeicolo.SelectedIndexChanged

    End Sub

    Private Sub lnkRicercaTipoVeicolo_Click(sender As Object, e As EventArgs) Handles lnkRicercaTipoVeicolo.Click
        Search_TipoVeicolo()
    End Sub

    Private Sub txtCodTipoVeicolo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodTipoVeicolo.KeyDown
        ' Supporta la ricerca rapida dal campo codice senza usare il dialog.
        If e.KeyCode = Keys.Enter Then
            Search_TipoVeicolo()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a type by the code typed in the box: an empty code does nothing, a known code
    ''' selects its ID in the combo, and an unknown code clears both fields.
    ''' </summary>
    Private Sub Search_TipoVeicolo()
        If Len2(txtCodTipoVeicolo.Text) = 0 Then
            Return
        End If

        Dim IDTipoVeic As Integer = cl._sqlScalar_int("SELECT IDTipoVeicolo FROM TabVeicolo_Tipo WHERE CodTipo = '" & Trim(Mod_FunzioniSQL.Apici(txtCodTipoVeicolo.Text)) & "'", Nothing)

        If IDTipoVeic <> 0 Then
            ' Setting SelectedValue can raise the combo's change events, and
            ' cmbTipoVeicolo_TextChanged then rewrites the code box from the table.
            cmbTipoVeicolo.SelectedValue = IDTipoVeic
        Else
            cmbTipoVeicolo.Text = Nothing
            txtCodTipoVeicolo.Text = Nothing
        End If
    End Sub

    Private Sub txtCodTipoVeicolo_LostFocus(sender As Object, e As EventArgs) Handles txtCodTipoVeicolo.LostFocus
        WhiteColor(txtCodTipoVeicolo)
    End Sub

End Class
