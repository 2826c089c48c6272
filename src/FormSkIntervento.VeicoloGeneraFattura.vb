Imports System.ComponentModel
Imports System.Text

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Manages a workshop job sheet's detail grid and header: rows of dgDettagli are addressed
    ''' through the nCol_ index fields, moved by removing and reinserting them, and linked back to
    ''' item records through the item ID column. Entering a plate or chassis number loads the
    ''' vehicle and its customer, and a plate entry then checks for another open sheet with that
    ''' plate, which can replace the current one on screen. The numbering series box opens a lookup
    ''' popup and, while Registra is True, recomputes the document number from the document year.
    ''' Invoice generation requires the sheet to be saved and unchanged, fills a new Form_Documenti
    ''' from it, and then resets this form.
    ''' </summary>
    Public bitmodificaInRiga As Boolean
    Dim nCol_Magazzino As Integer
    Dim ncol_TipoConto As Integer
    Dim ncol_CentroDiCosto As Integer

    ''' <summary>
    ''' Opens the item record for the current line in a modal Form_Articoli. It does so only when
    ''' the line's item ID is non-zero, the item still exists in ARTICOLI, and privilege 3 is
    ''' granted to the connected user. Lines built by AggiungiDatiVeicoliInDoc carry ID 0, so the
    ''' menu does nothing on them.
    ''' </summary>
    Private Sub MnuApriArticolo_Click(sender As Object, e As EventArgs) Handles MnuApriArticolo.Click
        Dim nRow As Integer = dgDettagli.CurrentCell.RowIndex
        Dim intIDArticolo As Integer = Me.dgDettagli.Item(nCol_IDarticolo, nRow).Value
        Dim intRowRecIndex As Integer

        If intIDArticolo = 0 Then Exit Sub
        ' The row index is kept so the same line can be reselected after the dialog closes.
        intRowRecIndex = dgDettagli.CurrentRow.Index
        If cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = '" & intIDArticolo & "'", Nothing) > 0 Then
            Dim f As New Form_Articoli
            If Mod_SQL_UTENTI.verificaPrivilegi(3, intIDUtenteConnesso) = True Then
                f.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                f.Owner = Me
                f.AttivaFiltroInCmb = 0 'disattivo filtro cmbTipologie 
                f.PopolaComboBox()
                ' The filter is turned back on right after the lists are filled, so only that
                ' initial fill runs unfiltered.
                f.AttivaFiltroInCmb = 1
                f.ImpostazioniInizialiMagazzino(intIDArticolo)
                f.FIltraArticolo(intIDArticolo)
                f.MOdalitaMOdificaInDocumento()
                f.ShowDialog()
                bitmodificaInRiga = False
            Else
                ' Without the privilege the method leaves silently, with no message and no change
                ' to the selection.
                Exit Sub
            End If
        Else
            MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
            Exit Sub
        End If
        ' Clears the selection from the first row, then selects the row that was current before
        ' the dialog opened.
        dgDettagli.Rows(0).Selected = False
        dgDettagli.Rows(intRowRecIndex).Selected = True
    End Sub

    Private Sub MnuSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaSu.Click
        SpostaRigaSù()
    End Sub

    Private Sub MnuSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles MnuSpostaRigaGiù.Click
        SpostaRigaGiù()
    End Sub

    ''' <summary>
    ''' Moves the current line up one place by removing the row object and reinserting it at the
    ''' index above, so all its cell values travel with it; for example, index 3 becomes index 2.
    ''' Rows.Remove and Rows.Insert work only while the grid is not data-bound. The first row (index
    ''' 0) is left where it is.
    ''' </summary>
    Sub SpostaRigaSù()
        'SPOSTA ROW SELEZIONATA IN SU
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim i As Int32 = dgDettagli.CurrentCell.RowIndex
        If i <= 0 Then Exit Sub
        ' Full-row mode is set only for the move, so the whole row is highlighted. RowHeaderSelect
        ' is restored afterwards.
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim rw As DataGridViewRow = dgDettagli.Rows(i)
        dgDettagli.Rows.Remove(rw)
        dgDettagli.Rows.Insert(i - 1, rw)
        dgDettagli.Rows(i - 1).Selected = True
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, i - 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, i - 1)
        i -= 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Mirror of SpostaRigaSù. The last row (index Rows.Count - 1) cannot move down; otherwise, for
    ''' example, index 3 is reinserted at index 4.
    ''' </summary>
    Sub SpostaRigaGiù()
        'SPOSTA ROW SELEZIONATA IN GIU 
        If dgDettagli.Rows.Count = 0 Then Exit Sub
        Dim i As Int32 = dgDettagli.CurrentCell.RowIndex
        If i >= dgDettagli.Rows.Count - 1 Then Exit Sub
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Dim rw As DataGridViewRow = dgDettagli.Rows(i)
        dgDettagli.Rows.Remove(rw)
        dgDettagli.Rows.Insert(i + 1, rw)
        dgDettagli.Rows(i + 1).Selected = True
        dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, i + 1).Selected = True
        dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, i + 1)
        i += 1
        dgDettagli.Refresh()
        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        dgDettagli.CurrentRow.Selected = True
    End Sub


    ''' <summary>
    ''' Same numbering steps as cmbNr2_Validating, but without the exception guard, and DataDoc is
    ''' read even when Registra is False. It has no Handles clause, so it runs only where it is
    ''' called by name.
    ''' </summary>
    Sub cmbNr2_Validated()
        Dim DataPre As Date
        Dim strNumerazione As String
        DataPre = Me.DataDoc.Text
        intAnnoDocumento = Convert.ToInt32(DataPre.Year)
        If Registra = True Then
            ' An empty series is passed as an empty string. SQL_NuovoNumeroDoc receives the year,
            ' the series and the document type, and the suffix box then shows a slash followed by
            ' the year.
            If Len2(cmbNr2.Text) = 0 Then strNumerazione = "" Else strNumerazione = Trim(cmbNr2.Text)
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumerazione, intTipoDocumento)
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
        End If

    End Sub

    ''' <summary>
    ''' Down opens the series popup pre-filtered with the current text. Backspace clears the whole
    ''' series at once instead of removing one character.
    ''' </summary>
    Private Sub cmbNr2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNr2.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                If Len2(cmbNr2.Text) = 0 Then ApriDLgNumerazione(Nothing) Else ApriDLgNumerazione(cmbNr2.Text)
            Case Keys.Back
                cmbNr2.Text = Nothing
        End Select
    End Sub

    Private Sub cmbNr2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNr2.KeyPress
        ' Space and Backspace (codes 32 and 8) open nothing. Enter (13) opens the popup
        ' unfiltered, and any other typed character opens it with that character as the start of
        ' the search text.
        If e.KeyChar = Convert.ToChar(32) OrElse e.KeyChar = Convert.ToChar(8) Then Exit Sub
        If e.KeyChar = Convert.ToChar(13) Then
            ApriDLgNumerazione(Nothing)
        Else
            ApriDLgNumerazione(e.KeyChar)
        End If
    End Sub

    Private Sub cmbNr2_GotFocus(sender As Object, e As EventArgs) Handles cmbNr2.GotFocus
        YellowColor(Me.cmbNr2)
    End Sub

    Private Sub cmbNr2_LostFocus(sender As Object, e As EventArgs) Handles cmbNr2.LostFocus
        WhiteColor(Me.cmbNr2)
    End Sub

    Sub ApriDLgNumerazione(ByVal strCarattere As String)
        ' Only one dlgNumerazione may be open at a time, so a second call does nothing while one
        ' is showing. intElementoSel is reset to 0 before a new popup appears.
        If verificaFormAperto("dlgNumerazione") = True Then Exit Sub

        intElementoSel = 0

        VisualizzaFormDlgNumerazione(strCarattere)

    End Sub

    Private Sub btnApriDlgNumSec_Click(sender As Object, e As EventArgs) Handles btnApriDlgNumSec.Click
        ApriDLgNumerazione(Nothing)
    End Sub

    ''' <summary>
    ''' Shows the series popup as a modeless window placed at the series box's coordinates from
    ''' Recuperacoordinate_Oggetto. The popup has the box's width and a client height of 300 pixels.
    ''' The seed text goes into its search box with the caret after the last character, so typing
    ''' continues from there.
    ''' </summary>
    Sub VisualizzaFormDlgNumerazione(ByVal strCarattere As String)
        Dim f As New dlgNumerazione
        f.txtCercaXDescr.Text = strCarattere
        f.txtCercaXDescr.SelectionStart = f.txtCercaXDescr.Text.Length
        Dim strX = Recuperacoordinate_Oggetto(Me.cmbNr2, "X")
        Dim strY = Recuperacoordinate_Oggetto(Me.cmbNr2, "Y")

        Dim lngWidth As Integer = cmbNr2.Width
        f.ClientSize = New Size(lngWidth, 300)

        f.Owner = Me
        f.Location = New Point(strX, strY)
        f.BackColor = Color.LightGray
        ' Visualizza receives this form and intTipoDocumento before the popup becomes visible.
        f.Visualizza(Me, intTipoDocumento)
        f.Show()
    End Sub

    ''' <summary>
    ''' Looks up a vehicle in TabVeicoli_SchedaCliente by plate when a plate is given, otherwise by
    ''' chassis, and fills the customer and vehicle boxes. Single quotes are doubled so a value
    ''' containing an apostrophe stays inside the SQL literal.
    ''' </summary>
    Sub recuperaDatiVeicolo_e_Cliente(ByVal strTarga As String, ByVal strTelaio As String)
        Dim strSQL, strMarca, strModelloAutomezzo, strKmPercorsi, strWhere, strNominativo As String
        Dim intIDCliente As Integer

        If Len2(strTarga) <> 0 Then
            strWhere = "Targa = '" & Replace(strTarga, "'", "''") & "'"
        Else
            strWhere = "Telaio = '" & Replace(strTelaio, "'", "''") & "'"
        End If

        strSQL = "SELECT IDVeicoloCliente, IDCliente, Marca, ModelloAutomezzo, Targa, Telaio, KmPercorsi " &
                      " FROM TabVeicoli_SchedaCliente WHERE " & strWhere
        Dim DSTarga As New DataSet
        DSTarga = cl._DataSet(strSQL, "TabVeicoli_SchedaCliente")

        ' When several vehicles match, each row overwrites the previous values, so the last row
        ' returned wins. A null IDCliente becomes 0.
        For i As Integer = 0 To DSTarga.Tables(0).Rows.Count - 1
            If DSTarga.Tables(0).Rows(i).Item("IDCliente") Is Convert.DBNull Then
                intIDCliente = 0
            Else
                intIDCliente = DSTarga.Tables(0).Rows(i).Item("IDCliente")
            End If
            strMarca = Trim(DSTarga.Tables(0).Rows(i).Item("Marca").ToString)
            strModelloAutomezzo = Trim(DSTarga.Tables(0).Rows(i).Item("ModelloAutomezzo").ToString)
            strTarga = Trim(DSTarga.Tables(0).Rows(i).Item("Targa").ToString)
            strTelaio = Trim(DSTarga.Tables(0).Rows(i).Item("Telaio").ToString)
            strKmPercorsi = Trim(DSTarga.Tables(0).Rows(i).Item("KmPercorsi").ToString)
        Next

        ' No match: a warning is shown, the make, model and mileage boxes are cleared, and only
        ' the key that was searched is kept for the user to correct.
        If DSTarga.Tables(0).Rows.Count.ToString = 0 Then
            If Len2(strTarga) <> 0 Then
                MessageBoxAutoClose.Show("Targa non presente in archivio.", "attenzione")
            Else
                MessageBoxAutoClose.Show("Telaio non presente in archivio.", "attenzione")
            End If

            Me.cmbMarca.Text = Nothing
            Me.txtModelloAuto.Text = ""
            If Len2(strTarga) <> 0 Then
                Me.txtTarga.Text = strTarga
                Me.txtTelaio.Text = ""
            Else
                Me.txtTarga.Text = ""
                Me.txtTelaio.Text = strTelaio
            End If
            Me.txtKMPercorsi.Text = ""
            Exit Sub
        End If
        ' With a match, the customer's name and ID are shown, and FiltraDatiCliente and
        ' InserisciPagamentiPredefinitiAutom run before the vehicle boxes are filled. Focus then
        ' moves to the item-code box.
        strNominativo = cl.sqlScalar_str("SELECT DescrizioneNominativo FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDCliente & "'")
        Me.txtNomInModifica.Text = strNominativo
        Me.txtIDAnagrafica.Text = intIDCliente
        FiltraDatiCliente(intIDCliente)
        InserisciPagamentiPredefinitiAutom()

        Me.cmbMarca.Text = strMarca
        Me.txtModelloAuto.Text = strModelloAutomezzo
        Me.txtTarga.Text = strTarga
        Me.txtTelaio.Text = strTelaio
        Me.txtKMPercorsi.Text = strKmPercorsi
        Me.txtCodArticolo.Focus()
    End Sub

    Private Sub txtTarga_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTarga.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Only the plate path goes on to check for other open sheets; a chassis lookup skips
            ' that check.
            Me.recuperaDatiVeicolo_e_Cliente(Me.txtTarga.Text, "")
            'SK aperta
            Me.VerificaSkApertaPertarga()
        End If
    End Sub

    Private Sub txtTelaio_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTelaio.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.recuperaDatiVeicolo_e_Cliente("", Me.txtTelaio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the series box is left. While Registra is True, it reads the year from DataDoc and
    ''' asks SQL_NuovoNumeroDoc for the next number for that year, series and document type. Any
    ''' exception is caught, the number and suffix boxes keep their previous text, and validation is
    ''' not cancelled.
    ''' </summary>
    Private Sub cmbNr2_Validating(sender As Object, e As CancelEventArgs) Handles cmbNr2.Validating
        'try di sicurezza senno' va in errore
        Try
            Dim DataPre As Date
            Dim strNumerazione As String

            If Registra = True Then
                DataPre = Me.DataDoc.Text
                intAnnoDocumento = Convert.ToInt32(DataPre.Year)
                If Len2(cmbNr2.Text) = 0 Then strNumerazione = "" Else strNumerazione = Trim(cmbNr2.Text)
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNumerazione, intTipoDocumento)
                txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FormSkIntervento_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Maximizes the window only when the saved chkMaxDocVendita setting is checked.
        Dim bitIsChecked As Boolean = Mod_CreaFileConfig._VisStatoCheckBox("chkMaxDocVendita", "")
        If bitIsChecked = True Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub btnInsDatiVeicoliInDoc_Click(sender As Object, e As EventArgs) Handles btnInsDatiVeicoliInDoc.Click
        AggiungiDatiVeicoliInDoc()
    End Sub

    ''' <summary>
    ''' Appends one descriptive line built from the vehicle boxes. The line has quantity 1, all
    ''' prices, discounts and IDs set to 0, and line type 99.
    ''' </summary>
    Sub AggiungiDatiVeicoliInDoc()
        Dim n As New StringBuilder
        Dim strTarga, strTelaio, strMarca, strModello, strKM, strDatiVeicolo, strRigaSpesa, strCod, strCategoria, strDescrConto, strUnitaMis As String
        Dim intIDarticolo, intIDCodIVA, intIDTipoConto, intCDC As Integer
        Dim nTipoRiga As Integer = 99
        Dim DeciQta As Decimal
        Dim decPrzUnit4Dec, decPrzIvaEsl, decPrzIvaIncl As Decimal
        Dim decPrzAcquisto, decPrzAcquistoIvato As Decimal
        Dim intIDCategoria As Integer
        Dim NumDoc As String

        strTarga = Trim(txtTarga.Text)
        strTelaio = Trim(txtTelaio.Text)

        strMarca = Trim(cmbMarca.Text)
        strModello = Trim(txtModelloAuto.Text)
        strKM = Trim(txtKMPercorsi.Text)

        ' Make and model go on one new line, and plate, chassis and mileage on the next, each part
        ' followed by a space. For example, make X and plate T1 alone give a line break, '- Marca:
        ' X ', a line break, then '- Targa: T1 '.
        With n
            If strMarca <> Nothing Then
                n.Append(vbNewLine + "- Marca: " & strMarca & " ")
            End If
            If strModello <> Nothing Then
                n.Append("- Modello: " & strModello & " ")
            End If

            If strTarga <> Nothing Then
                n.Append(vbNewLine + "- Targa: " & strTarga & " ")
            End If
            If strTelaio <> Nothing Then
                n.Append("- Telaio: " & strTelaio & " ")
            End If

            If strKM <> Nothing Then
                n.Append("- KM: " & strKM & " ")
            End If

        End With

        strDatiVeicolo = "Dati Veicolo: " + n.ToString.Substring(0)

        ' The emptiness test uses the builder and not strDatiVeicolo, because strDatiVeicolo
        ' always starts with the label text.
        If Len2(n.ToString.Substring(0)) = 0 Then
            MessageBoxAutoClose.Show("Dati veicolo non presenti", "attenzione")
            Exit Sub
        End If

        strCod = ""
        ' Trim removes only the trailing space here; the line breaks inside the text remain.
        strRigaSpesa = Trim(strDatiVeicolo)
        strCategoria = ""
        strUnitaMis = ""
        intIDCategoria = 0
        DeciQta = 1
        intIDTipoConto = 0
        decPrzUnit4Dec = 0
        decPrzIvaEsl = 0
        decPrzIvaIncl = 0
        decPrzAcquisto = 0
        decPrzAcquistoIvato = 0
        intIDCodIVA = 0
        intIDarticolo = 0
        ' The line's document number is the number box text followed directly by the series text,
        ' with no separator.
        NumDoc = Trim(txtNumDoc.Text) + Trim(cmbNr2.Text)
        intCDC = cmbCentriDiCosto.SelectedValue


        Dim lngNumRighe As Integer = 0
        ' RowCount read before Rows.Add is the index the new row takes when appended at the end.
        ' Every cell below is written at that index.
        lngNumRighe = dgDettagli.RowCount
        dgDettagli.Rows.Add()

        dgDettagli.Item(nCol_IDDocumento, lngNumRighe).Value = intIDDocumento
        dgDettagli.Item(nCol_NumDoc, lngNumRighe).Value = NumDoc
        dgDettagli.Item(nCol_CodArticolo, lngNumRighe).Value = strCod  'codice articolo
        dgDettagli.Item(nCol_categoria, lngNumRighe).Value = strCategoria
        dgDettagli.Item(nCol_Descrizione, lngNumRighe).Value = strRigaSpesa
        dgDettagli.Item(nCol_UnitàM, lngNumRighe).Value = strUnitaMis
        dgDettagli.Item(nCol_IDCodIva, lngNumRighe).Value = intIDCodIVA
        dgDettagli.Item(nCol_IDTipoConto, lngNumRighe).Value = intIDTipoConto

        ' Display cells get empty text and the edit icon is the disabled one, because the line has
        ' item ID 0 and cannot open an item record.
        dgDettagli.Item("col_ModArticolo", lngNumRighe).Value = My.Resources.edita_InRigaDIsabled

        dgDettagli.Item(nCol_StoricoPrz, lngNumRighe).Value = ""
        dgDettagli.Item(ncol_ModListino, lngNumRighe).Value = ""
        dgDettagli.Item(nCol_Magazzino, lngNumRighe).Value = ""
        dgDettagli.Item("colIDMagazzino", lngNumRighe).Value = 0
        dgDettagli.Item(nCol_AliquotaIVA, lngNumRighe).Value = ""
        dgDettagli.Item(ncol_CentroDiCosto, lngNumRighe).Value = ""
        dgDettagli.Item(ncol_TipoConto, lngNumRighe).Value = ""

        dgDettagli.Item(nCol_Quantità, lngNumRighe).Value = Convert.ToString(DeciQta)
        dgDettagli.Item(nCol_Listino, lngNumRighe).Value = intIDCategoria
        dgDettagli.Item(ncol_IDCentroDiCosto, lngNumRighe).Value = intCDC
        dgDettagli.Item(nCol_PrzUnit4dec, lngNumRighe).Value = decPrzUnit4Dec
        dgDettagli.Item(nCol_PrzIvaEscl, lngNumRighe).Value = decPrzIvaEsl
        dgDettagli.Item(ncol_PrzIvaIncl, lngNumRighe).Value = decPrzIvaIncl
        dgDettagli.Item(nCol_Sconto1, lngNumRighe).Value = 0
        dgDettagli.Item(nCol_Sconto2, lngNumRighe).Value = 0
        dgDettagli.Item(nCol_Sconto3, lngNumRighe).Value = 0
        dgDettagli.Item(nCol_IDarticolo, lngNumRighe).Value = intIDarticolo
        dgDettagli.Item(nCol_IDCodIva, lngNumRighe).Value = intIDCodIVA
        dgDettagli.Item(nCol_Anno, lngNumRighe).Value = intAnnoDocumento
        dgDettagli.Item(nCol_IDCategorie, lngNumRighe).Value = intIDCategoria
        dgDettagli.Item(nCol_Provv, lngNumRighe).Value = 0
        dgDettagli.Item(nCol_percentRic, lngNumRighe).Value = 0
        dgDettagli.Item(nCol_prezzoAcquisto, lngNumRighe).Value = decPrzAcquisto
        dgDettagli.Item(ncol_przAcquistoIvato, lngNumRighe).Value = decPrzAcquistoIvato
        ' Withholding calculation is off for this line.
        Dim bitCalcRA As Boolean = False
        dgDettagli.Item(nCol_CalcRitAcconto, lngNumRighe).Value = bitCalcRA
        dgDettagli.Item(nCol_IDTipoConto, lngNumRighe).Value = intIDTipoConto
        ' Lot/expiry and price/amount formatting is applied before the lot cells are cleared and
        ' the line type is set. CalcoliInDettagli then recomputes the new row, and the grid is
        ' redrawn.
        FormattaCellaLottiEScadenze(lngNumRighe, 0)
        FormattaCellaPrezziEImporti(lngNumRighe)
        dgDettagli.Item(ncol_SerialeLotto, lngNumRighe).Value = Nothing
        dgDettagli.Item(ncol_DataScadLotto, lngNumRighe).Value = Nothing
        dgDettagli.Item(ncol_IDTipologiaArt, lngNumRighe).Value = nTipoRiga

        Me.CalcoliInDettagli(lngNumRighe)
        dgDettagli.Refresh()
    End Sub

    ''' <summary>
    ''' Invoice generation needs a saved sheet (non-zero ID) whose stored TotaleImponibile equals
    ''' the total on screen. A difference stops generation with a warning. If reading or converting
    ''' either total throws, the comparison is skipped and generation continues.
    ''' </summary>
    Private Sub btnGeneraFatt_Click(sender As Object, e As EventArgs) Handles btnGeneraFatt.Click
        Dim lngTotDoc As Decimal
        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)

        If intIDDoc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If

        Try
            lngTotDoc = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
            If lngTotDoc <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        GeneraFattura("FIMM", False)
    End Sub


    ''' <summary>
    ''' Turns the saved sheet into a new document of type strTipoFatt in a Form_Documenti. It
    ''' refuses when the sheet has already produced a document, then asks for confirmation. It
    ''' copies the customer, the vehicle, a reference to this sheet and the sheet's lines, shows the
    ''' new document modally, and finally starts a fresh sheet here.
    ''' </summary>
    Sub GeneraFattura(ByVal strTipoFatt As String, ByVal bitRggr As Boolean)
        Dim intIDDoc As Integer = Convert.ToInt32(txtIDDoc.Text)
        Dim lngIDDocumento As Integer

        '**************************
        'CONTROLLA SE QUESTO DOC E' GIA' STATO CONVERTITO ------> ESCE
        If ModuloFunzioniVarie2.SQL_RicavaIDDocGenerato(intIDDoc) <> 0 Then
            MessageBoxAutoClose.Show("Il documento selezionato è già stato convertito nel documento: " & vbNewLine & ModuloFunzioniVarie2.SQL_RicavaTipoDocGenerato(intIDDoc), "attenzione")

            Exit Sub
        End If

        'FUNCT. INTERNA CHE PERMETTE DI GENERARE LA FATTURA (O UN'ALTRO DOC. INSERENDO I DETTAGLI
        'ED INSERISCE LE VARIE REFERENZIALI NEL DOC ORIGINE, IN QUESTO CASO SCHEDA INTERVENTO)
        Dim Msg As String = "Procedere l'operazione?"
        If MessageBox.Show(Msg, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

        'ATTENDERE FORM
        Attendere.Show()
        Me.Cursor = Cursors.WaitCursor

        '*****************************
        'salvartaggio dati dal documento origine
        lngIDDocumento = intIDDoc
        ' Header fields are read from every returned row, and each row overwrites the previous
        ' one. An empty result leaves intTipoDoc at 0.
        Dim DSArrivoFattura = SQL_DSTabDocumenti(lngIDDocumento)

        'recupera dati dal doc origine
        Dim intTipoDoc, intIDAnagrafica, intIDVeicolo As Integer
        Dim strRagioneSociale As String
        Dim numFattura As String
        Dim dataFattura As String
        Dim lngTotale, decAcconto As Decimal
        Dim strMarca, strModelloAuto, strTarga, strKM, strTelaio As String

        For k As Integer = 0 To DSArrivoFattura.Tables(0).Rows.Count - 1
            intTipoDoc = DSArrivoFattura.Tables(0).Rows(k).Item("TipoDocumento")
            strRagioneSociale = DSArrivoFattura.Tables(0).Rows(k).Item("RagSociale_Nominativo") 'nominativo

            ' For those two supplier types, the number and date come from the supplier-invoice or
            ' DDT fields. For any other type, including a job sheet, they come from Numerazione
            ' and DataDocumento.
            If intTipoDoc = TipoDoc_enum.FORN_ASSOCDDTFT Then
                numFattura = DSArrivoFattura.Tables(0).Rows(k).Item("NumFattFornitore")   's/f
                dataFattura = DSArrivoFattura.Tables(0).Rows(k).Item("DataFattFornitore") ' s/f
            ElseIf intTipoDoc = TipoDoc_enum.FORN_RCVDDT Then
                numFattura = DSArrivoFattura.Tables(0).Rows(k).Item("NumDDT")   'ddt
                dataFattura = DSArrivoFattura.Tables(0).Rows(k).Item("DataDDT") 'ddt
            Else
                numFattura = DSArrivoFattura.Tables(0).Rows(k).Item("Numerazione")
                dataFattura = DSArrivoFattura.Tables(0).Rows(k).Item("DataDocumento")
            End If

            intIDAnagrafica = DSArrivoFattura.Tables(0).Rows(k).Item("IDAnagrafica")
            lngTotale = DSArrivoFattura.Tables(0).Rows(k).Item("TotaleIvato")
            If DSArrivoFattura.Tables(0).Rows(k).Item("Acconto") Is Convert.DBNull Then decAcconto = 0 Else decAcconto += DSArrivoFattura.Tables(0).Rows(k).Item("Acconto")

            ' A null vehicle ID becomes 0 and null vehicle texts become Nothing before they are
            ' passed to FiltraDatiAuto.
            If DSArrivoFattura.Tables(0).Rows(k).Item("IDVeicoloCliente") IsNot Convert.DBNull Then
                intIDVeicolo = DSArrivoFattura.Tables(0).Rows(k).Item("IDVeicoloCliente")
            Else
                intIDVeicolo = 0
            End If

            If DSArrivoFattura.Tables(0).Rows(k).Item("Marca") IsNot Convert.DBNull Then strMarca = DSArrivoFattura.Tables(0).Rows(k).Item("Marca") Else strMarca = Nothing
            If DSArrivoFattura.Tables(0).Rows(k).Item("ModelloAutomezzo") IsNot Convert.DBNull Then strModelloAuto = DSArrivoFattura.Tables(0).Rows(k).Item("ModelloAutomezzo") Else strModelloAuto = Nothing
            If DSArrivoFattura.Tables(0).Rows(k).Item("Targa") IsNot Convert.DBNull Then strTarga = DSArrivoFattura.Tables(0).Rows(k).Item("Targa") Else strTarga = Nothing
            If DSArrivoFattura.Tables(0).Rows(k).Item("KmPercorsi") IsNot Convert.DBNull Then strKM = DSArrivoFattura.Tables(0).Rows(k).Item("KmPercorsi") Else strKM = Nothing
            If DSArrivoFattura.Tables(0).Rows(k).Item("Telaio") IsNot Convert.DBNull Then strTelaio = DSArrivoFattura.Tables(0).Rows(k).Item("Telaio") Else strTelaio = Nothing

        Next
        Dim strDescrTipoDoc As String = DSFiltraDescrDocumento(intTipoDoc)
        Dim SchedaFattura As New Form_Documenti
        SchedaFattura.Owner = Me
        ' The order of these calls matters: the type is selected, the fields are cleared and a new
        ' document is started before any data goes in. The customer filter runs with
        ' bitAvviaFiltro off, and the flag is set back on right after.
        SchedaFattura.SelezionaTipoDoc(TipoDocSel_enum.Documenti, strTipoFatt)
        SchedaFattura.PulisciCampi()
        SchedaFattura.NuovoDocumento()
        SchedaFattura.bitAvviaFiltro = False
        SchedaFattura.FiltraDatiCliente(intIDAnagrafica)
        SchedaFattura.bitAvviaFiltro = True
        SchedaFattura.FiltraDatiAuto(intIDVeicolo, strMarca, strModelloAuto, strTarga, strKM, strTelaio)

        SchedaFattura.InserisciRifDocIncluso(0, lngIDDocumento, intTipoDoc, strRagioneSociale, strDescrTipoDoc, numFattura, dataFattura, intIDAnagrafica, lngTotale, decAcconto)

        Dim DSDettDocIncl As DataSet
        ' Orders take their lines from DS_DettagliOrdiniNonEvasi. Other types read all the
        ' source's lines from the detail table, ordered by IDRiga.
        If intTipoDoc = TipoDoc_enum.ORDINE Then
            'Raggruppa documento
            DSDettDocIncl = DS_DettagliOrdiniNonEvasi(lngIDDocumento, False)

        Else
            DSDettDocIncl = SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & lngIDDocumento & "'", "IDRiga")
        End If
        'FA IL FILTRO SUL DOC CONTENUTI NELLA FATTURA E INSERISCE RIF AL DOC, CONTENUTI NEL DOC,NELL'ARRIVO DETTAGLI
        'BlOCCO LE OPERAZIONI ANCHE NELLA FORM DEI DETTAGLI
        Dim strDettagliVeicolo, strTxtInseritoInDettagli As String
        ' The vehicle suffix names both plate and chassis, or only the one present. It stays
        ' Nothing when both are empty, which concatenates as empty text. For example, plate T1
        ' alone gives a line break, then 'Dati veicolo - Targa: T1'.
        If Len2(strTarga) <> 0 And Len2(strTelaio) <> 0 Then
            strDettagliVeicolo = vbNewLine & "Dati veicolo - Targa: " & strTarga & " - Telaio: " & strTelaio
        ElseIf Len2(strTarga) <> 0 And Len2(strTelaio) = 0 Then
            strDettagliVeicolo = vbNewLine & "Dati veicolo - Targa: " & strTarga
        ElseIf Len2(strTarga) = 0 And Len2(strTelaio) <> 0 Then
            strDettagliVeicolo = vbNewLine & "Dati veicolo - Telaio: " & strTelaio
        End If

        ' The same reference text becomes the heading line of the new document and is passed along
        ' with the copied lines.
        strTxtInseritoInDettagli = "Rif. - " & strDescrTipoDoc & " N° " & numFattura & " del " & dataFattura & " " & strDettagliVeicolo
        SchedaFattura.InsIntestazInDettagli(lngIDDocumento, intTipoDoc, strTxtInseritoInDettagli)
        ' *****Inserire l'intestazione nella gridDettagli*************
        'INSERISCE I DETTAGLI DEL DOCUMENTO ORIGINE NELLA FATTURA
        SchedaFattura.SQL_InsDettagliDocIncluso(DSDettDocIncl, lngIDDocumento, intTipoDoc, strTxtInseritoInDettagli, False)
        Attendere.Close()
        Me.Cursor = Cursors.Default
        SchedaFattura.ShowDialog()

        ' Once the invoice form closes, whatever was done there, this form starts a new sheet.
        NuovoDocumento()

    End Sub

    ''' <summary>
    ''' When the plate box is not empty, looks for another sheet with TipoDocumento 16, state
    ''' 'Aperta' and the same plate, excluding the current sheet when it has an ID. On Yes, the
    ''' found sheet replaces the current one on screen.
    ''' </summary>
    Sub VerificaSkApertaPertarga()
        Dim strTarga, strFiltroIDDoc As String
        ' This local hides the field: Me.intIDDocumento below is the current sheet, and the local
        ' holds the sheet that was found.
        Dim intIDDocumento As Integer

        strTarga = Trim(txtTarga.Text)

        If Len2(strTarga) <> 0 Then
            ' For an unsaved sheet (ID 0) the extra filter stays empty, so every open sheet with
            ' that plate is considered.
            If Me.intIDDocumento <> 0 Then strFiltroIDDoc = " AND IDDocumento <> '" & Me.intIDDocumento & "'"
            intIDDocumento = cl._sqlScalar_int("SELECT IDDocumento FROM TabDocumenti WHERE Targa ='" & Replace(strTarga, "'", "''") & "' AND TipoDocumento = 16 AND StatoSchedaIntervento = 'Aperta' " & strFiltroIDDoc, Nothing)
            If intIDDocumento <> 0 Then
                Dim strDescrDoc As String = cl.sqlScalar_str("SELECT DescrizioneDoc FROM TabDocumenti WHERE IDDocumento = '" & intIDDocumento & "'")
                If MessageBox.Show("Esiste già una scheda intervento aperta associata a questa targa" & vbNewLine & vbNewLine & strDescrDoc & vbNewLine & vbNewLine & "Vuoi caricare la scheda salvata in precedenza? " & vbNewLine & vbNewLine & "SI = Visualizza la scheda " & vbNewLine & "NO = Continua ugualmente ", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    ' Registra is set False before loading, so the loaded sheet's number is not
                    ' replaced when the series box is later validated.
                    Registra = False
                    PulisciCampi()
                    VIsualizzaDocumento(intIDDocumento)

                End If
            End If
        End If
    End Sub

End Class
