''' <summary>
''' Rate di pagamento (TabPagamenti) di un documento, con la data di saldo del documento. Il
''' pulsante "Data saldo..." apre FrmAggDataSaldoDoc, che salva la nuova data e la riporta in
''' txtDataSaldoDoc di questa finestra.
''' </summary>
Public Class frmDettRate

    ''' <summary>Documento di cui mostrare le rate.</summary>
    Public intIDDocumento As Integer

    Public Sub Inizializza(ByVal intIDDoc As Integer)
        intIDDocumento = intIDDoc
        lblInfo.Text = cl.sqlScalar_str("SELECT DescrizioneDoc FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'")
        Dim dataSaldo As Date? = Mod_SqlDataHelper.ToNullableDate(cl._DataSet("SELECT DataSaldoDoc FROM TabDocumenti WHERE IDDocumento = '" & intIDDoc & "'", "TabDocumenti").Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r("DataSaldoDoc")).FirstOrDefault())
        txtDataSaldoDoc.Text = If(dataSaldo.HasValue, dataSaldo.Value.ToShortDateString, "")
        dgElenco.DataSource = cl._DataSet("SELECT DataScadenzaRata AS Scadenza, DescrizionePagamento AS Pagamento, ImportoRata AS Importo, ImportoSaldato AS Saldato, Saldato AS [Rata saldata], DataPagamento AS [Data pagamento] " &
                                          "FROM TabPagamenti WHERE IDDocumento = '" & intIDDoc & "' ORDER BY DataScadenzaRata", "TabPagamenti").Tables(0)
    End Sub

    Private Sub frmDettRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        If intIDDocumento <> 0 AndAlso dgElenco.DataSource Is Nothing Then Inizializza(intIDDocumento)
    End Sub

    Private Sub lnkModDataSaldo_Click(sender As Object, e As EventArgs) Handles lnkModDataSaldo.Click
        Dim frm As New FrmAggDataSaldoDoc
        frm.Owner = Me
        frm.Inizializza(Me, intIDDocumento, If(Len2(txtDataSaldoDoc.Text) = 0, DataNow.ToShortDateString, txtDataSaldoDoc.Text))
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class
