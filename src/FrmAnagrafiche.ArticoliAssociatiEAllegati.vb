' Manages two tabs of the contact form: articles linked to the contact with a reserved price,
' discounts, VAT code and warehouse, and files attached to the contact. Both tabs depend on
' intIDAnagrafica and Registra, which are shared with the other partial files. While the contact
' is unsaved (Registra True or ID 0), article actions are refused and attachments stay only in the
' grid until RegistraAllegatiInGriglia writes them. An article selection goes through
' CaricaArticoloDaAssociare into the input fields, then through CalcolaPrezzoScontatoAssociato,
' and ends in SalvaArticoloAssociato, which updates or inserts depending on whether the
' contact/article pair already exists. Attachments are copied into the folder chosen by
' CartellaAllegati and then recorded in TabFileAllegati.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FrmAnagrafiche
    Inherits System.Windows.Forms.Form

#Region "ARTICOLI ASSOCIATI"

    ''' <summary>
    ''' Articoli associati al nominativo (ARTICOLI_CLIENTE) con prezzo e sconti riservati.
    ''' </summary>
    Public Sub FiltraArticoliAssociati()
        ' bitCaricamentoInCorso is set while PopolaComboBox fills the combos and while
        ' PulisciCampi clears the form, so no query runs against a half-loaded mask.
        If bitCaricamentoInCorso Then Exit Sub
        ' Only the designer columns are shown, filled through their DataPropertyName; columns of
        ' the table without a matching column are ignored.
        dgArticoliAssociati.AutoGenerateColumns = False
        ' An unsaved contact has no associations: the grid is unbound and the label shows no
        ' count.
        If intIDAnagrafica = 0 Then
            dgArticoliAssociati.DataSource = Nothing
            lblElencoArtAssociati.Text = "Articoli associati:"
            Exit Sub
        End If
        Dim dt As DataTable = SQL_DT_ARTICOLI_CLIENTE(" AND AC.IDAnagrafica = '" & intIDAnagrafica & "'", "AC.Descrizione")
        dgArticoliAssociati.DataSource = dt
        ' If dt is Nothing the grid ends up unbound and the label keeps its previous text.
        If dt IsNot Nothing Then lblElencoArtAssociati.Text = "Articoli associati: " & dt.Rows.Count
    End Sub

    ''' <summary>
    ''' Articoli movimentati per il nominativo, senza ripetizioni.
    ''' </summary>
    Public Sub FiltraArticoliAcquistati()
        If bitCaricamentoInCorso Then Exit Sub
        dgElencoArticoliAcquistati.AutoGenerateColumns = False
        If intIDAnagrafica = 0 Then
            dgElencoArticoliAcquistati.DataSource = Nothing
            Exit Sub
        End If
        ' DISTINCT collapses repeated movements of the same article into one row; rows differing
        ' in description or category still appear separately. IDArticolo <> 0 drops movement rows
        ' not tied to an article.
        Dim ds As DataSet = cl._DataSet("SELECT DISTINCT CodiceArticolo, Descrizione, categoria FROM MovimentazioneArticoli " &
                                        "WHERE IDAnagrafica = '" & intIDAnagrafica & "' AND IDArticolo <> 0 ORDER BY Descrizione", "MovimentazioneArticoli")
        dgElencoArticoliAcquistati.DataSource = ds.Tables("MovimentazioneArticoli")
    End Sub

    Sub PulisciArticoloDaAssociare()
        txtIDArticoloDaAssociare.Text = Nothing
        txtArticoloDaAssociare.Text = Nothing
        txtPrezzoArtDaAssoc.Text = Nothing
        ' Discounts go back to 0 rather than empty, so the next recalculation gives a net price
        ' equal to the list price.
        txtScontoAssociato1.Text = "0"
        txtScontoAssociato2.Text = "0"
        txtScontoAssociato3.Text = "0"
        txtPrezzoArtDaAssocScontato.Text = Nothing
        cmbIVAArtAssociato.SelectedIndex = -1
        ' The first warehouse is preselected so that, when any warehouse exists, the warehouse
        ' check in btnAggiungiAlDoc_Click passes without a manual choice.
        If cmbMagazzinoArtAssociato.Items.Count > 0 Then cmbMagazzinoArtAssociato.SelectedIndex = 0
    End Sub

    Private Sub LinkAnnulla_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkAnnulla.LinkClicked
        PulisciArticoloDaAssociare()
    End Sub

    ''' <summary>
    ''' Prezzo dell'articolo nel listino del nominativo (0 se l'articolo non vi compare).
    ''' </summary>
    Function PrezzoListinoNominativo(ByVal intIDArt As Integer) As Decimal
        ' With no price list selected ValoreCombo yields 0, and price list 1 is used instead.
        Dim intIDListino As Integer = ValoreCombo(cmbTipoListino)
        If intIDListino = 0 Then intIDListino = 1
        Return cl._sqlScalar_dec("SELECT Prezzo FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDArt & "' AND IDListino = '" & intIDListino & "'")
    End Function

    Private Sub btnSelArticoli_Click(sender As Object, e As EventArgs) Handles btnSelArticoli.Click
        ScegliDaElenco(Sub() visElencoArticoli(Me), AddressOf CaricaArticoloDaAssociare)
    End Sub

    ''' <summary>
    ''' Prepara l'associazione dell'articolo: se è già associato al nominativo riprende prezzo, sconti
    ''' e magazzino registrati, altrimenti propone il prezzo del listino del nominativo.
    ''' </summary>
    Sub CaricaArticoloDaAssociare(ByVal intIDArt As Integer)
        ' Clearing first ensures that discounts and warehouse of the previously shown article
        ' never carry over to one that has no association.
        PulisciArticoloDaAssociare()
        Dim ds As DataSet = cl._DataSet("SELECT IDArticolo, Descrizione, IDCodiceIva FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'", "ARTICOLI")
        ' For an unknown article ID the fields stay cleared.
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        txtIDArticoloDaAssociare.Text = intIDArt
        txtArticoloDaAssociare.Text = SafeText(ds.Tables(0).Rows(0).Item("Descrizione"))
        SelezionaInCombo(cmbIVAArtAssociato, DbInteger(ds.Tables(0).Rows(0).Item("IDCodiceIva")))
        ' The list price is only a proposal; it is overwritten just below when an association
        ' already exists.
        txtPrezzoArtDaAssoc.Text = FormatNumber(PrezzoListinoNominativo(intIDArt), SQL_intNumDecPrz)

        ' Stored associations can exist only for a registered contact.
        If intIDAnagrafica <> 0 Then
            Dim dt As DataTable = SQL_DT_ARTICOLI_CLIENTE(" AND AC.IDAnagrafica = '" & intIDAnagrafica & "' AND AC.IDArticolo = '" & intIDArt & "'", Nothing)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                With dt.Rows(0)
                    ' The stored association wins over the article data: its price, discounts, VAT
                    ' code and warehouse replace the values loaded above.
                    txtPrezzoArtDaAssoc.Text = FormatNumber(DbDecimal(.Item("Prezzo")), SQL_intNumDecPrz)
                    txtScontoAssociato1.Text = FormatNumber(DbDecimal(.Item("Sconto1ASS")), 2)
                    txtScontoAssociato2.Text = FormatNumber(DbDecimal(.Item("Sconto2ASS")), 2)
                    txtScontoAssociato3.Text = FormatNumber(DbDecimal(.Item("Sconto3ASS")), 2)
                    SelezionaInCombo(cmbIVAArtAssociato, DbInteger(.Item("IDCodiceIVA")))
                    SelezionaInCombo(cmbMagazzinoArtAssociato, DbInteger(.Item("IDMagazzino")))
                End With
            End If
        End If
        ' Explicit recalculation, because the TextChanged handler is skipped while
        ' bitCaricamentoInCorso is set.
        CalcolaPrezzoScontatoAssociato()
    End Sub

    ''' <summary>
    ''' Prezzo al netto dei tre sconti in cascata: 100 con sconti 10 e 5 dà 85,50.
    ''' </summary>
    Sub CalcolaPrezzoScontatoAssociato()
        Dim prezzo As Decimal = DbDecimal(txtPrezzoArtDaAssoc.Text)
        ' The discounts multiply instead of adding: 200 with discounts 20, 10 and 5 gives 200 ×
        ' 0.80 = 160, × 0.90 = 144, × 0.95 = 136.80, not 200 − 35%.
        prezzo = prezzo * (1 - DbDecimal(txtScontoAssociato1.Text) / 100) * (1 - DbDecimal(txtScontoAssociato2.Text) / 100) * (1 - DbDecimal(txtScontoAssociato3.Text) / 100)
        txtPrezzoArtDaAssocScontato.Text = FormatNumber(prezzo, SQL_intNumDecPrz)
    End Sub

    Private Sub PrezzoAssociato_TextChanged(sender As Object, e As EventArgs) Handles txtPrezzoArtDaAssoc.TextChanged, txtScontoAssociato1.TextChanged,
            txtScontoAssociato2.TextChanged, txtScontoAssociato3.TextChanged
        ' Skipped during loading; CaricaArticoloDaAssociare and btnAggiungiAlDoc_Click recompute
        ' explicitly.
        If bitCaricamentoInCorso Then Exit Sub
        CalcolaPrezzoScontatoAssociato()
    End Sub

    Private Sub btnIvaSKArtAssoc_Click(sender As Object, e As EventArgs) Handles btnIvaSKArtAssoc.Click
        ' Reset so that closing the VAT window without a choice keeps the code that was selected
        ' before.
        intElementoSel = 0
        Dim intIva As Integer = ValoreCombo(cmbIVAArtAssociato)
        visCodiciIva(Me)
        ' The list is rebuilt because the VAT window may have changed it; rebinding loses the
        ' selection, which is restored from intIva or from the newly chosen code.
        PopolaCmbIvaArtAssociato()
        If intElementoSel <> 0 Then intIva = intElementoSel
        SelezionaInCombo(cmbIVAArtAssociato, intIva)
    End Sub

    ''' <summary>
    ''' Associa l'articolo scelto al nominativo, oppure aggiorna l'associazione esistente.
    ''' </summary>
    Private Sub btnAggiungiAlDoc_Click(sender As Object, e As EventArgs) Handles btnAggiungiAlDoc.Click
        ' Associations are keyed on intIDAnagrafica, so the contact must already be saved.
        If Registra = True Or intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il nominativo!", "attenzione")
            Exit Sub
        End If
        Dim intIDArt As Integer = DbInteger(txtIDArticoloDaAssociare.Text)
        If intIDArt = 0 Then
            MessageBoxAutoClose.Show("Selezionare un articolo!", "attenzione")
            Exit Sub
        End If
        If ValoreCombo(cmbMagazzinoArtAssociato) = 0 Then
            MessageBoxAutoClose.Show("Selezionare il magazzino di riferimento!", "attenzione")
            Exit Sub
        End If

        ' Recomputed right before saving, so the stored net price always matches the price and
        ' discounts being saved.
        CalcolaPrezzoScontatoAssociato()
        SalvaArticoloAssociato(intIDArt, Trim(txtArticoloDaAssociare.Text), ValoreCombo(cmbIVAArtAssociato), DbDecimal(txtPrezzoArtDaAssoc.Text),
                               DbDecimal(txtScontoAssociato1.Text), DbDecimal(txtScontoAssociato2.Text), DbDecimal(txtScontoAssociato3.Text),
                               DbDecimal(txtPrezzoArtDaAssocScontato.Text))
        PulisciArticoloDaAssociare()
        FiltraArticoliAssociati()
    End Sub

    Sub SalvaArticoloAssociato(ByVal intIDArt As Integer, ByVal strDescrizione As String, ByVal intIDCodIva As Integer, ByVal valPrezzo As Decimal,
                               ByVal valSc1 As Decimal, ByVal valSc2 As Decimal, ByVal valSc3 As Decimal, ByVal valPrezzoScontato As Decimal)
        ' The article code is read from ARTICOLI rather than from the form, so the association
        ' stores the current code.
        Dim strCodArt As String = cl.sqlScalar_str("SELECT CodiceArticolo FROM ARTICOLI WHERE IDArticolo = '" & intIDArt & "'")
        ' The warehouse is taken from the combo, not from the parameters, so the bulk association
        ' puts every article in the same warehouse.
        Dim intIDMag As Integer = ValoreCombo(cmbMagazzinoArtAssociato)
        ' Update-or-insert keyed on the contact/article pair: a count above 0 updates the existing
        ' row, so the pair never gets a second row through this method.
        If SQL_ContaNumRecord_DSARTICOLI_CLIENTE("WHERE IDAnagrafica = '" & intIDAnagrafica & "' AND IDArticolo = '" & intIDArt & "'") > 0 Then
            SQL_UPDATEInARTICOLI_CLIENTE(intIDAnagrafica, intIDArt, strDescrizione, intIDCodIva, valPrezzo, True, intIDMag, strCodArt, valSc1, valSc2, valSc3, valPrezzoScontato)
        Else
            SQL_INSERTInARTICOLI_CLIENTE(intIDAnagrafica, intIDArt, strDescrizione, intIDCodIva, valPrezzo, True, intIDMag, strCodArt, valSc1, valSc2, valSc3, valPrezzoScontato)
        End If
    End Sub

    ''' <summary>
    ''' Associa al nominativo tutti gli articoli non ancora associati, al prezzo del suo listino e
    ''' senza sconti, nel magazzino di riferimento.
    ''' </summary>
    Private Sub btnAssociaTuttiArticoli_Click(sender As Object, e As EventArgs) Handles btnAssociaTuttiArticoli.Click
        If Registra = True Or intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il nominativo!", "attenzione")
            Exit Sub
        End If
        If ValoreCombo(cmbMagazzinoArtAssociato) = 0 Then
            MessageBoxAutoClose.Show("Selezionare il magazzino di riferimento!", "attenzione")
            Exit Sub
        End If
        If MessageBox.Show("Associare al nominativo tutti gli articoli in archivio?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        ' The NOT IN subquery skips articles that are already associated, so running this again
        ' adds only new articles and leaves the prices and discounts already saved untouched.
        Dim ds As DataSet = cl._DataSet("SELECT IDArticolo, Descrizione, IDCodiceIva FROM ARTICOLI WHERE IDArticolo NOT IN " &
                                        "(SELECT IDArticolo FROM ARTICOLI_CLIENTE WHERE IDAnagrafica = '" & intIDAnagrafica & "') ORDER BY Descrizione", "ARTICOLI")
        Dim nArt As Integer = ds.Tables(0).Rows.Count
        prgBarAssociaArticoli.Minimum = 0
        ' Maximum is kept at least 1 so the bar has a valid range when no article is left; with 0
        ' rows the loop below does not run.
        prgBarAssociaArticoli.Maximum = Math.Max(nArt, 1)
        prgBarAssociaArticoli.Value = 0
        Me.Cursor = Cursors.WaitCursor
        Try
            For i As Integer = 0 To nArt - 1
                With ds.Tables(0).Rows(i)
                    Dim intIDArt As Integer = DbInteger(.Item("IDArticolo"))
                    Dim valPrezzo As Decimal = PrezzoListinoNominativo(intIDArt)
                    ' Without discounts, the net price equals the list price.
                    SalvaArticoloAssociato(intIDArt, SafeText(.Item("Descrizione")), DbInteger(.Item("IDCodiceIva")), valPrezzo, 0, 0, 0, valPrezzo)
                End With
                prgBarAssociaArticoli.Value = i + 1
                ' Lets pending window messages run, so the progress bar repaints during a long
                ' loop; other clicks on the form can also be handled meanwhile.
                Application.DoEvents()
            Next
        Finally
            ' The cursor is restored even if a save throws; the exception still propagates, and
            ' the reset and reload below are then skipped.
            Me.Cursor = Cursors.Default
        End Try
        prgBarAssociaArticoli.Value = 0
        FiltraArticoliAssociati()
    End Sub

    Private Sub dgArticoliAssociati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgArticoliAssociati.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' The association row ID is used for deletion, while the article ID (IDArticolo_ column)
        ' is used for editing.
        Dim intIDRiga As Integer = DbInteger(dgArticoliAssociati.Item(col_IDArtAssociati.Index, e.RowIndex).Value)
        If e.ColumnIndex = col_ModificaArtAssoc.Index Then
            ' Editing loads the association into the input fields; saving it again takes the
            ' update branch of SalvaArticoloAssociato.
            CaricaArticoloDaAssociare(DbInteger(dgArticoliAssociati.Item(IDArticolo_.Index, e.RowIndex).Value))
        ElseIf e.ColumnIndex = col_EliminaArtAssoc.Index Then
            If MessageBox.Show("Eliminare l'associazione dell'articolo?" & vbNewLine & SafeText(dgArticoliAssociati.Item(Descrizione_.Index, e.RowIndex).Value),
                               My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            SQL_DeleteInARTICOLI_CLIENTE(intIDRiga)
            FiltraArticoliAssociati()
        End If
    End Sub

    ''' <summary>
    ''' Abilita o disabilita l'articolo associato della riga corrente.
    ''' </summary>
    Private Sub btnDisabilita_Click(sender As Object, e As EventArgs) Handles btnDisabilita.Click
        If dgArticoliAssociati.CurrentRow Is Nothing Then Exit Sub
        Dim intRiga As Integer = dgArticoliAssociati.CurrentRow.Index
        ' Toggles: the stored flag is written as the negation of the grid's Abilita value, so True
        ' becomes False and False becomes True.
        SQL_IMpostaAbilitato_ARTICOLI_CLIENTE(DbInteger(dgArticoliAssociati.Item(col_IDArtAssociati.Index, intRiga).Value),
                                              Not DbBoolean(dgArticoliAssociati.Item(Abilita.Index, intRiga).Value))
        FiltraArticoliAssociati()
    End Sub

