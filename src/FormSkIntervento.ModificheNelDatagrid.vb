Imports System.Data.SqlClient

Partial Public Class FormSkIntervento
    Inherits System.Windows.Forms.Form


#Region "Calcolo Peso Articoli in Fattura"
    ''' <summary>
    ''' Sums line-item weight and parcel counts from the detail grid and rewrites VAT, price,
    ''' price-list, cost-centre and account cells in one row, calling CalcoliInDettagli afterwards
    ''' to recompute that row. While the grid paints, it styles serial and lot cells and normalises
    ''' number cells. The cost-centre and job-state combo boxes are reloaded after their dialogs
    ''' close, and the shared intElementoSel decides which item is selected. The customer region
    ''' compares the ANAGRAFICA record with the TabDocumenti copy for the current document and, on
    ''' request, writes the registry values into the document and the form. Every grid loop walks
    ''' rows by index from 0 to RowCount - 1 and skips rows whose article ID is 0.
    ''' </summary>
    Private Sub btnCalcolaPeso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcolaPeso.Click
        ' An empty grid leaves txtPeso as it was instead of setting it to 0.
        If dgDettagli.RowCount = 0 Then : Exit Sub
        End If
        Dim rCount As Integer = 0
        Dim qta As Single
        Dim peso As Single
        Dim parziale As Single
        Dim pesoTot As Single = 0
        Dim IDart As Integer

        ' Only rows linked to an article add weight; a row with article ID 0 is skipped.
        Do Until rCount = dgDettagli.RowCount
            IDart = dgDettagli.Item(nCol_IDarticolo, rCount).Value

            If IDart <> 0 Then
                ' The unit weight comes from one database lookup per row; for example, weight 2.5
                ' and quantity 4 add 10 to the Single total.
                peso = SQL_PesoArticolo(IDart)
                qta = dgDettagli.Item(nCol_Quantità, rCount).Value

                parziale = peso * qta

                pesoTot = pesoTot + parziale
            End If

            rCount = rCount + 1
        Loop

        ' The Single total is shown with default string conversion, so no unit or fixed number of
        ' decimals is added.
        txtPeso.Text = pesoTot
    End Sub

    ''' <summary>
    ''' Builds a new TabcalcPeso table with one row per article line, holding unit of measure, unit
    ''' weight and quantity as Decimal; it does not sum, and callers read the rows through
    ''' DSCalcolaPeso or DTCalcolaPeso.
    ''' </summary>
    Public Sub Calc_PesoArticoliInDoc()
        If dgDettagli.RowCount = 0 Then : Exit Sub
        End If
        Dim rCount As Integer = 0
        Dim qta As Decimal
        Dim peso As Decimal
        Dim IDart As Integer
        Dim stringa As String
        ' Must run before the loop: it replaces DSCalcolaPeso with a new DataSet holding an empty
        ' TabcalcPeso, so rows from an earlier run never pile up.
        CreaDataTableCalcoloPeso()

        Do Until rCount = dgDettagli.RowCount
            IDart = dgDettagli.Item(nCol_IDarticolo, rCount).Value
            ' Rows without an article get no entry, so the table can have fewer rows than the
            ' grid.
            If IDart = 0 Then
            Else

                qta = dgDettagli.Item(nCol_Quantità, rCount).Value
                peso = SQL_PesoArticolo(IDart)
                stringa = SQL_UMPesoArticolo(IDart)

                Dim rw As DataRow
                rw = DSCalcolaPeso.Tables("TabcalcPeso").NewRow
                rw("UM") = stringa
                rw("Peso") = peso
                rw("Qta") = qta

                DSCalcolaPeso.Tables("TabcalcPeso").Rows.Add(rw)
                ' AcceptChanges marks each added row Unchanged, so the table carries no pending
                ' row states.
                DSCalcolaPeso.AcceptChanges()

            End If

            rCount = rCount + 1
        Loop

    End Sub

    ''' <summary>
    ''' Replaces the calculation DataSet with a new one holding a single three-column table named
    ''' TabcalcPeso.
    ''' </summary>
    Private Sub CreaDataTableCalcoloPeso()
        ' The old DataSet is emptied before the reference is swapped, so anything still holding
        ' the old one sees it empty.
        DSCalcolaPeso.Clear()
        Dim Ds As New DataSet
        Dim DTable As DataTable
        DTable = Ds.Tables.Add("TabcalcPeso")
        DTable.Columns.Add("UM", Type.GetType("System.String"))
        DTable.Columns.Add("Peso", Type.GetType("System.Decimal"))
        DTable.Columns.Add("Qta", Type.GetType("System.Decimal"))
        ' Both fields point into the same new DataSet, so rows added through
        ' DSCalcolaPeso.Tables("TabcalcPeso") appear in DTCalcolaPeso too.
        DSCalcolaPeso = Ds
        DTCalcolaPeso = DTable
    End Sub
#End Region

#Region "Procedure per modifiche nel Datagrid"
    ''' <summary>
    ''' Applies a chosen VAT code to one row: it writes the label and ID, recomputes the
    ''' VAT-inclusive unit price from the 4-decimal net price, then lets CalcoliInDettagli refresh
    ''' the row.
    ''' </summary>
    Public Sub MOdificaAliquotaInDg(ByVal int_IDCodIva As Integer, ByVal DescrAliqIva As String, ByVal numRiga As Integer)

        ' ID 0 means no rate chosen, and the cell then asks for one; the "(Apri...)" suffix is the
        ' same one the cost-centre, account and price-list cells use.
        If int_IDCodIva = 0 Then
            dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = "Scegliere Aliquota"
        Else : dgDettagli.Item(nCol_AliquotaIVA, numRiga).Value = DescrAliqIva & "  " & "(Apri...)"
        End If

        dgDettagli.Item(nCol_IDCodIva, numRiga).Value = int_IDCodIva
        ' The 4-decimal price column is used instead of the displayed net price, so rounding of
        ' the visible price does not feed the VAT calculation.
        Dim nuovoPrzConIvaCalc As Decimal = CalcoloIVA(dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value, int_IDCodIva)
        dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = nuovoPrzConIvaCalc ' arrotondato in calcoliDG
        ' Runs last, so the row totals use the new code and the new price.
        CalcoliInDettagli(numRiga)


    End Sub

    ''' <summary>
    ''' Copies a price and three discounts taken from price history into one row, then recomputes
    ''' the VAT-inclusive price with the VAT code already on the row.
    ''' </summary>
    Public Sub ModificaPrezzoDaStorico(ByVal przIvaEscl As Decimal, ByVal numRiga As Integer, ByVal sc1 As Decimal, ByVal sc2 As Decimal, ByVal sc3 As Decimal)
        ' The 4-decimal column and the displayed net price get the same unrounded value here.
        dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = przIvaEscl
        dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = przIvaEscl

        dgDettagli.Item(nCol_Sconto1, numRiga).Value = sc1
        dgDettagli.Item(nCol_Sconto2, numRiga).Value = sc2
        dgDettagli.Item(nCol_Sconto3, numRiga).Value = sc3


        Dim nuovoPrzConIva As Decimal
        Dim int_idCodiva As Integer
        ' The VAT code is read back from the row rather than passed in, so the row's current rate
        ' is kept.
        int_idCodiva = dgDettagli.Item(nCol_IDCodIva, numRiga).Value
        nuovoPrzConIva = CalcoloIVA(dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value, int_idCodiva)
        dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = nuovoPrzConIva
        ' Row totals are recomputed only after prices and discounts are all in place.
        CalcoliInDettagli(numRiga)
    End Sub

    ''' <summary>
    ''' Only the label and the ID change; no totals are recomputed for a cost-centre change. ID 0
    ''' puts back the generic cost-centre label.
    ''' </summary>
    Public Sub ModificaCentriCostoInDg(ByVal intID As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        If intID = 0 Then
            dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = "Centri di Costo  (Apri...)"
        Else : dgDettagli.Item(ncol_CentroDiCosto, numRiga).Value = Descriz & "  " & "(Apri...)"
        End If
        dgDettagli.Item(ncol_IDCentroDiCosto, numRiga).Value = intID
    End Sub

    ''' <summary>
    ''' Same pattern as the cost centre: ID 0 shows the generic label, otherwise the description
    ''' plus "(Apri...)", and no recalculation.
    ''' </summary>
    Public Sub ModificaTipoContoInDg(ByVal intID As Integer, ByVal Descriz As String, ByVal numRiga As Integer)
        If intID = 0 Then
            dgDettagli.Item(ncol_TipoConto, numRiga).Value = "Tipo di Conto  (Apri...)"
        Else : dgDettagli.Item(ncol_TipoConto, numRiga).Value = Descriz & "  " & "(Apri...)"
        End If
        dgDettagli.Item(nCol_IDTipoConto, numRiga).Value = intID

    End Sub

    ''' <summary>
    ''' Loads the given article's prices from the given price list into the row. If several rows
    ''' come back, the last one wins. If none come back, the row keeps its current prices but still
    ''' gets the new list ID and label.
    ''' </summary>
    Public Sub ModificaListiniInDg(ByVal intIDArt As Integer, ByVal int_Listino As Integer, ByVal numRiga As Integer)
        Dim PrzZero As Decimal
        Dim PrzPerQuan As Decimal
        Dim Ds As DataSet
        Ds = SQL_TabListiniPrezzi(CStr(intIDArt), CStr(int_Listino))

        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            ' FormatNumber rounds the list price to 4 decimals and returns a string, which is
            ' converted back to Decimal on assignment.
            PrzZero = FormatNumber(Ds.Tables(0).Rows(i).Item("Prezzo"), 4)

            ' The VAT-inclusive price is taken as stored in the list, not recomputed from the
            ' row's VAT code.
            PrzPerQuan = Ds.Tables(0).Rows(i).Item("PrezzoIvato")

            dgDettagli.Item(nCol_PrzUnit4dec, numRiga).Value = PrzZero
            dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = PrzZero
            dgDettagli.Item(ncol_PrzIvaIncl, numRiga).Value = PrzPerQuan
        Next

        ' Price list 0 is shown as "Nessun Listino"; any other value gets its name from
        ' RicavaNomeListino.
        If int_Listino = 0 Then
            dgDettagli.Item(ncol_ModListino, numRiga).Value = "Nessun Listino"

        Else : dgDettagli.Item(ncol_ModListino, numRiga).Value = RicavaNomeListino(int_Listino) & "  " & "(Apri...)"
        End If

        dgDettagli.Item(nCol_Listino, numRiga).Value = int_Listino
        ' Totals are recomputed before the displayed net price is re-rounded below.
        CalcoliInDettagli(numRiga)
        Dim PrzEsclZeroNew As Decimal
        PrzEsclZeroNew = dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value

        ' Rounds the net price to SQL_intNumDecPrz decimals through the txtValoreCella text box,
        ' which keeps that value afterwards. For example, 12.3457 with 2 decimals shows as 12.35,
        ' while the 4-decimal column keeps 12.3457.
        txtValoreCella.Text = FormatNumber(PrzEsclZeroNew, SQL_intNumDecPrz)
        dgDettagli.Item(nCol_PrzIvaEscl, numRiga).Value = FormatNumber(txtValoreCella.Text, SQL_intNumDecPrz)
    End Sub

    ''' <summary>
    ''' Runs each time a cell is formatted for display, so its work is limited to the column being
    ''' formatted. Besides styling, it writes placeholder text into empty serial or lot cells and
    ''' rewrites numbers that start with a comma. Any exception is swallowed so painting goes on.
    ''' </summary>
    Private Sub dgDettagli_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgDettagli.CellFormatting
        Try
            Dim rowIndex As Integer = e.RowIndex
            Dim colunIndex As Integer = e.ColumnIndex

            ' Header cells (row index -1) are marked as formatted and left alone.
            If rowIndex >= 0 Then
            Else
                e.FormattingApplied = True
                Exit Sub
            End If

            Dim ItemDataRowView As DataGridViewRow = dgDettagli.Rows(rowIndex)
            Dim classType As Integer
            ' The row's article type picks the placeholder: 3 gets "Seriale mancante", 2 gets
            ' "Lotto mancante", and other types get no serial or lot handling.
            classType = dgDettagli.Item(ncol_IDTipologiaArt, rowIndex).Value
            Dim strColonna As String
            strColonna = dgDettagli.Columns(colunIndex).Name
            ' The Importo cell gets its grey background again on every formatting call for the
            ' row.
            dgDettagli.Rows(rowIndex).Cells("Importo").Style.BackColor = Color.Gainsboro
            If classType = 3 Then
                If strColonna = "SerialeLotto" Then
                    ' An empty or DBNull cell is replaced with the placeholder and shown red. A
                    ' real value is shown black. The placeholder, once written, is no longer
                    ' empty, so later repaints keep it red through the last branch.
                    If IsDBNull(dgDettagli.Item("SerialeLotto", rowIndex).Value) Or Len2(dgDettagli.Item("SerialeLotto", rowIndex).Value) = 0 Then
                        dgDettagli.Item("SerialeLotto", rowIndex).Value = "Seriale mancante"
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", rowIndex).Value <> "Seriale mancante" Then
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Black
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", rowIndex).Value = "Seriale mancante" Then
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    End If
                End If
            ElseIf classType = 2 Then
                If strColonna = "SerialeLotto" Then
                    ' Same rule as for type 3, using the lot placeholder.
                    If IsDBNull(dgDettagli.Item("SerialeLotto", rowIndex).Value) Or Len2(dgDettagli.Item("SerialeLotto", rowIndex).Value) = 0 Then
                        dgDettagli.Item("SerialeLotto", rowIndex).Value = "Lotto mancante"
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", rowIndex).Value <> "Lotto mancante" Then
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Black
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    ElseIf dgDettagli.Item("SerialeLotto", rowIndex).Value = "Lotto mancante" Then
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.ForeColor = Color.Red
                        dgDettagli.Rows(rowIndex).Cells("SerialeLotto").Style.BackColor = Color.LightYellow
                    End If
                End If
            End If
            ' A value whose text starts with a comma is rewritten with FormatNumber using the
            ' regional default decimals, so ",5" gains a leading zero before the separator.
            If strColonna = "Quantità" Then
                If Convert.ToString(dgDettagli.Item(nCol_Quantità, rowIndex).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Quantità, rowIndex).Value = FormatNumber(dgDettagli.Item("Quantità", rowIndex).Value, -1)
                End If
            End If
            If strColonna = "Sconto1" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto1, rowIndex).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto1, rowIndex).Value = FormatNumber(dgDettagli.Item(nCol_Sconto1, rowIndex).Value, -1)
                End If
            End If
            If strColonna = "Sconto2" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto2, rowIndex).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto2, rowIndex).Value = FormatNumber(dgDettagli.Item(nCol_Sconto2, rowIndex).Value, -1)
                End If
            End If
            If strColonna = "Sconto3" Then
                If Convert.ToString(dgDettagli.Item(nCol_Sconto3, rowIndex).Value).ToString.StartsWith(",") Then
                    dgDettagli.Item(nCol_Sconto3, rowIndex).Value = FormatNumber(dgDettagli.Item(nCol_Sconto3, rowIndex).Value, -1)
                End If
            End If

            If strColonna = "NumColli" Then
                ' NumColli can be empty, so its length is checked before its text is tested for a
                ' leading comma.
                If Len2(dgDettagli.Item("NumColli", rowIndex).Value) <> 0 Then
                    If Convert.ToString(dgDettagli.Item(ncol_NumColli, rowIndex).Value).ToString.StartsWith(",") Then

                        dgDettagli.Item(ncol_NumColli, rowIndex).Value = FormatNumber(dgDettagli.Item(ncol_NumColli, rowIndex).Value, -1)
                    End If
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Formattazzione"

    Private Sub dgDettagli_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgDettagli.CellContentClick

    End Sub

