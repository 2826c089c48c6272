Imports ObveVik.VariabiliGlobali

Partial Public Class Form_RegFatture
    Inherits Form

    Dim ScadenzePagamenti As New Collection


    ''' <summary>
    ''' Writes the chosen VAT code into a row: the visible text goes in nCol_AliquotaIVA and the id
    ''' goes in nCol_IDCodIva. CalcoliInDettagli(numRiga) then recalculates that row. An id of 0
    ''' shows the prompt "Scegliere Aliquota" instead of a description. Any other id shows the
    ''' description followed by "  (Apri...)".
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(int_IDCodIva As Integer,
                                    DescrAliqIva As String, numRiga As Integer)

        If int_IDCodIva = 0 Then
            Me.dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else
            Me.dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  (Apri...)"
        End If
        'ripristiono il valore salvato nel datagrid
        Me.dgDettagli.Item(nCol_IDCodIva, numRiga).Value = int_IDCodIva

        'recupero dal datagrid Impon Per Riga(e.value) e percorso di IVA relativa
        Dim sngImpon As Decimal = Convert.ToDecimal(dgDettagli(2, numRiga).Value)
        Dim strPercorso As String = Mod_TabCodiciIva.SQL_RicavaAliqIva(int_IDCodIva)

        'effettuo tutti i calcoli
        CalcoliInDettagli(numRiga)
    End Sub


    ''' <summary>
    ''' Writes the account type into a row: the text goes in ncol_TipoConto and the id in
    ''' nCol_IDTipoConto. An id of 0 shows the placeholder text "Tipo di Conto  (Apri...)". Unlike
    ''' the VAT update, this runs no recalculation.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(intID As Integer,
                              Descriz As String,
                             numRiga As Integer)

        If intID = 0 Then
            Me.dgDettagli.Item(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else
            Me.dgDettagli.Item(ncol_TipoConto, numRiga).Value = Descriz & "  (Apri...)"
        End If

        ' The id is stored even when it is 0, so a cleared choice also clears the hidden id.
        Me.dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = intID

    End Sub

    Public Sub New()
        InitializeComponent()

        ' When the setting is on, rows grow to fit their displayed content and text wraps, so long
        ' descriptions show on several lines.
        If _ReadAutoSizeRows() Then
            dgDettagli.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
            dgDettagli.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End If

    End Sub

    Private Sub btnSpostaRigaSu_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaSu.Click
        ' With an empty grid there is no current cell to move.
        If dgDettagli.Rows.Count = 0 Then Exit Sub

        ' A selection is required. The row that actually moves is taken from CurrentCell, not from
        ' the selection.
        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBox.Show("Selezionare la riga da spostare", "Attenzione",
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim rIndex As Integer
        rIndex = dgDettagli.CurrentCell.RowIndex
        ' The first row cannot move up, so nothing happens for index 0.
        If rIndex > 0 Then
            ' Full-row selection is switched on while the row moves. It is set back to
            ' RowHeaderSelect before the method ends.
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim row As DataGridViewRow = dgDettagli.Rows(rIndex)
            ' The same DataGridViewRow object is removed and inserted one place higher, so its
            ' cells keep their values. For example, a row at index 3 ends up at index 2. The
            ' RowsRemoved and RowsAdded handlers fire and refresh the row count label.
            dgDettagli.Rows.Remove(row)
            dgDettagli.Rows.Insert(rIndex - 1, row)
            dgDettagli.Rows(rIndex - 1).Selected = True
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, rIndex - 1).Selected = True
            dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, rIndex - 1)
            rIndex -= 1
            dgDettagli.Refresh()
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True

        End If
    End Sub

    Private Sub btnSpostaRigaGiù_Click(sender As Object, e As EventArgs) Handles btnSpostaRigaGiù.Click
        ' Mirror of btnSpostaRigaSu_Click, moving the current row one place down.
        If dgDettagli.Rows.Count = 0 Then Exit Sub

        If dgDettagli.SelectedCells.Count = 0 Then
            MessageBox.Show("Selezionare la riga da spostare", "Attenzione",
                                 MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If


        Dim rIndex As Integer
        rIndex = dgDettagli.CurrentCell.RowIndex
        ' The last row cannot move down. For example, with 5 rows an index of 4 is left where it
        ' is.
        If rIndex < dgDettagli.Rows.Count - 1 Then
            dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dim row As DataGridViewRow = dgDettagli.Rows(rIndex)
            dgDettagli.Rows.Remove(row)
            dgDettagli.Rows.Insert(rIndex + 1, row)
            dgDettagli.Rows(rIndex + 1).Selected = True
            dgDettagli.Item(dgDettagli.Columns("Descrizione").Index, rIndex + 1).Selected = True
            dgDettagli.CurrentCell = dgDettagli.Item(dgDettagli.CurrentCell.ColumnIndex, rIndex + 1)
            rIndex += 1
            dgDettagli.Refresh()
            dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            dgDettagli.CurrentRow.Selected = True
        End If
    End Sub

    Private Sub txtPercRitAcconto_TextChanged(sender As Object, e As EventArgs) Handles txtPercRitAcconto.TextChanged
        ' No recalculation happens until a payment method is chosen and the invoice has at least
        ' one row.
        If Len2(Me.cmbPagamento.Text) = 0 Then Exit Sub
        If dgDettagli.RowCount = 0 Then Exit Sub  'fatt senza righe

        'Calcolo Rit.Acc. e Netto da Pagare 
        CalcolaRitAcconto(CSng(Me.txtTotImponibile.Text), Me.txtTotIvato.Text)

        'ricalcolo importo delle rate pagamento
        RicalcolaSaldoPagamenti()

        ' For a new invoice the installments are rebuilt, because the net amount due has just
        ' changed.
        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Click is raised only by the user. CheckedChanged also fires when code sets Checked, as
    ''' ImpostaRitAccTrue_False does, so this hint appears only after a real click that turns the
    ''' option on.
    ''' </summary>
    Private Sub opzRitenutaAcconto_Click(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.Click
        If opzRitenutaAcconto.Checked = True Then
            MessageBox.Show("Specificare per quali righe si desidera applicare la ritenuta d'acconto.  " & vbCrLf & vbCrLf &
                            "Attivare/Disattivare attraverso il flag sulle righe del documento (colonna Rit.Acconto).", "Attenzione",
                           MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    ''' <summary>
    ''' Does the actual work for both states of the checkbox. It also runs when
    ''' ImpostaRitAccTrue_False unchecks the option.
    ''' </summary>
    Private Sub opzRitenutaAcconto_CheckedChanged(sender As Object, e As EventArgs) Handles opzRitenutaAcconto.CheckedChanged
        VerificaRitAccontoSelezionata()

        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub
    ''' <summary>
    ''' Brings the withholding controls in line with opzRitenutaAcconto. When checked, it shows the
    ''' per-row flag column, enables the fields, loads the percentages and recomputes the
    ''' withholding and installments. When unchecked, it hides and clears everything, sets the
    ''' withholding to 0, sets the net amount to the VAT-inclusive total and recomputes the
    ''' installments.
    ''' </summary>
    Public Sub VerificaRitAccontoSelezionata()

        ' This local reads the id from txtIDFattura and hides the form field of the same name.
        Dim intIDFattura As Integer = Convert.ToInt32(Me.txtIDFattura.Text)

        If Me.opzRitenutaAcconto.Checked = True Then
            Me.opzRitenutaAcconto.BackColor = Color.Lavender  'focused on
            Me.dgDettagli.Columns(nCol_CalcRitAcconto).Visible = True

            'tutto visibile
            Me.txtPercRitAcconto.Enabled = True
            Me.txtPercRitAccSuImp.Enabled = True  'default 100%
            Me.lblRitAccontoSuImpon.Enabled = True
            Me.txtRitAccontoSuImp.Enabled = True
            Me.lblNettoAPagare.Enabled = True

            Dim intPercRitAcc As Single
            Dim SngPercImponRitAcc As Single

            ' For a new invoice, the rate comes from the parameters table and the share of the
            ' taxable base defaults to 100.
            If Registra = True Then   'nuova fattura

                ' *** Ricavo importo da Parametri
                intPercRitAcc = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                Me.txtPercRitAcconto.Text = intPercRitAcc
                ' The value 100 is passed as a string, so the {0:N} format leaves it as the text
                ' "100".
                Me.txtPercRitAccSuImp.Text = String.Format("{0:N}", CStr(100))

            Else
                Dim DSdettagli As DataSet
                DSdettagli = SQL_DSTabDocumenti(intIDFattura)

                ' Every stored row is visited, but each pass overwrites the values, so the last
                ' row's percentages win. A null percSuImponRitAcc counts as 100.
                For n As Integer = 0 To DSdettagli.Tables(0).Rows.Count - 1
                    If IsDBNull(DSdettagli.Tables(0).Rows(n).Item("percSuImponRitAcc")) = True Then
                        SngPercImponRitAcc = 100
                    Else
                        SngPercImponRitAcc = DSdettagli.Tables(0).Rows(n).Item("percSuImponRitAcc")  '8
                    End If
                    intPercRitAcc = DSdettagli.Tables.Item(0).Rows(n).Item("percRitAcconto")  '7
                Next
                Me.txtPercRitAccSuImp.Text = String.Format("{0:N}", SngPercImponRitAcc)

                ' With no stored rows the loop never runs, the rate stays 0, and the default comes
                ' from TAB_PARAMETRI.
                If intPercRitAcc = 0 Then  'in caso di fatt senza righe
                    ' *** Verifica importo da Parametri
                    Dim strRit As Single = cl._sqlScalar_dbl("SELECT PercRitAcconto FROM TAB_PARAMETRI")
                    Me.txtPercRitAcconto.Text = strRit
                Else
                    ' Reads the documents again and once more keeps the percRitAcconto of the last
                    ' row.
                    Dim DSdettagli2 As DataSet = SQL_DSTabDocumenti(intIDFattura)
                    Dim strRit As Single
                    For n As Integer = 0 To DSdettagli2.Tables(0).Rows.Count - 1
                        strRit = DSdettagli.Tables.Item(0).Rows(n).Item("percRitAcconto")  '7
                    Next
                    Me.txtPercRitAcconto.Text = strRit
                End If

            End If

            'Calcolo Rit.Acc. e Netto da Pagare 
            CalcolaRitAcconto(CSng(Me.txtTotImponibile.Text), Me.txtTotIvato.Text)

            'ricalcolo importo delle rate pagamento
            RicalcolaSaldoPagamenti()

        Else
            'tutto nascosto
            Me.dgDettagli.Columns(nCol_CalcRitAcconto).Visible = False

            ' Unchecked branch: these resets match the block in ImpostaRitAccTrue_False. Here,
            ' though, the net amount and the installments are also recomputed.
            Me.opzRitenutaAcconto.BackColor = Color.Transparent
            Me.txtPercRitAcconto.Enabled = False
            Me.txtPercRitAcconto.Text = Nothing

            Me.txtPercRitAccSuImp.Enabled = False
            Me.txtPercRitAccSuImp.Text = Nothing

            Me.lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            Me.lblRitAccontoSuImpon.Enabled = False
            Me.txtRitAccontoSuImp.Enabled = False

            Me.lblNettoAPagare.Enabled = False
            Me.txtNettoAPagare.Enabled = False

            ' The withholding becomes 0, formatted with the document's decimal count. The lines
            ' below then read it back.
            Me.txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc())

            Dim sgnRitAcconto As Decimal
            ' An empty text counts as 0, so the net can still be computed when the totals are
            ' blank.
            If Len2(Me.txtRitAccontoSuImp.Text) = 0 Then
                sgnRitAcconto = 0
            Else
                sgnRitAcconto = CDec(Me.txtRitAccontoSuImp.Text)
            End If

            Dim sgnTotIvato As Decimal
            If Len2(Me.txtTotIvato.Text) = 0 Then
                sgnTotIvato = 0
            Else
                sgnTotIvato = CDec(Me.txtTotIvato.Text)
            End If

            ' With no withholding, the net equals the VAT-inclusive total. For example, 1220 − 0
            ' gives 1220.
            Dim sgnTotNettoPagare As Decimal = (sgnTotIvato - sgnRitAcconto)
            Me.txtNettoAPagare.Text = FormatNumber(sgnTotNettoPagare, SQL_intNumDecTotDoc())

            'ricalcolo importo delle rate pagamento
            RicalcolaSaldoPagamenti()
        End If

    End Sub
    ''' <summary>
    ''' A click on the withholding flag column toggles that row's flag. An empty cell compares equal
    ''' to False and becomes True. Afterwards, the master option is unchecked if no row is flagged
    ''' any more, and the totals are recalculated.
    ''' </summary>
    Private Sub dgDettagli_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellClick
        If dgDettagli.Rows.Count = 0 Then Exit Sub

        Dim idRow As Integer = Me.dgDettagli.CurrentRow.Index
        Dim idCell As Integer = dgDettagli.CurrentCell.ColumnIndex

        If dgDettagli.Rows(idRow).Cells("Col_CalcRitAcconto").ColumnIndex = idCell Then
            If dgDettagli.Item("Col_CalcRitAcconto", idRow).Value = False Then
                dgDettagli.Item("Col_CalcRitAcconto", idRow).Value = True
            Else
                dgDettagli.Item("Col_CalcRitAcconto", idRow).Value = False
            End If
            ' Runs before CalcoloTotali, so the totals see the final state of the master option.
            ImpostaRitAccTrue_False()
            CalcoloTotali()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes the withholding whenever the share of the base changes, including when the
    ''' LostFocus handler reformats the text. Unlike txtPercRitAcconto_TextChanged, it has no
    ''' payment or row-count guard and does not call RicalcolaSaldoPagamenti.
    ''' </summary>
    Private Sub txtPercRitAccSuImp_TextChanged(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.TextChanged

        'Calcolo Rit.Acc. e Netto da Pagare 
        CalcolaRitAcconto(CSng(Me.txtTotImponibile.Text), Me.txtTotIvato.Text)
        If Registra = True Then
            InserisciRateInCollection()
        End If
    End Sub
    ''' <summary>
    ''' Scans every row for a set withholding flag. If none is found, it unchecks the master option
    ''' and hides and clears the withholding fields. Unchecking raises CheckedChanged, which runs
    ''' VerificaRitAccontoSelezionata.
    ''' </summary>
    Public Sub ImpostaRitAccTrue_False()
        'imposta RitenutaAcconto su True False a seconda se rigadoc ha check RitAcc selezionati

        Dim n As Integer = 0
        ' Stays 0 unless at least one row is flagged. Once any row sets it to 1, it never goes
        ' back.
        Dim Stato As Integer  'metodo verifica stato corretto delle 3 percentuli Rit.Acconto

        ' On an empty grid the loop does nothing, so Stato stays 0 and the withholding is switched
        ' off.
        Do Until n = Me.dgDettagli.RowCount
            If Me.dgDettagli.Item(nCol_CalcRitAcconto, n).Value = True Then
                Stato = 1
            End If
            n += 1
        Loop

        If Stato = 0 Then  'cioè nessuna voce selezionata
            Me.opzRitenutaAcconto.Checked = False

            Me.dgDettagli.Columns(nCol_CalcRitAcconto).Visible = False

            'tutto nascosto
            Me.opzRitenutaAcconto.BackColor = Color.Transparent
            Me.txtPercRitAcconto.Enabled = False
            Me.txtPercRitAcconto.Text = Nothing

            Me.txtPercRitAccSuImp.Enabled = False
            Me.txtPercRitAccSuImp.Text = Nothing

            Me.lblRitAccontoSuImpon.Text = "Rit.Acconto (%) su Tot Impon."
            Me.lblRitAccontoSuImpon.Enabled = False
            Me.txtRitAccontoSuImp.Enabled = False

            Me.lblNettoAPagare.Enabled = False
            Me.txtNettoAPagare.Enabled = False

            Me.txtRitAccontoSuImp.Text = FormatNumber(0, SQL_intNumDecTotDoc())
        End If

    End Sub

    ''' <summary>
    ''' Lets through digits, backspace (8), 24, comma and period. Every other character is replaced
    ''' by Chr(0). A period is turned into a comma, so typing "12.5" gives "12,5".
    ''' </summary>
    Private Sub txtPercRitAccSuImp_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPercRitAccSuImp.KeyPress

        Dim keyAscii As Short = CShort(Asc(e.KeyChar)) 'Converts a character to its Unicode code value.
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And keyAscii <> 44 And keyAscii <> 46 Then
            keyAscii = 0 'Unicode 44= Virgola  24=CTRLX  3=CTRLC 22=CTRLV "O se meno di 48 1 se maggiore di 57
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If

        If CStr(e.KeyChar) = "." Then  'permette di inserire punto
            keyAscii = 44
        End If

        ' Only one comma is allowed. A second comma, or a period that has become one, is replaced
        ' by Chr(0).
        If keyAscii = 44 And txtPercRitAccSuImp.Text.IndexOf(",") >= 0 Then keyAscii = 0


        e.KeyChar = Chr(keyAscii)

    End Sub

    Private Sub txtPercRitAccSuImp_GotFocus(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.GotFocus
        YellowColor(Me.txtPercRitAccSuImp)
    End Sub

    ''' <summary>
    ''' Normalises the text to two decimals when leaving the field. An empty field becomes 0, and
    ''' "12,5" becomes "12,50". The change in text raises TextChanged and so a new recalculation.
    ''' </summary>
    Private Sub txtPercRitAccSuImp_LostFocus(sender As Object, e As EventArgs) Handles txtPercRitAccSuImp.LostFocus
        WhiteColor(Me.txtPercRitAccSuImp)
        Dim x As Single
        If Len2(Me.txtPercRitAccSuImp.Text) = 0 Then
            x = 0
        Else
            x = Convert.ToSingle(Me.txtPercRitAccSuImp.Text)
        End If
        Me.txtPercRitAccSuImp.Text = FormatNumber(x, 2)
    End Sub

    ''' <summary>
    ''' Does nothing unless opzRitenutaAcconto is checked. The TotImporto argument is then ignored
    ''' and replaced by the sum of the column 7 amounts of the flagged rows. The result is that sum
    ''' × (share of base / 100) × (rate / 100), and the net is TotIvato minus the result. For
    ''' example, flagged 600 + 400 = 1000, at 100 % and a rate of 20, gives 200, and a TotIvato of
    ''' 1220 leaves 1020.
    ''' </summary>
    Public Sub CalcolaRitAcconto(TotImporto As Single, TotIvato As Single)
        'ricavo somma imponibile delle righe su cui applicare rita

        If Me.opzRitenutaAcconto.Checked = True Then
            TotImporto = 0
            Dim PercRitAcconto As Single
            Dim sngPercImponRitAcc As Single
            If Len2(Me.txtPercRitAcconto.Text) = 0 Then
                PercRitAcconto = 0
            Else
                PercRitAcconto = Convert.ToSingle(Me.txtPercRitAcconto.Text)
            End If


            For n As Integer = 0 To dgDettagli.RowCount - 1
                ' Column 7 is read for every row, but only rows whose flag is True are added.
                Dim sgnImpon As Single = CSng(dgDettagli.Item(7, n).Value)  ' 'Imponibile
                If dgDettagli.Item(nCol_CalcRitAcconto, n).Value = True Then
                    TotImporto += sgnImpon
                End If
            Next

            If Len2(Me.txtPercRitAccSuImp.Text) = 0 Then
                sngPercImponRitAcc = 0
            Else
                sngPercImponRitAcc = Convert.ToSingle(Me.txtPercRitAccSuImp.Text)
            End If

            Dim RitAcconto As Single = (TotImporto * (sngPercImponRitAcc / 100)) * (PercRitAcconto / 100)
            ' The withholding and the net are formatted with 2 decimals, while the base shown in
            ' the label uses SQL_intNumDecTotDoc.
            Me.txtRitAccontoSuImp.Text = FormatNumber(RitAcconto, 2)

            Dim NettoPagare As Single = TotIvato - RitAcconto
            Me.txtNettoAPagare.Text = FormatNumber(NettoPagare, 2)

            Dim ImpTotSuRitAcconto As String
            ImpTotSuRitAcconto = FormatNumber(TotImporto, SQL_intNumDecTotDoc)

            ' The label spans two lines, for example "Rit.Acconto (20%)" followed by "sul 100 %
            ' di" and the formatted base.
            Dim DescrTitolo As String = "Rit.Acconto (" & Me.txtPercRitAcconto.Text &
                                        "%)" & vbCrLf &
                                        "sul " & sngPercImponRitAcc &
                                        " % di " & ImpTotSuRitAcconto

            Me.lblRitAccontoSuImpon.Text = DescrTitolo

        End If
    End Sub

    Public Sub TotRigheInDatagrid()
        Me.lblNumRighe.Text = "N.voci: " & CStr(dgDettagli.RowCount)
    End Sub

    ''' <summary>
    ''' Together with RowsRemoved, keeps the row count label current for every add, delete or move.
    ''' </summary>
    Private Sub dgDettagli_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgDettagli.RowsAdded
        TotRigheInDatagrid()
    End Sub

    Private Sub dgDettagli_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles dgDettagli.RowsRemoved
        TotRigheInDatagrid()
    End Sub

    ''' <summary>
    ''' Runs the existing-invoice check on every change to the number. The label turns dark red
    ''' while a match is found.
    ''' </summary>
    Private Sub txtNumFatt_TextChanged(sender As Object, e As EventArgs) Handles txtNumFatt.TextChanged

        If SQL_VerifEsistFatturaFornitore(False) = True Then
            Me.lblNumFatt.Text = "N° Fatt. Esistente!"
            Me.lblNumFatt.BackColor = Color.DarkRed
        Else
            Me.lblNumFatt.Text = "N° Fatt. Fornitore"
            Me.lblNumFatt.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    ''' <summary>
    ''' The same check also runs when the invoice date changes.
    ''' </summary>
    Private Sub dteDataFattura_ValueChanged(sender As Object, e As EventArgs) Handles dteDataFattura.ValueChanged

        If SQL_VerifEsistFatturaFornitore(False) = True Then
            Me.lblNumFatt.Text = "N° Fatt. Esistente!"
            Me.lblNumFatt.BackColor = Color.DarkRed
        Else
            Me.lblNumFatt.Text = "N° Fatt. Fornitore"
            Me.lblNumFatt.BackColor = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' The move and delete buttons are shown only while the detail tab is selected.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click

        Dim VBtabName As String = Me.TabControl1.SelectedTab.Name
        'permette di modificare l'apertura del tabcontrol al click
        Select Case VBtabName

            Case "TabDettagliDocumento"
                Me.btnSpostaRigaSu.Visible = True
                Me.btnSpostaRigaGiù.Visible = True
                Me.btnElimina.Visible = True

            Case Else
                Me.btnSpostaRigaSu.Visible = False
                Me.btnSpostaRigaGiù.Visible = False
                Me.btnElimina.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' For a new invoice, the installments are rebuilt once the date has been validated.
    ''' </summary>
    Private Sub dteDataFattura_Validated(sender As Object, e As EventArgs) Handles dteDataFattura.Validated
        If Registra = True Then
            'inserisce scadenze in Collection
            InserisciRateInCollection()
        End If
    End Sub

    ''' <summary>
    ''' Attached elsewhere to the grid's editing text box. It acts only on the amount column and
    ''' uses the same rules as txtPercRitAccSuImp_KeyPress, with one addition: a single minus sign
    ''' (45) is allowed, so amounts can be negative.
    ''' </summary>
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs)

        If dgDettagli.CurrentCell.ColumnIndex <> ncol_Importo Then
            Exit Sub

        End If

        Dim tb As TextBox = CType(sender, TextBox)
        AddHandler tb.KeyPress, AddressOf TextBox_KeyPress

        Dim keyAscii As Short = CShort(Asc(e.KeyChar)) 'Converts a character to its Unicode code value.
        If keyAscii < 48 And keyAscii <> 24 And keyAscii <> 8 And keyAscii <> 44 And keyAscii <> 45 And keyAscii <> 46 Then
            keyAscii = 0 'Unicode 44= Virgola  24=CTRLX  3=CTRLC 22=CTRLV "O se meno di 48 1 se maggiore di 57
        ElseIf keyAscii > 57 Then
            keyAscii = 0
        End If

        If CStr(e.KeyChar) = "." Then  'permette di inserire punto
            keyAscii = 44
        End If

        ' Only one comma is allowed, and a typed period counts as a comma.
        If keyAscii = 44 And tb.Text.IndexOf(",") >= 0 Then keyAscii = 0

        ' Only one minus sign is allowed in the text.
        If keyAscii = 45 And tb.Text.IndexOf("-") >= 0 Then keyAscii = 0

        e.KeyChar = Chr(keyAscii)

        RemoveHandler tb.KeyPress, AddressOf TextBox_KeyPress

    End Sub

    ''' <summary>
    ''' Closes the lookup dialogs when the form moves. VisualizzaFormDlgAnagrafica places them at
    ''' fixed coordinates next to txtNomInModifica.
    ''' </summary>
    Private Sub Form_RegFatture_Move(sender As Object, e As EventArgs) Handles MyBase.Move
        If VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
        End If

        If VerificaFormAperto("dlgPianoConti") = True Then
            ChiusuraForm_PerNome("dlgPianoConti")
        End If
    End Sub

    Private Sub txtNomInModifica_GotFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.GotFocus
        YellowColor(Me.txtNomInModifica)
    End Sub

    Private Sub txtNomInModifica_LostFocus(sender As Object, e As EventArgs) Handles txtNomInModifica.LostFocus
        WhiteColor(Me.txtNomInModifica)
    End Sub

    ''' <summary>
    ''' Backspace clears the whole supplier choice: the name, the id field, intIDFornitore and the
    ''' filter. The arrow-down key opens the lookup, seeded with whatever text is already there.
    ''' </summary>
    Private Sub txtNomInModifica_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNomInModifica.KeyDown
        Select Case e.KeyCode
            Case Keys.Back
                'svuoto il nome in apertura
                Me.txtNomInModifica.Text = Nothing
                Me.txtIDFornitore.Text = Nothing
                'cancellazione del dato
                intIDFornitore = 0
                FiltraDatiFornitore(0)

            Case Keys.Down
                If Len2(txtNomInModifica.Text) = 0 Then
                    ApriDLgRicerca(Nothing)
                Else
                    ApriDLgRicerca(txtNomInModifica.Text)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Every printable key except space opens the lookup, seeded with the typed character. Enter
    ''' opens it empty. Backspace is left to the KeyDown handler.
    ''' </summary>
    Private Sub txtCercaXNominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNomInModifica.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Back) Then Exit Sub
        If e.KeyChar = Convert.ToChar(Keys.Space) Then Exit Sub

        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ApriDLgRicerca(Nothing)
            Exit Sub
        End If

        ApriDLgRicerca(CStr(e.KeyChar))

    End Sub

    ''' <summary>
    ''' Because of this guard, further keystrokes do not open a second lookup while one is already
    ''' open.
    ''' </summary>
    Public Sub ApriDLgRicerca(strCarattere As String)
        'controllo se FormAperto
        If VerificaFormAperto("dlgAnagrafica") = True Then
            Exit Sub
        End If

        ' The shared selection is reset before the dialog opens.
        intElementoSel = 0
        VisualizzaFormDlgAnagrafica(strCarattere)
    End Sub

    Private Sub btnApriDlgAnagrafica_Click(sender As Object, e As EventArgs) Handles btnApriDlgAnagrafica.Click
        ApriDLgRicerca(Nothing)
    End Sub

    ''' <summary>
    ''' Opens the supplier lookup as a modeless dialog owned by this form. It has the same width as
    ''' txtNomInModifica, a height of 300, and is placed at that box's coordinates. The caret goes
    ''' after the seed text so typing continues after it.
    ''' </summary>
    Public Sub VisualizzaFormDlgAnagrafica(strCarattere As String)

        Dim dlgAnagrafica As New dlgAnagrafica

        dlgAnagrafica.txtCercaXRagSociale.Text = strCarattere
        dlgAnagrafica.txtCercaXRagSociale.SelectionStart = dlgAnagrafica.txtCercaXRagSociale.Text.Length

        Dim Pos_X As String = Recuperacoordinate_Oggetto(Me.txtNomInModifica, "X")
        Dim Pos_Y As String = Recuperacoordinate_Oggetto(Me.txtNomInModifica, "Y")

        Dim largDLG As Integer = Me.txtNomInModifica.Width

        'determina tipo di ricerca filtro e definisce larghezza
        dlgAnagrafica.ClientSize = New Size(largDLG, 300)

        dlgAnagrafica.Owner = Me
        ' Pos_X and Pos_Y are strings here and are converted to numbers to build the Point.
        dlgAnagrafica.Location = New Point(Pos_X, Pos_Y)

        dlgAnagrafica.Visualizza(Me, intTipoDocumento, 2, "Rag Sociale")
        dlgAnagrafica.Show()
    End Sub

    Private Sub Form_RegFatture_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.txtNomInModifica.Focus()
    End Sub

    ''' <summary>
    ''' Replaces apostrophes in the invoice number with Chr(0). All other characters pass unchanged.
    ''' </summary>
    Private Sub txtNumFatt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumFatt.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If e.KeyChar = "'" Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    Private Sub txtLibero1_GotFocus(sender As Object, e As EventArgs) Handles txtLibero1.GotFocus
        YellowColor(Me.txtLibero1)
    End Sub

    Private Sub txtLibero1_LostFocus(sender As Object, e As EventArgs) Handles txtLibero1.LostFocus
        WhiteColor(Me.txtLibero1)
    End Sub

    Private Sub txtLibero2_GotFocus(sender As Object, e As EventArgs) Handles txtLibero2.GotFocus
        YellowColor(Me.txtLibero2)
    End Sub

    Private Sub txtLibero2_LostFocus(sender As Object, e As EventArgs) Handles txtLibero2.LostFocus
        WhiteColor(Me.txtLibero2)
    End Sub

    Private Sub txtLibero3_GotFocus(sender As Object, e As EventArgs) Handles txtLibero3.GotFocus
        YellowColor(Me.txtLibero3)
    End Sub

    Private Sub txtLibero3_LostFocus(sender As Object, e As EventArgs) Handles txtLibero3.LostFocus
        WhiteColor(Me.txtLibero3)
    End Sub

    Private Sub del_Libero1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero1.LinkClicked
        Me.txtLibero1.Clear()
    End Sub

    Private Sub del_Libero2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero2.LinkClicked
        Me.txtLibero2.Clear()
    End Sub

    Private Sub del_Libero3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles del_Libero3.LinkClicked
        Me.txtLibero3.Clear()
    End Sub

    ''' <summary>
    ''' Resets the shared selection and then opens the free-text dialog modally for field 1. If the
    ''' selection is still 0 afterwards, the earlier trimmed text is kept, or the field is emptied
    ''' if that text was blank. Otherwise the description is loaded by id. Any exception is
    ''' shown in a message box, and the field stays as it was.
    ''' </summary>
    Private Sub btnLibero1_Click(sender As Object, e As EventArgs) Handles btnLibero1.Click
        Try
            VariabiliGlobali.intElementoSel = 0

            Dim DescrIniz As String = Trim(Me.txtLibero1.Text)

            ApriDlgVociLibere(1)

            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                If Len2(DescrIniz) = 0 Then
                    Me.txtLibero1.Text = Nothing
                Else
                    Me.txtLibero1.Text = DescrIniz
                End If
            Else
                Dim DescrNew As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & VariabiliGlobali.intElementoSel & "'")
                Me.txtLibero1.Text = Trim(DescrNew)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, for free-text field 2.
    ''' </summary>
    Private Sub btnLibero2_Click(sender As Object, e As EventArgs) Handles btnLibero2.Click
        Try
            VariabiliGlobali.intElementoSel = 0
            Dim DescrIniz As String = Trim(Me.txtLibero2.Text)

            ApriDlgVociLibere(2)

            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                If Len2(DescrIniz) = 0 Then
                    Me.txtLibero2.Text = Nothing
                Else
                    Me.txtLibero2.Text = DescrIniz
                End If
            Else
                Dim DescrNew As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & VariabiliGlobali.intElementoSel & "'")
                Me.txtLibero2.Text = Trim(DescrNew)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as btnLibero1_Click, for free-text field 3.
    ''' </summary>
    Private Sub btnLibero3_Click(sender As Object, e As EventArgs) Handles btnLibero3.Click
        Try
            VariabiliGlobali.intElementoSel = 0
            Dim DescrIniz As String = Trim(Me.txtLibero3.Text)

            ApriDlgVociLibere(3)

            If VariabiliGlobali.intElementoSel = 0 Or VariabiliGlobali.intElementoSel = 0 Then
                If Len2(DescrIniz) = 0 Then
                    Me.txtLibero3.Text = Nothing
                Else
                    Me.txtLibero3.Text = DescrIniz
                End If
            Else
                Dim DescrNew As String = cl.sqlScalar_str("SELECT Descrizione FROM TabVociLibere WHERE id = '" & VariabiliGlobali.intElementoSel & "'")
                Me.txtLibero3.Text = Trim(DescrNew)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione",
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the dialog closes. The caller can therefore read
    ''' VariabiliGlobali.intElementoSel right after this call returns.
    ''' </summary>
    Private Sub ApriDlgVociLibere(tipoVoce As Integer)
        Dim dlg As New DlgVociLibere
        dlg.Owner = Me
        dlg._TipoVoce = tipoVoce
        dlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the scanning form modally. Files go to the supplier's folder and are linked to this
    ''' invoice in TabDocumenti. A missing supplier id counts as 0.
    ''' </summary>
    Private Sub btnAcquisisci_Click(sender As Object, e As EventArgs) Handles btnAcquisisci.Click

        Dim intIDCliente As Integer
        If Len2(txtIDFornitore.Text) = 0 Then
            intIDCliente = 0
        Else
            intIDCliente = txtIDFornitore.Text
        End If

        Dim StrpathCartella As String = ModSQL_ANAGRAFICA._pathcartellaNominativo(intIDCliente)

        Dim FrmScans As New frmScansiona
        FrmScans.Owner = Me
        FrmScans._NomeFormPadre = Me.Name
        FrmScans._strCartellaCLiente = StrpathCartella
        FrmScans._intIDTabella = intIDFattura
        FrmScans._NomeTabella = "TabDocumenti"
        FrmScans.ShowDialog()
    End Sub

End Class
