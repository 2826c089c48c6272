' The form builds one SQL query from its filter controls, loads the result into a DataSet, adds a
' local tick column and binds the table to the grid. The flag bitAvviaFiltro stays False until
' Load has applied the saved widths and run the first query, so filter and width events raised
' during setup do nothing. Opening or creating a record reruns FiltraRecord, which replaces the
' table and clears every tick.
Imports System.Text

''' <summary>
''' Elenco dei nominativi (clienti, fornitori, agenti) con filtri per tipo, nome, città, provincia e
''' partita IVA o codice fiscale. Il doppio clic (o "Apri") apre la scheda del nominativo, "Nuovo"
''' ne crea uno del tipo scelto, "Esporta" passa a FrmEsportaClienti i nominativi spuntati o, se
''' nessuno è spuntato, tutti quelli filtrati. Le larghezze delle colonne sono salvate in
''' ConfigGenerale.xml (chiavi col_..._Form_ElencoAnagrafica).
''' </summary>
Public Class Form_ElencoAnagrafica

    Dim intIDTipoDocAttivo As Integer
    ''' <summary>
    ''' Gates Filtri_Changed and width saving; without it, the widths set in Load would be written
    ''' straight back and a radio change from Visualizza would query before Load.
    ''' </summary>
    Dim bitAvviaFiltro As Boolean
    ''' <summary>
    ''' Holds the last query result; the export reads its rows, including the Seleziona ticks.
    ''' </summary>
    Dim dsNominativi As DataSet

    ''' <summary>intTipoContatto: 1 clienti, 2 fornitori, 3 agenti, 0 clienti e fornitori (o secondo il tipo di documento).</summary>
    Public Sub Visualizza(ByVal frm As Form, ByVal intIDTipoDoc As Integer, ByVal intTipoContatto As Integer)
        intIDTipoDocAttivo = intIDTipoDoc
        ' Any result other than 1, 2 or 3 selects opzTutti.
        Select Case TipoContattoPerDocumento(intIDTipoDoc, intTipoContatto)
            Case 1 : opzClienti.Checked = True
            Case 2 : opzFornitori.Checked = True
            Case 3 : opzAgenti.Checked = True
            Case Else : opzTutti.Checked = True
        End Select
    End Sub

    Private Sub Form_ElencoAnagrafica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        For Each col As DataGridViewColumn In dgNominativi.Columns
            If col.Name.StartsWith("col_") Then
                ' A width of 0 or less means nothing was saved, so the designer width is kept.
                Dim intWidth As Integer = _DimColInAnagrafica(col.Name, Name)
                If intWidth > 0 Then col.Width = intWidth
            End If
        Next
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub

    ''' <summary>
    ''' Returns 0 when opzTutti is checked, which callers treat as "all but agents", or as customers
    ''' when creating a record.
    ''' </summary>
    Function TipoContattoScelto() As Integer
        If opzClienti.Checked Then Return 1
        If opzFornitori.Checked Then Return 2
        If opzAgenti.Checked Then Return 3
        Return 0
    End Function

    Public Sub FiltraRecord()
        Dim sb As New StringBuilder
        sb.Append("SELECT * FROM ANAGRAFICA WHERE IDAnagrafica > 0 AND IDAzienda = '" & intIDAziendaCorrente & "'")
        Select Case TipoContattoScelto()
            ' A row counts as a customer by its type or by its flag, so a type 2 record with
            ' bitCliente = 1 appears in both lists.
            Case 1 : sb.Append(" AND (TipoContatto = 1 OR ISNULL(bitCliente, 0) = 1)")
            Case 2 : sb.Append(" AND (TipoContatto = 2 OR ISNULL(bitFornitore, 0) = 1)")
            Case 3 : sb.Append(" AND TipoContatto = 3")
            ' Rows with a null type count as 0 and are kept; only agents are excluded.
            Case Else : sb.Append(" AND ISNULL(TipoContatto, 0) <> 3")
        End Select
        ' A null bitDisabilita counts as enabled.
        If Not chkMostraDisabilitati.Checked Then sb.Append(" AND ISNULL(bitDisabilita, 0) = 0")
        If Len2(txtCercaNominativo.Text) <> 0 Then
            Dim strCerca As String = Apici(Trim(txtCercaNominativo.Text))
            ' The name matches anywhere and the code only as a prefix: "ros" finds "De Rossi" by
            ' name and "ROS01" by code.
            sb.Append(" AND (DescrizioneNominativo LIKE '%" & strCerca & "%' OR Codice LIKE '" & strCerca & "%')")
        End If
        If Len2(txtCitta.Text) <> 0 Then sb.Append(" AND Città LIKE '" & Apici(Trim(txtCitta.Text)) & "%'")
        ' City is a prefix match, while province must match exactly.
        If Len2(txtProvincia.Text) <> 0 Then sb.Append(" AND Provincia = '" & Apici(Trim(txtProvincia.Text)) & "'")
        If Len2(txtPivaCF.Text) <> 0 Then
            Dim strCodice As String = Apici(Trim(txtPivaCF.Text))
            sb.Append(" AND (Piva LIKE '" & strCodice & "%' OR CodiceFiscale LIKE '" & strCodice & "%')")
        End If
        sb.Append(" ORDER BY DescrizioneNominativo")

        dsNominativi = cl._DataSet(sb.ToString, "ANAGRAFICA")
        Dim dt As DataTable = dsNominativi.Tables(0)
        ' Seleziona exists only in memory, and AcceptChanges marks the rows unchanged after they
        ' are set to False.
        dt.Columns.Add("Seleziona", GetType(Boolean))
        For Each r As DataRow In dt.Rows
            r("Seleziona") = False
        Next
        dt.AcceptChanges()
        dgNominativi.DataSource = dt
        lblNumRec.Text = "Nominativi: " & dt.Rows.Count
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzTutti.CheckedChanged, opzClienti.CheckedChanged, opzFornitori.CheckedChanged,
        opzAgenti.CheckedChanged, chkMostraDisabilitati.CheckedChanged, txtCercaNominativo.TextChanged, txtCitta.TextChanged, txtProvincia.TextChanged, txtPivaCF.TextChanged
        If Not bitAvviaFiltro Then Exit Sub
        ' Switching radio buttons also raises CheckedChanged on the one being cleared; skipping it
        ' runs the query once per switch.
        If TypeOf sender Is RadioButton AndAlso Not CType(sender, RadioButton).Checked Then Exit Sub
        FiltraRecord()
    End Sub

    Private Sub dgNominativi_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles dgNominativi.ColumnWidthChanged
        If bitAvviaFiltro AndAlso e.Column.Name.StartsWith("col_") Then _Agg_DimColInAnagrafica(e.Column.Name, Name, e.Column.Width)
    End Sub

    Private Sub dgNominativi_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgNominativi.CurrentCellDirtyStateChanged
        ' Commits a checkbox click at once, so the tick reaches the DataTable without leaving the
        ' cell.
        If dgNominativi.IsCurrentCellDirty Then dgNominativi.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub btnSelezionaTutti_Click(sender As Object, e As EventArgs) Handles btnSelezionaTutti.Click
        InvertiSelezioneTutti(TryCast(dgNominativi.DataSource, DataTable))
    End Sub

    ''' <summary>Apre la scheda del nominativo della riga: cliente, fornitore o agente.</summary>
    Sub ApriNominativo(ByVal intRiga As Integer)
        ' Rejects out-of-range indexes such as -1 from an empty grid.
        If intRiga < 0 OrElse intRiga >= dgNominativi.RowCount Then Exit Sub
        Dim riga As DataGridViewRow = dgNominativi.Rows(intRiga)
        Dim intID As Integer = DbInteger(riga.Cells("colIDAnagrafica").Value)
        Dim r As DataRow = CType(riga.DataBoundItem, DataRowView).Row
        ' Type 0 or null falls back to the flags: supplier-only records open as suppliers, and
        ' every other case opens as a customer.
        Select Case DbInteger(r("TipoContatto"))
            Case 3
                ApriAgenteInAnagarafica(Me, intID, intRiga)
            Case 2
                ApriFornitoreInAnagarafica(Me, intID, intRiga)
            Case 1
                ApriClienteInAnagarafica(Me, intID, intRiga)
            Case Else
                If DbBoolean(r("bitFornitore")) AndAlso Not DbBoolean(r("bitCliente")) Then
                    ApriFornitoreInAnagarafica(Me, intID, intRiga)
                Else
                    ApriClienteInAnagarafica(Me, intID, intRiga)
                End If
        End Select
        ' Reloading after the call refreshes the list but drops any ticks the user had set.
        FiltraRecord()
    End Sub

    Private Sub dgNominativi_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgNominativi.CellDoubleClick
        ' Double clicks on the header row or the tick column do not open a record.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex <> colSeleziona.Index Then ApriNominativo(e.RowIndex)
    End Sub

    Private Sub btnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click
        If dgNominativi.CurrentRow IsNot Nothing Then ApriNominativo(dgNominativi.CurrentRow.Index)
    End Sub

    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click
        Select Case TipoContattoScelto()
            Case 3 : NuovoAgenteInAnagrafica(Me)
            Case 2 : NuovoInAnagrafica(Me, 2)
            Case Else : NuovoInAnagrafica(Me, 1)
        End Select
        FiltraRecord()
    End Sub

    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        ' Covers a form whose query never ran as well as an empty result.
        If dsNominativi Is Nothing OrElse dsNominativi.Tables(0).Rows.Count = 0 Then
            MessageBoxAutoClose.Show("Nessun nominativo da esportare", "Attenzione")
            Exit Sub
        End If
        ' Ends a pending edit so the last click is counted.
        dgNominativi.EndEdit()
        Dim collSelezionati As New Collection
        For Each r As DataRow In dsNominativi.Tables(0).Rows
            ' Collects the ids of the ticked rows in table order.
            If DbBoolean(r("Seleziona")) Then collSelezionati.Add(DbInteger(r("IDAnagrafica")))
        Next
        Dim strTipo As String
        Select Case TipoContattoScelto()
            Case 1 : strTipo = "Clienti"
            Case 2 : strTipo = "Fornitori"
            Case 3 : strTipo = "Agenti"
            Case Else : strTipo = "Nominativi"
        End Select
        ' The fourth argument is True exactly when nothing was ticked.
        visEsportaClienti(Me, dsNominativi, collSelezionati, collSelezionati.Count = 0, strTipo)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Close()
    End Sub

End Class
