Imports Saraff.Twain


Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar

Imports Microsoft.Reporting.WinForms


Partial Public Class Form_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a double-click on the document line grid by choosing an editor from the clicked
    ''' column index. Only the first matching ElseIf branch runs. Most editors get this form and the
    ''' row index, so the dialog knows which line it belongs to. Any exception raised here,
    ''' including one thrown while a dialog is open, ends in the Catch at the bottom.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try
            ' Leaves at once when the grid is missing or has no rows, before any index is used.
            If dgDettagli Is Nothing OrElse dgDettagli.Rows.Count = 0 Then Exit Sub

            ' Clicks on the header row or header column arrive with index -1 and open nothing.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

            Dim riga As Integer = e.RowIndex
            Dim col As Integer = e.ColumnIndex

            ' Keeps the row lookup below inside the grid even if the event index is stale.
            If riga >= dgDettagli.Rows.Count Then Exit Sub
            Dim r As DataGridViewRow = dgDettagli.Rows(riga)
            ' The placeholder row for new input holds no line data, so it opens no editor.
            If r Is Nothing OrElse r.IsNewRow Then Exit Sub

            ' These three columns are looked up by name. Each branch that uses them also checks
            ' that the index is at least zero, so a negative result is never compared with the
            ' clicked column.
            Dim StoricoSconti As Integer = ModuloFunzioniVarie2.FnumCol(dgDettagli, "StoricoSconti")
            Dim ModArticolo As Integer = ModuloFunzioniVarie2.FnumCol(dgDettagli, "col_ModArticolo")
            Dim NumProtocollo As Integer = ModuloFunzioniVarie2.FnumCol(dgDettagli, "colNumProtocollo")

            ' Ids are read once through DbDecimal. The branches below reuse them, except the
            ' warehouse branch, which reads the row again after its dialog closes.
            Dim IDarticolo As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDarticolo).Value)
            Dim IDTipologiaArt As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(ncol_IDTipologiaArt).Value)
            Dim IDMagazzino As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells("colIDMagazzino").Value)

            '----------------------------------------------------
            '   colonna ModArticolo in griglia dettagli
            '----------------------------------------------------

            If ModArticolo >= 0 AndAlso col = ModArticolo Then
                ' The article editor opens only for lines linked to a catalogue article, and never
                ' for tipology 99.
                If IDarticolo <> 0 AndAlso IDTipologiaArt <> 99 Then

                    ' Keeps the clicked row so that its selection can be restored after the modal
                    ' editor closes.
                    Dim RigaSelezioneCorrente As Integer = riga
                    ' Checks that the article still exists in ARTICOLI. The line may refer to an
                    ' article that has since been removed; if it has, the user gets a notice and
                    ' no editor opens.
                    Dim NumRows As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = " & IDarticolo.ToString, Nothing)

                    If NumRows > 0 Then  ' verifichiamo se l'articolo è ancora disponibile
                        ' When the connected user lacks privilege 3 the handler exits silently,
                        ' with no message and no change to the selection.
                        If Mod_SQL_UTENTI.verificaPrivilegi(3, VariabiliGlobali.intIDUtenteConnesso) = False Then
                            Exit Sub
                        End If

                        ' The Using block disposes the editor as soon as its modal dialog closes.
                        Using frm As New Form_Articoli
                            frm.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                            frm.Owner = Me
                            ' The combo filter is off only while PopolaComboBox fills the lists
                            ' and is switched back on before the article is loaded and filtered.
                            ' Keep this order when adding calls.
                            frm.AttivaFiltroInCmb = 0
                            frm.PopolaComboBox()
                            frm.AttivaFiltroInCmb = 1
                            frm.ImpostazioniInizialiMagazzino(IDarticolo)
                            frm.FIltraArticolo(IDarticolo)
                            frm.MOdalitaMOdificaInDocumento()
                            frm.ShowDialog()
                        End Using
                        ' The row-edit flag is cleared once the editor is closed. The Catch block
                        ' clears it too, so the flag does not stay set after an error.
                        bitmodificaInRiga = False
                    Else    'se non ancora disponibile informiamo l'utente
                        MessageBoxAutoClose.Show("L'articolo non è più disponibile.", "info")
                        Exit Sub
                    End If

                    ' Row 0 is deselected first, then the saved row is selected again. The range
                    ' check stops the restore from throwing if the grid lost rows while the dialog
                    ' was open.
                    If dgDettagli.Rows.Count > 0 Then dgDettagli.Rows(0).Selected = False
                    If RigaSelezioneCorrente >= 0 AndAlso RigaSelezioneCorrente < dgDettagli.Rows.Count Then
                        dgDettagli.Rows(RigaSelezioneCorrente).Selected = True
                    End If
                End If


                '---------------------------------------
                ' articolo inserito manualmente
                ' quindi apriamo form modifica servizi
                '-----------------------------------------
                If IDarticolo = 0 AndAlso IDTipologiaArt = 5 Then
                    ' This block needs IDarticolo to be 0, while the block above needs it to be
                    ' non-zero, so a single click never opens both editors. Lines of tipology 5
                    ' without an article open the services editor instead.
                    Dim IdFornRiferimento As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells("IdFornRiferimento").Value)
                    Dim NomeCognome As String = Mod_SqlDataHelper.SafeText(r.Cells("NomeFornitoreRif").Value).Trim
                    ' The amount given to the services editor comes from the four-decimal unit
                    ' price column.
                    Dim ImportoCompenso As Decimal = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_PrzUnit4dec).Value)

                    Using frm As New frmModServizi
                        frm.Owner = Me
                        ' The services editor receives the row index and copies of the
                        ' description, unit, account type, VAT code and amount taken from the
                        ' clicked line.
                        frm._numRIga = riga
                        frm.strDescrizione = Mod_SqlDataHelper.SafeText(r.Cells(nCol_Descrizione).Value)
                        frm.strUM = Mod_SqlDataHelper.SafeText(r.Cells(nCol_UnitàM).Value)
                        frm.intIDTipoCOnto = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDTipoConto).Value)
                        frm.intIDCOdIva = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDCodIva).Value)
                        frm.valImporto = ImportoCompenso
                        frm.ShowDialog()
                    End Using
                End If

                ' ('''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '   colonna MadListino in DB dettagli documento
                '\'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ElseIf col = ncol_ModListino Then
                ' Acts only when the named cell is the selected one. The column index comparison
                ' alone is not enough to enter.
                If r.Cells("ModListino").Selected Then
                    Dim IDCodiceIva As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDCodIva).Value)
                    ' The highlight is cleared before the article check, so a manual line also
                    ' loses its colour even though no price list editor opens.
                    r.DefaultCellStyle.BackColor = Color.White

                    If IDarticolo = 0 Then Exit Sub

                    Using frm As New frmModListini
                        frm.Owner = Me
                        ' The price list editor is given this form, the article, the line's VAT
                        ' code and the row index.
                        frm.Inizializza(Me, IDarticolo, IDCodiceIva, riga)
                        frm.ShowDialog()
                    End Using
                End If

                '(''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' colonna serialeLotto in DB dettagli documento
                ')'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ElseIf col = ncol_SerialeLotto Then
                ' The quantity is later passed as Single through CSng. Decimal values with more
                ' than about seven significant digits lose precision: 1234567.891 becomes 1234568.
                Dim Quantita As Decimal = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_Quantità).Value)

                ' Only tipologies 2 and 3 open the serials and lots editor. A double-click on this
                ' column for any other tipology does nothing.
                If IDTipologiaArt = 2 OrElse IDTipologiaArt = 3 Then
                    Using frm As New Form_CaricaSerialiLotti
                        frm.Owner = Me
                        ' INIZIALIZZA IL FORM PASSANDO IDARTICOLO, TIPOLOGIA ART E LINEA DOCUMENTI
                        frm.InizializzaForm(IDarticolo,
                                            IDTipologiaArt,
                                            intTipoDocumento,
                                            IDMagazzino,
                                            CSng(Quantita),
                                            Me)
                        ' The target row is given after InizializzaForm and before ShowDialog, so
                        ' the editor has both its data and its row when it appears.
                        frm.IdentificaRigaDatagrid(riga)
                        frm.ShowDialog()
                    End Using
                End If

                ' (''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                '           colonna AliquotaIva in datagrid dettagli documento
                ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ElseIf col = nCol_AliquotaIVA Then
                ' Same pattern as the price list column: acts only when the named cell is
                ' selected, and the row colour is reset before the dialog opens.
                If r.Cells("AliquotaIVA").Selected Then
                    Dim IDCodiceIva As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDCodIva).Value)
                    r.DefaultCellStyle.BackColor = Color.White

                    Using frm As New frmModAliquote
                        frm.Owner = Me
                        frm.Inizializza(Me, IDCodiceIva, riga)
                        frm.ShowDialog()
                    End Using
                End If

                ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''""
                '             colonna storico prezzo applicato
                ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ElseIf col = nCol_StoricoPrz Then
                ' The price history needs both an article and a customer. The customer id is read
                ' from txtIDAnagrafica, and an empty box means no history is shown.
                If IDarticolo = 0 Then Exit Sub

                If VerificaLunghezzaNulla.Len2(txtIDAnagrafica.Text) = 0 Then Exit Sub
                Dim IDCliente As Integer = Mod_SqlDataHelper.DbDecimal(txtIDAnagrafica.Text)

                Using frm As New frmStoricoPrzApplicati
                    frm.Owner = Me
                    ' The document type is passed along with article, customer and row.
                    frm.Inizializza(Me, IDarticolo, IDCliente, riga, intTipoDocumento)
                    frm.ShowDialog()
                End Using

                ' ''''''''''''''''''''''''''''''''''''''''''''''''''''""" 
                '           colonna storico sconti in griglia dettagli documento
                ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''""
            ElseIf StoricoSconti >= 0 AndAlso col = StoricoSconti Then
                ' The discount history opens through AperturaForm with only the article id and
                ' description. Unlike the other editors, it receives no row index.
                If r.Cells("StoricoSconti").Selected Then
                    r.DefaultCellStyle.BackColor = Color.White
                    If IDarticolo = 0 Then Exit Sub
                    Dim Descrizione As String = Mod_SqlDataHelper.SafeText(r.Cells(nCol_Descrizione).Value)

                    AperturaForm.visElencoSconti(IDarticolo, Descrizione)
                End If


                ' '''''''''''''''''''''''''''''''''''''''''''''''"
                '           colonna Centro di Costo
                ' '''''''''''''''''''''''''''''''''''''''''''''"""
            ElseIf col = ncol_CentroDiCosto Then
                If r.Cells("CentroDiCosto").Selected Then
                    ' The cost centre id is read before the tipology check. Tipology 99 lines
                    ' still have their colour reset but open no editor.
                    Dim IDcdc As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(ncol_IDCentroDiCosto).Value)
                    r.DefaultCellStyle.BackColor = Color.White

                    If IDTipologiaArt = 99 Then Exit Sub
                    Using frm As New frmModCntCosto
                        frm.Owner = Me
                        frm.Inizializza(Me, IDcdc, riga)
                        frm.ShowDialog()
                    End Using

                End If

                '-------------------------------------
                ' quando sei nella colonna TipoConto
                ' ------------------------------------
            ElseIf col = ncol_TipoConto Then
                If r.Cells("colTipoConto").Selected Then
                    ' A line with account type 0 opens nothing. Otherwise the chooser starts with
                    ' the "Ricavo" tipology, shows btnScegli, and knows the calling form and row.
                    Dim IdT As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDTipoConto).Value)
                    r.DefaultCellStyle.BackColor = Color.White
                    If IdT = 0 Then Exit Sub
                    Using frm As New DlgTipoConto
                        frm.Owner = Me
                        ' VisualizzaDati loads the chooser's data before the caption, button and
                        ' filter are set on it.
                        frm.VisualizzaDati(Nothing)
                        frm.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                        frm.btnScegli.Visible = True
                        frm.FormChiamante = Me
                        frm.numRIgaDgFormChiamante = riga
                        frm.cmbTipologia.Text = "Ricavo"
                        frm.ShowDialog()
                    End Using
                End If

                '------------------------------------------------------------------
                '    colonna IDMagazzino       in datagrid Dettagli documento
                '-------------------------------------------------------------------
            ElseIf col = nCol_Magazzino Then
                ' The warehouse editor opens only for lines linked to an article.
                If r.Cells("Magazzino").Selected Then
                    r.DefaultCellStyle.BackColor = Color.White
                    If IDarticolo = 0 Then Exit Sub

                    Using frm As New frmModMagazzini
                        frm.Owner = Me
                        frm.Inizializza(Me, IDMagazzino, riga)
                        frm.ShowDialog()
                    End Using

                    ' After the dialog closes, the whole row is read again rather than reusing
                    ' IDMagazzino read at the top. Any value placed in the row while the dialog
                    ' was open is therefore picked up for the stock lookup.
                    Dim iIDmag As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells("colIDMagazzino").Value)
                    Dim cIDarticolo As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDarticolo).Value)
                    Dim cIDTipoArt As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(ncol_IDTipologiaArt).Value)
                    Dim cTaglia As String = Mod_SqlDataHelper.SafeText(r.Cells(ncol_Taglia).Value)
                    Dim cColore As String = Mod_SqlDataHelper.SafeText(r.Cells(ncol_Colore).Value)
                    Dim cSeriale As String = Mod_SqlDataHelper.SafeText(r.Cells(ncol_SerialeLotto).Value)
                    Dim cDataScad As Date? = Mod_SqlDataHelper.ToNullableDate(r.Cells(ncol_DataScadLotto).Value)
                    Dim cDataProd As Date? = Mod_SqlDataHelper.ToNullableDate(r.Cells(nCol_DataProdLotto).Value)
                    Dim cIDFornRif As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(ncol_IdFornRif).Value)

                    ' The id is written back to the cell.
                    r.Cells("colIDMagazzino").Value = iIDmag
                    ' The stock cell is recomputed for the line's warehouse. The lookup uses
                    ' article, tipology, size, colour, serial, lot dates and reference supplier;
                    ' the last argument is fixed at 0.
                    r.Cells(ncol_Giacenza).Value = ModSQL_MOvimentazione.SQL_RicavaGiacenzaArticoloPerTipologiaArt(cIDarticolo, iIDmag, cIDTipoArt, cTaglia, cColore, cSeriale, cDataScad, cDataProd, cIDFornRif, 0)

                End If

                '-------------------------------------------------------------------------------
                'se clicchi nella cella Nome + Cognome - oppure nome ditta compenso manuale
                '----------------------------------------------------------------------------
            ElseIf col = ncol_NomeFornRif Then

                ' The reference-name column acts only when that named cell is selected.
                If r.Cells("NomeFornitoreRif").Selected Then

                    r.DefaultCellStyle.BackColor = Color.White

                    If IDarticolo <> 0 Then
                        ' With an article, only tipologies 0 and 4 open the reference supplier
                        ' editor.
                        If IDTipologiaArt = 0 OrElse IDTipologiaArt = 4 Then
                            Using frm As New frmModFornRif
                                frm.Owner = Me
                                frm.Inizializza(Me, IDarticolo, riga)
                                frm.ShowDialog()
                            End Using
                        End If

                    ElseIf IDarticolo = 0 AndAlso IDTipologiaArt = 5 Then
                        ' Lines of tipology 5 without an article open the same services editor as
                        ' the article column. The amount it receives is again the four-decimal
                        ' unit price.
                        Dim IdFornRiferimento As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells("IdFornRiferimento").Value)
                        Dim NomeCognome As String = Mod_SqlDataHelper.SafeText(r.Cells("NomeFornitoreRif").Value).Trim
                        Dim ImportoCompenso As Decimal = Mod_SqlDataHelper.DbDecimal(r.Cells("col_ImportoCompenso").Value)
                        Dim ImportoUNit As Decimal = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_PrzUnit4dec).Value)

                        Using frm As New frmModServizi
                            frm.Owner = Me
                            frm._numRIga = riga
                            frm.strDescrizione = Mod_SqlDataHelper.SafeText(r.Cells(nCol_Descrizione).Value)
                            frm.strUM = Mod_SqlDataHelper.SafeText(r.Cells(nCol_UnitàM).Value)
                            frm.intIDTipoCOnto = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDTipoConto).Value)
                            frm.intIDCOdIva = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDCodIva).Value)
                            frm.valImporto = ImportoUNit
                            frm.ShowDialog()
                        End Using
                    End If
                End If

                '(''''''''''''''''''''''''
                '    colonna Numero ProToccolo
                ')'''''''''''''''''''''''

            ElseIf NumProtocollo >= 0 AndAlso col = NumProtocollo Then
                ' The intent declaration column first fetches the VAT nature of the line's VAT
                ' code.
                Dim idCodIva As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_IDCodIva).Value)
                Dim natuaIva As String = Mod_SqlDataHelper.SafeText(cl.sqlScalar_str("SELECT Natura FROM TabellaCodiciIva " & "WHERE IDCodiceIva = " & idCodIva.ToString))
                ' The comparison is exact and case-sensitive. A missing VAT code, an empty result
                ' or any other nature shows the warning and opens nothing.
                If natuaIva <> "N3.5" Then
                    MessageBox.Show("È possibile inserire una dichiarazione di intento soltanto a voci con IVA di natura N3.5.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' Runs before the scan below, which reads the IDRiga cell of every row.
                AggiornaIDRiga()

                ' ---------------------------------------------------
                ' prepariamo la lista delle dichiarazioni utilizzate
                ' ---------------------------------------------------
                Dim dt As New DataTable("DichiarazioniDoc")
                ' Lists the declarations already used on this document, one entry per line with
                ' its taxable total. The selection dialog receives this list.
                dt.Columns.Add(New DataColumn("IDDicIntento", GetType(Integer)))
                dt.Columns.Add(New DataColumn("TotImponibile", GetType(Decimal)))

                ' Every grid row is scanned, the clicked one included. New rows are skipped.
                For Each rgDetagli As DataGridViewRow In dgDettagli.Rows
                    If rgDetagli Is Nothing OrElse rgDetagli.IsNewRow Then Continue For

                    Dim idRiga As Integer = Mod_SqlDataHelper.DbDecimal(rgDetagli.Cells("IDRiga").Value)
                    Dim idDicIntento As Integer = Mod_SqlDataHelper.DbDecimal(rgDetagli.Cells("colIDDicIntento").Value)
                    ' Lines without a declaration are not listed.
                    If idDicIntento = 0 Then Continue For

                    Dim dicAggiunta As Boolean = False


                    If idRiga = 0 Then
                        ' lo mettiamo a prescindere
                        dicAggiunta = True
                    Else
                        ' R. TABELLA ESISTENTE -> lo mettiamo soltanto se non è già presente nel DB
                        Dim rit As Integer = VariabiliGlobali.cl._sqlScalar_int("SELECT COUNT(*) FROM TabDocumenti_Dettaglio WHERE IDRiga = " & idRiga.ToString & " AND IDDicIntento = " & idDicIntento.ToString, Nothing)
                        If rit = 0 Then
                            dicAggiunta = True
                        End If
                    End If

                    If dicAggiunta = True Then
                        Dim nr As DataRow = dt.NewRow
                        nr("IDDicIntento") = idDicIntento
                        ' Totals are not summed by declaration. The same IDDicIntento can appear
                        ' on several rows of the table.
                        nr("TotImponibile") = Mod_SqlDataHelper.DbDecimal(rgDetagli.Cells(nCol_TotImponibile).Value)
                        dt.Rows.Add(nr)
                    End If
                Next

                ' The clicked line's taxable amount and current declaration go to the dialog
                ' separately from the table.
                Dim importoImponibileRiga As Decimal = Mod_SqlDataHelper.DbDecimal(r.Cells(nCol_TotImponibile).Value)
                Dim idDicIntentoRiga As Integer = Mod_SqlDataHelper.DbDecimal(r.Cells("colIDDicIntento").Value)
                ' A date that parses is rewritten day/month/year with two-digit day and month. The
                ' slash in the format string is replaced by the current culture's date separator.
                ' Text that does not parse is passed through unchanged.
                Dim dataDocumento As Date? = Mod_SqlDataHelper.ToNullableDate(DataDoc.Text)
                Dim dataInUso As String = ""
                If dataDocumento.HasValue Then
                    dataInUso = dataDocumento.Value.ToString("dd/MM/yyyy")
                Else
                    dataInUso = Mod_SqlDataHelper.SafeText(DataDoc.Text)
                End If

                Using frm As New SelezionaDichiarazione
                    frm.Owner = Me
                    ' The customer id here is the global intIDCliente, not the txtIDAnagrafica box
                    ' used by the price history branch.
                    frm.Inizializza(Me, VariabiliGlobali.intIDCliente, riga, dt, importoImponibileRiga, idDicIntentoRiga, dataInUso)
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            ' The flag is cleared again so that a failed editor does not leave the row in edit
            ' mode. The message shows the row and column taken from the event arguments.
            bitmodificaInRiga = False
            MessageBox.Show("Si è verificato un errore durante la gestione del doppio click nella griglia dettagli documento." & Environment.NewLine & Environment.NewLine & "Riga: " & If(e IsNot Nothing, e.RowIndex.ToString(), "-") & Environment.NewLine & "Colonna: " & If(e IsNot Nothing, e.ColumnIndex.ToString(), "-") & Environment.NewLine & "Dettaglio tecnico: " & ex.Message, "Evralix", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#Region "TAB FILE ALLEGATI"

    ''' <summary>
    ''' Reloads the attachments grid from TabFileAllegati for the current document. If the id box is
    ''' empty the grid is left as it was, not cleared.
    ''' </summary>
    Public Sub Tab_FileAllegati()

        If VerificaLunghezzaNulla.Len2(Me.txtIDDoc.Text) = 0 Then Exit Sub

        ' Also sets the form-wide document id used elsewhere. Text that is not a whole number
        ' makes Convert throw, and there is no handler in this method.
        intIDDocumento = Convert.ToInt32(Me.txtIDDoc.Text)

        ' The grid is cleared before refilling, so repeated calls do not duplicate rows.
        Me.dgFileAllegati.Rows.Clear()  'azzeriamo la griglia

        Dim ind As Integer = 0
        ' The attachments table is shared by several owners, so both the owner id and NomeTabella
        ' 'TabDocumenti' are filtered.
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDDocumento & "' AND NomeTabella = 'TabDocumenti'", "TabFileAllegati")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

            ' Item values are assigned through implicit conversion. A null id in the row would
            ' fail here.
            Dim idrig As Integer = ds.Tables(0).Rows(i).Item("IDallegato")
            Dim Percorso As String = ds.Tables(0).Rows(i).Item("Percorso").ToString
            Dim strNomeFile As String = ds.Tables(0).Rows(i).Item("NomeFile").ToString
            Dim NomeTabella As String = ds.Tables(0).Rows(i).Item("NomeTabella").ToString
            Dim IDTipTab As Integer = ds.Tables(0).Rows(i).Item("IDTabella")
            Dim ExpInFatt As Boolean
            ' A null export flag is shown as unchecked.
            If ds.Tables(0).Rows(i).Item("EsportaInFattPA") Is DBNull.Value Then
                ExpInFatt = False
            Else
                ExpInFatt = ds.Tables(0).Rows(i).Item("EsportaInFattPA")
            End If

            ' The index is taken from RowCount before Add, so it points at the row Add creates.
            ind = dgFileAllegati.RowCount
            dgFileAllegati.Rows.Add()
            dgFileAllegati.Item("col_IDallegato", ind).Value = idrig
            dgFileAllegati.Item("col_Percorso", ind).Value = Percorso
            dgFileAllegati.Item("col_NomeFile", ind).Value = strNomeFile
            dgFileAllegati.Item("col_NomeTabella", ind).Value = NomeTabella
            dgFileAllegati.Item("col_IDTabella", ind).Value = IDTipTab
            dgFileAllegati.Item("col_ExpInFattPA", ind).Value = ExpInFatt

            ind = ind + 1  'incermentiamo l'indice datagrid 
        Next
    End Sub


    'gestione click per mostrare file allegato
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        ' Every click first resets the preview to an empty browser. A click on the export column
        ' toggles the flag; a click on any other column previews the file.
        Try

            Me.PictureBox1.Visible = False : Me.WebBrowser1.Visible = True
            WebBrowser1.Navigate("")

            If dgFileAllegati.RowCount = 0 Then Exit Sub

            ' The column comes from CurrentCell while the row comes from the event.
            Dim NumCol As Integer = dgFileAllegati.CurrentCell.ColumnIndex
            Dim NomeFile As String
            Dim PercorsoComplessivo As String
            Dim ColFattPA As Integer = ModuloFunzioniVarie2.FnumCol(dgFileAllegati, "col_ExpInFattPA")

            ' These reads happen before any branch. A click on the header row gives RowIndex -1,
            ' the read throws, and the empty Catch ends the handler with the preview already
            ' reset.
            Dim sceltaExpInFattPA As Boolean = dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value
            Dim IDfileAllegato As Integer = dgFileAllegati.Item("col_IDallegato", e.RowIndex).Value

            ' The flag is toggled from its value before the click: unchecked becomes True, checked
            ' becomes False.
            If NumCol = ColFattPA Then
                Dim indR As Integer = dgFileAllegati.CurrentRow.Index

                If sceltaExpInFattPA = False Then
                    dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = True

                    ' When Registra is True only the grid cell changes and nothing is written to
                    ' the database. The same rule applies when attachments are added.
                    If Registra = False Then ' Verifichiamo se la fattura è Registrata
                        ' The flag is written as the text 'True' or 'False'.
                        cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'True' WHERE IDallegato = '" & IDfileAllegato & "'")
                    End If
                Else
                    dgFileAllegati.Item("col_ExpInFattPA", e.RowIndex).Value = False
                    If Registra = False Then ' Verifichiamo se la fattura è Registrata
                        cl.UpdateQuery("UPDATE TabFileAllegati SET [EsportaInFattPA] = 'False' WHERE IDallegato = '" & IDfileAllegato & "'")
                    End If
                End If


            Else
                ' The full path is the stored folder plus a backslash plus the file name.
                Dim percorso As String = dgFileAllegati.Item("col_Percorso", e.RowIndex).Value
                NomeFile = dgFileAllegati.Item("col_NomeFile", e.RowIndex).Value
                PercorsoComplessivo = percorso & "\" & NomeFile

                ' The extension is stripped of its dot and lowercased, so ".PDF" becomes "pdf".
                Dim str As String = ModuloFunzioniVarie2.RicavaEstensioneFileDaPATH_NomeFile(percorso & "\" & NomeFile)
                str = str.Replace(".", "")
                str = str.ToLower

                ' pdf, txt, jpg, gif and png open in the WebBrowser preview. Every other type,
                ' Word files included, shows PictureBox1 and blanks the browser.
                If str = "pdf" Or str = "txt" Or str = "jpg" Or str = "gif" Then
                    AnteprimaFIle(PercorsoComplessivo)
                ElseIf str = "png" Then
                    AnteprimaFIle(PercorsoComplessivo)
                ElseIf str = "docx" Or str = "doc" Then
                    Me.PictureBox1.Visible = True : Me.WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                Else
                    Me.PictureBox1.Visible = True : Me.WebBrowser1.Visible = False
                    WebBrowser1.Navigate("about:blank")
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Navigates the WebBrowser to the file path. Nothing happens for an empty path or an empty
    ''' grid, and a navigation error swaps the preview back to PictureBox1.
    ''' </summary>
    Sub AnteprimaFIle(ByVal strPathFileName As String)
        Try
            If strPathFileName.Length = 0 OrElse dgFileAllegati.Rows.Count = 0 Then Exit Sub
            WebBrowser1.Navigate(strPathFileName)
        Catch ex As Exception
            Me.PictureBox1.Visible = True : Me.WebBrowser1.Visible = False
            WebBrowser1.Navigate("")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the file of the current row, using the same folder-plus-name rule as the preview.
    ''' </summary>
    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        If dgFileAllegati.Rows.Count = 0 Then Exit Sub
        Dim indR As Integer = dgFileAllegati.CurrentRow.Index
        Dim percorso As String = dgFileAllegati.Item("col_Percorso", indR).Value
        Dim NomeFILe As String = dgFileAllegati.Item("col_NomeFile", indR).Value
        Dim cpath As String = percorso & "\" & NomeFILe
        ApriFileSelezionato(cpath)
    End Sub

    ''' <summary>
    ''' The file must exist before the shell is asked to open it. Any exception from Process.Start
    ''' is reported as no associated application.
    ''' </summary>
    Public Sub ApriFileSelezionato(ByVal strPathFile As String)
        Try
            If Not IO.File.Exists(strPathFile) Then
                MessageBox.Show("Il file nel percorso " & strPathFile & vbNewLine & "non esiste!")
                Exit Sub
            End If

            System.Diagnostics.Process.Start(strPathFile)
        Catch ex As Exception
            MessageBox.Show("Nessuna applicazione associata al file specificato")
            Exit Sub
        End Try
    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        SelezionaEInserisciAllegato()
    End Sub

    ''' <summary>
    ''' Picks one file and either records it against the document or, when Registra is True, only
    ''' adds it to the grid.
    ''' </summary>
    Public Sub SelezionaEInserisciAllegato()

        Dim strNomeFile As String = ""
        Dim strPercorsoFile As String = ""
        Dim NumCarFile As Integer
        Dim LunghezzaComplessivaNF_Per As Integer

        ' The document id is converted before the dialog is shown, so an empty or non-numeric id
        ' throws before any file is chosen.
        Dim IDdocumento As Integer = Convert.ToInt32(Me.txtIDDoc.Text)

        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                ' The folder is cut from the full name. Example: "C:\dati\file.txt" has length 16
                ' and "file.txt" length 8, so Remove(7, 9) drops "\file.txt" and leaves "C:\dati"
                ' with no trailing backslash.
                Dim NomeFileComplessivo As String = OpenFileDialog1.FileName     'ES: d:documenti\clienti\file.txt
                strNomeFile = OpenFileDialog1.SafeFileName      'ES: file.txt 
                LunghezzaComplessivaNF_Per = NomeFileComplessivo.Length
                NumCarFile = strNomeFile.Length
                Dim LUnghezzaSoloPercorso As Integer = LunghezzaComplessivaNF_Per - NumCarFile
                strPercorsoFile = OpenFileDialog1.FileName.Remove(LUnghezzaSoloPercorso - 1, (NumCarFile + 1))

                If NomeFileComplessivo = Nothing Then Exit Sub
            Catch ex As Exception
                Throw ex
            End Try

            Dim sceltaCopiaDocumenti As String
            Dim strPathLocale As String
            Dim strPathPersonalizzato As String

            If Registra = False Then
                ' The storage mode decides where the record points: "NoCopia" keeps the original
                ' folder, "Locale" copies into the AllegatiDoc folder under the application's
                ' archive folder, and "Personalizzato" copies into the configured folder. Any
                ' other value records nothing, but the grid is still reloaded.
                sceltaCopiaDocumenti = _tipologiaPathDocumenti()

                Select Case sceltaCopiaDocumenti
                    Case "NoCopia"
                        Sql_RegistraFileAllegato(strPercorsoFile, strNomeFile, "TabDocumenti", IDdocumento, False)
                    Case "Locale"
                        strPathLocale = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\AllegatiDoc"
                        If Not Directory.Exists(strPathLocale) Then Directory.CreateDirectory(strPathLocale)
                        If Not VerificaLunghezzaNulla.Len2(strPercorsoFile) = 0 Then
                            ' When the target already holds a different file with that name, the
                            ' copy gets a free name, so the record points at the chosen file.
                            Dim strOrigine As String = strPercorsoFile & "\" & strNomeFile
                            If File.Exists(strPathLocale & "\" & strNomeFile) AndAlso Not String.Equals(IO.Path.GetFullPath(strOrigine), IO.Path.GetFullPath(strPathLocale & "\" & strNomeFile), StringComparison.OrdinalIgnoreCase) Then strNomeFile = NomeFileLibero(strPathLocale, strNomeFile)
                            If Not File.Exists(strPathLocale & "\" & strNomeFile) Then
                                File.Copy(strOrigine, strPathLocale & "\" & strNomeFile, True)
                            End If
                        End If
                        Sql_RegistraFileAllegato(strPathLocale, strNomeFile, "TabDocumenti", IDdocumento, False)
                    Case "Personalizzato"
                        strPathPersonalizzato = _pathAllegatoDocumenti()
                        If Not Directory.Exists(strPathPersonalizzato) Then Directory.CreateDirectory(strPathPersonalizzato)
                        If Not VerificaLunghezzaNulla.Len2(strPercorsoFile) = 0 Then
                            Dim strOrigine As String = strPercorsoFile & "\" & strNomeFile
                            If File.Exists(strPathPersonalizzato & "\" & strNomeFile) AndAlso Not String.Equals(IO.Path.GetFullPath(strOrigine), IO.Path.GetFullPath(strPathPersonalizzato & "\" & strNomeFile), StringComparison.OrdinalIgnoreCase) Then strNomeFile = NomeFileLibero(strPathPersonalizzato, strNomeFile)
                            If Not File.Exists(strPathPersonalizzato & "\" & strNomeFile) Then
                                File.Copy(strOrigine, strPathPersonalizzato & "\" & strNomeFile, True)
                            End If
                        End If
                        Sql_RegistraFileAllegato(strPathPersonalizzato, strNomeFile, "TabDocumenti", IDdocumento, False)
                End Select

                ' The grid is reloaded from the database, and the last row, column index 1,
                ' becomes the current cell.
                Call Tab_FileAllegati()
                Dim indr As Integer = dgFileAllegati.RowCount - 1
                dgFileAllegati.CurrentCell = dgFileAllegati(1, indr)

            Else
                ' With Registra True the file is only listed in the grid. It gets attachment id 0
                ' and owner id 0, it keeps its original folder, and nothing is copied or written.
                Dim ind As Integer = dgFileAllegati.RowCount
                dgFileAllegati.Rows.Add()
                dgFileAllegati.Item("col_IDallegato", ind).Value = 0
                dgFileAllegati.Item("col_Percorso", ind).Value = strPercorsoFile
                dgFileAllegati.Item("col_NomeFile", ind).Value = strNomeFile
                dgFileAllegati.Item("col_NomeTabella", ind).Value = "TabDocumenti"
                dgFileAllegati.Item("col_IDTabella", ind).Value = 0
                dgFileAllegati.Item("col_ExpInFattPA", ind).Value = False
                ind = ind + 1  'incermentiamo l'indice datagrid

            End If
        End If
    End Sub

    Private Function NomeFileLibero(ByVal strCartella As String, ByVal strNome As String) As String
        Dim strBase As String = IO.Path.GetFileNameWithoutExtension(strNome)
        Dim strEst As String = IO.Path.GetExtension(strNome)
        Dim n As Integer = 1
        Dim strLibero As String = strNome
        While File.Exists(strCartella & "\" & strLibero)
            strLibero = strBase & "_" & n.ToString & strEst
            n += 1
        End While
        Return strLibero
    End Function

    ''' <summary>
    ''' After the deletion the preview is reset to an empty browser, the same state a new click
    ''' starts from.
    ''' </summary>
    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        ELiminaAllegatoInTab()
        Me.PictureBox1.Visible = False : Me.WebBrowser1.Visible = True
        WebBrowser1.Navigate("")
    End Sub

#End Region

End Class
