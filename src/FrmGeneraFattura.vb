''' <summary>
''' Genera le fatture dai documenti di un tipo (DDT, preventivi, schede intervento, ordini
''' cliente) non ancora convertiti: si spuntano i documenti e si ottiene una fattura per ogni
''' cliente, che li include tutti. Ogni fattura è preparata nell'editor dei documenti con la sua
''' stessa inclusione (riferimento, riga di intestazione e righe del documento incluso, come
''' ElencoDocDaIncludere e l'archivio) e aperta per il controllo e il salvataggio.
''' </summary>
Public Class FrmGeneraFattura

    ''' <summary>
    ''' Defaults to 2. PreparaFattura passes "FIMM" to SelezionaTipoDoc only for this type.
    ''' </summary>
    Dim intTipoContenitore As Integer = 2
    ''' <summary>
    ''' Overwritten from cmbTipoDoc on every FiltraRecord, so the combo's choice is what actually
    ''' decides.
    ''' </summary>
    Dim intTipoDaIncludere As Integer
    ''' <summary>
    ''' 0 means no customer filter.
    ''' </summary>
    Dim intIDAnagraficaFiltro As Integer
    ''' <summary>
    ''' Stays False until TipoDocContenitore has bound the combo and set the dates. This keeps the
    ''' SelectedIndexChanged events raised during binding from filtering too early.
    ''' TipoDocContenitore must be called before the grid holds any data.
    ''' </summary>
    Dim bitCaricato As Boolean = False

    ''' <summary>Tipo della fattura da generare, tipo dei documenti da includere e cliente (0 = tutti).</summary>
    Public Sub TipoDocContenitore(ByVal intIDTipoDoc_Contenitore As Integer, ByVal intIDTipoDoc_Elenco As Integer, ByVal intID_Anagrafica As Integer)
        intTipoContenitore = intIDTipoDoc_Contenitore
        intTipoDaIncludere = intIDTipoDoc_Elenco
        intIDAnagraficaFiltro = intID_Anagrafica
        cmbTipoDoc.DataSource = cl._DataSet("SELECT IDTipoDocumento, Descrizione FROM TipoDocumento WHERE Abilitato = 'True' ORDER BY IDTipoDocumento", "TipoDocumento").Tables(0)
        cmbTipoDoc.DisplayMember = "Descrizione"
        cmbTipoDoc.ValueMember = "IDTipoDocumento"
        cmbTipoDoc.SelectedValue = intIDTipoDoc_Elenco
        ' The default period runs from 1 January of the current year to today, both included.
        dteDataInizio.Value = New Date(DataNow.Year, 1, 1)
        dteDataFine.Value = DataNow.Date
        bitCaricato = True
        FiltraRecord()
    End Sub

    Private Sub FrmGeneraFattura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>Documenti del tipo scelto, nel periodo, non ancora inclusi in altri documenti (ordini: non evasi).</summary>
    Public Sub FiltraRecord()
        If Not bitCaricato Then Exit Sub
        intTipoDaIncludere = CInt(Mod_SqlDataHelper.DbDecimal(cmbTipoDoc.SelectedValue))
        Dim strSQL As String = "SELECT IDDocumento, IDAnagrafica, RagSociale_Nominativo AS Cliente, Numerazione AS Numero, DataDocumento AS Data, " &
                               "TotaleImponibile AS Imponibile, TotaleIvato AS Totale FROM TabDocumenti WHERE TipoDocumento = '" & intTipoDaIncludere & "' " &
                               "AND DataDocumento >= '" & FormattaDataISO(dteDataInizio.Value.Date) & "' AND DataDocumento <= '" & FormattaDataISO(dteDataFine.Value.Date) & "' "
        ' Type 5 (orders) is filtered on Evaso; every other type is filtered on having no
        ' generated document yet (IDDocGenerato null or 0).
        If intTipoDaIncludere = 5 Then
            strSQL &= "AND (Evaso IS NULL OR Evaso = 'False') "
        Else
            strSQL &= "AND (IDDocGenerato IS NULL OR IDDocGenerato = 0) "
        End If
        If intIDAnagraficaFiltro <> 0 Then strSQL &= "AND IDAnagrafica = '" & intIDAnagraficaFiltro & "' "
        strSQL &= "ORDER BY RagSociale_Nominativo, DataDocumento, IDDocumento"
        Dim dt As DataTable = cl._DataSet(strSQL, "TabDocumenti").Tables(0)
        ' The column is placed first and set to False on every row, so the CBool calls elsewhere
        ' never meet DBNull.
        dt.Columns.Add("Scegli", GetType(Boolean)).SetOrdinal(0)
        For Each r As DataRow In dt.Rows
            r("Scegli") = False
        Next
        dgDoc.DataSource = dt
        dgDoc.Columns("IDDocumento").Visible = False
        dgDoc.Columns("IDAnagrafica").Visible = False
        For Each c As DataGridViewColumn In dgDoc.Columns
            ' Only the checkbox column stays editable.
            c.ReadOnly = c.Name <> "Scegli"
        Next
        dgDoc.Columns("Scegli").Width = 50
        For Each c As String In {"Imponibile", "Totale"}
            dgDoc.Columns(c).DefaultCellStyle.Format = "N2"
            dgDoc.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        AggiornaTotali()
    End Sub

    Private Sub AggiornaTotali()
        ' The HashSet counts distinct customers, which is the number of invoices. For example,
        ' three checked documents, two for customer 7 and one for customer 9, show 3 documents and
        ' 2 invoices.
        Dim n As Integer = 0, clienti As New HashSet(Of Integer), tot As Decimal = 0
        For Each r As DataRow In CType(dgDoc.DataSource, DataTable).Rows
            If CBool(r("Scegli")) Then
                n += 1
                clienti.Add(CInt(r("IDAnagrafica")))
                tot += Mod_SqlDataHelper.DbDecimal(r("Totale"))
            End If
        Next
        lblTotali.Text = "Documenti scelti: " & n & "  -  Fatture da generare: " & clienti.Count & "  -  Totale: " & FormatNumber(tot, 2)
    End Sub

    Private Sub cmbTipoDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoDoc.SelectedIndexChanged
        FiltraRecord()
    End Sub

    Private Sub btnFiltra_Click(sender As Object, e As EventArgs) Handles btnFiltra.Click
        FiltraRecord()
    End Sub

    Private Sub dgDoc_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgDoc.CurrentCellDirtyStateChanged
        ' Committing at once makes CellValueChanged fire on the click itself, not when the cell
        ' loses focus.
        If dgDoc.IsCurrentCellDirty Then dgDoc.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub dgDoc_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgDoc.CellValueChanged
        If bitCaricato AndAlso e.RowIndex >= 0 Then AggiornaTotali()
    End Sub

    Private Sub lnkSelezionaTutto_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSelezionaTutto.LinkClicked
        Dim dt As DataTable = CType(dgDoc.DataSource, DataTable)
        If dt Is Nothing Then Exit Sub
        ' If every row is already checked, all rows are unchecked; otherwise all are checked.
        Dim tutti As Boolean = dt.Rows.Cast(Of DataRow).All(Function(r) CBool(r("Scegli")))
        For Each r As DataRow In dt.Rows
            r("Scegli") = Not tutti
        Next
        AggiornaTotali()
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>Una fattura per cliente, con i documenti scelti di quel cliente.</summary>
    Private Sub btnGeneraFatt_Click(sender As Object, e As EventArgs) Handles btnGeneraFatt.Click
        Dim dt As DataTable = CType(dgDoc.DataSource, DataTable)
        ' Customer id mapped to its checked document ids, kept in grid order: by name, then date,
        ' then id.
        Dim gruppi As New Dictionary(Of Integer, List(Of Integer))
        For Each r As DataRow In dt.Rows
            If Not CBool(r("Scegli")) Then Continue For
            Dim idCl As Integer = CInt(r("IDAnagrafica"))
            If Not gruppi.ContainsKey(idCl) Then gruppi(idCl) = New List(Of Integer)
            gruppi(idCl).Add(CInt(r("IDDocumento")))
        Next
        If gruppi.Count = 0 Then
            MessageBoxAutoClose.Show("Selezionare almeno un documento.", "Attenzione")
            Exit Sub
        End If
        If MessageBox.Show("Generare " & gruppi.Count & " fattura/e dai documenti scelti?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        ' All invoices are prepared before any is shown. The Finally block restores the cursor if
        ' one fails, and in that case the exception propagates and nothing is shown.
        Dim fatture As New List(Of Form_Documenti)
        Cursor = Cursors.WaitCursor
        Try
            For Each kv In gruppi
                fatture.Add(PreparaFattura(kv.Key, kv.Value))
            Next
        Finally
            Cursor = Cursors.Default
        End Try
        ' The owner is read before Close so that the invoice forms, shown after this form closes,
        ' get the same owner.
        Dim proprietario As Form = Me.Owner
        Me.Close()
        For Each FormDoc As Form_Documenti In fatture
            FormDoc.Owner = proprietario
            FormDoc.Show()
        Next
    End Sub

    ''' <summary>Nuova fattura del cliente nell'editor dei documenti, con i documenti inclusi.</summary>
    Public Function PreparaFattura(ByVal intIDCliente As Integer, ByVal documenti As List(Of Integer)) As Form_Documenti
        Dim FormDoc As New Form_Documenti
        FormDoc.SelezionaTipoDoc(intTipoContenitore, If(intTipoContenitore = 2, "FIMM", Nothing))
        FormDoc.PulisciCampi()
        FormDoc.NuovoDocumento()
        FormDoc.bitAvviaFiltro = False
        FormDoc.FiltraDatiCliente(intIDCliente)
        FormDoc.bitAvviaFiltro = True

        For Each intIDDoc As Integer In documenti
            ' Reloads the full document row, because the grid holds only a few columns. Rows(0)
            ' assumes the document still exists.
            Dim t As DataRow = MosSQL_tabelle.SQL_DSTabDocumenti(intIDDoc).Tables(0).Rows(0)
            Dim intTipoDoc As Integer = CInt(t("TipoDocumento"))
            ' Documents the editor reports through VerificaInsDocInDoc are skipped, with no
            ' reference or lines added.
            If CBool(FormDoc.VerificaInsDocInDoc(intIDDoc, intTipoDoc)) Then Continue For
            Dim strTarga As String = Mod_SqlDataHelper.SafeText(t("Targa"))
            Dim strTelaio As String = Mod_SqlDataHelper.SafeText(t("Telaio"))
            FormDoc.FiltraDatiAuto(CInt(Mod_SqlDataHelper.DbDecimal(t("IDVeicoloCliente"))), Mod_SqlDataHelper.SafeText(t("Marca")), Mod_SqlDataHelper.SafeText(t("ModelloAutomezzo")),
                                   strTarga, Mod_SqlDataHelper.SafeText(t("KmPercorsi")), strTelaio)
            Dim strDescrDoc As String = Mod_SqlDataHelper.SafeText(t("DescrizioneDoc"))
            FormDoc.InserisciRifDocIncluso(0, intIDDoc, intTipoDoc, Mod_SqlDataHelper.SafeText(t("RagSociale_Nominativo")), strDescrDoc, Mod_SqlDataHelper.SafeText(t("Numerazione")),
                                           Mod_SqlDataHelper.SafeText(t("DataDocumento")), intIDCliente, Mod_SqlDataHelper.DbDecimal(t("TotaleIvato")), Mod_SqlDataHelper.DbDecimal(t("Acconto")))
            Dim strVeicolo As String = ""
            If Len2(strTarga) <> 0 Then strVeicolo = " - Targa: " & strTarga
            If Len2(strTelaio) <> 0 Then strVeicolo &= " - Telaio: " & strTelaio
            ' For example, description "DDT 12" with only a plate "XX000XX" gives "Rif. DDT 12", a
            ' line break, then "Dati veicolo - Targa: XX000XX". With neither plate nor chassis,
            ' only "Rif. DDT 12" is written.
            Dim strRif As String = "Rif. " & strDescrDoc & If(Len2(strVeicolo) = 0, "", vbCrLf & "Dati veicolo" & strVeicolo)
            FormDoc.InsIntestazInDettagli(intIDDoc, intTipoDoc, strRif)
            ' Tutte le righe del documento (degli ordini quelle non evase), come la generazione dall'archivio.
            Dim dsRighe As DataSet = If(intTipoDoc = 5, DS_DettagliOrdiniNonEvasi(intIDDoc, False), SQL_DSTabDocumentoDettaglio("WHERE IDDocumento = '" & intIDDoc & "'", "nPos"))
            FormDoc.SQL_InsDettagliDocIncluso(dsRighe, intIDDoc, intTipoDoc, strRif, False)
        Next
        Return FormDoc
    End Function

End Class
