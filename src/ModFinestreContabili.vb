''' <summary>
''' Pezzi comuni alle finestre di contabilità (prima nota, giroconto, corrispettivi, prima nota IVA,
''' scadenzario IVA, situazione patrimoniale, partitario): le casse e banche dell'azienda, i conti e
''' i codici IVA nelle combo, lo scorporo dell'IVA, il registro IVA di una riga e le colonne delle
''' griglie. Le scritture restano in ModSQL_TabPrimaNotaContabile e le letture IVA in ModSql_PrimaNota.
''' </summary>
Module ModFinestreContabili

    ''' <summary>Marca (CodContropartita) delle due righe di un giroconto.</summary>
    Public Const CODICE_GIROCONTO As String = "GIRO"
    ''' <summary>Marca (CodContropartita) delle righe dei corrispettivi, come in Update_Contabilità.</summary>
    Public Const CODICE_CORRISPETTIVI As String = "CORR"

#Region "CASSA E BANCHE"

    ''' <summary>
    ''' La cassa e le banche dell'azienda (TabBanche con IDAnagrafica 0), una riga ciascuna con
    ''' Chiave ("C" per la cassa, "B" e l'IDBanca per una banca), Descrizione, AccreditoIn ("Cassa" o
    ''' "Banca"), IDBanca e NomeBanca come li scrive SQL_RegistraPrimaNOtaContabile. Con bitConTutti
    ''' la prima riga (Chiave vuota) vale "tutte".
    ''' </summary>
    Public Function TabellaCasseBanche(ByVal bitConTutti As Boolean) As DataTable
        Dim dt As New DataTable("CasseBanche")
        dt.Columns.Add("Chiave", GetType(String))
        dt.Columns.Add("Descrizione", GetType(String))
        dt.Columns.Add("AccreditoIn", GetType(String))
        dt.Columns.Add("IDBanca", GetType(Integer))
        dt.Columns.Add("NomeBanca", GetType(String))
        If bitConTutti Then dt.Rows.Add("", "Cassa e banche", "", 0, "")
        dt.Rows.Add("C", "Cassa", "Cassa", 0, "")
        Dim ds As DataSet = SQL_DSTabBanche("WHERE ISNULL(IDAnagrafica, 0) = 0", "ORDER BY NomeBanca")
        For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(ds).Rows
            Dim strNome As String = SafeText(rw("NomeBanca")).Trim
            dt.Rows.Add("B" & DbInteger(rw("IDBanca")), "Banca: " & strNome, "Banca", DbInteger(rw("IDBanca")), strNome)
        Next
        Return dt
    End Function

    ''' <summary>Chiave di TabellaCasseBanche per un movimento già registrato.</summary>
    Public Function ChiaveCassaBanca(ByVal strAccreditoIn As String, ByVal intIDBanca As Integer) As String
        If SafeText(strAccreditoIn).Trim = "Banca" Then Return "B" & intIDBanca
        Return "C"
    End Function

    ''' <summary>
    ''' Condizione (con AND davanti) sulle righe di TabPrimaNotaContabile della cassa o della banca
    ''' della riga scelta in una combo di TabellaCasseBanche; vuota per "tutte".
    ''' </summary>
    Public Function CondizioneCassaBanca(ByVal riga As DataRowView) As String
        If riga Is Nothing OrElse Len2(SafeText(riga("Chiave"))) = 0 Then Return ""
        If SafeText(riga("AccreditoIn")) = "Cassa" Then Return " AND TabPrimaNotaContabile.AccreditoIn = 'Cassa'"
        Return " AND TabPrimaNotaContabile.AccreditoIn = 'Banca' AND TabPrimaNotaContabile.IDBanca = '" & DbInteger(riga("IDBanca")) & "'"
    End Function

    ''' <summary>Saldo (entrate meno uscite) dei movimenti della condizione, fino al giorno escluso.</summary>
    Public Function SaldoCassaBanca(ByVal strCondizione As String, ByVal dataEsclusa As Date) As Decimal
        Return cl._sqlScalar_dec("SELECT SUM(ISNULL(Entrate, 0) - ISNULL(Uscite, 0)) FROM TabPrimaNotaContabile WHERE IDPrimaNotaContabile > 0 AND TipoDocumento <> 7 " &
                                 strCondizione & " AND TabPrimaNotaContabile.Data < " & SqlDateLiteral(dataEsclusa.Date))
    End Function

    ''' <summary>ID dell'ultimo movimento registrato per l'azienda (quello appena inserito).</summary>
    Public Function UltimoMovimentoPrimaNota() As Integer
        Return cl._sqlScalar_int("SELECT MAX(IDPrimaNotaContabile) FROM TabPrimaNotaContabile WHERE IDAzienda = '" & intIDAziendaCorrente & "'", Nothing)
    End Function

#End Region

#Region "COMBO"

    ''' <summary>Lega una combo a una tabella e la lascia senza scelta.</summary>
    Public Sub PopolaCombo(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal strDisplay As String, ByVal strValue As String)
        cmb.DataSource = Nothing
        cmb.DisplayMember = strDisplay
        cmb.ValueMember = strValue
        cmb.DataSource = dt
        cmb.SelectedIndex = -1
    End Sub

    ''' <summary>La riga scelta in una combo legata a una tabella, o Nothing.</summary>
    Public Function RigaCombo(ByVal cmb As ComboBox) As DataRowView
        If cmb.SelectedIndex < 0 Then Return Nothing
        Return TryCast(cmb.SelectedItem, DataRowView)
    End Function

    ''' <summary>Sceglie nella combo la riga con quel valore (ValueMember); nessuna se non c'è.</summary>
    Public Sub ScegliInCombo(ByVal cmb As ComboBox, ByVal valore As Object)
        cmb.SelectedIndex = -1
        For i As Integer = 0 To cmb.Items.Count - 1
            Dim drv As DataRowView = TryCast(cmb.Items(i), DataRowView)
            If drv IsNot Nothing AndAlso SafeText(drv(cmb.ValueMember)).Trim = SafeText(valore).Trim Then
                cmb.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Il piano dei conti (Tab_TipoConto) in una combo: codice e descrizione.</summary>
    Public Sub PopolaComboConti(ByVal cmb As ComboBox)
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(DS_Tab_TipoConto(Nothing, Nothing))
        If Not dt.Columns.Contains("Conto") Then dt.Columns.Add("Conto", GetType(String))
        For Each rw As DataRow In dt.Rows
            Dim strCod As String = SafeText(rw("CodConto")).Trim
            rw("Conto") = SafeText(rw("Descrizione")).Trim & If(strCod.Length = 0, "", " (" & strCod & ")")
        Next
        PopolaCombo(cmb, dt, "Conto", "IDTipoConto")
    End Sub

    ''' <summary>I codici IVA; con bitConNessuno la prima riga (ID 0) vale "nessuna IVA".</summary>
    Public Sub PopolaComboCodiciIva(ByVal cmb As ComboBox, ByVal bitConNessuno As Boolean)
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(SQL_DSTabellaCodiciIva(Nothing)).Copy()
        If bitConNessuno Then
            Dim rw As DataRow = dt.NewRow()
            rw("IDCodiceIva") = 0
            rw("Descrizione") = "(nessuna IVA)"
            rw("AliquotaIva") = 0D
            dt.Rows.InsertAt(rw, 0)
        End If
        PopolaCombo(cmb, dt, "Descrizione", "IDCodiceIva")
    End Sub

    ''' <summary>Gli anni dall'attuale indietro, l'attuale scelto.</summary>
    Public Sub PopolaComboAnni(ByVal cmb As ComboBox)
        cmb.Items.Clear()
        For anno As Integer = DataNow.Year + 1 To DataNow.Year - 10 Step -1
            cmb.Items.Add(anno)
        Next
        cmb.SelectedItem = DataNow.Year
    End Sub

    ''' <summary>Conto del piano dei conti con quel codice di contropartita (0 se non c'è).</summary>
    Public Function IDContoPerContropartita(ByVal strCodContropartita As String) As Integer
        If Len2(strCodContropartita) = 0 Then Return 0
        Return cl._sqlScalar_int("SELECT IDTipoConto FROM Tab_TipoConto WHERE CodContropartita = '" & Apici(Trim(strCodContropartita)) & "'", Nothing)
    End Function

#End Region

#Region "IMPORTI E IVA"

    ''' <summary>Importo scritto in una casella (0 se vuoto o non numerico).</summary>
    Public Function ImportoDaTesto(ByVal strTesto As String) As Decimal
        Return Math.Round(DbDecimal(SafeText(strTesto).Replace("€", "").Trim), 2)
    End Function

    ''' <summary>Formato degli importi delle griglie: decimali dei totali documento e valuta.</summary>
    Public Function FormatoImporti() As String
        Return RicavaFormattazioneNumeri(ModSQL_TabParametri.SQL_intNumDecTotDoc, Mod_CreaFileConfig._TipoValuta)
    End Function

    ''' <summary>Testo di un importo per le etichette dei totali.</summary>
    Public Function TestoImporto(ByVal valore As Decimal) As String
        Return valore.ToString("#,0.00") & " " & Mod_CreaFileConfig._TipoValuta
    End Function

    ''' <summary>
    ''' Scorpora l'IVA da un importo ivato: 122 al 22% dà imponibile 100 e IVA 22. L'IVA è la
    ''' differenza, così imponibile più IVA torna sempre all'importo.
    ''' </summary>
    Public Sub ScorporaIva(ByVal valImportoIvato As Decimal, ByVal valAliquota As Decimal, ByRef valImponibile As Decimal, ByRef valIva As Decimal)
        valImponibile = Math.Round(valImportoIvato * 100D / (100D + valAliquota), 2, MidpointRounding.AwayFromZero)
        valIva = valImportoIvato - valImponibile
    End Sub

    ''' <summary>
    ''' Registro IVA di una riga dell'elenco di SQL_DSTabPrimaNotaIva / FiltroScadenzarioIVA.
    ''' Documenti: vendite i tipi 2, 8, 9 (e 12, note di credito, in meno), acquisti i tipi 3 e 10
    ''' (e 13 in meno). Movimenti di prima nota: acquisti se il conto è un costo o una passività,
    ''' vendite altrimenti (per esempio i corrispettivi). Restituisce il segno, 1 o -1.
    ''' </summary>
    Public Function SegnoRegistroIva(ByVal rw As DataRow, ByRef bitVendite As Boolean) As Integer
        Select Case DbInteger(rw("TipoDocumento"))
            Case 2, 8, 9
                bitVendite = True : Return 1
            Case 12
                bitVendite = True : Return -1
            Case 3, 10
                bitVendite = False : Return 1
            Case 13
                bitVendite = False : Return -1
        End Select
        Dim strTipologia As String = SafeText(rw("Tipologia")).Trim
        bitVendite = Not (strTipologia = "Costo" OrElse strTipologia = "Passività")
        Return 1
    End Function