#End Region


#Region "cmbCentriDiCosto"
    '' cmbCentriDiCosto,  assegnare a DBcontestuale con valoreMember ID, e propri valori
    Private Sub btnCentriDiCosto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentriDiCosto.Click
        ' intElementoSel is reset before the modal dialog opens, so an ID left over from an
        ' earlier dialog is not reused; a non-zero value after the dialog closes selects that ID.
        Try
            intElementoSel = 0
            Dim CentriCosto As New DlgCentriDiCosto
            CentriCosto.Owner = Me
            CentriCosto.ShowDialog()
            ' The current text is saved before the list is rebound, because rebinding the
            ' DataSource replaces what the combo shows.
            Dim CCntaPrec As String = cmbCentriDiCosto.Text
            PopolaCentroDiCosto()
            ' When no ID is chosen, the earlier text is put back, or cleared if there was none.
            If intElementoSel = 0 Or intElementoSel = 0 Then

                If Len2(CCntaPrec) = 0 Then
                    cmbCentriDiCosto.Text = Nothing
                Else : cmbCentriDiCosto.Text = CCntaPrec
                End If
            Else : cmbCentriDiCosto.SelectedValue = intElementoSel
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Binds the combo to the TabRifCodici rows whose Oggetto is 'CentriCosto', showing Descrizione
    ''' and using ID as the value, so SelectedValue is a cost-centre ID.
    ''' </summary>
    Public Sub PopolaCentroDiCosto()
        Dim scrittura As String

        scrittura = "SELECT ID, Codice, Descrizione FROM TabRifCodici WHERE Oggetto ='CentriCosto'"

        Dim DS As DataSet
        DS = cl._DataSet(scrittura, "TabRifCodici")
        cmbCentriDiCosto.DataSource = DS.Tables("TabRifCodici")
        cmbCentriDiCosto.DisplayMember = "Descrizione"
        cmbCentriDiCosto.ValueMember = "ID"
    End Sub

    Private Sub lnkcancellaCentriCosto_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkcancellaCentriCosto.LinkClicked
        ' Clearing the text leaves the bound list intact.
        cmbCentriDiCosto.Text = Nothing
    End Sub


