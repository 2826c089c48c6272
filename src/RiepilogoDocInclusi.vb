''' <summary>
''' Elenca i documenti in cui è stato incluso un documento dell'archivio (stato "Incluso In: più
''' Documenti"), letti dalle righe di TabDocumenti_Dettaglio che lo riportano come documento
''' incluso. "Apri" (o il doppio clic) apre il documento scelto nel suo editor.
''' </summary>
Public Class RiepilogoDocInclusi

    ''' <summary>
    ''' Set by Inizializza and passed to AperturaForm as the caller when a document is opened, so
    ''' Inizializza must run before btnApri is used.
    ''' </summary>
    Dim FormChiamante As Form

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDDocIncluso As Integer, ByVal intTipoDocIncluso As Integer)
        FormChiamante = frm
        lblInfo.Text = DSFiltraDescrDocumento(intTipoDocIncluso) & " " & SQL_RicavaNumerazioneDaTabDoc(intIDDocIncluso) & " - incluso nei documenti:"
        Dim strSQL As String = "SELECT IDDocumento, TipoDocumento, DescrizioneDoc AS Documento, Numerazione AS Numero, DataDocumento AS Data, RagSociale_Nominativo AS Nominativo, TotaleIvato AS Totale " &
                               "FROM TabDocumenti WHERE IDDocumento IN (SELECT IDDocumento FROM TabDocumenti_Dettaglio WHERE IDDocIncluso = '" & intIDDocIncluso & "' " &
                               "AND (IDTipoDocIncluso = '" & intTipoDocIncluso & "' OR IDTipoDocIncluso IS NULL)) ORDER BY DataDocumento"
        dgElenco.DataSource = cl._DataSet(strSQL, "TabDocumenti").Tables(0)
        dgElenco.Columns("IDDocumento").Visible = False
        dgElenco.Columns("TipoDocumento").Visible = False
        ' "N2" shows two decimals with group separators, e.g. 1234.5 becomes "1.234,50" under an
        ' Italian culture.
        dgElenco.Columns("Totale").DefaultCellStyle.Format = "N2"
        dgElenco.Columns("Totale").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Sub RiepilogoDocInclusi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click
        If dgElenco.CurrentRow Is Nothing Then Exit Sub
        ' DataBoundItem is a DataRowView because the grid is bound to a DataTable.
        Dim r As DataRowView = CType(dgElenco.CurrentRow.DataBoundItem, DataRowView)
        Dim intIDDoc As Integer = CInt(r("IDDocumento"))
        Dim intTipoDoc As Integer = CInt(r("TipoDocumento"))
        ' The id and type were copied into locals first, so they are still usable after the form
        ' closes.
        Me.Close()
        ' Only type 2 gets the invoice kind from SQL_RicavaTipoFatt; unlisted types open as sales
        ' documents with Nothing.
        Select Case intTipoDoc
            Case 2
                AperturaForm.ApriDocumentoDiVendita(FormChiamante, intIDDoc, intTipoDoc, SQL_RicavaTipoFatt(intIDDoc))
            Case 8
                AperturaForm.ApriVenditaBanco(FormChiamante, intIDDoc)
            Case 10
                AperturaForm.ApriRegFattCarico(FormChiamante, intIDDoc, intTipoDoc)
            Case 11
                AperturaForm.ApriDDTDaFornitore(FormChiamante, intIDDoc)
            Case 16
                AperturaForm.ApriSkIntervento(FormChiamante, intIDDoc, intTipoDoc)
            Case Else
                AperturaForm.ApriDocumentoDiVendita(FormChiamante, intIDDoc, intTipoDoc, Nothing)
        End Select
    End Sub

    Private Sub dgElenco_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElenco.CellDoubleClick
        ' RowIndex is -1 on the header, so a double-click there opens nothing.
        If e.RowIndex >= 0 Then btnApri.PerformClick()
    End Sub

End Class