#End Region

#Region "GRIGLIE"

    ''' <summary>
    ''' Mostra solo le colonne elencate, nell'ordine dato, con la loro intestazione; le coppie sono
    ''' "colonna", "intestazione". Le colonne numeriche decimali prendono il formato degli importi.
    ''' </summary>
    Public Sub ColonneGriglia(ByVal dg As DataGridView, ByVal ParamArray colonne() As String)
        ' L'ordine delle colonne si dà alla tabella legata (l'ordine di visualizzazione della
        ' griglia non è affidabile sotto Mono), poi la griglia si rilega.
        Dim dt As DataTable = TryCast(dg.DataSource, DataTable)
        If dt Is Nothing AndAlso TypeOf dg.DataSource Is DataView Then dt = DirectCast(dg.DataSource, DataView).Table
        If dt IsNot Nothing Then
            Dim intPos As Integer = 0
            For i As Integer = 0 To colonne.Length - 2 Step 2
                If dt.Columns.Contains(colonne(i)) Then
                    dt.Columns(colonne(i)).SetOrdinal(intPos)
                    intPos += 1
                End If
            Next
            Dim origine As Object = dg.DataSource
            dg.DataSource = Nothing
            dg.DataSource = origine
        End If
        For Each col As DataGridViewColumn In dg.Columns
            col.Visible = False
        Next
        For i As Integer = 0 To colonne.Length - 2 Step 2
            If Not dg.Columns.Contains(colonne(i)) Then Continue For
            Dim col As DataGridViewColumn = dg.Columns(colonne(i))
            col.Visible = True
            col.HeaderText = colonne(i + 1)
            If col.ValueType Is GetType(Decimal) OrElse col.ValueType Is GetType(Double) Then
                col.DefaultCellStyle.Format = FormatoImporti()
                col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf col.ValueType Is GetType(Date) Then
                col.DefaultCellStyle.Format = "dd/MM/yyyy"
            End If
        Next
        ' Ogni colonna mostrata prende la larghezza del suo contenuto.
        dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

#End Region

End Module

''' <summary>
''' Totali dei registri IVA di un elenco di righe di SQL_DSTabPrimaNotaIva o FiltroScadenzarioIVA:
''' imponibile e imposta delle vendite e degli acquisti (con SegnoRegistroIva) e l'IVA sospesa
''' delle vendite, tenuta fuori dal saldo finché non è esigibile.
''' </summary>
Public Class TotaliIva
    Public ImponibileVendite As Decimal
    Public IvaVendite As Decimal
    Public ImponibileAcquisti As Decimal
    Public IvaAcquisti As Decimal
    Public IvaSospesa As Decimal

    ''' <summary>Somma la riga nel suo registro; restituisce "Vendite", "Acquisti" o "Vendite (IVA sospesa)".</summary>
    Public Function Aggiungi(ByVal rw As DataRow) As String
        Dim bitVendite As Boolean
        Dim intSegno As Integer = SegnoRegistroIva(rw, bitVendite)
        Dim decImponibile As Decimal = intSegno * DbDecimal(rw("ImportoImponibile"))
        Dim decIva As Decimal = intSegno * DbDecimal(rw("ImportoIva"))
        If Not bitVendite Then
            ImponibileAcquisti += decImponibile
            IvaAcquisti += decIva
            Return "Acquisti"
        End If
        If DbBoolean(rw("IvaSospesa")) Then
            IvaSospesa += decIva
            Return "Vendite (IVA sospesa)"
        End If
        ImponibileVendite += decImponibile
        IvaVendite += decIva
        Return "Vendite"
    End Function

    ''' <summary>IVA a debito meno IVA a credito: positivo da versare, negativo a credito.</summary>
    Public ReadOnly Property Saldo As Decimal
        Get
            Return IvaVendite - IvaAcquisti
        End Get
    End Property
End Class
