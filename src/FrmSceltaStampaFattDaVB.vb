''' <summary>
''' Dopo la registrazione di una fattura dalla vendita al banco (tipo 2), propone che cosa farne:
''' anteprima e stampa (StampaDoc), PDF con invio per email (SelPathFilePDF) o apertura della
''' fattura nella finestra dei documenti. Chi la apre passa con Inizializza la finestra chiamante,
''' il numero e l'ID della fattura.
''' </summary>
Public Class FrmSceltaStampaFattDaVB

    Private Const TipoFattura As Integer = 2

    Private frmChiamante As Form
    Private intIDFattura As Integer
    Private strCodFattura As String

    Public Sub Inizializza(ByVal frm As Form, ByVal strNumDoc As String, ByVal intIDDoc As Integer)
        frmChiamante = frm
        intIDFattura = intIDDoc
        strCodFattura = SQL_RicavaTipoFatt(intIDDoc)
        lblInfo.Text = "Fattura N° " & Trim(strNumDoc) & " registrata"
    End Sub

    Private Sub FrmSceltaStampaFattDaVB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>1 quando la data di produzione dei lotti stampata è quella del documento.</summary>
    Private Function DataProdLotto() As Integer
        Return If(_DataProdLottoUgualeADataDoc(), 1, 0)
    End Function

    Private Sub btnAnteprima_Click(sender As Object, e As EventArgs) Handles btnAnteprima.Click
        Dim frm As New StampaDoc()
        frm.StampaDocumento(intIDFattura, strCodFattura, _MostraPrzIvatiInFattureV(), DataProdLotto(), TipoFattura, Nothing, True, 0)
        frm.ShowDialog()
    End Sub

    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        Dim coll As New Collection
        coll.Add(intIDFattura)
        visRegDocPDF(Me, TipoFattura, intIDFattura, strCodFattura, "", "", _MostraPrzIvatiInFattureV(), coll, DataProdLotto(), True, False)
    End Sub

    Private Sub btnApriFattura_Click(sender As Object, e As EventArgs) Handles btnApriFattura.Click
        ApriDocumentoDiVendita(If(frmChiamante, Me.Owner), intIDFattura, TipoFattura, strCodFattura)
        Me.Close()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
