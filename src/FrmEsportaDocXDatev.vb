Imports System.IO
Imports System.Text
Imports System.Globalization

''' <summary>
''' Esporta fatture e note di credito (di vendita e d'acquisto, TabDocumenti) per il commercialista
''' tedesco in un file CSV nel tracciato DATEV "Buchungsstapel" (formato EXTF 700, categoria 21): la
''' riga di testata con consulente, cliente, inizio dell'esercizio, cifre dei conti e periodo, la riga
''' delle intestazioni, poi una registrazione per documento con il totale, il segno dare/avere, il
''' conto personale del nominativo (clienti 10000 + codice, fornitori 70000 + codice), la
''' contropartita ricavi o acquisti, la data (GGMM), il numero e il testo. Una registrazione DATEV
''' appartiene a un solo esercizio, per cui il periodo deve stare in un anno. I documenti esportati
''' si possono segnare (TabDocumenti.Esportato).
''' </summary>
Public Class FrmEsportaDocXDatev

    ''' <summary>Tipi di documento esportati per "tutti": fatture e note di credito, vendite e acquisti.</summary>
    Private Const TIPI_DATEV As String = "2, 3, 10, 12, 13"
    Private dtDocumenti As DataTable
    Private bitCaricamento As Boolean = True
    Private intTipoIniziale As Integer

    Private Sub FrmEsportaDocXDatev_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Dim dt As New DataTable("Tipi")
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descrizione", GetType(String))
        dt.Rows.Add(0, "Fatture e note di credito (vendite e acquisti)")
        dt.Rows.Add(2, "Fatture di vendita")
        dt.Rows.Add(12, "Note di credito a clienti")
        dt.Rows.Add(3, "Fatture dei fornitori")
        dt.Rows.Add(10, "Fatture dei fornitori con carico di magazzino")
        dt.Rows.Add(13, "Note di credito dei fornitori")
        PopolaCombo(cmbTipoDoc, dt, "Descrizione", "ID")
        ScegliInCombo(cmbTipoDoc, intTipoIniziale)
        If cmbTipoDoc.SelectedIndex < 0 Then cmbTipoDoc.SelectedIndex = 0
        dteDal.Value = New Date(DataNow.Year, DataNow.Month, 1).AddMonths(-1)
        dteAl.Value = New Date(DataNow.Year, DataNow.Month, 1).AddDays(-1)
        If dteDal.Value.Year <> DataNow.Year Then dteDal.Value = New Date(dteAl.Value.Year, 1, 1)
        bitCaricamento = False
        Filtra()
    End Sub

    ''' <summary>Tipo di documento da proporre (0 = tutti quelli esportabili).</summary>
    Public Sub ApriTipoArchivio(ByVal intIDTipoDoc As Integer)
        intTipoIniziale = intIDTipoDoc
        If Not bitCaricamento Then
            ScegliInCombo(cmbTipoDoc, intIDTipoDoc)
            Filtra()
        End If
    End Sub

    Private Shared Function Vendita(ByVal intTipo As Integer) As Boolean
        Return intTipo = 2 OrElse intTipo = 12
    End Function

    Public Sub Filtra()
        If bitCaricamento Then Exit Sub
        Dim intTipo As Integer = DbInteger(cmbTipoDoc.SelectedValue)
        Dim strSQL As String = "SELECT IDDocumento, TipoDocumento, IDAnagrafica, RagSociale_Nominativo, Numerazione, NumFattFornitore, " &
                               "DataDocumento, TotaleImponibile, TotaleIVA, TotaleIvato, NettoAPagare, Esportato FROM TabDocumenti WHERE TipoDocumento IN (" &
                               If(intTipo = 0, TIPI_DATEV, CStr(intTipo)) & ")" & FiltroDataDaA("DataDocumento", dteDal.Value, dteAl.Value)
        If chkSoloNonEsportati.Checked Then strSQL &= " AND ISNULL(Esportato, 0) = 0"
        strSQL &= " ORDER BY DataDocumento, IDDocumento"
        dtDocumenti = DlgTabellaSemplice.PrimaTabella(cl._DataSet(strSQL, "TabDocumenti"))
        If Not dtDocumenti.Columns.Contains("Documento") Then dtDocumenti.Columns.Add("Documento", GetType(String))
        If Not dtDocumenti.Columns.Contains("Tipo") Then dtDocumenti.Columns.Add("Tipo", GetType(String))
        For Each rw As DataRow In dtDocumenti.Rows
            rw("Documento") = NumeroDocumento(rw)
            rw("Tipo") = SafeText(DirectCast(cmbTipoDoc.DataSource, DataTable).Select("ID = " & DbInteger(rw("TipoDocumento"))).Select(Function(r) r("Descrizione")).FirstOrDefault())
        Next
        dgDocumenti.DataSource = dtDocumenti
        ColonneGriglia(dgDocumenti, "DataDocumento", "Data", "Tipo", "Tipo", "Documento", "Numero", "RagSociale_Nominativo", "Nominativo",
                       "TotaleImponibile", "Imponibile", "TotaleIVA", "IVA", "TotaleIvato", "Totale", "Esportato", "Esportato")
        lblNumDoc.Text = "Documenti: " & dtDocumenti.Rows.Count
    End Sub

    ''' <summary>Numero del documento come lo mostrano archivio e stampe: quello del fornitore per gli acquisti, altrimenti la numerazione (numero, anno e serie).</summary>
    Private Shared Function NumeroDocumento(ByVal rw As DataRow) As String
        Dim intTipo As Integer = DbInteger(rw("TipoDocumento"))
        If Not Vendita(intTipo) AndAlso Len2(SafeText(rw("NumFattFornitore"))) <> 0 Then Return SafeText(rw("NumFattFornitore")).Trim
        Return SafeText(rw("Numerazione")).Trim
    End Function

    ''' <summary>Testo DATEV: tra virgolette, con le virgolette raddoppiate, al più della lunghezza data.</summary>
    Private Shared Function Testo(ByVal strTesto As String, ByVal intMax As Integer) As String
        Dim s As String = SafeText(strTesto).Replace(ControlChars.Cr, " ").Replace(ControlChars.Lf, " ").Trim
        If s.Length > intMax Then s = s.Substring(0, intMax)
        Return """" & s.Replace("""", """""") & """"
    End Function

    ''' <summary>Il file DATEV dei documenti elencati.</summary>
    Friend Function CreaTracciato(ByVal dt As DataTable) As String
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        Dim de As CultureInfo = CultureInfo.GetCultureInfo("de-DE")
        Dim sb As New StringBuilder
        Dim dal As Date = dteDal.Value.Date
        Dim al As Date = dteAl.Value.Date
        Dim intLunghezza As Integer = Math.Max(4, Math.Min(8, DbInteger(txtLunghezzaConti.Text)))
        Dim campiTestata As String() = {
            """EXTF""", "700", "21", """Buchungsstapel""", "13", DataNow.ToString("yyyyMMddHHmmssfff", inv), "", """RE""", """""", """""",
            DbInteger(txtBerater.Text).ToString(inv), DbInteger(txtMandant.Text).ToString(inv), New Date(dal.Year, 1, 1).ToString("yyyyMMdd", inv),
            intLunghezza.ToString(inv), dal.ToString("yyyyMMdd", inv), al.ToString("yyyyMMdd", inv), Testo("Documenti " & My.Application.Info.Title, 30),
            """""", "1", "0", "0", """EUR""", "", """""", "", "", """""", "", "", """""", """"""}
        sb.Append(String.Join(";", campiTestata)).Append(vbCrLf)
        sb.Append("Umsatz (ohne Soll/Haben-Kz);Soll/Haben-Kennzeichen;WKZ Umsatz;Kurs;Basis-Umsatz;WKZ Basis-Umsatz;Konto;Gegenkonto (ohne BU-Schlüssel);" &
                  "BU-Schlüssel;Belegdatum;Belegfeld 1;Belegfeld 2;Skonto;Buchungstext").Append(vbCrLf)
        For Each rw As DataRow In dt.Rows
            Dim intTipo As Integer = DbInteger(rw("TipoDocumento"))
            Dim decTotale As Decimal = Math.Abs(DbDecimal(rw("TotaleIvato")))
            If decTotale = 0D Then decTotale = Math.Abs(DbDecimal(rw("NettoAPagare")))
            If decTotale = 0D Then Continue For
            Dim dataDoc As Date? = ToNullableDate(rw("DataDocumento"))
            If Not dataDoc.HasValue Then Continue For
            Dim bitVendita As Boolean = Vendita(intTipo)
            ' Fattura di vendita e nota di credito del fornitore: il nominativo va in dare (S); le altre in avere (H).
            Dim strSH As String = If(intTipo = 2 OrElse intTipo = 13, "S", "H")
            Dim intConto As Integer = If(bitVendita, 10000, 70000) + DbInteger(rw("IDAnagrafica"))
            Dim strContropartita As String = Trim(If(bitVendita, txtContoRicavi.Text, txtContoAcquisti.Text))
            Dim campi As String() = {decTotale.ToString("0.00", de), """" & strSH & """", """EUR""", "", "", "", intConto.ToString(inv), strContropartita, """""",
                                     dataDoc.Value.ToString("ddMM", inv), Testo(NumeroDocumento(rw), 36), """""", "",
                                     Testo(SafeText(rw("RagSociale_Nominativo")), 60)}
            sb.Append(String.Join(";", campi)).Append(vbCrLf)
        Next
        Return sb.ToString
    End Function

    ''' <summary>DATEV legge i file in ANSI (Windows-1252); dove la codifica non c'è si scrive in Latin-1.</summary>
    Private Shared Function CodificaAnsi() As Encoding
        Try
            Return Encoding.GetEncoding(1252)
        Catch ex As Exception
            Return Encoding.GetEncoding("iso-8859-1")
        End Try
    End Function

    Private Sub btnEsporta_Click(sender As Object, e As EventArgs) Handles btnEsporta.Click
        If dtDocumenti Is Nothing OrElse dtDocumenti.Rows.Count = 0 Then
            MessageBox.Show("Nessun documento da esportare nel periodo.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If dteDal.Value.Year <> dteAl.Value.Year OrElse dteDal.Value.Date > dteAl.Value.Date Then
            MessageBox.Show("Il periodo deve stare in un solo anno (un file DATEV riguarda un esercizio).", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If DbInteger(txtBerater.Text) = 0 OrElse DbInteger(txtMandant.Text) = 0 Then
            MessageBox.Show("Indicare il numero del consulente e del cliente DATEV.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        With SaveFileDialog1
            .FileName = "EXTF_Buchungsstapel_" & dteDal.Value.ToString("yyyyMMdd") & "_" & dteAl.Value.ToString("yyyyMMdd")
            .Filter = "csv files (*.csv)|*.csv"
            .FilterIndex = 1
            .Title = "Salva il file DATEV in: "
        End With
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            File.WriteAllText(SaveFileDialog1.FileName, CreaTracciato(dtDocumenti), CodificaAnsi())
            If chkSegnaEsportati.Checked Then
                Dim ids As String = String.Join(",", dtDocumenti.AsEnumerable().Select(Function(r) CStr(DbInteger(r("IDDocumento")))))
                cl._sql_comando("UPDATE TabDocumenti SET Esportato = 1 WHERE IDDocumento IN (" & ids & ")")
            End If
            MessageBox.Show("File DATEV creato in " & SaveFileDialog1.FileName, "Esportazione completata", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Filtra()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Si è verificato un errore durante l'esportazione:", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles cmbTipoDoc.SelectedIndexChanged, dteDal.ValueChanged, dteAl.ValueChanged, chkSoloNonEsportati.CheckedChanged
        Filtra()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class
