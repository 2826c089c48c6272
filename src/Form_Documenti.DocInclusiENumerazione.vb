Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Text

Partial Public Class Form_Documenti
    Inherits Form

    ''' <summary>
    ''' Removes the included document at the current cell of dgDocInclusi. Every detail row in
    ''' dgDettagli whose included-document ID and type both match it is also removed. Totals and
    ''' instalments are then recomputed. When no included documents remain, the coding for document
    ''' types 2 and 12 is reset. Columns 1 and 2 of dgDocInclusi must hold the included document ID
    ''' and type, in the layout FiltraDocInclusi writes, and the grid needs a current cell.
    ''' </summary>
    Public Sub EliminaDocIncluso()
        Dim intColInd, intRiInd As Integer
        Dim intIDDoc As Integer, intTipoDoc As Integer, intIDRiga As Integer
        Dim intr As Integer
        Dim vButtonRows As DataGridViewRow
        Dim intRiInd2 As Integer
        Dim intIDDInc As Integer
        Dim intTDInc As Integer
        Dim CellaSel As DataGridViewCell

        ' Nothing compared with an Integer counts as zero in Visual Basic, so this exits when the
        ' grid has no rows.
        If dgDocInclusi.Rows.Count = Nothing Then
            Exit Sub
        End If
        CellaSel = dgDocInclusi.CurrentCell
        intColInd = CellaSel.ColumnIndex
        intRiInd = CellaSel.RowIndex
        ' Full-row multi-select is switched on only for the deletion. Matching detail rows are
        ' marked as selected and then read back through SelectedRows. The mode is set back to
        ' RowHeaderSelect right after.
        dgDettagli.MultiSelect = True
        dgDettagli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        ' The ID and type are read before RemoveAt, because removing the row shifts the indices of
        ' the rows after it.
        intIDDoc = dgDocInclusi.Item(1, intRiInd).Value
        intTipoDoc = dgDocInclusi.Item(2, intRiInd).Value

        dgDocInclusi.Rows.RemoveAt(intRiInd)

        intRiInd2 = 0
        ' Every detail row is visited and selected only when both its included ID and its included
        ' type equal the removed document; all other rows are deselected. SelectedRows then holds
        ' exactly the rows to delete. Example: removing document 15 of type 5 selects rows tagged
        ' 15/5 but leaves rows tagged 15/4. Do While tests before the body, so an empty grid is
        ' skipped.
        Do While intRiInd2 < dgDettagli.RowCount
            intIDDInc = dgDettagli.Item(nCol_IDDocIncluso, intRiInd2).Value
            intTDInc = dgDettagli.Item(nCol_IDTipoDocIncluso, intRiInd2).Value
            If intIDDInc = intIDDoc And intTDInc = intTipoDoc Then
                ' intIDRiga receives the grid row index of the cell, which is the same value as
                ' intRiInd2, not a stored row ID.
                intIDRiga = dgDettagli.Item(nCol_IDRiga, intRiInd2).RowIndex
                dgDettagli.Rows(intIDRiga).Selected = True
            Else
                intIDRiga = dgDettagli.Item(nCol_IDRiga, intRiInd2).RowIndex
                dgDettagli.Rows(intIDRiga).Selected = False
            End If
            intRiInd2 += 1
        Loop

        ' Each selected row is removed through its current index, read just before the removal.
        For Each vButtonRows In dgDettagli.SelectedRows
            intr = vButtonRows.Index
            dgDettagli.Rows.RemoveAt(intr)
        Next

        dgDettagli.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect

        ' With no detail rows left, the instalment grid is emptied so the document keeps no
        ' instalments.
        If dgDettagli.RowCount = Nothing Then
            dgRatePagamenti.Rows.Clear()
        End If

        ' When instalments exist, totals are recomputed first. With Registra true the instalments
        ' are then rebuilt by InserisciRateInCollection; otherwise only the paid balance is
        ' recalculated. Without instalments, totals and balance are both still recomputed.
        If dgRatePagamenti.RowCount <> Nothing Then
            CalcoloTotali()
            If Registra Then
                InserisciRateInCollection(False, False)
            Else
                RicalcolaSaldoPagamenti()
            End If
        Else
            CalcoloTotali()
            RicalcolaSaldoPagamenti()
        End If


        ' EliminaDocInterniDocIncluso receives only the document ID, not its type.
        EliminaDocInterniDocIncluso(intIDDoc)
        ' The coding is reset only after the last included document is gone. Document type 2 picks
        ' its code from strTipoFatt, type 12 has a fixed code, and any other combination leaves
        ' the coding as it was.
        If dgDocInclusi.Rows.Count = 0 Then
            If intTipoDocumento = 2 Then
                If strTipoFatt = "FIMM" Or strTipoFatt = "FACC" Then
                    GetCodificaFattPA("TD01")
                ElseIf strTipoFatt = "FNDA" Then
                    GetCodificaFattPA("TD05")
                End If
            ElseIf intTipoDocumento = 12 Then
                GetCodificaFattPA("TD04")
            End If
        End If

    End Sub
    ''' <summary>
    ''' The include handlers share one pattern. VerificaInserimentoNominativo must succeed first.
    ''' Then the list of documents to include is opened for txtIDAnagrafica, the current document
    ''' type and the source type passed as the last argument.
    ''' </summary>
    Private Sub MnuIncludiFattura_Click(sender As Object, e As EventArgs) Handles MnuIncludiFattura.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 2)

    End Sub

    Private Sub MnuIncludiFatturaProforma_Click(sender As Object, e As EventArgs) Handles MnuIncludiFatturaProforma.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 7)
    End Sub

    Private Sub MnuIncludiPrev_Click(sender As Object, e As EventArgs) Handles MnuIncludiPrev.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 6)

    End Sub
    Private Sub MnuIncludiOrdine_Click(sender As Object, e As EventArgs) Handles MnuIncludiOrdine.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 5)

    End Sub
    Private Sub MnuIncludiDDT_Click(sender As Object, e As EventArgs) Handles MnuIncludiDDT.Click
        If Not VerificaInserimentoNominativo() Then Exit Sub
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 1)

    End Sub
    ''' <summary>
    ''' Unlike the other include handlers, this one opens the list with source type 4 without
    ''' calling VerificaInserimentoNominativo.
    ''' </summary>
    Private Sub OrdiniAlFornitoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuIncludiOrdineAlFornitore.Click
        ApriElencoDocDaIncludere(Me, txtIDAnagrafica.Text, intTipoDocumento, 4)

    End Sub
    ''' <summary>
    ''' Rebuilds dgDocInclusi from the first table returned by DSTabDocGenerati, one grid row per
    ''' data row. Column 0 is always zero, because intIDArt is reset on each pass. Columns 1 and 2
    ''' hold the included ID and type, and columns 3 to 6 hold RagSociale_Nominativo, description,
    ''' numbering and date. Columns 7 to 10 hold IDAnagrafica, the generating document ID and type,
    ''' and NettoAPagare. Other methods read columns 1 and 2 by position, so this order must be
    ''' kept.
    ''' </summary>
    Public Sub FiltraDocInclusi(intIDDoc As Integer, intTipoDoc As Integer)

        dgDocInclusi.Rows.Clear()
        Dim intIDArt As Integer
        Dim str1 As String
        Dim str2 As String
        Dim str4 As String
        Dim intIDDoc1 As Integer
        Dim intTipoDoc1 As Integer
        Dim intIDR As Integer
        Dim intAnagrDoc As Integer
        Dim ds_TabDocIncl As DataSet
        Dim nTot As Decimal
        Dim i As Integer

        ds_TabDocIncl = DSTabDocGenerati(intIDDoc, intTipoDoc)
        For i = 0 To ds_TabDocIncl.Tables(0).Rows.Count - 1
            intIDArt = 0
            str2 = ds_TabDocIncl.Tables(0).Rows(i).Item("DescrizioneDoc")
            str4 = ds_TabDocIncl.Tables(0).Rows(i).Item("Numerazione")
            ' The date is stored as a String, so column 6 holds the date as text in the current
            ' culture's format rather than as a Date.
            Dim d As String = ds_TabDocIncl.Tables(0).Rows(i).Item("DataDocumento")

            intIDDoc1 = ds_TabDocIncl.Tables(0).Rows(i).Item("IDDocIncluso")
            intTipoDoc1 = ds_TabDocIncl.Tables(0).Rows(i).Item("IDTipoDocIncluso")
            str1 = ds_TabDocIncl.Tables(0).Rows(i).Item("RagSociale_Nominativo")
            intAnagrDoc = ds_TabDocIncl.Tables(0).Rows(i).Item("IDAnagrafica")
            nTot = ds_TabDocIncl.Tables(0).Rows(i).Item("NettoAPagare")
            ' The row count taken before Rows.Add is the index of the row about to be appended.
            ' The increment at the end of the pass is overwritten by this assignment on the next
            ' pass.
            intIDR = 0
            intIDR = dgDocInclusi.RowCount

            dgDocInclusi.Rows.Add()

            dgDocInclusi.Item(0, intIDR).Value = intIDArt
            dgDocInclusi.Item(1, intIDR).Value = intIDDoc1
            dgDocInclusi.Item(2, intIDR).Value = intTipoDoc1
            dgDocInclusi.Item(3, intIDR).Value = str1
            dgDocInclusi.Item(4, intIDR).Value = str2
            dgDocInclusi.Item(5, intIDR).Value = str4
            dgDocInclusi.Item(6, intIDR).Value = d
            dgDocInclusi.Item(7, intIDR).Value = intAnagrDoc
            dgDocInclusi.Item(8, intIDR).Value = intIDDoc
            dgDocInclusi.Item(9, intIDR).Value = intTipoDoc
            dgDocInclusi.Item(10, intIDR).Value = nTot


            intIDR += 1

        Next i

    End Sub
    ''' <summary>
    ''' After the generated document is saved, updates the documents it includes. First it reads the
    ''' saved detail rows that carry both an article and an included-document reference. For
    ''' included types 4 and 5 it charges their quantities onto the source lines. Then, for each
    ''' distinct included document listed in dgDocInclusi, it writes the inclusion state. For types
    ''' 4 and 5 it also sets Evaso once nothing is left to deliver. Errors are shown in a message
    ''' box and not rethrown.
    ''' </summary>
    Public Sub ScriviRifDocIncluso(
    ByVal intIDDoc As Integer,
    ByVal intIDTipoDoc As Integer)

        Try
            If intIDDoc <= 0 Then
                Exit Sub
            End If

            ' With no included documents in the grid the method does nothing, including the
            ' quantity update.
            If dgDocInclusi Is Nothing OrElse dgDocInclusi.RowCount = 0 Then
                Exit Sub
            End If

            ' Columns 1 and 2 are read by position further down, so fewer than three columns is
            ' treated as an error.
            If dgDocInclusi.Columns.Count <= 2 Then
                Throw New InvalidOperationException("La griglia dei documenti inclusi non contiene le colonne necessarie.")
            End If

            '=================================================================
            ' MEMORIZZO PARAMETRI DEL DOCUMENTO GENERATO
            '=================================================================

            Dim IDDocumentoGenerato As Integer = intIDDoc
            Dim IDTipoDocumentoGenerato As Integer = intIDTipoDoc

            '=================================================================
            ' CARICO TUTTE LE RIGHE DEL DOCUMENTO GENERATO CHE PUNTANO
            ' A UN DOCUMENTO INCLUSO TRAMITE ARTICOLO/RIGA
            '
            ' QUESTO VALE PER:
            ' - DDT da ordine
            ' - Ordine da Preventivo
            ' - una qualsiasi origine di inclusione tramite articolo
            '
            ' QUI AGGIORNO LE QUANTITA CONSEGNATE NEI DOCUMENTI INCLUSI
            '=================================================================

            Dim dtRigheFiglio As New DataTable()

            Using cn As New SqlConnection(strConnServer())
                ' The detail rows are read back from the database rather than from dgDettagli.
                ' Rows with a null or zero article or included document are already excluded here
                ' and are checked again in the loop.
                Using cmd As New SqlCommand("
                SELECT IDDocIncluso,
                       IDTipoDocIncluso,
                       IDArticolo,
                       Quantità
                FROM TabDocumenti_Dettaglio
                WHERE IDDocumento = @IDDocumento
                  AND ISNULL(IDArticolo, 0) <> 0
                  AND ISNULL(IDDocIncluso, 0) <> 0", cn)

                    cmd.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDoc

                    cn.Open()

                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        dtRigheFiglio.Load(dr)
                    End Using
                End Using
            End Using

            ' AggiornaDettagliQtaInDocInclusi is called once per detail row, with that row's full
            ' Quantità. Each call runs its own transaction and reports its own errors, so one
            ' failing call does not stop later rows or undo earlier ones.
            For Each rw As DataRow In dtRigheFiglio.Rows
                Dim intIDDocIncluso As Integer = CInt(DbDecimal(rw("IDDocIncluso")))
                Dim intTipoDocIncluso As Integer = CInt(DbDecimal(rw("IDTipoDocIncluso")))
                Dim inIDArt As Integer = CInt(DbDecimal(rw("IDArticolo")))
                Dim valQtaInFattura As Decimal = DbDecimal(rw("Quantità"))

                If intIDDocIncluso = 0 OrElse inIDArt = 0 Then
                    Continue For
                End If

                If intTipoDocIncluso = 4 OrElse intTipoDocIncluso = 5 Then
                    AggiornaDettagliQtaInDocInclusi(intIDDocIncluso, inIDArt, valQtaInFattura)
                End If

            Next

            '=================================================================
            ' COSTRUISCO LA LISTA DEI DOC INCLUSI SELEZIONATI DA QUESTO DOCUMENTO
            '=================================================================

            Dim documentiDaLavorare As New HashSet(Of String)

            ' Keys of the form "ID|type" make each included document processed once, even if it
            ' appears in several grid rows. Example: rows 15/5, 15/5 and 15/4 give the keys "15|5"
            ' and "15|4", so two documents are updated.
            For Each rw As DataGridViewRow In dgDocInclusi.Rows
                If rw Is Nothing OrElse rw.IsNewRow Then
                    Continue For
                End If

                Dim intIDDocIncluso As Integer = CInt(DbDecimal(rw.Cells(1).Value))
                Dim intTipoDocIncluso As Integer = CInt(DbDecimal(rw.Cells(2).Value))

                If intIDDocIncluso = 0 Then
                    Continue For
                End If

                Dim chiave As String = intIDDocIncluso.ToString() & "|" & intTipoDocIncluso.ToString()
                If Not documentiDaLavorare.Contains(chiave) Then
                    documentiDaLavorare.Add(chiave)

                    '=================================================================
                    ' PER OGNI DOCUMENTO INCLUSO:
                    ' 1) AGGIORNO LO STATO
                    ' 2) SE E DDT O ORDINE, CONTROLLO SE E PIENAMENTE EVASO
                    '=================================================================

                    ' STATO EMISSIONE FATTURA
                    Dim strNuovoStato As String
                    ' ScriviStatoDocINcluso computes the state text.
                    ' SQL_ReimpostaStatoEmissioneFattura then writes it along with the generating
                    ' document's ID and type.
                    strNuovoStato = ScriviStatoDocINcluso(intIDDocIncluso, intTipoDocIncluso)

                    SQL_ReimpostaStatoEmissioneFattura(
                    intIDDocIncluso,
                    intTipoDocIncluso,
                    strNuovoStato,
                    IDDocumentoGenerato,
                    IDTipoDocumentoGenerato
                )

                    ' EVASIONE AUTOMATICA
                    If intTipoDocIncluso = 4 OrElse intTipoDocIncluso = 5 Then
                        ' SQL_SommaQtaDaConsegnare receives only the document ID. A result of zero
                        ' or less sets Evaso; a positive result leaves the flag unchanged, so it
                        ' is never cleared here.
                        Dim qtaRestante As Decimal =
                        DbDecimal(SQL_SommaQtaDaConsegnare(intIDDocIncluso))

                        If qtaRestante <= 0 Then
                            ' Each Evaso update opens its own connection and does not share a
                            ' transaction with the quantity updates above.
                            Using cn As New SqlConnection(strConnServer())
                                Using cmd As New SqlCommand("
                            UPDATE TabDocumenti
                            SET Evaso = @Evaso
                            WHERE IDDocumento = @IDDocumento", cn)

                                    cmd.Parameters.Add("@Evaso", SqlDbType.Bit).Value = True
                                    cmd.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDocIncluso

                                    cn.Open()
                                    cmd.ExecuteNonQuery()
                                End Using
                            End Using
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            ' Work already committed before the error stays in place. The method then returns
            ' normally, so the caller cannot tell that it failed.
            MessageBox.Show(
            "Si è verificato un errore durante l'aggiornamento dei riferimenti dei documenti inclusi." & Environment.NewLine & Environment.NewLine &
            "ID documento generato: " & intIDDoc.ToString() & Environment.NewLine &
            "Tipo documento generato: " & intIDTipoDoc.ToString() & Environment.NewLine &
            "Dettaglio tecnico: " & ex.Message,
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Chooses the state text for an included document by counting the distinct generating
    ''' documents (IDDocumento, IDTipoDocumento) whose detail rows reference it. More than one gives
    ''' "più Documenti". Otherwise, including when no row matches, it returns this form's
    ''' strDescrizioneDocumento. Example: if detail rows of documents 40 and 41 both point to
    ''' document 15 of type 5, grouping yields two rows and the text is "più Documenti".
    ''' </summary>
    Function ScriviStatoDocINcluso(ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer) As String

        Dim strDoc As String
        Dim strSQL As String
        Dim adoDoc As SqlDataAdapter
        Dim DSDoc As DataSet

        Dim connDoc As SqlConnection
        connDoc = New SqlConnection(strConnServer)

        ' HAVING on grouping columns filters like a WHERE applied to the distinct groups. Several
        ' detail rows of the same generating document therefore count as one.
        strSQL = "SELECT IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso" _
            & " FROM  TabDocumenti_Dettaglio" _
            & " GROUP BY IDDocumento, IDTipoDocumento, IDDocIncluso, IDTipoDocIncluso" _
            & " HAVING (IDDocIncluso = @IDDocIncluso) AND (IDTipoDocIncluso = @IDTipoDocIncluso)"

        adoDoc = New SqlDataAdapter(strSQL, connDoc)
        adoDoc.SelectCommand.Parameters.Add("@IDDocIncluso", SqlDbType.Int).Value = intIDDocIncluso
        adoDoc.SelectCommand.Parameters.Add("@IDTipoDocIncluso", SqlDbType.Int).Value = intIDTipoDocIncluso
        DSDoc = New DataSet

        Try
            connDoc.Open()
            adoDoc.Fill(DSDoc, "TabDocumenti_Dettaglio")
        Finally
            connDoc.Close()
            connDoc.Dispose()
            adoDoc.Dispose()
        End Try

        If DSDoc.Tables("TabDocumenti_Dettaglio").Rows.Count > 1 Then
            strDoc = "più Documenti"
        Else
            strDoc = strDescrizioneDocumento
        End If
        Return strDoc

    End Function
    ''' <summary>
    ''' Spreads a delivered quantity over the lines of source document intIDDocIncluso that carry
    ''' the article, in nPos order and then IDRiga order. Each line's room (Quantità minus
    ''' QtaConsegnata) is filled before moving to the next line, and both QtaConsegnata and
    ''' QtaDaConsegnare are written. Reads and updates share one transaction that is rolled back on
    ''' any error. The error is then shown in a message box and not rethrown.
    ''' </summary>
    Public Sub AggiornaDettagliQtaInDocInclusi(ByVal intIDDocIncluso As Integer, ByVal inIDArt As Integer, ByVal valQtaInFattura As Decimal)

        Try
            ' A zero or negative ID, article or quantity exits without changes, so this method
            ' only ever increases QtaConsegnata.
            If intIDDocIncluso <= 0 Then Exit Sub
            If inIDArt <= 0 Then Exit Sub
            If valQtaInFattura <= 0 Then Exit Sub

            Dim quantita As Decimal = valQtaInFattura

            Using cn As New SqlConnection(strConnServer())
                cn.Open()

                Using tran As SqlTransaction = cn.BeginTransaction()
                    Try
                        Dim dt As New DataTable()

                        ' Prendo le righe del documento originale compatibili con quest'articolo,
                        ' nello stesso ordine operativo delle righe
                        Using cmdSel As New SqlCommand("
                        SELECT IDRiga,
                               ISNULL([QtaConsegnata], 0) AS QtaConsegnata,
                               ISNULL([Quantità], 0) AS QtaOrdinata
                        FROM TabDocumenti_Dettaglio
                        WHERE IDDocumento = @IDDocumento
                          AND IDArticolo = @IDArticolo
                        ORDER BY ISNULL(nPos, 0), IDRiga", cn, tran)

                            cmdSel.Parameters.Add("@IDDocumento", SqlDbType.Int).Value = intIDDocIncluso
                            cmdSel.Parameters.Add("@IDArticolo", SqlDbType.Int).Value = inIDArt

                            Using da As SqlDataReader = cmdSel.ExecuteReader()
                                dt.Load(da)
                            End Using
                        End Using

                        ' When the source document has no line for this article, the empty
                        ' transaction is committed and nothing changes.
                        If dt.Rows.Count = 0 Then
                            tran.Commit()
                            Exit Sub
                        End If

                        ' Scarico la quantità consegnata sulle righe del documento originale,
                        ' a partire dalla prima riga disponibile
                        For Each rw As DataRow In dt.Rows

                            ' The loop stops as soon as the whole quantity has been placed.
                            If quantita <= 0 Then Exit For

                            Dim intIDRD As Integer = CInt(DbDecimal(rw("IDRiga")))
                            Dim rowQtaConsegnata As Decimal = DbDecimal(rw("QtaConsegnata"))
                            Dim rowQtaOrdinata As Decimal = DbDecimal(rw("QtaOrdinata"))
                            ' Example: two lines ordering 5 and 10, with 3 already delivered on
                            ' the first, and 8 to charge. The first line has room 2 and takes 2
                            ' (delivered 5, left 0), leaving 6 to place. The second line has room
                            ' 10 and takes 6 (delivered 6, left 4), leaving 0.
                            Dim spazioDisponibile As Decimal = rowQtaOrdinata - rowQtaConsegnata

                            ' Lines already delivered in full, or beyond their ordered quantity,
                            ' are skipped.
                            If spazioDisponibile <= 0 Then
                                Continue For
                            End If

                            Dim qtaDaAggiungere As Decimal = Math.Min(quantita, spazioDisponibile)
                            Dim nuovaQtaConsegnata As Decimal = rowQtaConsegnata + qtaDaAggiungere
                            Dim nuovaQtaDaConsegnare As Decimal = rowQtaOrdinata - nuovaQtaConsegnata

                            ' Because qtaDaAggiungere never exceeds the room, this value is
                            ' already zero or more; the clamp only guards that bound.
                            If nuovaQtaDaConsegnare < 0 Then nuovaQtaDaConsegnare = 0

                            Using cmdUpd As New SqlCommand("
                            UPDATE TabDocumenti_Dettaglio
                            SET QtaConsegnata = @QtaConsegnata,
                                QtaDaConsegnare = @QtaDaConsegnare
                            WHERE IDRiga = @IDRiga", cn, tran)

                                Dim pQtaCons = cmdUpd.Parameters.Add("@QtaConsegnata", SqlDbType.Decimal)
                                pQtaCons.Precision = 18
                                pQtaCons.Scale = 3
                                pQtaCons.Value = nuovaQtaConsegnata

                                Dim pQtaDaCons = cmdUpd.Parameters.Add("@QtaDaConsegnare", SqlDbType.Decimal)
                                pQtaDaCons.Precision = 18
                                pQtaDaCons.Scale = 3
                                pQtaDaCons.Value = nuovaQtaDaConsegnare

                                cmdUpd.Parameters.Add("@IDRiga", SqlDbType.Int).Value = intIDRD

                                cmdUpd.ExecuteNonQuery()
                            End Using

                            ' Any quantity still left after the last line is not recorded
                            ' anywhere.
                            quantita -= qtaDaAggiungere

                        Next

                        tran.Commit()

                    Catch
                        ' Rolling back before rethrowing leaves no partial updates; the outer
                        ' Catch then reports the error.
                        tran.Rollback()
                        Throw
                    End Try
                End Using
            End Using

        Catch ex As Exception
            MessageBox.Show(
            "Si è verificato un errore durante l'aggiornamento delle quantità consegnate nel documento incluso." & Environment.NewLine & Environment.NewLine &
            "ID documento incluso: " & intIDDocIncluso.ToString() & Environment.NewLine &
            "ID articolo: " & inIDArt.ToString() & Environment.NewLine &
            "Quantità da registrare: " & FormatNumber(valQtaInFattura, SQL_intNumDecQta) & Environment.NewLine &
            "Dettaglio tecnico: " & ex.Message,
            "Evralix",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A key is rejected unless IsNumeric accepts the typed character or it is Backspace (character
    ''' code 8).
    ''' </summary>
    Private Sub txtNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumDoc.KeyPress
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' intElementoSel is cleared before visNumSec and read afterwards to learn which secondary
    ''' numbering was chosen. With none chosen, the text typed in cmbNr2 is put back. Otherwise
    ''' cmbNr2 gets the numbering's Descrizione, and with Registra true a new number is requested
    ''' for the year of DataDoc. Any error is shown in a message box, leaving the fields as far as
    ''' they were set.
    ''' </summary>
    Private Sub btnNumerazione_Click(sender As Object, e As EventArgs) Handles btnNumerazione.Click
        Dim sTesto As String

        Try
            intElementoSel = Nothing
            sTesto = Trim(cmbNr2.Text)

            visNumSec()

            ' Both tests check for zero, because Nothing for an Integer is 0.
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                If Len2(sTesto) = 0 Then
                    cmbNr2.Text = Nothing
                Else
                    cmbNr2.Text = sTesto
                End If
            Else
                cmbNr2.Text = Trim(cl.sqlScalar_str("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec = '" & intElementoSel & "'"))


                ' The number depends on the year of the document date, so DataDoc must hold text
                ' that CDate can parse.
                Dim DataDoc0 As Date
                DataDoc0 = CDate(DataDoc.Text)

                intAnnoDocumento = Convert.ToInt32(DataDoc0.Year)

                If Registra = True Then
                    Dim str As String
                    If Len2(cmbNr2.Text) = 0 Then
                        str = ""
                    Else
                        str = Trim(cmbNr2.Text)
                    End If
                    ' This call, with year, trimmed numbering text (empty when blank) and document
                    ' type, is repeated in cmbNr2_Validated and GestisciCambioAnnoDocumento.
                    txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, str, intTipoDocumento)
                    txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante l'assegnazione della numerazione." & Environment.NewLine & ex.Message,
            "Numerazione",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
        End Try

    End Sub
    ''' <summary>
    ''' Repeats the button's renumbering: the year is taken from DataDoc and a new number is fetched
    ''' only when Registra is true. The method has no Handles clause, so it runs only when called
    ''' explicitly.
    ''' </summary>
    Sub cmbNr2_Validated()
        Dim DataDoc0 As Date
        DataDoc0 = CDate(DataDoc.Text)

        intAnnoDocumento = Convert.ToInt32(DataDoc0.Year)

        If Registra = True Then
            Dim str As String
            If Len2(cmbNr2.Text) = 0 Then
                str = ""
            Else
                str = Trim(cmbNr2.Text)
            End If
            txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, str, intTipoDocumento)
            txtNumerazAnno.Text = "/" & Convert.ToString(intAnnoDocumento)

        End If
    End Sub
    ''' <summary>
    ''' Returns True with dataSaldoDoc set to Nothing when the mask contains no digits. Returns True
    ''' with a date when the mask is complete and ToNullableDate yields a value. Otherwise it warns,
    ''' focuses the field and returns False. The ByRef output is reset first, so a stale value never
    ''' survives.
    ''' </summary>
    Private Function TryLeggiDataSaldoDocumento(ByRef dataSaldoDoc As Date?) As Boolean


        Try

            dataSaldoDoc = Nothing

            Dim valoreMaschera As String = SafeText(txtDataSaldoDoc.Text).Trim()

            ' Se la maschera è vuota lascio Nothing e non interrompo il salvataggio
            If System.Text.RegularExpressions.Regex.Replace(valoreMaschera, "[^0-9]", "") = "" Then
                Return True
            End If

            ' Se l'utente ha inserito qualcosa, deve essere completa
            If Not txtDataSaldoDoc.MaskCompleted Then
                MessageBox.Show(
                "La data saldo documento è incompleta.",
                "Data saldo documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtDataSaldoDoc.Focus()
                Return False
            End If

            ' A complete mask can still hold text that ToNullableDate cannot turn into a date;
            ' that case is caught by the HasValue check below.
            dataSaldoDoc = ToNullableDate(valoreMaschera)

            If Not dataSaldoDoc.HasValue Then
                MessageBox.Show(
                "La data saldo documento non è valida.",
                "Data saldo documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Warning
            )
                txtDataSaldoDoc.Focus()
                Return False
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante la verifica della data saldo documento." & Environment.NewLine & ex.Message,
            "Data saldo documento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Checks instalments only for document types 2, 8, 9 and 12. Every row marked in dgSaldato
    ''' must have a dgDataPagamento value that ToNullableDate accepts. The first row that fails gets
    ''' the focus and the save is refused. Unpaid rows, and all other document types, pass.
    ''' </summary>
    Private Function ValidaDateRatePagamentoPrimaDelSalvataggio() As Boolean

        Try
            Select Case intTipoDocumento
                ' This Case is empty, so these types continue to the row check below.
                Case 2, 8, 9, 12
                ' Documenti che possono avere un saldo a una data

                Case Else
                    Return True
            End Select

            ' The grid's new-row placeholder holds no instalment and is skipped.
            For Each rw As DataGridViewRow In dgRatePagamenti.Rows

                If rw.IsNewRow Then
                    Continue For
                End If

                Dim isSaldato As Boolean = DbBoolean(GetGridCellValue(rw, "dgSaldato"))

                If isSaldato Then
                    Dim dataPagamento As Date? = ToNullableDate(GetGridCellValue(rw, "dgDataPagamento"))

                    If Not dataPagamento.HasValue Then

                        MessageBox.Show(
                        "È presente una rata saldata senza una data di pagamento valida." & Environment.NewLine &
                        "Correggere la rata prima di salvare il documento.",
                        "Date pagamenti",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning
                    )

                        ' The current cell is moved to the date of the failing row so it can be
                        ' corrected in place.
                        dgRatePagamenti.CurrentCell = rw.Cells("dgDataPagamento")
                        dgRatePagamenti.Focus()

                        Return False
                    End If
                End If

            Next

            Return True

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante la verifica delle date dei pagamenti." & Environment.NewLine & ex.Message,
            "Date pagamenti",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Reads the stored DataDocumento of the document. Its date part is kept both in
    ''' _DataDocumentoOriginale and in the ByRef output, for GestisciCambioAnnoDocumento to compare
    ''' against. On an invalid ID, an unreadable date or an error, it warns and returns False, and
    ''' neither value is assigned.
    ''' </summary>
    Private Function TryLeggiDataDocumentoDatabase(ByVal intIDDoc As Integer,
                                               ByRef dataDocumentoDatabase As Date) As Boolean

        Try
            If intIDDoc <= 0 Then
                MessageBox.Show(
                "L'ID del documento da modificare non è valido.",
                "Modifica documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
                Return False
            End If

            Dim dt = ToNullableDate(cl.sqlScalar_date("SELECT DataDocumento FROM TabDocumenti WHERE IDDocumento = " & intIDDoc))

            If Not dt.HasValue Then
                MessageBox.Show(
                "Non è stato possibile leggere la data originale del documento.",
                "Modifica documento",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error
            )
                Return False
            End If

            _DataDocumentoOriginale = dt.Value.Date
            dataDocumentoDatabase = _DataDocumentoOriginale.Value.Date

            Return True

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante la lettura della data originale del documento." & Environment.NewLine & ex.Message,
            "Modifica documento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
            Return False
        End Try

    End Function
    ''' <summary>
    ''' When the year of the new date differs from the stored one, asks the user how to number the
    ''' document. Yes takes the next number of the new year from SQL_NuovoNumeroDoc, No keeps the
    ''' current number, and Cancel returns False to stop the save. Example: moving a document from
    ''' year N to year N+1 and answering Yes renumbers it within year N+1.
    ''' </summary>
    Private Function GestisciCambioAnnoDocumento(ByVal dataDocumentoDatabase As Date,
                                             ByVal nuovaDataDocumento As Date) As Boolean

        Try
            Dim annoDataDoc As Integer = nuovaDataDocumento.Year

            ' Only the year is compared, so changing the day or month within the same year never
            ' prompts.
            If dataDocumentoDatabase.Year <> annoDataDoc Then
                Dim r As DialogResult = MessageBox.Show(
                "Attenzione: è stato cambiato l'anno del documento." & Environment.NewLine &
                "Vuoi continuare dall'ultimo numero del " & annoDataDoc & "?" & Environment.NewLine & Environment.NewLine &
                "Sì = assegna il prossimo numero disponibile del nuovo anno" & Environment.NewLine &
                "No = conserva il numero corrente" & Environment.NewLine &
                "Annulla = non salvare le modifiche",
                My.Application.Info.Title,
                MessageBoxButtons.YesNoCancel,
                MessageBoxIcon.Question
            )

                If r = DialogResult.Cancel Then
                    Return False
                ElseIf r = DialogResult.Yes Then
                    Dim strCausaleNumerazione As String = SafeText(cmbNr2.Text).Trim()
                    txtNumDoc.Text = SQL_NuovoNumeroDoc(annoDataDoc, strCausaleNumerazione, intTipoDocumento).ToString()
                End If

            End If

            ' Except on Cancel, intAnnoDocumento and the "/year" label always follow the new date,
            ' even when the number is kept.
            intAnnoDocumento = annoDataDoc
            txtNumerazAnno.Text = "/" & annoDataDoc.ToString()

            Return True

        Catch ex As Exception
            MessageBox.Show(
            "Errore durante la gestione del cambio anno del documento." & Environment.NewLine & ex.Message,
            "Modifica documento",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error
        )
            Return False
        End Try

    End Function

End Class
