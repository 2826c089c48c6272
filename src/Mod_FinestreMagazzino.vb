Imports System.Text

''' <summary>
''' Parti comuni delle finestre di magazzino (rettifica giacenza, spostamento tra magazzini, date
''' dei lotti, situazione scorte, movimenti per magazzino): tendina dei magazzini, ricerca
''' dell'articolo per codice o barcode, giacenza per magazzino e lotto, e la scrittura di un
''' movimento di carico o scarico con i dati dell'articolo, come fanno Carico e Scarica.
''' </summary>
Module Mod_FinestreMagazzino

    ''' <summary>Lega la tendina ai magazzini (testo Magazzino, valore IDMagazzino).</summary>
    Public Sub PopolaCmbMagazzini(ByVal cmb As ComboBox)
        Dim ds As DataSet = SQL_DSTabMagazzini(Nothing)
        cmb.DataSource = ds.Tables("TabMagazzini")
        cmb.DisplayMember = "Magazzino"
        cmb.ValueMember = "IDMagazzino"
    End Sub

    ''' <summary>
    ''' Articolo indicato da strTesto: un codice articolo o un barcode (anche di una variante) che
    ''' individua un solo articolo. Altrimenti apre l'elenco degli articoli (dlgArticoli) con il
    ''' testo come ricerca e restituisce la scelta; 0 se non si sceglie nulla.
    ''' </summary>
    Public Function CercaArticolo(ByVal frm As Form, ByVal strTesto As String) As Integer
        strTesto = Trim(strTesto)
        If Len2(strTesto) <> 0 Then
            Dim ds As DataSet = cl._DataSet("SELECT DISTINCT A.IDArticolo FROM ARTICOLI A LEFT JOIN BARCODE_VARIANTI B ON B.IDArticolo = A.IDArticolo " &
                                            "WHERE A.CodiceArticolo = '" & Apici(strTesto) & "' OR A.Barcode = '" & Apici(strTesto) & "' OR B.Barcode = '" & Apici(strTesto) & "'", "ARTICOLI")
            If ds.Tables(0).Rows.Count = 1 Then Return DbInteger(ds.Tables(0).Rows(0).Item("IDArticolo"))
        End If

        Dim dlg As New dlgArticoli
        dlg.txtCercaXDescr.Text = strTesto
        dlg.Visualizza(frm, 0, 1, strTesto, "Descrizione")
        dlg.StartPosition = FormStartPosition.CenterScreen
        intElementoSel = 0
        dlg.ShowDialog(frm)
        Return intElementoSel
    End Function

    ''' <summary>
    ''' Giacenza reale (carichi meno scarichi, anche negativa) dell'articolo nel magazzino indicato
    ''' (0 = tutti) e, se strLotto non è vuoto, del solo lotto o seriale.
    ''' </summary>
    Public Function GiacenzaArticolo(ByVal intIDArt As Integer, ByVal intIDMag As Integer, ByVal strLotto As String) As Decimal
        Dim sb As New StringBuilder
        sb.Append("SELECT ISNULL(SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)), 0) FROM MovimentazioneArticoli WHERE IDArticolo = '" & intIDArt & "'")
        If intIDMag <> 0 Then sb.Append(" AND IDMagazzino = '" & intIDMag & "'")
        If Len2(strLotto) <> 0 Then sb.Append(" AND SerialeLotto = '" & Apici(Trim(strLotto)) & "'")
        Return cl._sqlScalar_dec(sb.ToString)
    End Function

    ''' <summary>Data scritta in una casella (vuota o non valida: Nothing).</summary>
    Public Function DataDaTesto(ByVal strData As String) As Date?
        Dim d As Date
        If Len2(strData) <> 0 AndAlso Date.TryParse(Trim(strData), d) Then Return d.Date
        Return Nothing
    End Function

    ''' <summary>Testo di una data per le caselle (gg/mm/aaaa), vuoto se la data manca.</summary>
    Public Function TestoData(ByVal valore As Object) As String
        If valore Is Nothing OrElse valore Is DBNull.Value Then Return ""
        Dim d As Date
        If TypeOf valore Is Date Then
            d = CDate(valore)
        ElseIf Not Date.TryParse(valore.ToString, d) Then
            Return ""
        End If
        Return d.ToString("dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' Registra un movimento di magazzino dell'articolo (strTipoMovimento "CARICO" o "SCARICO")
    ''' con categoria, aliquota, tipologia e costo medio dell'articolo, tramite
    ''' SQL_InserisciMovimentiInMagazzino, e aggiorna la giacenza in ARTICOLI. Il nominativo del
    ''' movimento è l'ultimo fornitore dell'articolo, così un carico non lo cambia.
    ''' </summary>
    Public Sub RegistraMovimentoArticolo(ByVal dteData As Date, ByVal intIDArt As Integer, ByVal intIDMag As Integer, ByVal sngQta As Single,
                                         ByVal strTipoMovimento As String, ByVal strCausale As String, ByVal strTipologiaConto As String,
                                         ByVal strLotto As String, ByVal dteScadenza As Date?, ByVal dteProduzione As Date?,
                                         ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal intIDDettDoc As Integer, ByVal strNote As String)

        Dim ds As DataSet = SQL_DSArticoli("AND IDArticolo = '" & intIDArt & "' ")
        If ds.Tables(0).Rows.Count = 0 Then Throw New Exception("Articolo non trovato (ID " & intIDArt & ")")
        Dim dr As DataRow = ds.Tables(0).Rows(0)

        Dim intIDCategoria As Integer = DbInteger(dr("IDcategorie"))
        Dim strCategoria As String = ""
        If intIDCategoria <> 0 Then strCategoria = SQL_RicavacategoriaXID(intIDCategoria)
        Dim intIDCodIva As Integer = DbInteger(dr("IDCodiceIva"))
        Dim decPrezzo As Decimal = DbDecimal(dr("CostoMedio"))
        If decPrezzo = 0 Then decPrezzo = DbDecimal(dr("PrezzoFornitore"))
        Dim intIDFornitore As Integer = DbInteger(dr("IDAnagraficaFornitore"))
        Dim strFornitore As String = SafeText(dr("UltimoFornitore"))

        Dim sngCarico As Single = 0
        Dim sngScarico As Single = 0
        If strTipoMovimento = "CARICO" Then sngCarico = sngQta Else sngScarico = sngQta

        SQL_InserisciMovimentiInMagazzino(dteData, intIDCategoria, strCategoria, intIDArt, SafeText(dr("CodiceArticolo")), SafeText(dr("Descrizione")),
                                          intIDFornitore, strFornitore, sngCarico, sngScarico, decPrezzo, strCausale, dteData.Year,
                                          0, 0, intIDDoc, intIDTipoDoc, intIDDettDoc, intIDMag, intIDUtenteConnesso, intIDCodIva, SQL_RicavaAliqIva(intIDCodIva), 0,
                                          strTipoMovimento, strLotto, dteScadenza, DbInteger(dr("IDTipologiaArticolo")), 0, 0, 0, 0,
                                          Nothing, Nothing, 0, SQL_RicavaNomeMagazzino(intIDMag), 0, strTipologiaConto, 0, 0, 0, "", "",
                                          intIDFornitore, strFornitore, dteProduzione, False, strNote, 0, 0, False, 0)

        SQL_AggiornaGiacenzaInTabArticoli(intIDArt)
    End Sub

    ''' <summary>
    ''' Carica nel visualizzatore il report strReport (risorsa "ObveVik.&lt;strReport&gt;.rdlc") con
    ''' l'origine dati strDataSource (una DataTable o un elenco di oggetti) e i parametri dati, come
    ''' fanno le altre stampe (StampaMovimenti).
    ''' </summary>
    Public Sub CaricaReport(ByVal rv As Microsoft.Reporting.WinForms.ReportViewer, ByVal strReport As String, ByVal strDataSource As String, ByVal dati As Object,
                            ByVal parametri As List(Of Microsoft.Reporting.WinForms.ReportParameter))
        rv.LocalReport.ReportEmbeddedResource = "ObveVik." & strReport & ".rdlc"
        rv.LocalReport.DataSources.Clear()
        rv.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(strDataSource, dati))
        If parametri IsNot Nothing AndAlso parametri.Count > 0 Then rv.LocalReport.SetParameters(parametri)
        rv.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        rv.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        rv.ZoomPercent = 100
        rv.RefreshReport()
    End Sub

    ''' <summary>Il controllo di nome strNome nel form (anche dentro i contenitori), o Nothing.</summary>
    Public Function ControlloNelForm(ByVal frm As Form, ByVal strNome As String) As Control
        If frm Is Nothing Then Return Nothing
        Dim trovati() As Control = frm.Controls.Find(strNome, True)
        If trovati.Length = 0 Then Return Nothing
        Return trovati(0)
    End Function

    ''' <summary>
    ''' Scrive il valore nella cella se la colonna esiste; una data va come testo gg/mm/aaaa nelle
    ''' colonne che non sono di tipo data.
    ''' </summary>
    Public Sub ScriviCellaGriglia(ByVal dg As DataGridView, ByVal strColonna As String, ByVal intRiga As Integer, ByVal valore As Object)
        If Not dg.Columns.Contains(strColonna) Then Exit Sub
        If TypeOf valore Is Date AndAlso dg.Columns(strColonna).ValueType IsNot GetType(Date) Then valore = CDate(valore).ToString("dd/MM/yyyy")
        dg.Item(strColonna, intRiga).Value = valore
    End Sub

    ''' <summary>
    ''' Lega la tendina a una copia della tabella con in testa la voce strTutti (valore 0), usata
    ''' come "nessun filtro", e la sceglie.
    ''' </summary>
    Public Sub PopolaCmbConTutti(ByVal cmb As ComboBox, ByVal dtOrigine As DataTable, ByVal strTesto As String, ByVal strValore As String, ByVal strTutti As String)
        Dim dt As DataTable = dtOrigine.Copy()
        Dim r As DataRow = dt.NewRow()
        r(strValore) = 0
        r(strTesto) = strTutti
        dt.Rows.InsertAt(r, 0)
        cmb.DataSource = dt
        cmb.DisplayMember = strTesto
        cmb.ValueMember = strValore
        cmb.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Spunta tutte le righe della colonna Boolean "Seleziona" della tabella, o le toglie tutte se
    ''' erano già tutte spuntate.
    ''' </summary>
    Public Sub InvertiSelezioneTutti(ByVal dt As DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim bitValore As Boolean = Not dt.Rows.Cast(Of DataRow).All(Function(r) DbBoolean(r("Seleziona")))
        For Each r As DataRow In dt.Rows
            r("Seleziona") = bitValore
        Next
    End Sub

End Module
