Imports System.ComponentModel

''' <summary>
''' Scadenzario dei versamenti IVA trimestrali di un anno: per ogni trimestre l'IVA a debito e a
''' credito dei documenti e dei movimenti con IVA (FiltroScadenzarioIVA, con la numerazione scelta in
''' cmbNr2), il saldo, il credito portato dai trimestri prima, l'importo da versare e la scadenza.
''' Le scadenze si impostano per trimestre in DlgImpostaScadenzeIVA (VisImpostaScadTrim, tabella
''' TabImpostaScadenzaIVA); senza impostazione valgono quelle di legge (16 maggio, 20 agosto,
''' 16 novembre e 16 marzo dell'anno dopo). dlgNumerazione, aperto da "...", scrive la numerazione
''' scelta in cmbNr2 e richiama LeggiScadenzeImpostate e cmbNr2_Validating.
''' </summary>
Public Class ScadenzarioIVA

    ''' <summary>Giorno e mese di scadenza impostati, per trimestre (1-4).</summary>
    Private ReadOnly ScadenzeImpostate As New Dictionary(Of Integer, Integer())
    Private bitCaricamento As Boolean = True

    Private Shared ReadOnly NomiTrimestri As String() = {"", "1° trimestre (gennaio - marzo)", "2° trimestre (aprile - giugno)",
                                                          "3° trimestre (luglio - settembre)", "4° trimestre (ottobre - dicembre)"}
    ''' <summary>Scadenze di legge dei versamenti trimestrali: giorno, mese, anni dopo quello del trimestre.</summary>
    Private Shared ReadOnly ScadenzeDiLegge As Integer()() = {Nothing, New Integer() {16, 5, 0}, New Integer() {20, 8, 0},
                                                              New Integer() {16, 11, 0}, New Integer() {16, 3, 1}}

    Private Sub ScadenzarioIVA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        ' Colonne dei giorni di scadenza per trimestre, lette e scritte anche da DlgImpostaScadenzeIVA.
        CreaColonnaInDB("TabImpostaScadenzaIVA", "Trimestre", "int NULL")
        CreaColonnaInDB("TabImpostaScadenzaIVA", "GiornoScadenza", "int NULL")
        CreaColonnaInDB("TabImpostaScadenzaIVA", "MeseScadenza", "int NULL")
        PopolaComboAnni(cmbAnno)
        cmbNr2.SelectedIndex = 0
        bitCaricamento = False
        LeggiScadenzeImpostate()
        cmbNr2_Validating()
    End Sub

    ''' <summary>Rilegge da TabImpostaScadenzaIVA i giorni di scadenza impostati.</summary>
    Public Sub LeggiScadenzeImpostate()
        ScadenzeImpostate.Clear()
        Dim ds As DataSet = cl._DataSet("SELECT Trimestre, GiornoScadenza, MeseScadenza FROM TabImpostaScadenzaIVA", "TabImpostaScadenzaIVA")
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(ds).Rows
            Dim intTrim As Integer = DbInteger(rw("Trimestre"))
            Dim intGiorno As Integer = DbInteger(rw("GiornoScadenza"))
            Dim intMese As Integer = DbInteger(rw("MeseScadenza"))
            If intTrim >= 1 AndAlso intTrim <= 4 AndAlso intGiorno >= 1 AndAlso intMese >= 1 AndAlso intMese <= 12 Then
                ScadenzeImpostate(intTrim) = New Integer() {intGiorno, intMese}
            End If
        Next
    End Sub

    ''' <summary>
    ''' Scadenza del versamento del trimestre dell'anno: quella impostata (nell'anno dopo se il mese
    ''' viene prima della fine del trimestre) o quella di legge.
    ''' </summary>
    Private Function DataScadenza(ByVal intAnno As Integer, ByVal intTrim As Integer) As Date
        Dim intGiorno, intMese, intAnnoScad As Integer
        If ScadenzeImpostate.ContainsKey(intTrim) Then
            intGiorno = ScadenzeImpostate(intTrim)(0)
            intMese = ScadenzeImpostate(intTrim)(1)
            intAnnoScad = If(intMese <= intTrim * 3, intAnno + 1, intAnno)
        Else
            intGiorno = ScadenzeDiLegge(intTrim)(0)
            intMese = ScadenzeDiLegge(intTrim)(1)
            intAnnoScad = intAnno + ScadenzeDiLegge(intTrim)(2)
        End If
        Return New Date(intAnnoScad, intMese, Math.Min(intGiorno, Date.DaysInMonth(intAnnoScad, intMese)))
    End Function

    ''' <summary>Ricalcola i quattro trimestri con l'anno e la numerazione scelti.</summary>
    Public Sub cmbNr2_Validating()
        If bitCaricamento Then Exit Sub
        Dim intAnno As Integer = DbInteger(cmbAnno.Text)
        If intAnno = 0 Then intAnno = DataNow.Year

        Dim totali(4) As TotaliIva
        For q As Integer = 1 To 4
            totali(q) = New TotaliIva
        Next
        Dim ds As DataSet = FiltroScadenzarioIVA(intAnno, PrimaNotaIVA.NumerazionePerFiltro(cmbNr2.Text))
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(ds).Rows
            Dim dataRiga As Date? = ToNullableDate(rw("Data"))
            If Not dataRiga.HasValue Then Continue For
            totali((dataRiga.Value.Month - 1) \ 3 + 1).Aggiungi(rw)
        Next

        Dim dt As New DataTable("Scadenze")
        dt.Columns.Add("Trimestre", GetType(Integer))
        dt.Columns.Add("Periodo", GetType(String))
        dt.Columns.Add("IvaDebito", GetType(Decimal))
        dt.Columns.Add("IvaCredito", GetType(Decimal))
        dt.Columns.Add("SaldoTrimestre", GetType(Decimal))
        dt.Columns.Add("CreditoPrecedente", GetType(Decimal))
        dt.Columns.Add("DaVersare", GetType(Decimal))
        dt.Columns.Add("Scadenza", GetType(Date))
        dt.Columns.Add("Stato", GetType(String))
        Dim decCredito As Decimal = 0D
        For q As Integer = 1 To 4
            Dim decSaldo As Decimal = totali(q).Saldo
            Dim decNetto As Decimal = decSaldo - decCredito
            Dim decCreditoPrec As Decimal = decCredito
            Dim decDaVersare As Decimal = Math.Max(decNetto, 0D)
            decCredito = Math.Max(-decNetto, 0D)
            Dim dataScad As Date = DataScadenza(intAnno, q)
            Dim strStato As String
            If decDaVersare = 0D Then
                strStato = If(decCredito > 0D, "A credito", "Nulla da versare")
            ElseIf dataScad < DataNow.Date Then
                strStato = "Scaduta"
            ElseIf dataScad <= DataNow.Date.AddDays(15) Then
                strStato = "In scadenza"
            Else
                strStato = "Da versare"
            End If
            dt.Rows.Add(q, NomiTrimestri(q), totali(q).IvaVendite, totali(q).IvaAcquisti, decSaldo, decCreditoPrec, decDaVersare, dataScad, strStato)
        Next
        dgScadenze.DataSource = dt
        ColonneGriglia(dgScadenze, "Periodo", "Trimestre", "IvaDebito", "IVA a debito", "IvaCredito", "IVA a credito", "SaldoTrimestre", "Saldo del trimestre",
                       "CreditoPrecedente", "Credito precedente", "DaVersare", "Da versare", "Scadenza", "Scadenza", "Stato", "Stato")
        For Each r As DataGridViewRow In dgScadenze.Rows
            Select Case SafeText(r.Cells("Stato").Value)
                Case "Scaduta" : r.DefaultCellStyle.ForeColor = Color.DarkRed
                Case "In scadenza" : r.DefaultCellStyle.ForeColor = Color.DarkOrange
            End Select
        Next
    End Sub

    Private Sub cmbNr2_Validato(sender As Object, e As CancelEventArgs) Handles cmbNr2.Validating
        cmbNr2_Validating()
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles cmbAnno.SelectedIndexChanged, cmbNr2.SelectionChangeCommitted
        BeginInvoke(New MethodInvoker(AddressOf cmbNr2_Validating))
    End Sub

    ''' <summary>Elenco delle numerazioni secondarie sotto cmbNr2, come nei documenti.</summary>
    Private Sub btnNumSec_Click(sender As Object, e As EventArgs) Handles btnNumSec.Click
        If VerificaFormAperto("dlgNumerazione") Then Exit Sub
        intElementoSel = 0
        Dim f As New dlgNumerazione()
        f.ClientSize = New Size(cmbNr2.Width, 300)
        f.Owner = Me
        f.Location = New Point(CInt(Recuperacoordinate_Oggetto(cmbNr2, "X")), CInt(Recuperacoordinate_Oggetto(cmbNr2, "Y")))
        f.BackColor = Color.LightGray
        f.Visualizza(Me, 0)
        f.Show()
    End Sub

    ''' <summary>Giorno e mese di scadenza del trimestre corrente della griglia.</summary>
    Private Sub btnImpostaScadenza_Click(sender As Object, e As EventArgs) Handles btnImpostaScadenza.Click
        If dgScadenze.CurrentRow Is Nothing Then Exit Sub
        Dim intTrim As Integer = DbInteger(dgScadenze.CurrentRow.Cells("Trimestre").Value)
        If intTrim < 1 OrElse intTrim > 4 Then Exit Sub
        VisImpostaScadTrim(intTrim, NomiTrimestri(intTrim))
        LeggiScadenzeImpostate()
        cmbNr2_Validating()
    End Sub

    Private Sub dgScadenze_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgScadenze.CellDoubleClick
        If e.RowIndex >= 0 Then btnImpostaScadenza.PerformClick()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
