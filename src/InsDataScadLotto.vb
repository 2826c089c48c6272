''' <summary>
''' Data di scadenza (o di produzione, quando il chiamante mette "Data Prod. Lotto" in lblTipoData)
''' del lotto di una riga di documento la cui data manca o non è valida. La data già registrata per
''' lo stesso lotto dell'articolo è proposta; "Elenco lotti" sceglie un lotto esistente. La conferma
''' scrive lotto e data nella riga numRiga della griglia dgDettagli del documento chiamante
''' (colonne SerialeLotto e DataScadLotto o DataProdLotto).
''' </summary>
Public Class InsDataScadLotto

    Dim intID_Art As Integer
    Dim intID_TipologiaArt As Integer
    Dim intID_TipoDoc As Integer
    Dim intID_Mag As Integer
    Dim intNumRiga As Integer

    Private Sub InsDataScadLotto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
    End Sub

    ''' <summary>True quando la finestra chiede la data di produzione invece della scadenza.</summary>
    ReadOnly Property DataProduzione As Boolean
        Get
            Return lblTipoData.Text = "Data Prod. Lotto"
        End Get
    End Property

    Public Sub InizializzaForm(ByVal intIDart As Integer, ByVal intIDTipologiaArt As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDMag As Integer,
                               ByVal strLottoSeriale As String, ByVal numriga As Integer)
        intID_Art = intIDart
        intID_TipologiaArt = intIDTipologiaArt
        intID_TipoDoc = intIDTipoDoc
        intID_Mag = intIDMag
        intNumRiga = numriga

        lblArticolo.Text = Trim(SQL_RicavaDescrizArt(intIDart))
        Text = My.Application.Info.Title & If(DataProduzione, " - Data di produzione del lotto", " - Data di scadenza del lotto")
        txtLottoSeriale.Text = Trim(SafeText(strLottoSeriale))
        ProponiDataRegistrata()
    End Sub

    ''' <summary>Propone la data già registrata nei movimenti per lo stesso lotto dell'articolo.</summary>
    Sub ProponiDataRegistrata()
        lblInfo.Text = Nothing
        If Len2(txtLottoSeriale.Text) = 0 Then Exit Sub
        Dim strCampo As String = If(DataProduzione, "DataProduzioneLotto", "Scadenza")
        Dim strData As String = TestoData(cl._DataSet("SELECT MAX(" & strCampo & ") AS Data FROM MovimentazioneArticoli WHERE IDArticolo = '" & intID_Art &
                                                      "' AND SerialeLotto = '" & Apici(Trim(txtLottoSeriale.Text)) & "'", "MovimentazioneArticoli").Tables(0).Rows(0).Item("Data"))
        If strData <> "" Then
            txtDataScadenza.Text = strData
            lblInfo.Text = "Data già registrata per il lotto " & Trim(txtLottoSeriale.Text) & "."
        End If
    End Sub

    Private Sub txtLottoSeriale_Leave(sender As Object, e As EventArgs) Handles txtLottoSeriale.Leave
        If Len2(txtDataScadenza.Text) = 0 Then ProponiDataRegistrata()
    End Sub

    Private Sub btnElencoLotti_Click(sender As Object, e As EventArgs) Handles btnElencoLotti.Click
        visElencoSerialiLotto(Me, intID_Art, intID_TipologiaArt, intID_TipoDoc, lblArticolo.Text)
        txtDataScadenza.Text = TestoData(txtDataScadenza.Text)
    End Sub

    Private Sub dteData_ValueChanged(sender As Object, e As EventArgs) Handles dteData.ValueChanged
        txtDataScadenza.Text = dteData.Value.ToString("dd/MM/yyyy")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Len2(txtLottoSeriale.Text) = 0 Then
            MessageBoxAutoClose.Show("Inserire il lotto", "Attenzione")
            txtLottoSeriale.Focus()
            Exit Sub
        End If
        Dim dataLotto As Date? = DataDaTesto(txtDataScadenza.Text)
        If Not dataLotto.HasValue Then
            MessageBoxAutoClose.Show("Data non valida", "Attenzione")
            txtDataScadenza.Focus()
            Exit Sub
        End If

        Dim dg As DataGridView = TryCast(ControlloNelForm(Owner, "dgDettagli"), DataGridView)
        If dg IsNot Nothing AndAlso intNumRiga >= 0 AndAlso intNumRiga < dg.RowCount Then
            ScriviCellaGriglia(dg, "SerialeLotto", intNumRiga, Trim(txtLottoSeriale.Text))
            ScriviCellaGriglia(dg, If(DataProduzione, "DataProdLotto", "DataScadLotto"), intNumRiga, dataLotto.Value)
        End If
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class
