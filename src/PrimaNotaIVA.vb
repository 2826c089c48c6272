''' <summary>
''' Prima nota IVA: i documenti con IVA (fatture, vendite al banco, scontrini, note di credito, fatture
''' dei fornitori) e i movimenti di prima nota con un codice IVA, letti con SQL_DSTabPrimaNotaIva per
''' il periodo scelto (oggi, mese corrente, anno, intervallo di date) e la numerazione (tutte, con o
''' senza numerazione secondaria, una numerazione). Ogni riga va nel registro delle vendite o degli
''' acquisti (TotaliIva); i totali danno l'IVA a debito, l'IVA a credito e il saldo da versare o a
''' credito. L'IVA sospesa delle vendite si mostra a parte e resta fuori dal saldo.
''' </summary>
Public Class PrimaNotaIVA

    Private bitCaricamento As Boolean = True

    Private Sub PrimaNotaIVA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        PopolaComboAnni(cmbAnno)
        PopolaComboNumerazioni(cmbNumSec)
        dteDataInizio.Value = New Date(DataNow.Year, DataNow.Month, 1)
        dteDataFine.Value = DataNow.Date
        bitCaricamento = False
        Filtra()
    End Sub

    ''' <summary>Le scelte di numerazione che SQL_DSTabPrimaNotaIva conosce, più le numerazioni secondarie.</summary>
    Friend Shared Sub PopolaComboNumerazioni(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        cmb.Items.AddRange(New Object() {"Tutte", "con Numer.Sec.", "senza Numer.Sec."})
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT Descrizione FROM TabNumerazioneSec WHERE IDNumSec > '0' ORDER BY Descrizione", "TabNumerazioneSec")).Rows
            Dim strDescr As String = SafeText(rw("Descrizione")).Trim
            If strDescr.Length <> 0 AndAlso Not cmb.Items.Contains(strDescr) Then cmb.Items.Add(strDescr)
        Next
        cmb.SelectedIndex = 0
    End Sub

    ''' <summary>Testo di numerazione per le query: "Tutte" (o nulla) non filtra.</summary>
    Friend Shared Function NumerazionePerFiltro(ByVal strTesto As String) As String
        Dim strNum As String = Trim(SafeText(strTesto))
        If strNum = "Tutte" Then Return ""
        Return strNum
    End Function

    Public Sub Filtra()
        If bitCaricamento Then Exit Sub
        Dim strPeriodo As String = "MeseCorr"
        If opzGiornoCorr.Checked Then strPeriodo = "GiornoCorr"
        If opzAnno.Checked Then strPeriodo = "PerAnno"
        If opzDate.Checked Then strPeriodo = "PerDate"

        Dim ds As DataSet
        Try
            ds = SQL_DSTabPrimaNotaIva(strPeriodo, dteDataInizio.Value, dteDataFine.Value, DbInteger(cmbAnno.Text), Nothing, Nothing, NumerazionePerFiltro(cmbNumSec.Text))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Prima nota IVA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then Exit Sub

        Dim dt As DataTable = ds.Tables(0)
        dt.Columns.Add("Registro", GetType(String))
        dt.Columns.Add("Imponibile", GetType(Decimal))
        dt.Columns.Add("Imposta", GetType(Decimal))
        dt.Columns.Add("Totale", GetType(Decimal))
        dt.Columns.Add("Origine", GetType(String))
        Dim totali As New TotaliIva
        For Each rw As DataRow In dt.Rows
            rw("Registro") = totali.Aggiungi(rw)
            Dim bitVendite As Boolean
            Dim intSegno As Integer = SegnoRegistroIva(rw, bitVendite)
            rw("Imponibile") = intSegno * DbDecimal(rw("ImportoImponibile"))
            rw("Imposta") = intSegno * DbDecimal(rw("ImportoIva"))
            rw("Totale") = intSegno * DbDecimal(rw("ImportoDoc"))
            rw("Origine") = If(DbInteger(rw("TipoDocumento")) = 0, "Prima nota", "Documento")
        Next

        Dim dv As New DataView(dt) With {.Sort = "Data"}
        dgPrimaNotaIva.DataSource = dv
        ColonneGriglia(dgPrimaNotaIva, "Data", "Data", "Registro", "Registro", "Operazione", "Descrizione", "NumSec", "Numerazione",
                       "Imponibile", "Imponibile", "Imposta", "IVA", "Totale", "Totale", "Origine", "Origine")

        lblImponibileVendite.Text = TestoImporto(totali.ImponibileVendite)
        lblIvaVendite.Text = TestoImporto(totali.IvaVendite)
        lblImponibileAcquisti.Text = TestoImporto(totali.ImponibileAcquisti)
        lblIvaAcquisti.Text = TestoImporto(totali.IvaAcquisti)
        lblIvaSospesa.Text = TestoImporto(totali.IvaSospesa)
        If totali.Saldo >= 0D Then
            lblSaldoIvaT.Text = "IVA da versare:"
            lblSaldoIva.ForeColor = Color.DarkRed
        Else
            lblSaldoIvaT.Text = "IVA a credito:"
            lblSaldoIva.ForeColor = Color.DarkGreen
        End If
        lblSaldoIva.Text = TestoImporto(Math.Abs(totali.Saldo))
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles opzGiornoCorr.CheckedChanged, opzMeseCorr.CheckedChanged, opzAnno.CheckedChanged, opzDate.CheckedChanged,
            cmbAnno.SelectedIndexChanged, dteDataInizio.ValueChanged, dteDataFine.ValueChanged, cmbNumSec.SelectedIndexChanged
        If TypeOf sender Is RadioButton AndAlso Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Filtra()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
