Imports ObveVik.ModSQL_MOvimentazione
Imports System.Data.SqlClient
Partial Public Class Form_DDTFornitori
    Inherits System.Windows.Forms.Form

    'identifico le colonne della griglia dettagli per il caricamento delle "previ" in formDocument

#Region "Funzioni"
    ''' <summary>
    ''' Runs two passes for the saved document intIDDoc. First, every detail line that has an item
    ''' and comes from an included type-4 document pushes its quantity back to that document's
    ''' details. Second, for each row of dgDocInclusi it sets the document status, writes the cross
    ''' reference back to this document, and marks a type-4 document Evaso when nothing is left to
    ''' deliver. Any exception stops both passes at that point and is only reported in a message
    ''' box.
    ''' </summary>
    Public Sub ScriviRifDocIncluso(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer)
        Try
            Dim intIDDocIncluso As Integer
            Dim intTipoDocIncluso As Integer

            Dim intRiga As Integer = 0

            ' With no rows in dgDocInclusi, neither pass runs, even when saved detail lines still
            ' point at included documents.
            If dgDocInclusi.RowCount = 0 Then Exit Sub

            Dim dsDettaglioDoc As System.Data.DataSet
            ' The filter skips free-text lines (IDArticolo 0) and lines not taken from an included
            ' document (IDDocIncluso 0).
            dsDettaglioDoc = SQL_DSTabDocumentoDettaglio(" WHERE IDDocumento = " & intIDDoc & " AND IDArticolo <> 0 AND IDDocIncluso <> 0", Nothing)
            Dim intIDArticolo As Integer
            Dim sngQta As Single
            For i As Integer = 0 To dsDettaglioDoc.Tables(0).Rows.Count - 1
                ' The field values are converted implicitly to Integer and Single, so a DBNull
                ' here raises an exception and ends the whole routine through the Catch.
                intIDDocIncluso = dsDettaglioDoc.Tables(0).Rows(i).Item("IDDocIncluso")
                intIDArticolo = dsDettaglioDoc.Tables(0).Rows(i).Item("IDArticolo")
                sngQta = dsDettaglioDoc.Tables(0).Rows(i).Item("Quantità")
                intTipoDocIncluso = dsDettaglioDoc.Tables(0).Rows(i).Item("IDTipoDocIncluso")

                ' Only included documents of type 4 get their quantities updated; other types are
                ' handled only by the status pass below.
                If intTipoDocIncluso = 4 Then
                    AggiornaDettagliQtaInDocInclusi(intIDDocIncluso, intIDArticolo, sngQta)

                End If

            Next i


            ' Walks the included-documents grid row by row, from index 0 up to RowCount.
            While intRiga <> dgDocInclusi.RowCount
                intIDDocIncluso = dgDocInclusi(1, intRiga).Value
                intTipoDocIncluso = dgDocInclusi(2, intRiga).Value
                Dim strStatoEmissioneFattura As String = ScriviStatoDocINcluso(intIDDocIncluso, intTipoDocIncluso) 'imposta lo stato documento e restituisce il valore da scrivere nella colonna EmissioneFattura di Tab Documenti
                'registra il riferimento incrociato ai documenti inclusi se presente sia in tabDoc che in tabDocDett
                SQL_ReimpostaStatoEmissioneFattura(intIDDocIncluso, intTipoDocIncluso, strStatoEmissioneFattura, intIDDoc, intIDTipoDoc)
                'salva lo stato (da consegnare o meno)
                If intTipoDocIncluso = 4 Then
                    'verifica tutte le righe del doc e se in ogni riga la qta da consegnare è 0
                    'significa che il doc si puo' considerare come 'consegnato'


                    If ModuloFunzioniVarie2.SQL_SommaQtaDaConsegnare(intIDDocIncluso) <= 0 Then 'cioè se non è <1 ovvero se ho evaso tutti gli articoli del doc
                        ' Reached only when the remaining quantity to deliver is zero or less. For
                        ' example, lines of 10 and 5 units fully received leave 0 and the document
                        ' is marked Evaso, while 2 units still open leave it untouched. The flag
                        ' is only ever set to 1 here, never cleared.
                        Dim sqlStatoDDT As String
                        ' A separate connection is opened and closed for each included document
                        ' that qualifies.
                        Using connessione As New SqlConnection(DB_connessione.strConnServer)
                        connessione.Open()

                        sqlStatoDDT = "UPDATE TabDocumenti SET [Evaso] = 1" & " WHERE IDDocumento = " & intIDDocIncluso
                        Using cmdStatoDDT As New SqlClient.SqlCommand(sqlStatoDDT, connessione)
                        cmdStatoDDT.ExecuteNonQuery()
                        End Using

                        connessione.Close()
                        End Using
                    End If
                End If

                intRiga += 1
            End While
        Catch ex As Exception
            ' The error is reported and not rethrown, so whatever updates ran before the failure
            ' remain in the database.
            MessageBox.Show("Errore durante la scrittura dei riferimenti ai documenti inclusi." & vbCrLf & ex.Message, "Errore riferimenti documento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches on the column of the grid's current cell, not on the event arguments. Each branch
    ''' opens a modal editor for that row, handing it this form and the row index: the item record,
    ''' lots/serials, VAT rate, cost centre, account type or warehouse. After the warehouse editor
    ''' closes, stock is recalculated.
    ''' </summary>
    Private Sub dgDettagli_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellDoubleClick
        Try
            If dgDettagli.Rows.Count = 0 Then Exit Sub
            Dim cellCorrente As DataGridViewCell = dgDettagli.CurrentCell
            Dim col As Integer = cellCorrente.ColumnIndex
            Dim riga As Integer = cellCorrente.RowIndex
            ' Finds the item-edit image column by name, because it has no stored index field like
            ' the others.
            Dim nCol_AprArticolo As Integer = FnumCol(dgDettagli, "col_ModArticolo")
            Dim intIDArticolo As Integer
            Dim intIDTipologiaArt As Integer
            Dim intIDTipoDoc As Integer
            Dim intIDMagazzino As Integer
            Dim sngQta As Single

            If col = nCol_AprArticolo Then
                ' Rows without an item (id 0) open nothing in this column.
                intIDArticolo = dgDettagli(nCol_IDarticolo, riga).Value
                If intIDArticolo <> 0 Then
                    Dim numRiga As Integer
                    numRiga = dgDettagli.CurrentRow.Index

                    'SE L'ARTICOLO è PRESENTE IN TABELLA (e non è stato eliminato dal magazzino)
                    If Not cl._sqlScalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE IDArticolo = " & intIDArticolo, Nothing) > 0 Then
                        ' Shown when the item id on the row no longer exists in ARTICOLI, in which
                        ' case the editor is not opened.
                        MessageBoxAutoClose.Show("L'articolo non è più disponibile ", "attenzione")
                        Exit Sub
                    End If

                    Dim frmAnagraf As New Form_Articoli
                    ' The form is created before the privilege check, but a user without privilege
                    ' 3 exits here and it is never shown.
                    If verificaPrivilegi(3, intIDUtenteConnesso) = False Then Exit Sub


                    frmAnagraf.Text = "Anagrafica Articoli - " & My.Application.Info.Title
                    frmAnagraf.Owner = Me
                    ' The combos are filled with AttivaFiltroInCmb at 0, and the flag is set to 1
                    ' only afterwards, before FIltraArticolo restricts the form to this item.
                    frmAnagraf.AttivaFiltroInCmb = 0
                    frmAnagraf.PopolaComboBox()
                    frmAnagraf.AttivaFiltroInCmb = 1
                    frmAnagraf.FIltraArticolo(intIDArticolo)
                    frmAnagraf.MOdalitaMOdificaInDocumento()
                    frmAnagraf.ShowDialog()
                    frmAnagraf.Dispose()
                    bitmodificaInRiga = False

                    ' The row index was captured before the dialog opened, so the same row is
                    ' reselected after row 0 is deselected.
                    dgDettagli.Rows(0).Selected = False
                    dgDettagli.Rows(numRiga).Selected = True
                End If
            End If

            'carica serialeLotto
            '********************************************************************************************************************
            If col = nCol_SerialeLotto Then
                intIDArticolo = dgDettagli.Rows(riga).Cells(nCol_IDarticolo).Value
                ' Only types 2 and 3 open the loader; any other type makes a double-click on this
                ' column do nothing.
                intIDTipologiaArt = dgDettagli.Rows(riga).Cells(nCol_IDTipologiaArt).Value
                intIDTipoDoc = intTipoDocumento '(1f fatt d'acq se sono acquisti, 2n fatt vend se sono vendite, 4 ddt )
                intIDMagazzino = dgDettagli.Rows(riga).Cells("colIDMagazzino").Value
                sngQta = dgDettagli.Rows(riga).Cells("Quantità").Value
                If dgDettagli.Rows(riga).Cells(nCol_IDTipologiaArt).Value = 2 Or dgDettagli.Rows(riga).Cells(nCol_IDTipologiaArt).Value = 3 Then '2 = lotto 3 = seriale
                    Dim frmSerialiLotti As New Form_CaricaSerialiLotti
                    frmSerialiLotti.Owner = Me
                    ' The loader receives the item, its type, the document type, the row's
                    ' warehouse and quantity, plus this form; IdentificaRigaDatagrid then tells it
                    ' which grid row the result belongs to.
                    frmSerialiLotti.InizializzaForm(intIDArticolo, intIDTipologiaArt, intIDTipoDoc, intIDMagazzino, sngQta, Me)
                    frmSerialiLotti.IdentificaRigaDatagrid(riga)
                    frmSerialiLotti.ShowDialog()
                    frmSerialiLotti.Dispose()
                End If
            End If
            '********************************************************************************************************************

            'modifica aliquota iva 
            '********************************************************************************************************************
            If col = nCol_AliquotaIVA AndAlso dgDettagli.Rows(riga).Cells("AliquotaIVA").Selected Then
                ' Opens only if the clicked AliquotaIVA cell is also selected; the current VAT
                ' code id is passed so the editor starts from it.
                Dim nIDCodIva As Integer = dgDettagli(nCol_IDCodIva, riga).Value
                ' The row background is reset to white before each editor opens, clearing any
                ' colour previously applied to the row.
                dgDettagli.Rows(riga).DefaultCellStyle.BackColor = Color.White

                Dim frmIVA As New frmModAliquote

                frmIVA.Owner = Me
                frmIVA.Inizializza(Me, nIDCodIva, riga)

                frmIVA.ShowDialog()
                frmIVA.Dispose()

            End If
            '**************************************************************************************************************************

            'modifica centro di costo
            '************************************************************************************************************************
            If col = ncol_CentroDiCosto AndAlso dgDettagli.Rows(riga).Cells("CentroDiCosto").Selected Then

                ' The cost-centre editor opens only for rows with an item; rows with item id 0
                ' leave the handler here.
                Dim nidCentroCosto As Integer = dgDettagli.Rows(riga).Cells(ncol_IDCentroDiCosto).Value
                intIDArticolo = dgDettagli.Rows(riga).Cells(nCol_IDarticolo).Value
                dgDettagli.Rows(riga).DefaultCellStyle.BackColor = Color.White
                If intIDArticolo <> 0 Then
                    Dim frmCentroCosto As New frmModCntCosto

                    frmCentroCosto.Owner = Me
                    frmCentroCosto.Inizializza(Me, nidCentroCosto, riga)

                    frmCentroCosto.ShowDialog()
                    frmCentroCosto.Dispose()
                Else
                    Exit Sub
                End If
            End If
            '*******************************************************************************************************************************

            'modifica tipo conto
            '*******************************************************************************************************************************
            If col = ncol_TipoConto AndAlso dgDettagli.Rows(riga).Cells("colTipoConto").Selected Then
                ' Unlike the other branches, this one checks the row's existing account-type id
                ' rather than the item, so a row with account type 0 never opens the dialog.
                Dim nIDTipoConto As Integer = dgDettagli.Rows(riga).Cells(nCol_IDTipoConto).Value
                dgDettagli.Rows(riga).DefaultCellStyle.BackColor = Color.White
                If nIDTipoConto <> 0 Then
                    Dim frmTipoConto As New DlgTipoConto

                    frmTipoConto.Owner = Me
                    ' The dialog is configured as a picker: data loaded with no filter, the choose
                    ' button shown, the calling form and row stored, and the category preset to
                    ' "Costo".
                    frmTipoConto.VisualizzaDati(Nothing)
                    frmTipoConto.Text = My.Application.Info.Title & " - Contabilità - Tipologia Conto"
                    frmTipoConto.btnScegli.Visible = True
                    frmTipoConto.FormChiamante = Me
                    frmTipoConto.numRIgaDgFormChiamante = riga

                    frmTipoConto.cmbTipologia.Text = "Costo"

                    frmTipoConto.ShowDialog()
                    frmTipoConto.Dispose()
                Else
                    Exit Sub
                End If
            End If

            'modifica magazzino
            '*******************************************************************************************************************************
            If col = nCol_Magazzino AndAlso dgDettagli.Rows(riga).Cells("Magazzino").Selected Then
                intIDMagazzino = dgDettagli("colIDMagazzino", riga).Value
                intIDArticolo = dgDettagli.Rows(riga).Cells(nCol_IDarticolo).Value
                dgDettagli.Rows(riga).DefaultCellStyle.BackColor = Color.White
                If intIDArticolo <> 0 Then
                    Dim frmMagaz As New frmModMagazzini

                    frmMagaz.Owner = Me
                    frmMagaz.Inizializza(Me, intIDMagazzino, riga)

                    ' After the modal dialog returns, the warehouse id is read again from the row,
                    ' so a value written to it while the dialog was open is the one used for the
                    ' stock lookup.
                    frmMagaz.ShowDialog()
                    frmMagaz.Dispose()


                    Dim strTaglia As String = ""
                    Dim strColore As String = ""
                    Dim strSeriale As String = ""
                    Dim DtDataScadLotto As Date? = Nothing
                    Dim DtDataProdLotto As Date? = Nothing
                    Dim idTipoMag As Integer = 0

                    If col = nCol_Magazzino Then
                        intIDMagazzino = dgDettagli("colIDMagazzino", riga).Value
                        intIDArticolo = dgDettagli(nCol_IDarticolo, riga).Value
                        intIDTipologiaArt = dgDettagli(nCol_IDTipologiaArt, riga).Value
                        strTaglia = dgDettagli(ncol_Taglia, riga).Value
                        strColore = dgDettagli(ncol_Colore, riga).Value
                        strSeriale = dgDettagli(nCol_SerialeLotto, riga).Value
                        ' Lot expiry and production dates go through ToNullableDate, so empty
                        ' cells are passed to the stock query as Nothing.
                        DtDataScadLotto = ToNullableDate(dgDettagli(ncol_DataScadLotto, riga).Value)
                        DtDataProdLotto = ToNullableDate(dgDettagli(nCol_DataProdLotto, riga).Value)
                        idTipoMag = 0
                        dgDettagli("colIDMagazzino", riga).Value = intIDMagazzino
                        ' Stock is looked up by item, warehouse, item type and the size, colour,
                        ' lot/serial and lot-date values of the row, with warehouse type 0 and a
                        ' final argument of 0.
                        dgDettagli(ncol_Giacenza, riga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArticolo, intIDMagazzino, intIDTipologiaArt, strTaglia, strColore, strSeriale, DtDataScadLotto, DtDataProdLotto, idTipoMag, 0)

                    End If
                Else
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Errore durante la gestione del doppio click sui dettagli." & vbCrLf & ex.Message, "Errore dettagli", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The flag is also cleared on failure, so a dialog that throws does not leave the row
            ' marked as being edited.
            bitmodificaInRiga = False
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point that sets a row's warehouse: it writes the label and hidden id, then
    ''' recalculates the row's stock with the same arguments as the double-click handler. For
    ''' example, id 0 gives "Magazzino  (Apri...)", while id 3 with Descriz "Sede" gives "Sede
    ''' (Apri...)" and stores 3.
    ''' </summary>
    Public Sub ModificaMagazzinoInDg(ByVal intIDMag As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        Try
            Dim intIDTipologiaArt As Integer = 0
            Dim intIDTipoMag As Integer = 0
            Dim intIDArticolo As Integer = 0
            Dim strTaglia As String = ""
            Dim strColore As String = ""
            Dim strSeriale As String = ""
            Dim DtDataScadLotto As Date? = Nothing
            Dim DtDataProdLotto As Date? = Nothing
            ' Id 0 means no warehouse is chosen, so a generic label is shown instead of a
            ' description.
            If intIDMag = 0 Then
                dgDettagli(nCol_Magazzino, numRiga).Value = "Magazzino  (Apri...)"
            Else
                dgDettagli(nCol_Magazzino, numRiga).Value = Descriz & "  (Apri...)"
            End If
            dgDettagli("colIDMagazzino", numRiga).Value = intIDMag

            ' The row cells are read through DbInteger, SafeText and ToNullableDate before they
            ' are passed to the stock query.
            intIDTipologiaArt = DbInteger(dgDettagli(nCol_IDTipologiaArt, numRiga).Value)
            strTaglia = SafeText(dgDettagli(ncol_Taglia, numRiga).Value)
            strColore = SafeText(dgDettagli(ncol_Colore, numRiga).Value)
            strSeriale = SafeText(dgDettagli(nCol_SerialeLotto, numRiga).Value)
            DtDataScadLotto = ToNullableDate(dgDettagli(ncol_DataScadLotto, numRiga).Value)
            DtDataProdLotto = ToNullableDate(dgDettagli(nCol_DataProdLotto, numRiga).Value)
            intIDArticolo = DbInteger(dgDettagli(nCol_IDarticolo, numRiga).Value)
            ' Warehouse type 0 and a final 0 are passed here as well, so the result matches the
            ' double-click path for the same row.
            dgDettagli(ncol_Giacenza, numRiga).Value = SQL_RicavaGiacenzaArticoloPerTipologiaArt(intIDArticolo, intIDMag, intIDTipologiaArt, strTaglia,
                                                                                strColore, strSeriale, DtDataScadLotto, DtDataProdLotto,
                                                                                 intIDTipoMag, 0)

        Catch ex As Exception
            MessageBox.Show("Errore durante la modifica del magazzino nella riga." & vbCrLf & ex.Message, "Errore magazzino", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    '--PAGAMENTI ROUTINE----------------------------------

    Sub FiltraPagamentiAlFornitore(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)
        Try
            Dim strFiltroSqlPag As String
            Dim dsPagamenti As System.Data.DataSet

            ' This filter begins with AND, unlike the WHERE filter used for detail lines in
            ' ScriviRifDocIncluso, and limits payments to this document id and type.
            strFiltroSqlPag = "AND IDDocumento = " & intIDDoc & " AND TipoDocumento = " & intTipoDoc
            dsPagamenti = SQL_DSTabPagamenti(strFiltroSqlPag, Nothing)

            Dim intIDModPag As Integer

            ' With no dataset or no tables, the payment combo keeps its current selection.
            If dsPagamenti Is Nothing OrElse dsPagamenti.Tables.Count = 0 Then Exit Sub

            ' Each payment row sets SelectedValue in turn, so with several rows the last one read
            ' stays selected, and with zero rows nothing changes.
            For i As Integer = 0 To dsPagamenti.Tables(0).Rows.Count - 1
                intIDModPag = DbInteger(dsPagamenti.Tables(0).Rows(i).Item("IDModPagamento"))
                cmbPagamento.SelectedValue = intIDModPag
            Next i
        Catch ex As Exception
            MessageBox.Show("Errore durante il caricamento dei pagamenti del fornitore." & vbCrLf & ex.Message, "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the payment boxes from the VAT-inclusive total. Paid is fixed at 0, so the amount to
    ''' pay and the outstanding amount both equal the total.
    ''' </summary>
    Sub RicalcolaSaldoPagamenti()
        Try
            Dim tot As Decimal = DbDecimal(txtTotIvato.Text)
            Dim DaSaldare As Decimal
            Dim Saldato As Decimal = 0
            DaSaldare = tot
            Dim Rimanenza As Decimal = DaSaldare - Saldato
            ' {0:N} formats with two decimals in the current culture; a total of 1220.5 shows
            ' 1220.50 grouped by thousands, with 0.00 paid and 1220.50 outstanding.
            txtTotImportoPagamento.Text = String.Format("{0:N}", DaSaldare)
            txtSaldato.Text = String.Format("{0:N}", Saldato)
            txtDaSaldare.Text = String.Format("{0:N}", Rimanenza)
        Catch ex As Exception
            ' A failure reading or formatting the total leaves all three boxes unchanged and only
            ' shows this message.
            MessageBox.Show("Errore durante il ricalcolo dei pagamenti." & vbCrLf & ex.Message, "Errore pagamenti", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region
End Class