#End Region

#Region "ALLEGATI"

    ''' <summary>
    ''' Ricarica gli allegati del nominativo (TabFileAllegati con NomeTabella 'ANAGRAFICA'). Per un
    ''' nominativo non ancora registrato la griglia tiene i file scelti finché non si salva.
    ''' </summary>
    Public Sub Tab_FileAllegati()
        ' Returning before Rows.Clear is what keeps the pending, not yet registered files in the
        ' grid.
        If Registra = True Or intIDAnagrafica = 0 Then Exit Sub

        ' The grid is filled by hand rather than bound, so it is emptied before refilling to avoid
        ' duplicate rows.
        dgFileAllegati.Rows.Clear()
        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabFileAllegati WHERE IDTabella = '" & intIDAnagrafica & "' AND NomeTabella = 'ANAGRAFICA'", "TabFileAllegati")
        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With ds.Tables(0).Rows(i)
                Dim ind As Integer = dgFileAllegati.Rows.Add()
                dgFileAllegati.Item(col_IDallegato.Index, ind).Value = DbInteger(.Item("IDallegato"))
                dgFileAllegati.Item(col_Percorso.Index, ind).Value = SafeText(.Item("Percorso"))
                dgFileAllegati.Item(col_NomeFile.Index, ind).Value = SafeText(.Item("NomeFile"))
                dgFileAllegati.Item(col_NomeTabella.Index, ind).Value = SafeText(.Item("NomeTabella"))
                dgFileAllegati.Item(col_IDTabella.Index, ind).Value = DbInteger(.Item("IDTabella"))
                dgFileAllegati.Item(col_ExpInFattPA.Index, ind).Value = DbBoolean(.Item("EsportaInFattPA"))
            End With
        Next
    End Sub

    ''' <summary>
    ''' Registra un allegato in TabFileAllegati (usata anche dall'acquisizione da scanner).
    ''' </summary>
    Public Sub Sql_RegistraFileAllegato(ByVal strPercorso As String, ByVal strNomeFileOrigine As String,
                                        ByVal NomeTabella As String, ByVal intIDTabella As Integer, ByVal bitRxpInFattPA As Boolean)
        Dim strsql As String = "INSERT INTO TabFileAllegati ([Percorso], [NomeFile], [NomeTabella], [IDTabella], [EsportaInFattPA]) " &
                    "VALUES (@Percorso, @NomeFile, @NomeTabella, @IDTabella, @EsportaInFattPA) "

        ' Using disposes the connection even if ExecuteNonQuery throws.
        Using connection As New SqlConnection(DB_connessione.strConnServer)
            Dim command As New SqlCommand(strsql, connection)
            command.Parameters.AddWithValue("@Percorso", strPercorso)
            command.Parameters.AddWithValue("@NomeFile", strNomeFileOrigine)
            command.Parameters.AddWithValue("@NomeTabella", NomeTabella)
            command.Parameters.AddWithValue("@IDTabella", intIDTabella)
            command.Parameters.AddWithValue("@EsportaInFattPA", bitRxpInFattPA)
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Cartella in cui copiare gli allegati secondo l'impostazione dei percorsi documenti: "Locale"
    ''' la cartella del nominativo, "Personalizzato" quella impostata, "NoCopia" la cartella d'origine.
    ''' Restituisce Nothing per un'impostazione sconosciuta.
    ''' </summary>
    Function CartellaAllegati(ByVal strCartellaOrigine As String) As String
        Select Case _tipologiaPathDocumenti()
            Case "NoCopia"
                Return strCartellaOrigine
            Case "Locale"
                Return ModSQL_ANAGRAFICA._pathcartellaNominativo(intIDAnagrafica)
            Case "Personalizzato"
                Return _pathAllegatoDocumenti()
        End Select
        ' Any other setting value yields Nothing, and CopiaERegistraAllegato then neither copies
        ' nor registers the file.
        Return Nothing
    End Function

    ''' <summary>
    ''' Copia il file nella cartella degli allegati (se non c'è già) e lo registra per il nominativo.
    ''' </summary>
    Sub CopiaERegistraAllegato(ByVal strCartellaOrigine As String, ByVal strNomeFile As String, ByVal bitExpInFattPA As Boolean)
        Dim strCartella As String = CartellaAllegati(strCartellaOrigine)
        If strCartella Is Nothing Then Exit Sub
        ' With "NoCopia" the target equals the origin, so nothing is copied and the file is
        ' registered where it already is.
        If strCartella <> strCartellaOrigine Then
            If Not Directory.Exists(strCartella) Then Directory.CreateDirectory(strCartella)
            ' A file with the same name already in the target folder is not overwritten; the new
            ' record points to the file that is already there.
            If Not File.Exists(Path.Combine(strCartella, strNomeFile)) Then
                File.Copy(Path.Combine(strCartellaOrigine, strNomeFile), Path.Combine(strCartella, strNomeFile), True)
            End If
        End If
        ' Folder and file name are stored separately; PercorsoAllegatoCorrente joins them again to
        ' open the file.
        Sql_RegistraFileAllegato(strCartella, strNomeFile, "ANAGRAFICA", intIDAnagrafica, bitExpInFattPA)
    End Sub

    Private Sub btnInsAllegato_Click(sender As Object, e As EventArgs) Handles btnInsAllegato.Click
        With OpenFileDialog1
            .FileName = ""
            .Filter = "All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "Seleziona File"
        End With
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim strNomeFile As String = Path.GetFileName(OpenFileDialog1.FileName)
        Dim strCartella As String = Path.GetDirectoryName(OpenFileDialog1.FileName)
        Try
            If Registra = True Or intIDAnagrafica = 0 Then
                'nominativo non ancora registrato: l'allegato si registra al salvataggio
                Dim ind As Integer = dgFileAllegati.Rows.Add()
                dgFileAllegati.Item(col_Percorso.Index, ind).Value = strCartella
                dgFileAllegati.Item(col_NomeFile.Index, ind).Value = strNomeFile
                dgFileAllegati.Item(col_NomeTabella.Index, ind).Value = "ANAGRAFICA"
                dgFileAllegati.Item(col_ExpInFattPA.Index, ind).Value = False
            Else
                ' The file is copied and registered at once, then the grid is reloaded so the new
                ' row gets its IDallegato.
                CopiaERegistraAllegato(strCartella, strNomeFile, False)
                Tab_FileAllegati()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Dopo la prima registrazione del nominativo registra gli allegati rimasti in griglia.
    ''' </summary>
    Sub RegistraAllegatiInGriglia()
        If dgFileAllegati.RowCount = 0 Then Exit Sub
        For i As Integer = 0 To dgFileAllegati.RowCount - 1
            ' The FattPA export flag chosen in the grid is carried into the record.
            CopiaERegistraAllegato(SafeText(dgFileAllegati.Item(col_Percorso.Index, i).Value), SafeText(dgFileAllegati.Item(col_NomeFile.Index, i).Value),
                                   DbBoolean(dgFileAllegati.Item(col_ExpInFattPA.Index, i).Value))
        Next
        ' The reload replaces the pending rows, which have no IDallegato, with the registered
        ' ones.
        Tab_FileAllegati()
    End Sub

    Private Sub btnDelAllegato_Click(sender As Object, e As EventArgs) Handles btnDelAllegato.Click
        If dgFileAllegati.CurrentRow Is Nothing Then Exit Sub
        If MessageBox.Show("Confermi Eliminazione Allegato?", My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim intRiga As Integer = dgFileAllegati.CurrentRow.Index
        If Registra = True Or intIDAnagrafica = 0 Then
            ' A pending row is only removed from the grid; no file or record is involved.
            dgFileAllegati.Rows.RemoveAt(intRiga)
        Else
            ' Only the database record is deleted; any copied file on disk stays where it is.
            cl.UpdateQuery("DELETE FROM TabFileAllegati WHERE IDallegato ='" & DbInteger(dgFileAllegati.Item(col_IDallegato.Index, intRiga).Value) & "'")
            Tab_FileAllegati()
        End If
    End Sub

    ''' <summary>
    ''' Acquisizione da scanner nella cartella del nominativo; l'acquisizione registra l'allegato
    ''' con Sql_RegistraFileAllegato e ricarica la griglia con Tab_FileAllegati.
    ''' </summary>
    Private Sub btnScansiona_Click(sender As Object, e As EventArgs) Handles btnScansiona.Click
        If Registra = True Or intIDAnagrafica = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il nominativo!", "attenzione")
            Exit Sub
        End If
        Dim f As New frmScansiona
        f.Owner = Me
        f._NomeFormPadre = Me.Name
        ' The scanner window receives both the contact folder and the custom path, together with
        ' the table name and ID under which the scan is registered.
        f._strCartellaCLiente = ModSQL_ANAGRAFICA._pathcartellaNominativo(intIDAnagrafica)
        f._strPathPersonalizzato = _pathAllegatoDocumenti()
        f._intIDTabella = intIDAnagrafica
        f._NomeTabella = "ANAGRAFICA"
        f.ShowDialog()
    End Sub

    Function PercorsoAllegatoCorrente() As String
        ' With no current row this returns Nothing, and the callers exit or fall back on that.
        If dgFileAllegati.CurrentRow Is Nothing Then Return Nothing
        Dim intRiga As Integer = dgFileAllegati.CurrentRow.Index
        Return Path.Combine(SafeText(dgFileAllegati.Item(col_Percorso.Index, intRiga).Value), SafeText(dgFileAllegati.Item(col_NomeFile.Index, intRiga).Value))
    End Function

    Private Sub btnApriAllegato_Click(sender As Object, e As EventArgs) Handles btnApriAllegato.Click
        Dim strFile As String = PercorsoAllegatoCorrente()
        If strFile Is Nothing Then Exit Sub
        Try
            ' Existence is checked first so a missing file gets its own message; any error from
            ' Process.Start is reported as a missing associated application.
            If Not File.Exists(strFile) Then
                MessageBox.Show("Il file nel percorso " & strFile & vbNewLine & "non esiste!")
                Exit Sub
            End If
            Process.Start(strFile)
        Catch ex As Exception
            MessageBox.Show("Nessuna applicazione associata al file specificato")
        End Try
    End Sub

    Private Sub btnVIsPercorso_Click(sender As Object, e As EventArgs) Handles btnVIsPercorso.Click
        If dgFileAllegati.CurrentRow Is Nothing Then Exit Sub
        Try
            ' Opens the attachment's folder rather than the file.
            Process.Start(SafeText(dgFileAllegati.Item(col_Percorso.Index, dgFileAllegati.CurrentRow.Index).Value))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Anteprima dell'allegato: pdf, txt e immagini nel browser, gli altri file no.
    ''' </summary>
    Private Sub dgFileAllegati_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgFileAllegati.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Try
            Dim strFile As String = PercorsoAllegatoCorrente()
            ' GetExtension keeps the dot and the original case, so "Fattura.PDF" becomes "pdf".
            ' With no current row the path is Nothing, Replace throws, and the Catch shows the
            ' picture.
            Dim strEstensione As String = Path.GetExtension(strFile).Replace(".", "").ToLower
            Select Case strEstensione
                Case "pdf", "txt", "jpg", "gif", "png"
                    PictureBox1.Visible = False : WebBrowser1.Visible = True
                    WebBrowser1.Navigate(strFile)
                Case Else
                    PictureBox1.Visible = True : WebBrowser1.Visible = False
                    ' Navigating to about:blank removes the previous preview from the hidden
                    ' browser.
                    WebBrowser1.Navigate("about:blank")
            End Select
        Catch ex As Exception
            ' Any error falls back to the picture, as for an unsupported type.
            PictureBox1.Visible = True : WebBrowser1.Visible = False
        End Try
    End Sub

#End Region

End Class
