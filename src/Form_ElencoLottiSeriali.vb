''' <summary>
''' Lists the lots or serial numbers of one article, lets the user narrow them by code, and copies
''' the chosen row into the owner form named by the caller; InizializzaForm must run first, since
''' every later query and copy reads the fields it sets.
''' </summary>
Public Class Form_ElencoLottiSeriali

    ''' <summary>
    ''' Article id, article typology and document type as passed to InizializzaForm; the id and
    ''' typology are reused by FiltraLottoSeriale for each new query and by AggiungiInForm to pick
    ''' which cells to read.
    ''' </summary>
    Dim intID_Art As Integer
    Dim intID_TipologiaArt As Integer
    Dim intID_TipoDoc As Integer
    ''' <summary>
    ''' Name of the calling form, matched in AggiungiInForm against fixed names to decide which
    ''' owner controls receive the values; Me.Owner must be of the type that branch casts to.
    ''' </summary>
    Dim strFormChiamante As String
    ''' <summary>
    ''' Result of the latest query; the grid is bound to its "ARTICOLI" table, and it is replaced on
    ''' every filter change.
    ''' </summary>
    Private DSElencoLottiSeriali As DataSet
    ''' <summary>
    ''' Per-supplier flag passed to DSLOttiSeriali, kept in step with the opzVisFornitori checkbox
    ''' or set from the open-form check at start.
    ''' </summary>
    Dim bitVisCarichiFornitori As Boolean
    Private Sub Form_ElencoLottiSeriali_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Replaces the icon loaded from the designer resources with the program-wide one.
        Me.Icon = VariabiliGlobali.IconaProgramma
        txtLottoSeriale.Focus()
    End Sub

    ''' <summary>
    ''' Stores the caller's context, sets the supplier column layout, and loads the full, unfiltered
    ''' list, passing an empty code criterion; call it after creating the form and before showing
    ''' it.
    ''' </summary>
    Sub InizializzaForm(intIDart As Integer, intIDTipologiaArt As Integer, intIDTipoDoc As Integer, strDescrArt As String,
                        NomeFormChiamante As String)

        intID_Art = intIDart
        intID_TipologiaArt = intIDTipologiaArt
        intID_TipoDoc = intIDTipoDoc
        strFormChiamante = NomeFormChiamante
        txtIDArticolo.Text = intID_Art
        txtIDTipologiaArt.Text = intID_TipologiaArt
        txtDescrizione.Text = Trim(strDescrArt)

        ' Grouping flag sent to the query: 1 when grouping by expiry is checked (the designer
        ' default), otherwise 0.
        Dim intChkOrdScad As Integer
        If opzRaggruppaPerDataScad.Checked = True Then
            intChkOrdScad = 1
        Else
            intChkOrdScad = 0
        End If

        ' The supplier layout at start depends on whether VerificaFormAperto reports that form
        ' open, not on the caller's name; setting Checked in code does not raise the Click handler
        ' below, so no second query runs here.
        If VerificaFormAperto("FormInsLottiSerialiArtAssembl") = True Then
            opzVisFornitori.Checked = True
            bitVisCarichiFornitori = True
            dgElencoSerialiLotti.Columns("IdForRiferimento_").DataPropertyName = "IdFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").DataPropertyName = "NomeFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = True
            dgElencoSerialiLotti.Columns("Fornitore").Visible = False
            ' With supplier columns shown, the code column gets a fixed width of 100 so the extra
            ' column fits; in the other layout it fills the remaining width.
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgElencoSerialiLotti.Columns("SerialeLotto").Width = 100
        Else
            opzVisFornitori.Checked = False
            bitVisCarichiFornitori = False
            dgElencoSerialiLotti.Columns("IDAnagrafica").DataPropertyName = "IDAnagraficaFornitore"
            dgElencoSerialiLotti.Columns("Fornitore").DataPropertyName = "UltimoFornitore"
            dgElencoSerialiLotti.Columns("Fornitore").Visible = True
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = False
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgElencoSerialiLotti.Columns("IdForRiferimento_").DataPropertyName = "IdFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").DataPropertyName = "NomeFornitoreRiferimento"
        End If

        ' Typology 2 is treated as lots (expiry shown) and 3 as serial numbers (expiry hidden);
        ' any other value leaves the grid unbound and DSElencoLottiSeriali Nothing.
        If intIDTipologiaArt = 2 Then
            lblNumSerLotto.Text = "Codice Lotto"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Lotto"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = True
            DSElencoLottiSeriali = DSLOttiSeriali(intIDart, "", False, "", "", Nothing, 2, 0, bitVisCarichiFornitori, intChkOrdScad)
            ' Turned off before binding so only the designer columns appear, each filled through
            ' its DataPropertyName from the "ARTICOLI" table.
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DSElencoLottiSeriali
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        ElseIf intIDTipologiaArt = 3 Then
            lblNumSerLotto.Text = "Numero Seriale"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Num. Seriale"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = False
            DSElencoLottiSeriali = DSLOttiSeriali(intIDart, "", False, "", "", Nothing, 3, 0, bitVisCarichiFornitori, intChkOrdScad)
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DSElencoLottiSeriali
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        End If

    End Sub

    Private Sub txtDescrizione_GotFocus(sender As Object, e As EventArgs) Handles txtDescrizione.GotFocus
        YellowColor(txtDescrizione)
    End Sub

    Private Sub txtDescrizione_LostFocus(sender As Object, e As EventArgs) Handles txtDescrizione.LostFocus
        WhiteColor(txtDescrizione)
    End Sub

    Private Sub txtLottoSeriale_GotFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.GotFocus
        YellowColor(txtLottoSeriale)
    End Sub

    Private Sub txtLottoSeriale_LostFocus(sender As Object, e As EventArgs) Handles txtLottoSeriale.LostFocus
        WhiteColor(txtLottoSeriale)
    End Sub

    Private Sub dgLottiSeriali_CellClick(sender As Object, e As DataGridViewCellEventArgs)

        If dgElencoSerialiLotti.RowCount = 0 Then
            Exit Sub
        End If
        Dim Message As String = "Vuoi eliminare l'elemento selezionato?"
        If dgElencoSerialiLotti.Columns("Elimina").Selected Then
            If MessageBox.Show(Message, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                            System.Windows.Forms.DialogResult.Yes Then
                Dim cell As DataGridViewCell = dgElencoSerialiLotti.CurrentCell
                Dim nCellRowIndex As Integer = cell.RowIndex
                Dim nCellColumnIndex As Integer = cell.ColumnIndex
                dgElencoSerialiLotti.Rows.RemoveAt(nCellRowIndex)
            End If
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The guard is needed because AggiungiInForm reads CurrentRow, which has no row to point at
    ''' when the grid is empty; after the copy the form closes.
    ''' </summary>
    Private Sub dgElencoSerialiLotti_DoubleClick(sender As Object, e As EventArgs) Handles dgElencoSerialiLotti.DoubleClick
        If dgElencoSerialiLotti.RowCount = 0 Then
            Exit Sub
        End If
        AggiungiInForm()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same path as the double-click: copy the current row into the owner, then close.
    ''' </summary>
    Private Sub btnSeleziona_Click(sender As Object, e As EventArgs) Handles btnSeleziona.Click
        If dgElencoSerialiLotti.RowCount = 0 Then
            Exit Sub
        End If
        AggiungiInForm()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the current row's cells, turning database nulls into Nothing or empty values, then
    ''' writes them into the owner form chosen by strFormChiamante; with MultiSelect off and
    ''' full-row selection there is exactly one current row.
    ''' </summary>
    Sub AggiungiInForm()

        Dim strLottoSeriale As String
        Dim strScadenza As String
        Dim sngGiacenza As Single
        Dim dataProdLotto As String

        ' A bound null arrives as DBNull, which is mapped to Nothing so the owner's text box ends
        ' up empty instead of showing a null marker.
        If dgElencoSerialiLotti("DataProdLotto_", dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
            dataProdLotto = ""
        Else
            dataProdLotto = dgElencoSerialiLotti("DataProdLotto_", dgElencoSerialiLotti.CurrentRow.Index).Value
        End If

        If intID_TipologiaArt = 2 Then
            ' Lots read cells by position: 1, 2 and 3 are SerialeLotto, Giacenza and Scadenza in
            ' the designer's column order, so reordering columns there changes what is read here,
            ' while the serial branch reads the same cells by name.
            strLottoSeriale = dgElencoSerialiLotti(1, dgElencoSerialiLotti.CurrentRow.Index).Value
            sngGiacenza = dgElencoSerialiLotti(2, dgElencoSerialiLotti.CurrentRow.Index).Value
            If dgElencoSerialiLotti(3, dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                strScadenza = Nothing
            Else
                ' The cell's raw Value is converted to String, not its text as displayed with the
                ' column's "d" format.
                strScadenza = dgElencoSerialiLotti(3, dgElencoSerialiLotti.CurrentRow.Index).Value
            End If
        ElseIf intID_TipologiaArt = 3 Then
            strLottoSeriale = dgElencoSerialiLotti("SerialeLotto", dgElencoSerialiLotti.CurrentRow.Index).Value
            sngGiacenza = dgElencoSerialiLotti("Giacenza", dgElencoSerialiLotti.CurrentRow.Index).Value
            If dgElencoSerialiLotti("Scadenza", dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                strScadenza = Nothing
            Else
                strScadenza = dgElencoSerialiLotti("Scadenza", dgElencoSerialiLotti.CurrentRow.Index).Value
            End If
        End If

        'Nel caso provenga da form gestione articoli recupero anche i valori Dei fornitori
        Dim intcodAnagrForArticolo As Integer = 0
        Dim strNomeForArticolo As String = Nothing

        Dim IdForRiferimento_ As Integer = 0
        Dim NomeFornitoreRiferimento_ As String = Nothing

        ' Supplier values are read only when one of these forms is reported open; otherwise the id
        ' stays 0 and the names stay Nothing, which is what the Scarica and
        ' Form_CaricaSerialiLotti branches then copy.
        If VerificaFormAperto("FormInsLottiSerialiArtAssembl") = True Or VerificaFormAperto("VBTouch_Screen") = True Or VerificaFormAperto("Form_Documenti") = True Or
            VerificaFormAperto("Scarica") = True Or VerificaFormAperto("FormSkIntervento") = True Then

            ' Positions 4 and 5 are IDAnagrafica and Fornitore, bound to IDAnagraficaFornitore and
            ' UltimoFornitore; a null id becomes 0 and a null name becomes an empty string.
            If dgElencoSerialiLotti(4, dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                intcodAnagrForArticolo = 0
            Else
                intcodAnagrForArticolo = dgElencoSerialiLotti(4, dgElencoSerialiLotti.CurrentRow.Index).Value
            End If

            If dgElencoSerialiLotti(5, dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                strNomeForArticolo = ""
            Else
                strNomeForArticolo = dgElencoSerialiLotti(5, dgElencoSerialiLotti.CurrentRow.Index).Value
            End If

            If dgElencoSerialiLotti("IdForRiferimento_", dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                IdForRiferimento_ = 0
            Else
                IdForRiferimento_ = dgElencoSerialiLotti("IdForRiferimento_", dgElencoSerialiLotti.CurrentRow.Index).Value
            End If

            If dgElencoSerialiLotti("NomeFornitoreRiferimento_", dgElencoSerialiLotti.CurrentRow.Index).Value Is Convert.DBNull Then
                NomeFornitoreRiferimento_ = ""
            Else
                NomeFornitoreRiferimento_ = dgElencoSerialiLotti("NomeFornitoreRiferimento_", dgElencoSerialiLotti.CurrentRow.Index).Value
            End If
        End If

        ' A caller name with no matching Case copies nothing, yet both buttons still close the
        ' form afterwards.
        Select Case strFormChiamante

            Case "Form_InsSerialiLotti_InProduzione"

                CType(Me.Owner, Form_InsSerialiLotti_InProduzione).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, Form_InsSerialiLotti_InProduzione).txtDataScadenza.Text = strScadenza
                CType(Me.Owner, Form_InsSerialiLotti_InProduzione).txtDataProdLotto.Text = dataProdLotto


            Case "InsDataScadLotto"

                CType(Me.Owner, InsDataScadLotto).txtLottoSeriale.Text = strLottoSeriale
                ' The same target text box receives either the production date or the expiry,
                ' chosen by an exact match on the owner's label text.
                If CType(Me.Owner, InsDataScadLotto).lblTipoData.Text = "Data Prod. Lotto" Then
                    CType(Me.Owner, InsDataScadLotto).txtDataScadenza.Text = dataProdLotto
                Else
                    CType(Me.Owner, InsDataScadLotto).txtDataScadenza.Text = strScadenza
                End If

            Case "FormSpostaTraMagazzini"

                CType(Me.Owner, FormSpostaTraMagazzini).txtSerialeLotto.Text = strLottoSeriale
                CType(Me.Owner, FormSpostaTraMagazzini).txtDataScadenza.Text = strScadenza

            Case "Form_Articoli"

                CType(Me.Owner, Form_Articoli).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, Form_Articoli).txtDataScadenza.Text = strScadenza
                CType(Me.Owner, Form_Articoli).txtDataProdLotto.Text = dataProdLotto
            Case "Carico"

                CType(Me.Owner, Carico).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, Carico).txtDataScadenza.Text = strScadenza
                CType(Me.Owner, Carico).txtDataProdLotto.Text = dataProdLotto
            Case "Scarica"

                CType(Me.Owner, Scarica).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, Scarica).txtDataScadenza.Text = strScadenza

                ' Integer ids are written to Text by implicit conversion, so a missing supplier
                ' shows as "0".
                CType(Me.Owner, Scarica).txtIDFornitore.Text = intcodAnagrForArticolo
                CType(Me.Owner, Scarica).txtFornitore.Text = strNomeForArticolo
                CType(Me.Owner, Scarica).txtIDFornitoreRif.Text = IdForRiferimento_
                CType(Me.Owner, Scarica).txtFornitoreRif.Text = NomeFornitoreRiferimento_
                CType(Me.Owner, Scarica).txtDataProdLotto.Text = dataProdLotto

            Case "Form_CaricaSerialiLotti"

                CType(Me.Owner, Form_CaricaSerialiLotti).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, Form_CaricaSerialiLotti).txtDataScadenza.Text = strScadenza
                ' The stock is concatenated using the current culture rather than the grid's N2
                ' format, so a stock of 3 shows as "Giacenza: 3", not "Giacenza: 3.00".
                CType(Me.Owner, Form_CaricaSerialiLotti).lblGiacenza.Text = "Giacenza: " & sngGiacenza
                CType(Me.Owner, Form_CaricaSerialiLotti).txtGiacenzaLottoSeriale.Text = sngGiacenza

                CType(Me.Owner, Form_CaricaSerialiLotti).txtIDFornitore.Text = intcodAnagrForArticolo
                CType(Me.Owner, Form_CaricaSerialiLotti).txtFornitore.Text = strNomeForArticolo

                CType(Me.Owner, Form_CaricaSerialiLotti).txtIDFornitoreRif.Text = IdForRiferimento_
                CType(Me.Owner, Form_CaricaSerialiLotti).txtFornitoreRif.Text = NomeFornitoreRiferimento_
                CType(Me.Owner, Form_CaricaSerialiLotti).txtDataProdLotto.Text = dataProdLotto

            Case "RettificaGiacenza"

                CType(Me.Owner, RettificaGiacenza).txtLottoSeriale.Text = strLottoSeriale
                CType(Me.Owner, RettificaGiacenza).txtDataScadenza.Text = strScadenza
                CType(Me.Owner, RettificaGiacenza).txtGiacenzaLottoSeriale.Text = sngGiacenza
                CType(Me.Owner, RettificaGiacenza).txtDataProdLotto.Text = dataProdLotto

        End Select

    End Sub

    ''' <summary>
    ''' Every keystroke runs a fresh query with the new criterion; there is no delay or minimum
    ''' length.
    ''' </summary>
    Private Sub txtLottoSeriale_TextChanged(sender As Object, e As EventArgs) Handles txtLottoSeriale.TextChanged
        FiltraLottoSeriale()
    End Sub

    ''' <summary>
    ''' Rebuilds the column layout from the checkbox states, then requeries with the typed code and
    ''' rebinds the grid, so the checkboxes and the text box always drive one and the same query.
    ''' </summary>
    Sub FiltraLottoSeriale()
        Dim intChkOrdScad As Integer
        If opzRaggruppaPerDataScad.Checked = True Then
            intChkOrdScad = 1
        Else
            intChkOrdScad = 0
        End If
        ' Surrounding spaces are trimmed, so "  AB12 " searches for "AB12"; an all-blank box sends
        ' an empty criterion, the same as at start.
        Dim strCriterioLottoSeriale As String = Trim(txtLottoSeriale.Text)
        ' Unlike InizializzaForm, this reads the checkbox itself, so the user's toggle decides the
        ' layout and the per-supplier flag.
        If opzVisFornitori.Checked = True Then
            dgElencoSerialiLotti.Columns("IdForRiferimento_").DataPropertyName = "IdFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").DataPropertyName = "NomeFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = True
            dgElencoSerialiLotti.Columns("Fornitore").Visible = False
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.NotSet
            dgElencoSerialiLotti.Columns("SerialeLotto").Width = 100
            bitVisCarichiFornitori = True
        Else
            dgElencoSerialiLotti.Columns("IDAnagrafica").DataPropertyName = "IDAnagraficaFornitore"
            dgElencoSerialiLotti.Columns("Fornitore").DataPropertyName = "UltimoFornitore"
            dgElencoSerialiLotti.Columns("Fornitore").Visible = True
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").Visible = False
            dgElencoSerialiLotti.Columns("SerialeLotto").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            bitVisCarichiFornitori = False
            dgElencoSerialiLotti.Columns("IdForRiferimento_").DataPropertyName = "IdFornitoreRiferimento"
            dgElencoSerialiLotti.Columns("NomeFornitoreRiferimento_").DataPropertyName = "NomeFornitoreRiferimento"
        End If

        ' Depends on intID_TipologiaArt from InizializzaForm; if it is still 0, neither branch
        ' runs and the grid keeps its old data.
        If intID_TipologiaArt = 2 Then
            'CODICE LOTTO
            lblNumSerLotto.Text = "Codice Lotto"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Lotto"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = True
            ' Same call as at start, except that the trimmed code is passed as the criterion.
            DSElencoLottiSeriali = DSLOttiSeriali(intID_Art, "", False, strCriterioLottoSeriale, "", Nothing, 2, 0,
                                                  bitVisCarichiFornitori, intChkOrdScad)
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DSElencoLottiSeriali
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        ElseIf intID_TipologiaArt = 3 Then
            'NUMERO SERIALE
            lblNumSerLotto.Text = "Numero Seriale"
            dgElencoSerialiLotti.Columns("SerialeLotto").HeaderText = "Num. Seriale"
            dgElencoSerialiLotti.Columns("Scadenza").Visible = False
            DSElencoLottiSeriali = DSLOttiSeriali(intID_Art, "", False, strCriterioLottoSeriale, "", Nothing, 3, 0,
                                                  bitVisCarichiFornitori, intChkOrdScad)
            dgElencoSerialiLotti.AutoGenerateColumns = False
            dgElencoSerialiLotti.DataSource = DSElencoLottiSeriali
            dgElencoSerialiLotti.DataMember = "ARTICOLI"
        End If

    End Sub

    ''' <summary>
    ''' A CheckBox toggles its Checked state before raising Click, so FiltraLottoSeriale already
    ''' sees the new value.
    ''' </summary>
    Private Sub opzVisFornitori_Click(sender As Object, e As EventArgs) Handles opzVisFornitori.Click
        FiltraLottoSeriale()
    End Sub

    ''' <summary>
    ''' Re-running the query is what applies the new grouping, since the flag is only sent with the
    ''' query.
    ''' </summary>
    Private Sub opzRaggruppaPerDataScad_Click(sender As Object, e As EventArgs) Handles opzRaggruppaPerDataScad.Click
        FiltraLottoSeriale()
    End Sub

End Class
