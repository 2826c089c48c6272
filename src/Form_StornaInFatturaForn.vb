''' <summary>
''' Versione fornitore di Form_StornaInFatture: storna l'importo di una nota di accredito del
''' fornitore (tipo 13) nelle sue fatture d'acquisto (tipi 3 e 10) ancora da saldare. Come lo
''' storno dei clienti elimina le rate non saldate della fattura e scrive due pagamenti saldati
''' "Fuori Cassa\Storno Fattura": l'importo in uscita sulla fattura e lo stesso importo in entrata
''' sulla nota, che così risulta saldata; poi aggiorna i saldi dei due documenti e le rate della
''' nota nel form proprietario (Form_RegNCreditoForn).
''' </summary>
Public Class Form_StornaInFatturaForn

    ''' <summary>Riga della griglia dettagli della nota da cui è partito lo storno.</summary>
    Public _numRiga As Integer

    Dim intIDFornitore As Integer
    Dim strFornitore As String
    Dim strDescrizioneNota As String
    Dim intIDNota As Integer
    Dim valImportoNota As Decimal
    Const strStorno As String = "Fuori Cassa\Storno Fattura"

    Public Sub FiltraDati(ByVal intID_Fornitore As Integer, ByVal strNomeFornitore As String, ByVal strDescrizioneNotaAcc As String,
                          ByVal intIDNotaAcc As Integer, ByVal valImportoDaStornare As Decimal, ByVal dataFattura As Date)
        intIDFornitore = intID_Fornitore
        strFornitore = strNomeFornitore
        strDescrizioneNota = strDescrizioneNotaAcc
        intIDNota = intIDNotaAcc
        valImportoNota = valImportoDaStornare
        dteDataPagamento.Value = If(dataFattura = Date.MinValue, DataNow.Date, dataFattura)
        lblFornitore.Text = "Fornitore: " & strNomeFornitore
        lblNota.Text = strDescrizioneNotaAcc
        FiltraFatture()
        txtImportoOperazione.Text = FormatNumber(ResiduoNota(), SQL_intNumDecTotDoc)
    End Sub

    ''' <summary>Fatture d'acquisto del fornitore con totale, saldato e residuo.</summary>
    Public Sub FiltraFatture()
        Dim strSQL As String = "SELECT IDDocumento, TipoDocumento, NumFattFornitore AS [N. Fattura], DataFattFornitore AS [Data], " &
                               "TotaleIvato AS Totale, ISNULL(TotaleSaldato, 0) AS Saldato, TotaleIvato - ISNULL(TotaleSaldato, 0) AS Residuo, DescrizioneDoc " &
                               "FROM TabDocumenti WHERE IDAnagrafica = '" & intIDFornitore & "' AND TipoDocumento IN (3, 10) ORDER BY DataDocumento"
        dgFatture.DataSource = cl._DataSet(strSQL, "TabDocumenti").Tables(0)
    End Sub

    ''' <summary>Nasconde le colonne interne e formatta gli importi ogni volta che la griglia ne crea le colonne, anche alla prima apertura.</summary>
    Private Sub dgFatture_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgFatture.DataBindingComplete
        For Each c As String In {"IDDocumento", "TipoDocumento", "DescrizioneDoc"}
            If dgFatture.Columns.Contains(c) Then dgFatture.Columns(c).Visible = False
        Next
        For Each c As String In {"Totale", "Saldato", "Residuo"}
            If dgFatture.Columns.Contains(c) Then
                dgFatture.Columns(c).DefaultCellStyle.Format = "N" & SQL_intNumDecTotDoc()
                dgFatture.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
        Next
    End Sub

    ''' <summary>Importo della nota non ancora stornato: gli storni sono scritti sulla nota come pagamenti saldati.</summary>
    Private Function ResiduoNota() As Decimal
        Dim ds As DataSet = SQL_DSTabPagamenti(" AND IDDocumento = '" & intIDNota & "' AND TipoDocumento = 13 AND AccreditoIn = '" & Replace(strStorno, "'", "''") & "'", Nothing)
        Dim decStornato As Decimal = 0
        For Each r As DataRow In ds.Tables(0).Rows
            decStornato += Mod_SqlDataHelper.DbDecimal(r("ImportoSaldato"))
        Next
        Return valImportoNota - decStornato
    End Function

    Private Sub Form_StornaInFatturaForn_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnStorna_Click(sender As Object, e As EventArgs) Handles btnStorna.Click
        If dgFatture.CurrentRow Is Nothing Then
            MessageBoxAutoClose.Show("Selezionare una fattura del fornitore.", "Attenzione")
            Exit Sub
        End If
        If intIDNota = 0 Then
            MessageBoxAutoClose.Show("Registrare prima la nota di accredito.", "Attenzione")
            Exit Sub
        End If
        Dim decImporto As Decimal
        If Not Decimal.TryParse(txtImportoOperazione.Text, decImporto) OrElse decImporto <= 0 Then
            MessageBoxAutoClose.Show("Importo non valido.", "Attenzione")
            Exit Sub
        End If
        Dim riga As DataRowView = CType(dgFatture.CurrentRow.DataBoundItem, DataRowView)
        Dim intIDFattura As Integer = CInt(riga("IDDocumento"))
        Dim intTipoFattura As Integer = CInt(riga("TipoDocumento"))
        Dim decResiduo As Decimal = Mod_SqlDataHelper.DbDecimal(riga("Residuo"))
        If decImporto > decResiduo AndAlso MessageBox.Show("L'importo " & FormatNumber(decImporto, 2) & " è superiore al saldo residuo " & FormatNumber(decResiduo, 2) & " della fattura." & vbCrLf & "Proseguire comunque?",
                                                           My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If MessageBox.Show("Stornare " & FormatNumber(decImporto, 2) & " della nota di accredito nella fattura N° " & riga("N. Fattura").ToString & "?",
                           My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' As in the customer version the offset replaces the open instalments (here of both documents);
        ' the invoice receives a settled outgoing entry, the note the same amount as a settled incoming one.
        Dim strEliminaRate As String = "DELETE FROM TabPagamenti WHERE IDDocumento = @IDDocumento AND TipoDocumento = @TipoDocumento AND Saldato = 0"
        cl._ExecuteNonQueryParam(strEliminaRate, New Dictionary(Of String, Object) From {{"@IDDocumento", intIDFattura}, {"@TipoDocumento", intTipoFattura}})
        cl._ExecuteNonQueryParam(strEliminaRate, New Dictionary(Of String, Object) From {{"@IDDocumento", intIDNota}, {"@TipoDocumento", 13}})
        RegistraStorno(intIDFattura, intTipoFattura, riga("DescrizioneDoc").ToString, riga("N. Fattura").ToString, riga("Data"),
                       Mod_SqlDataHelper.DbDecimal(riga("Totale")), decImporto, False, True)
        Dim decTotNota As Decimal = cl._sqlScalar_dec("SELECT TotaleIvato FROM TabDocumenti WHERE IDDocumento = '" & intIDNota & "'")
        RegistraStorno(intIDNota, 13, strDescrizioneNota, cl.sqlScalar_str("SELECT NumFattFornitore FROM TabDocumenti WHERE IDDocumento = '" & intIDNota & "'"),
                       dteDataPagamento.Value.Date, decTotNota, decImporto, True, False)

        FiltraFatture()
        txtImportoOperazione.Text = FormatNumber(ResiduoNota(), SQL_intNumDecTotDoc)

        If TypeOf Me.Owner Is Form_RegNCreditoForn Then
            Dim frmNota As Form_RegNCreditoForn = CType(Me.Owner, Form_RegNCreditoForn)
            frmNota.FiltraPagamentiFornitore(intIDNota, 13)
            frmNota.RicalcolaSaldoPagamenti()
        End If
    End Sub

    ''' <summary>Scrive un pagamento saldato di storno sul documento e ne aggiorna il totale saldato.</summary>
    Private Sub RegistraStorno(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer, ByVal strDescrDoc As String, ByVal strNumDoc As String,
                               ByVal dataDoc As Object, ByVal decImportoDoc As Decimal, ByVal decImporto As Decimal, ByVal bitEntrata As Boolean, ByVal bitUscita As Boolean)
        Dim strData As String = dteDataPagamento.Value.ToShortDateString
        SQL_RegistraPagamenti(0, "", strData, decImporto, True, bitEntrata, bitUscita, intTipoDoc, strDescrDoc, intIDDoc, strNumDoc,
                              If(dataDoc Is DBNull.Value, CObj(strData), dataDoc), decImportoDoc, intIDFornitore, strFornitore, strStorno, strData,
                              0D, decImporto, 0, True, 0, 0, "", "", 2, False, "Storno nota di accredito", "Non definito", False, Nothing, False, False)
        SQL_AggiornaTotaleSaldatoNeiDoc(intTipoDoc, intIDDoc, decImportoDoc)
    End Sub

End Class