#End Region

#Region "cmbStatoSchedaIntervento"
    '' cmbStatoSkLavoro,  assegnare a DBcontestuale con valoreMember ID, e propri valori
    Public Sub PopolaVociStatoSchedaIntervento()
        ' Binds the job-state combo to every TabVeicoli_StatoSchedaLavoro row, with Descrizione
        ' shown and ID as the value; there is no filter and no ORDER BY.
        Dim scrittura As String

        scrittura = "SELECT ID, Descrizione FROM TabVeicoli_StatoSchedaLavoro "

        Dim DS As DataSet
        DS = cl._DataSet(scrittura, "TabVeicoli_StatoSchedaLavoro")
        cmbStatoSchedaIntervento.DataSource = DS.Tables("TabVeicoli_StatoSchedaLavoro")
        cmbStatoSchedaIntervento.DisplayMember = "Descrizione"
        cmbStatoSchedaIntervento.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' Same flow as the cost-centre button: reset intElementoSel, show the dialog, rebind, then
    ''' either select the returned ID or restore the earlier text.
    ''' </summary>
    Private Sub btnStatoSKLavoro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatoSKLavoro.Click
        Try
            intElementoSel = 0
            Dim StatoSkInterv As New DlgVociStatoSkLavoro
            StatoSkInterv.Owner = Me
            StatoSkInterv.ShowDialog()
            ' Saved before rebinding for the same reason as in btnCentriDiCosto_Click.
            Dim str_StatoSkIntPrec As String = cmbStatoSchedaIntervento.Text
            PopolaVociStatoSchedaIntervento()
            If intElementoSel = 0 Or intElementoSel = 0 Then
                If Len2(str_StatoSkIntPrec) = 0 Then
                    cmbStatoSchedaIntervento.Text = Nothing
                Else : cmbStatoSchedaIntervento.Text = str_StatoSkIntPrec
                End If
            Else
                cmbStatoSchedaIntervento.SelectedValue = intElementoSel
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Aggiornamento dati intestatario nel documento"

    ''' <summary>
    ''' Needs a registry ID on the form; a missing one or "0" only shows a warning.
    ''' </summary>
    Private Sub lnkAggiornaDatiIntestatario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAggiornaDatiIntestatario.LinkClicked
        If Len2(txtIDAnagrafica.Text) = 0 Or txtIDAnagrafica.Text = "0" Then
            MessageBoxAutoClose.Show("Selezionare un Nominativo dall'Archivio!", "attenzione")
            Exit Sub
        End If
        ' The text converts implicitly to Integer; the check above guarantees it is neither empty
        ' nor "0".
        Dim idAnag As Integer = txtIDAnagrafica.Text

        ' Opens the customer edit form for this document; the code below runs after that call
        ' returns.
        AperturaForm.ModificaClienteInDocumento(Me, idAnag)
        Dim NomInModif As String
        NomInModif = Trim(txtNomInModifica.Text)
        ' When Registra is set, the customer data are reloaded through FiltraDatiCliente.
        ' Otherwise the document's copy is compared with the registry, and the update panel and
        ' Timer1 stay on only while they differ.
        If Registra Then
            If idAnag = 0 Or idAnag = 0 Then
                If Len2(NomInModif) = 0 Then
                    txtNomInModifica.Text = Nothing
                Else : txtNomInModifica.Text = NomInModif
                End If

            Else : FiltraDatiCliente(idAnag)
            End If
        Else
            If DatiAnagraficaModificati(idAnag) Then
                pan_AggiornaDatiAnagrafici.Visible = True
                Timer1.Start()
            Else
                pan_AggiornaDatiAnagrafici.Visible = False
                Timer1.Stop()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns True when the ANAGRAFICA row and the current document's TabDocumenti row differ in
    ''' name, address, city, province, postcode, country, VAT number, tax code or, for
    ''' TD_ParFatture2 and TD_FattureDiCortesia only, the suspended-VAT flag.
    ''' </summary>
    Public Function DatiAnagraficaModificati(ByVal intIDAnagrafica As Integer) As Boolean
        Dim Nominativo, Indirizzo, Comune, Provincia, Cap, Nazione, Piva, CF As String
        Dim IvaSospesaAnagraf, DatIvaSospesaInFatt As Boolean
        Dim Ds_Anagrafica As New DataSet
        Dim Doc As Integer

        ' An empty txtIDDoc is treated as document 0.
        If Len2(txtIDDoc.Text) = 0 Then : Doc = 0
        Else : Doc = Convert.ToInt32(txtIDDoc.Text)
        End If

        Ds_Anagrafica = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")

        ' If several registry rows match, only the last one's values are kept.
        For r As Integer = 0 To Ds_Anagrafica.Tables(0).Rows.Count - 1

            Nominativo = Ds_Anagrafica.Tables(0).Rows(r).Item("DescrizioneNominativo").ToString
            Indirizzo = Ds_Anagrafica.Tables(0).Rows(r).Item("Indirizzo").ToString
            Comune = Ds_Anagrafica.Tables(0).Rows(r).Item("Città").ToString
            Provincia = Ds_Anagrafica.Tables(0).Rows(r).Item("Provincia").ToString
            Cap = Ds_Anagrafica.Tables(0).Rows(r).Item("Cap").ToString
            Nazione = Ds_Anagrafica.Tables(0).Rows(r).Item("Nazione").ToString
            Piva = Ds_Anagrafica.Tables(0).Rows(r).Item("Piva").ToString
            CF = Ds_Anagrafica.Tables(0).Rows(r).Item("CodiceFiscale").ToString
            ' The suspended-VAT flag counts only for these two document types; for any other type
            ' both sides are False, so it never causes a difference.
            If intTipoDocumento = TD_ParFatture2 Or intTipoDocumento = TD_FattureDiCortesia Then
                If Ds_Anagrafica.Tables(0).Rows(r).Item("IvaSospesa") Is DBNull.Value Then
                    IvaSospesaAnagraf = False
                Else : IvaSospesaAnagraf = Ds_Anagrafica.Tables(0).Rows(r).Item("IvaSospesa") = False

                End If
            Else : IvaSospesaAnagraf = False
            End If

        Next
        Dim Ds_Doc As DataSet
        Ds_Doc = New DataSet
        Ds_Doc = cl._DataSet("SELECT * FROM TabDocumenti WHERE IDDocumento = '" & Doc & "'", "TabDocumenti")
        Dim NominativoDoc, IndirizzoDoc, ComuneDoc, ProvinciaDoc, CapDoc, NazioneDoc, PivaDoc, CFDoc As String
        ' The document row is read the same way, and again the last returned row wins.
        For r As Integer = 0 To Ds_Doc.Tables(0).Rows.Count - 1
            NominativoDoc = Ds_Doc.Tables(0).Rows(r).Item("RagSociale_Nominativo").ToString

            IndirizzoDoc = Ds_Doc.Tables(0).Rows(r).Item("Indirizzo").ToString
            ComuneDoc = Ds_Doc.Tables(0).Rows(r).Item("Città").ToString
            ProvinciaDoc = Ds_Doc.Tables(0).Rows(r).Item("Provincia").ToString
            CapDoc = Ds_Doc.Tables(0).Rows(r).Item("Cap").ToString
            NazioneDoc = Ds_Doc.Tables(0).Rows(r).Item("Nazione").ToString
            PivaDoc = Ds_Doc.Tables(0).Rows(r).Item("Piva").ToString
            CFDoc = Ds_Doc.Tables(0).Rows(r).Item("CodiceFiscale").ToString
            If intTipoDocumento = TD_ParFatture2 Or intTipoDocumento = TD_FattureDiCortesia Then
                If Ds_Doc.Tables(0).Rows(r).Item("IvaSospesa") Is DBNull.Value Then
                    DatIvaSospesaInFatt = False
                Else : DatIvaSospesaInFatt = Ds_Doc.Tables(0).Rows(r).Item("IvaSospesa") = False
                End If
            Else : DatIvaSospesaInFatt = False
            End If
        Next
        ' If a query returned no rows, its strings stay Nothing. VB string comparison treats
        ' Nothing like an empty string, so a blank registry field still matches a missing document
        ' row.
        If Nominativo <> NominativoDoc Then
            Return True
        ElseIf Indirizzo <> IndirizzoDoc Then
            Return True
        ElseIf Comune <> ComuneDoc Then
            Return True
        ElseIf Provincia <> ProvinciaDoc Then
            Return True
        ElseIf Cap <> CapDoc Then
            Return True
        ElseIf Nazione <> NazioneDoc Then
            Return True
        ElseIf Piva <> PivaDoc Then
            Return True
        ElseIf CF <> CFDoc Then
            Return True
        ElseIf IvaSospesaAnagraf <> DatIvaSospesaInFatt Then
            Return True
        Else : Return False
        End If

    End Function

    ''' <summary>
    ''' Copies the registry data of the customer in txtIDAnagrafica into the current document's
    ''' TabDocumenti row with a parameterised UPDATE, then mirrors the values into the form's
    ''' document fields and hides the update panel.
    ''' </summary>
    Private Sub lnk_AggiornaDatiAnagrafica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnk_AggiornaDatiAnagrafica.Click
        Dim Nominativo, Indirizzo, Comune, Provincia, Cap, Nazione, Piva, CF As String
        Dim IvaSospesa As Boolean
        Dim IDNum As Integer
        If Len2(txtIDDoc.Text) = 0 Then : IDNum = 0
        Else : IDNum = Convert.ToInt32(txtIDDoc.Text)
        End If
        Dim Ds_Anagrafica As New DataSet
        ' Stores the ID in the form-wide intIDAnagrafica; Convert.ToInt32 throws on empty or
        ' non-numeric text.
        intIDAnagrafica = Convert.ToInt32(txtIDAnagrafica.Text)
        Ds_Anagrafica = cl._DataSet("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica = '" & intIDAnagrafica & "'", "ANAGRAFICA")

        ' The update, the form refresh and the message all run once per returned registry row, so
        ' when no row comes back nothing changes and no message appears.
        For r As Integer = 0 To Ds_Anagrafica.Tables(0).Rows.Count - 1

            Nominativo = Ds_Anagrafica.Tables(0).Rows(r).Item("DescrizioneNominativo").ToString
            Indirizzo = Ds_Anagrafica.Tables(0).Rows(r).Item("Indirizzo").ToString
            Comune = Ds_Anagrafica.Tables(0).Rows(r).Item("Città").ToString
            Provincia = Ds_Anagrafica.Tables(0).Rows(r).Item("Provincia").ToString
            Cap = Ds_Anagrafica.Tables(0).Rows(r).Item("Cap").ToString
            Nazione = Ds_Anagrafica.Tables(0).Rows(r).Item("Nazione").ToString
            Piva = Ds_Anagrafica.Tables(0).Rows(r).Item("Piva").ToString
            CF = Ds_Anagrafica.Tables(0).Rows(r).Item("CodiceFiscale").ToString
            ' Here the flag is copied as stored, with DBNull counting as False, and it is forced
            ' to False for other document types.
            If intTipoDocumento = TD_ParFatture2 Or intTipoDocumento = TD_FattureDiCortesia Then
                If Ds_Anagrafica.Tables(0).Rows(r).Item("IvaSospesa") Is DBNull.Value = True Then
                    IvaSospesa = False
                Else : IvaSospesa = Ds_Anagrafica.Tables(0).Rows(r).Item("IvaSospesa")

                End If
            Else : IvaSospesa = False
            End If

            Dim sqlUpdate As String = "UPDATE TabDocumenti SET [RagSociale_Nominativo] = @RagSociale_Nominativo " _
           & ",[Indirizzo] = @Indirizzo " _
           & ",[Città] = @Città " _
           & ",[Provincia] = @Provincia " _
           & ",[Cap] = @Cap " _
        & ",[Nazione] = @Nazione " _
        & ",[Piva] = @Piva " _
        & ",[CodiceFiscale] = @CodiceFiscale " _
        & ",[IvaSospesa] = @IvaSospesa " _
            & " WHERE IDDocumento = @IDDocumento"

            ' Each update opens its own connection, which Using disposes even if the command
            ' fails.
            Using connection As New SqlConnection(strConnServer)
                Dim cmd As New SqlCommand(sqlUpdate, connection)
                cmd.Parameters.AddWithValue("@RagSociale_Nominativo", Nominativo)
                cmd.Parameters.AddWithValue("@Indirizzo", Indirizzo)
                cmd.Parameters.AddWithValue("@Città", Comune)
                cmd.Parameters.AddWithValue("@Provincia", Provincia)
                cmd.Parameters.AddWithValue("@Cap", Cap)
                cmd.Parameters.AddWithValue("@Nazione", Nazione)
                cmd.Parameters.AddWithValue("@Piva", Piva)
                cmd.Parameters.AddWithValue("@CodiceFiscale", CF)
                cmd.Parameters.AddWithValue("@IvaSospesa", IvaSospesa)
                ' An empty txtIDDoc gives 0 here, so only a document with ID 0 would be updated.
                cmd.Parameters.AddWithValue("@IDDocumento", IDNum)

                ' A failing update only shows the error message; the form fields below are still
                ' overwritten and the success message still appears.
                Try
                    connection.Open()
                    Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                    Console.WriteLine("RowsAffected: {0}", rowsAffected)
                    connection.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using

            ' Values are trimmed for display but stored in the database untrimmed.
            txtRagSoc_D.Text = Trim(Nominativo)
            txtIndirizzo_D.Text = Trim(Indirizzo)
            txtCittà_D.Text = Trim(Comune)
            txtProvincia_D.Text = Trim(Provincia)
            txtCap_D.Text = Trim(Cap)
            cmbNazione_D.Text = Trim(Nazione)
            txtPIVA_D.Text = Trim(Piva)
            txtCF_D.Text = Trim(CF)
            opzIvaSospesa.Checked = IvaSospesa
            txtNomInModifica.Text = Trim(Nominativo)
            ' Hiding the panel and stopping Timer1 clears the out-of-date warning raised by
            ' lnkAggiornaDatiIntestatario_LinkClicked.
            pan_AggiornaDatiAnagrafici.Visible = False
            Timer1.Stop()
            MessageBoxAutoClose.Show("Dati Anagrafici modificati nel documento", "attenzione")
        Next
    End Sub
#End Region

    Private Sub btnCalcolaNColli_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCalcolaNColli.Click
        CalcNumColli()
    End Sub

    ''' <summary>
    ''' Sums NumColli over rows that have both an article and a non-zero parcel count, and writes
    ''' the total to txtNumColli. For example, rows with 2 and 3 parcels plus a row with article ID
    ''' 0 give 5.
    ''' </summary>
    Public Sub CalcNumColli()
        ' An empty grid leaves txtNumColli unchanged rather than showing 0.
        If dgDettagli.RowCount = 0 Then : Exit Sub
        End If
        Dim rCount As Integer = 0

        Dim ncolli As Single
        Dim ncolliTot As Single = 0
        Dim IDart As Integer

        Do Until rCount = dgDettagli.RowCount
            IDart = dgDettagli.Item(nCol_IDarticolo, rCount).Value
            ncolli = DbDecimal(dgDettagli.Item(ncol_NumColli, rCount).Value)

            If IDart <> 0 And ncolli <> 0 Then

                ' The cell is read again instead of reusing ncolli; the Single sum keeps
                ' fractional counts such as 1.5.
                ncolliTot = ncolliTot + dgDettagli.Item(ncol_NumColli, rCount).Value
            End If
            rCount = rCount + 1
        Loop
        txtNumColli.Text = ncolliTot
    End Sub


End Class
