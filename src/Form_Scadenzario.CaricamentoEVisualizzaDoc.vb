Partial Public Class Form_Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives each of the four grids one placeholder row holding a "nothing to show" message. The
    ''' row template height is set to the grid's own height, so that single row fills the visible
    ''' area. Load calls this before any data is read.
    ''' </summary>
    Public Sub inizializzaDataGrid()
        ' The image column is hidden so the placeholder row shows only its text.
        dgScadenzeEntrata.Columns("col_immagineE").Visible = False
        dgScadenzeEntrata.RowTemplate.Height = dgScadenzeEntrata.Height
        dgScadenzeEntrata.Rows.Add()
        ' This cell is addressed by column name, like the description column of the other three
        ' grids.
        dgScadenzeEntrata("DescrizioneE", 0).Value = "...nessun pagamento in entrata"
        dgScadenzeEntrata.Refresh()

        dgScadenzeUscite.Columns("col_immagineU").Visible = False
        dgScadenzeUscite.RowTemplate.Height = dgScadenzeUscite.Height
        dgScadenzeUscite.Rows.Add()
        dgScadenzeUscite("DescrizioneU", 0).Value = "...nessun pagamento in uscita"
        dgScadenzeUscite.Refresh()

        ' Automatic row sizing is switched off and wrapping disabled so the full-height template
        ' row keeps its height and the message stays on one line.
        dgPlanning.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        dgPlanning.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgPlanning.RowTemplate.Height = dgPlanning.Height
        dgPlanning.Rows.Add()
        dgPlanning("Descrizione_PL", 0).Value = "...nessun appuntamento"
        dgPlanning.Refresh()

        dgPromemoria.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        dgPromemoria.DefaultCellStyle.WrapMode = DataGridViewTriState.False
        dgPromemoria.RowTemplate.Height = dgPromemoria.Height
        dgPromemoria.Rows.Add()
        dgPromemoria("Descrizione_PR", 0).Value = "...nessun promemoria"
        ' The check-box column would otherwise show an empty box next to the placeholder text.
        dgPromemoria.Columns("colMostraDopoLaScadenza").Visible = False
        dgPromemoria.Refresh()
    End Sub
    ''' <summary>
    ''' Runs these steps in order: fills the placeholder rows, restores the check-box states from
    ''' configuration, fixes the reference date, and loads the reminder and planning tables. It then
    ''' resolves the incoming-grid column indexes and reads the day thresholds that the expiry query
    ''' depends on.
    ''' </summary>
    Private Sub Form_Scadenzario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = VariabiliGlobali.IconaProgramma
        inizializzaDataGrid()
        ' Each filter check box is restored from its saved state, looked up by the control's name.
        visAssegniScaduti.Checked = Mod_CreaFileConfig._VisStatoCheckBox("visAssegniScaduti", "")
        visScadenzeScadute.Checked = Mod_CreaFileConfig._VisStatoCheckBox("visScadenzeScadute", "")
        visScadenzeAutoScadute.Checked = Mod_CreaFileConfig._VisStatoCheckBox("visScadenzeAutoScadute", "")

        ' Only the date part of the picker is kept, so DATEDIFF in SQL_DSArtConScadenzeEGiacenza
        ' counts whole days from midnight.
        dteDataCorrente = strDataCorrente.Value.Date
        ' The whole reminder table is read into dsProme, without a filter.
        dsProme = cl._DataSet("SELECT * FROM TabPromemoriaConti", "TabPromemoriaConti")
        ' The planning table is loaded only when DisabilitaPerSmart returns False; otherwise
        ' dsPlan is not assigned here.
        If ModuloAttivaLicenza.DisabilitaPerSmart() = False Then
            dsPlan = cl._DataSet("SELECT * FROM TabPlanning", "TabPlanning")
        End If

        ' Column positions are looked up by name once and kept in the ncol_ fields. VisualizzaDoc
        ' and VisualizzaScadenza then read cells by these numeric indexes, so renaming a grid
        ' column means changing the name here too.
        ncol_IDDocumento = FnumCol(dgScadenzeEntrata, "IDDocumentoE")
        ncol_Descrizione = FnumCol(dgScadenzeEntrata, "DescrizioneE")
        ncol_DataScadenza = FnumCol(dgScadenzeEntrata, "DataScadenzaE")
        ncol_IDAnagrafica = FnumCol(dgScadenzeEntrata, "IDAnagraficaE")
        ncol_NGiorniScad = FnumCol(dgScadenzeEntrata, "NGiorniScadE")
        ncol_TipoScadenza = FnumCol(dgScadenzeEntrata, "TipoScadenzaE")
        ncol_TipoContatto = FnumCol(dgScadenzeEntrata, "TipoContattoE")
        ncol_IDTipoDoc = FnumCol(dgScadenzeEntrata, "IDTipoDocE")
        ncol_IDAppuntamento = FnumCol(dgScadenzeEntrata, "IDAppuntamentoE")

        ' Setting Checked raises CheckedChanged when the value changes, and that handler writes
        ' the same value straight back to the configuration.
        opzVisualizzaAlProssimoAvvio.Checked = Mod_CreaFileConfig._AvvisaScadenze
        ' Lead time in days. The lot-expiry query uses it as the upper bound of days remaining.
        NumGiorniPreavvisoScadenze = Convert.ToInt32(Mod_CreaFileConfig._NumGGPreavvScad)
        ' The vehicle lead time is read from the stored default of the txtNumGGPreavvVeicoli
        ' field.
        NumGiorniPreavvisoScadenzeAuto = Convert.ToInt32(Mod_CreaFileConfig._IndicePredefinito("txtNumGGPreavvVeicoli"))

        ' The form is placed at the top-left corner of the primary screen.
        Location = New Point(Screen.PrimaryScreen.Bounds.Left, 0)

        ' The instalment-amount column is formatted with the configured number of price decimals
        ' and currency type.
        ncol_ImportoRata.DefaultCellStyle.Format = RicavaFormattazioneNumeri(SQL_intNumDecPrz, Mod_CreaFileConfig._TipoValuta)

        ' Unlike the other grids, the cheque grids size their visible rows to content and wrap
        ' text, so long descriptions take several lines.
        dgAssegniEntrata.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgAssegniEntrata.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgAssegniUscita.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgAssegniUscita.DefaultCellStyle.WrapMode = DataGridViewTriState.True
    End Sub

    ''' <summary>
    ''' Finds the document whose description equals the node text, then opens the matching sales or
    ''' purchase form according to its document type. Two separate queries fetch the id and the type
    ''' using the same condition.
    ''' </summary>
    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
        Try
            Dim intIDDoc, intTipoDoc As Object
            Dim strCodiceDoc As String
            intIDDoc = cl._sqlScalar_int("SELECT IDDocumento FROM TabDocumenti WHERE DescrizioneDoc = '" & Apici(e.Node.Text) & "'")
            intTipoDoc = cl._sqlScalar_int("SELECT TipoDocumento FROM TabDocumenti WHERE DescrizioneDoc = '" & Apici(e.Node.Text) & "'")

            ' A zero id means no document was found, and nothing is opened.
            If intIDDoc <> 0 Then
                ' The invoice code is computed for every document but passed on only for type 2.
                strCodiceDoc = ModSQL_AggDocumenti.SQL_RicavaTipoFatt(intIDDoc)

                ' Each branch shows the wait cursor while the target form loads. Types 10 and 15
                ' share the load-invoice form, which receives the type to tell them apart.
                Select Case intTipoDoc
                    Case 1
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 1)
                        Cursor = Cursors.Default
                    Case 14
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 14)
                        Cursor = Cursors.Default
                    Case 2
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 2, strCodiceDoc)
                        Cursor = Cursors.Default
                    Case 12
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 12)
                        Cursor = Cursors.Default
                    Case 4
                    Case 5
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 5)
                        Cursor = Cursors.Default
                    Case 6
                        Cursor = Cursors.WaitCursor
                        ApriDocumentoDiVendita(Me, intIDDoc, 6)
                        Cursor = Cursors.Default
                    Case 8
                        Cursor = Cursors.WaitCursor
                        ApriVenditaBanco(Me, intIDDoc)
                        Cursor = Cursors.Default
                    Case 10, 15
                        Cursor = Cursors.WaitCursor
                        ApriRegFattCarico(Me, intIDDoc, intTipoDoc)
                        Cursor = Cursors.Default
                    Case 11
                        Cursor = Cursors.WaitCursor
                        ApriDDTDaFornitore(Me, intIDDoc)
                        Cursor = Cursors.Default
                End Select
            End If
        Catch ex As Exception
            ' On any error the cursor is restored and the error message is shown.
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the lots of stock-tracked articles that expire between 0 and
    ''' NumGiorniPreavvisoScadenze days after dteDataCorrente and still have stock, ordered by
    ''' expiry. Example with a lead time of 30: a lot 12 days from expiry with 10 loaded and 4
    ''' unloaded gives Giacenza 6 and is listed. A lot with 5 loaded and 5 unloaded is dropped by
    ''' HAVING, and a lot whose DiffDate is -1 is dropped by the lower bound.
    ''' </summary>
    Public Function SQL_DSArtConScadenzeEGiacenza() As DataSet
        Dim sql As String = ""
        Try
            ' The current date is turned into an SQL literal once and reused in the selected
            ' column and both DATEDIFF bounds.
            Dim out As String = Mod_SqlDataHelper.SqlDateLiteral(dteDataCorrente.Date)
            ' Because Scadenza is in the GROUP BY, MIN(Scadenza) equals the group's own date. A
            ' serial number with two different expiry dates therefore yields two rows.
            sql = "SELECT" & _
                   " DATEDIFF(day, " & out & ", MovimentazioneArticoli.Scadenza) AS DiffDate," & _
                   " ARTICOLI.IDArticolo," & _
                   " ARTICOLI.Descrizione," & _
                   " MovimentazioneArticoli.SerialeLotto," & _
                   " SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) AS Giacenza," & _
                   " MIN(MovimentazioneArticoli.Scadenza) AS Scadenza," & _
                   " SUM(MovimentazioneArticoli.Caricato) AS SommaCaricato," & _
                   " SUM(MovimentazioneArticoli.Scaricato) AS SommaScaricato" & _
                   " FROM MovimentazioneArticoli" & _
                   " INNER JOIN ARTICOLI" & _
                   " ON MovimentazioneArticoli.IDArticolo = ARTICOLI.IDArticolo" & _
                   " WHERE MovimentazioneArticoli.SerialeLotto IS NOT NULL AND ARTICOLI.IDTipologiaArticolo = 2" & _
                   " AND MovimentazioneArticoli.Scadenza IS NOT NULL AND DATEDIFF(day, " & out & ", MovimentazioneArticoli.Scadenza) <= " & NumGiorniPreavvisoScadenze & " AND DATEDIFF(day, " & out & ", MovimentazioneArticoli.Scadenza) >= 0" & _
                   " GROUP BY ARTICOLI.Descrizione, ARTICOLI.IDArticolo, MovimentazioneArticoli.SerialeLotto, MovimentazioneArticoli.Scadenza" & _
                   " HAVING SUM(MovimentazioneArticoli.Caricato - MovimentazioneArticoli.Scaricato) > 0" & _
                   " ORDER BY MovimentazioneArticoli.Scadenza"

            ' The result table is named MovimentazioneArticoli.
            SQL_DSArtConScadenzeEGiacenza = cl._DataSet(sql, "MovimentazioneArticoli")
        Catch ex As Exception
            ' On failure the error and the full SQL text are shown and Nothing is returned, so
            ' callers must test for Nothing before using the result.
            MessageBox.Show("Errore in SQL_DSArtConScadenzeEGiacenza:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql)
            Return Nothing
        End Try
    End Function

    Private Sub opzVisualizzaAlProssimoAvvio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzVisualizzaAlProssimoAvvio.CheckedChanged
        ' The choice is saved on every toggle, not when the form closes.
        Mod_CreaFileConfig._AggiornaMostraScadenza(opzVisualizzaAlProssimoAvvio.Checked)
    End Sub

    Private Sub LinkVisualizza_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        VisualizzaDoc()
    End Sub

    ''' <summary>
    ''' Opens the document linked to the current row of the incoming-payments grid, reading id and
    ''' type through the ncol_ indexes resolved in Load. It handles fewer types than the tree-view
    ''' handler: type 11 is missing and type 15 is not routed.
    ''' </summary>
    Private Sub VisualizzaDoc()
        Try
            If dgScadenzeEntrata.RowCount = 0 Then Exit Sub
            Dim thisCell As DataGridViewCell = dgScadenzeEntrata.CurrentCell

            Dim thisColumnIndex As Integer
            thisColumnIndex = thisCell.ColumnIndex()

            Dim thisRowIndex As Integer
            thisRowIndex = thisCell.RowIndex()

            Dim intIDDoc, intTipoDoc As Integer
            Dim intRigaSelezionata As Integer

            intRigaSelezionata = dgScadenzeEntrata.CurrentRow.Index
            intIDDoc = dgScadenzeEntrata.Item(ncol_IDDocumento, thisRowIndex).Value
            intTipoDoc = dgScadenzeEntrata.Item(ncol_IDTipoDoc, thisRowIndex).Value
            Dim strCodiceDoc As String
            strCodiceDoc = ModSQL_AggDocumenti.SQL_RicavaTipoFatt(intIDDoc)
            Select Case intTipoDoc
                Case 1
                    ApriDocumentoDiVendita(Me, intIDDoc, 1)
                Case 14
                    ApriDocumentoDiVendita(Me, intIDDoc, 14)
                Case 2
                    ApriDocumentoDiVendita(Me, intIDDoc, 2, strCodiceDoc)
                Case 12
                    ApriDocumentoDiVendita(Me, intIDDoc, 12)
                Case 5
                    ApriDocumentoDiVendita(Me, intIDDoc, 5)
                Case 6
                    ApriDocumentoDiVendita(Me, intIDDoc, 6)
                Case 8
                    ApriVenditaBanco(Me, intIDDoc)
                Case 10
                    ApriRegFattCarico(Me, intIDDoc, intTipoDoc)
            End Select
            ' Opening a form can move the grid selection, so row 0 is cleared and the row that was
            ' current before is selected again.
            If dgScadenzeEntrata.RowCount <> 0 Then
                dgScadenzeEntrata.Rows(0).Selected = False
                dgScadenzeEntrata.Rows(intRigaSelezionata).Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lnkVisPagamenti_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        VisualizzaScadenza()
    End Sub
    ''' <summary>
    ''' Sends the current incoming-grid row to one of three actions based on its TipoScadenza text:
    ''' the appointment editor, the account-reminder dialog, or, for any other value, the payment's
    ''' source document through visInserimentoPagamento.
    ''' </summary>
    Public Sub VisualizzaScadenza()
        If dgScadenzeEntrata.RowCount = 0 Then
            Exit Sub
        End If
        Dim thisCell As DataGridViewCell = dgScadenzeEntrata.CurrentCell()
        Dim thisColumnIndex As Integer
        thisColumnIndex = thisCell.ColumnIndex()
        Dim thisRowIndex As Integer
        Dim intIDAppuntamento As Integer
        Dim strTipoScadenza As String
        thisRowIndex = thisCell.RowIndex()
        Dim intRigaSelezionata As Integer
        intRigaSelezionata = dgScadenzeEntrata.CurrentRow.Index
        ' The type text is trimmed before the exact comparisons below, so padding stored with it
        ' does not prevent a match.
        strTipoScadenza = Trim(dgScadenzeEntrata.Item(ncol_TipoScadenza, thisRowIndex).Value)
        If strTipoScadenza = "ScadenzeAppuntamenti" Then
            intIDAppuntamento = dgScadenzeEntrata.Item(ncol_IDAppuntamento, thisRowIndex).Value
            ApriSkAppuntamento(Me, intIDAppuntamento)
        ElseIf strTipoScadenza = "Promemoria" Then
            ' intIDCliente is a shared field, not a local variable; ApriSkAppuntamento also writes
            ' it.
            intIDCliente = dgScadenzeEntrata.Item(ncol_IDAnagrafica, thisRowIndex).Value

            ' The reminder dialog is modal, so the selection below is restored only after it
            ' closes.
            Dim ConstPromemoria As New PromemoriaConti
            With ConstPromemoria
                .Owner = Me
                .Text = My.Application.Info.Title & " - Promemoria Conti"
                .intIDAnagrafica = intIDCliente
                .ShowDialog()
            End With
        Else
            visInserimentoPagamento()
        End If
        If dgScadenzeEntrata.RowCount <> 0 Then
            dgScadenzeEntrata.Rows(0).Selected = False
            dgScadenzeEntrata.Rows(intRigaSelezionata).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the planning row for the given id and opens the appointment editor in edit mode, in
    ''' daily view, filled with that row's times, resource, activity and client. If several rows
    ''' match, the last one's values are used. If none match, the editor opens with empty times and
    ''' zero ids.
    ''' </summary>
    Public Sub ApriSkAppuntamento(frm As Form, intIDAppuntamento As Integer)
        Dim strPrimaData, strUltimaData As String
        Dim SQL_TabPlanning As String
        Dim dsTabPlanning As DataSet
        ' The numeric id is compared as a quoted string.
        SQL_TabPlanning = "SELECT * FROM TabPlanning WHERE IDPlanning ='" & intIDAppuntamento & "'"
        dsTabPlanning = cl._DataSet(SQL_TabPlanning, "TabPlanning")
        Dim intIDRisorsa, intIDAttivitàEvento As Integer
        Dim strDescrAttivitàDaSvolgere, strOraInizio, strOraFine As String
        For i = 0 To dsTabPlanning.Tables(0).Rows.Count - 1
            If dsTabPlanning.Tables(0).Rows(i).Item("IDCliente") Is DBNull.Value Then
                ' A missing client is stored as 0 rather than left as DBNull.
                intIDCliente = 0
            Else
                intIDCliente = dsTabPlanning.Tables(0).Rows(i).Item("IDCliente")
            End If
            Dim strCliente As String
            strCliente = dsTabPlanning.Tables(0).Rows(i).Item("Cliente").ToString
            intIDRisorsa = dsTabPlanning.Tables(0).Rows(i).Item("IDRisorsa")
            intIDAttivitàEvento = dsTabPlanning.Tables(0).Rows(i).Item("IDAttivitàEvento")
            strDescrAttivitàDaSvolgere = dsTabPlanning.Tables(0).Rows(i).Item("DescrAttivitàDaSvolgere").ToString
            strPrimaData = dsTabPlanning.Tables(0).Rows(i).Item("Data")
            ' The appointment spans one day, so the first and last dates are the same.
            strUltimaData = strPrimaData
            strOraInizio = dsTabPlanning.Tables(0).Rows(i).Item("OraInizio")
            strOraFine = dsTabPlanning.Tables(0).Rows(i).Item("OraFine")
        Next
        Dim frmGestPlanningGiornalieroMese As New frmInsertUpdateAppunt
        With frmGestPlanningGiornalieroMese
            .Owner = Me
            .FormChiamante = Me.Name
            ._Tipologia = "Modifica"
            .TipoVisualizzazione = "Giornaliero"
            .cmbOraInizio.Text = strOraInizio
            .cmbOraFine.Text = strOraFine
            ' The times are passed both as combo-box text and as the editor's _PG fields.
            ._strOraInizioPG = strOraInizio
            ._strOraFinePG = strOraFine
            ._intiDRisorsa = intIDRisorsa
            ._intIDAttivitàEvento = intIDAttivitàEvento
            ._contaCelleSelezionate = 0
            .txtDescrAttivitàEvento.Text = strDescrAttivitàDaSvolgere
            ._intIDPlanning = intIDAppuntamento
            ._strPrimaData = strPrimaData
            ._strUltimaData = strUltimaData
            ._intIDCLiente = intIDCliente
            .ShowDialog()
        End With
    End Sub
    ''' <summary>
    ''' Opens the source document of the current incoming-grid row. Unlike VisualizzaDoc, it reads
    ''' the id and type columns by name, and it also covers supplier invoices (3), supplier credit
    ''' notes (13) and delivery notes from supplier (11). Any other type falls back to the
    ''' sales-document form without an invoice code.
    ''' </summary>
    Public Sub visInserimentoPagamento()
        Dim intTipoDoc, intIDDoc As Integer
        Dim strCodiceDoc As String
        If dgScadenzeEntrata.Rows.Count = 0 Then Exit Sub
        Dim thisCell As DataGridViewCell = dgScadenzeEntrata.CurrentCell()

        Dim thisColumnIndex As Integer = thisCell.ColumnIndex     'OTTIENE L'INDICE DI COLONNA
        Dim thisRowIndex As Integer = thisCell.RowIndex           'OTTIENE L'INDICE DI RIGA

        intIDDoc = dgScadenzeEntrata.Item("IDDocumentoE", thisRowIndex).Value
        intTipoDoc = dgScadenzeEntrata.Item("IDTipoDocE", thisRowIndex).Value
        Dim intRigaSelezionata As Integer
        intRigaSelezionata = dgScadenzeEntrata.CurrentRow.Index
        Select Case intTipoDoc
            Case 12
                _ApriDocumentoDiVendita(Me, intIDDoc, intTipoDoc, Nothing)
            Case 2
                ' Only type 2 needs the invoice code looked up from the document id.
                strCodiceDoc = ModSQL_AggDocumenti.SQL_RicavaTipoFatt(intIDDoc)
                _ApriDocumentoDiVendita(Me, intIDDoc, intTipoDoc, strCodiceDoc)
            Case 8
                ApriVenditaBanco(Me, intIDDoc)
            Case 10
                _ApriRegFattCarico(Me, intIDDoc, intTipoDoc)
            Case 11
                ApriDDTDaFornitore(Me, intIDDoc)
            Case 3
                _ApriFatturaFornitore(Me, intIDDoc, intTipoDoc)
            Case 13
                _ApriRegNotaAccFornitore(Me, intIDDoc, intTipoDoc)

            Case Else
                _ApriDocumentoDiVendita(Me, intIDDoc, intTipoDoc, Nothing)
        End Select
        ' The Rows.Count check at the start guarantees that row 0 exists here.
        dgScadenzeEntrata.Rows(0).Selected = False
        dgScadenzeEntrata.Rows(intRigaSelezionata).Selected = True
    End Sub
    ''' <summary>
    ''' Opens a sales document for viewing. The privilege check comes first, and nothing opens if it
    ''' fails. The new Form_Documenti then gets its document type, its fields cleared and the
    ''' document loaded, in that order. It is shown modeless on the third tab with the New button
    ''' hidden.
    ''' </summary>
    Public Sub _ApriDocumentoDiVendita(frm As Form, intIDDoc As Integer, intIDTipoDoc As Integer, strCodiceDoc As String)
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = False Then Exit Sub
        Dim vetrina As New Form_Documenti
        vetrina.Owner = frm
        vetrina.Registra = False
        vetrina.SelezionaTipoDoc(intIDTipoDoc, strCodiceDoc)
        vetrina.PulisciCampi()
        vetrina.VIsualizzaDocumento(intIDDoc)
        vetrina.TabControl1.SelectedIndex = 2
        vetrina.btnNuovo.Visible = False
        vetrina.Show()
    End Sub
    ''' <summary>
    ''' Opens a load invoice in the same way as _ApriDocumentoDiVendita, using
    ''' Form_FattCaricoMagazzino. Because SelezionaTipoDoc takes no argument, the type is assigned
    ''' to intTipoDocumento before it is called, and the form is shown on the fourth tab.
    ''' </summary>
    Public Sub _ApriRegFattCarico(frm As Form, intIDFattura As Integer, intIDTipoDoc As Integer)
        Dim vetrinaFatturaCaricoMagazzino As New Form_FattCaricoMagazzino
        ' The form instance is created before the privilege check, so when access is denied it is
        ' built and then left unused.
        If VerificaPrivilegiAperturaDocVendita(intIDTipoDoc) = False Then Exit Sub
        vetrinaFatturaCaricoMagazzino.Owner = frm
        vetrinaFatturaCaricoMagazzino.Registra = False
        vetrinaFatturaCaricoMagazzino.intTipoDocumento = intIDTipoDoc
        vetrinaFatturaCaricoMagazzino.SelezionaTipoDoc()
        vetrinaFatturaCaricoMagazzino.PulisciCampi()
        vetrinaFatturaCaricoMagazzino.SQLVIsualizzaDocumento(intIDFattura)
        vetrinaFatturaCaricoMagazzino.TabControl1.SelectedIndex = 3
        vetrinaFatturaCaricoMagazzino.btnNuovo.Visible = False
        vetrinaFatturaCaricoMagazzino.Show()
    End Sub
End Class
